Imports System.Data.OleDb
Imports FarPoint.Win.Spread

Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

#Region "용지주문승인"

    ''' <summary>
    ''' Returns False only when the user declines to re-register an existing message; every other
    ''' path writes the row, updates the log and returns True.
    ''' </summary>
    Private Function F메시지등록(conn As OleDbConnection) As Boolean
        '[주문자]
        Dim aOrderID = fpAIS.Cells(8, 1).Text
        '[결제금액]
        Dim a결제금액 = STRT(fpAIS.Cells(3, 2).Text, "원", "")
        '[주문자관심분야]
        Dim aBunya() = drSPLIT(fpAIS.Cells(9, 2).Text, "   ", 3, 1000) : Dim a대 = aBunya(0) : Dim a중 = aBunya(1) : Dim a소 = aBunya(2)

        '[결제자전화번호]
        Dim makeNo = read거래처정보("사업자번호") & drLEFT(STRT(util.DTOC(X서버시계, False, 0), "4", ""), 4) & drLEFT(a대, 2)
        makeNo = FEncry.X_ENCRY(makeNo, 8)  '암호문 
        makeNo = makeNo & drLEFT(a대, 2)

        '주문자메시지
        Dim Query = "SELECT * FROM " & "[" & "25))" & "주문메시지" & read거래처정보("POSNO") & "] WHERE ORDERID=?"
        Dim OleDbAdapt As New OleDbDataAdapter(Query, conn)
        ' The single OleDb placeholder is positional, so this one value fills ORDERID=?;
        ' If(...,"") turns Nothing into an empty string.
        OleDbAdapt.SelectCommand.Parameters.AddWithValue("?", If(read거래처정보("POSNO"), ""))
        Dim oleDt As New DataTable
        OleDbAdapt.Fill(oleDt)

        ' An existing row only triggers a warning; choosing Yes falls through to the
        ' insert-or-update logic below.
        If oleDt.Rows.Count > 0 Then
            If MsgBox("이 정보는 이미 등록된 상태입니다, 그래도 계속하시겠습니까?" & vbCr & "※거짓승인을 하면 회원은 이미 배송처리되었다는 메시지를 받게됩니다.", vbYesNo, "알림") = MsgBoxResult.No Then
                Return False
            End If
        End If

        ''주문메시지가 기존에 없으면 신규삽입  , 있으면 업데이트 
        Query = "select * from " & "[" & "0123))" & "주문메시지] where NO=" & CStr(ibd.PAPER)
        OleDbAdapt = New OleDbDataAdapter(Query, conn)
        ' The command builder generates the INSERT/UPDATE used by OleDbAdapt.Update from this
        ' SELECT, so the query must keep returning the table's key column.
        Dim OleDbBldr As OleDbCommandBuilder = New OleDbCommandBuilder(OleDbAdapt)
        oleDt = New DataTable
        OleDbAdapt.Fill(oleDt)
        If oleDt.Rows.Count <= 0 Then   '존재하지않으면 추가    
            '추가            
            Dim nRow As DataRow = oleDt.NewRow()
            nRow.Item("cpuno") = xCPU 'CPU No
            nRow.Item("ORDERID") = read거래처정보("POSNO")    '주문NO  
            nRow.Item("operID") = ""   '관리자ID
            nRow.Item("orderTMP") = read거래처정보("회사명") '주문자명
            nRow.Item("payORDERID") = read거래처정보("POSNO")  '주문자ID    '결제자ID=주문자ID
            nRow.Item("FirmName") = a결제금액   '결제금액
            nRow.Item("소속명") = read거래처정보("회사명")   '소속명 
            nRow.Item("retNAME") = read거래처정보("대표자")
            nRow.Item("section") = ""  '소속부서
            nRow.Item("retADDR") = read거래처정보("주소")
            nRow.Item("date") = util.DTOC(X서버시계, False, 0)   '발주일자 
            nRow.Item("retATEL") = makeNo     '발주전화번호 받는사람전화번호,결제전화번호 
            nRow.Item("retCOMP") = xJIGWON명 & "  " & Format(x가상시계, "yyyy-MM-dd  tt hh:mm")  '발주업체명 

            ' retSDATE is filled with a date one year ahead only when characters 9–10 of makeNo
            ' equal 78 and xJIGWON is not F; otherwise the column is left unset.
            If SUBS(makeNo, 9, 2) = "78" AndAlso xJIGWON <> "F" Then
                nRow.Item("retSDATE") = util.DTOC4(X서버시계.AddYears(1), False)
            End If

            nRow.Item("symNUM") = a중  '중
            nRow.Item("symDAN") = a소  '소   
            nRow.Item("retPASS") = aOrderID

            nRow.Item("PAPER") = 0  '금액 
            ' A non-empty 예금주 marks the row as an approval request (FWORK Y) stamped with today's
            ' server date; an empty one leaves both columns unset.
            If ibd.예금주 <> "" Then
                nRow.Item("FWORK") = "Y"   '용지승인여부     A:승인, Y:승인요청중, N:비승인 
                nRow.Item("SSDATE") = util.DTOC(X서버시계, False, 0)
            End If
            oleDt.Rows.Add(nRow)
            OleDbAdapt.Update(oleDt)

            '************************************************
            '일련번호를 부여함 
            Dim oCmd As OleDbCommand = conn.CreateCommand
            ' @@IDENTITY returns the last identity generated on this connection, so it must run on
            ' the same conn right after Update to get the new row's number.
            oCmd.CommandText = "select @@IDENTITY"
            ' Storing the new identity in ibd.PAPER lets F사용자정보변경 write it into the log message and
            ' makes a later call update this row instead of inserting again.
            ibd.PAPER = CInt(oCmd.ExecuteScalar)
            If ibd.예금주 <> "" Then
                ibd.is용지승인여부 = True
                F사용자정보변경(conn, "용지승인여부", CStr(ibd.PAPER), True)
                lb안내.Text = "주문자의 입금확인을 요청하였습니다, 주문자유의사항을 참조하세요" & read거래처정보("POSNO")
                lb안내.ForeColor = Color.Blue
            Else
                ibd.is용지승인여부 = False
                F사용자정보변경(conn, "용지승인여부", CStr(ibd.PAPER), True)
                lb안내.Text = "주문자의 주문을 비승인하였습니다, 주문자유의사항을 참조하세요" & read거래처정보("POSNO")
                lb안내.ForeColor = Color.Red
            End If
            iek()
            Return True
        End If
        '================================================================================================

        If ibd.예금주 <> "" Then
            oleDt.Rows(0).Item("FWORK") = "Y"   '용지승인여부     A:승인, Y:승인요청중, N:비승인 
            oleDt.Rows(0).Item("SSDATE") = util.DTOC(X서버시계, False, 0)
            oleDt.Rows(0).Item("orderTMP") = read거래처정보("회사명")   '주문자명
            oleDt.Rows(0).Item("소속명") = read거래처정보("회사명")    '소속명 
            OleDbAdapt.Update(oleDt)

            ibd.is용지승인여부 = True
            F사용자정보변경(conn, "용지승인여부", CStr(ibd.PAPER), True)
            lb안내.Text = "주문자의 입금확인을 요청하였습니다, 주문자유의사항을 참조하세요" & read거래처정보("POSNO")
            lb안내.ForeColor = Color.Blue
        Else
            ' Without a 예금주 an existing row is downgraded: FWORK and SSDATE are cleared instead of
            ' being set to N.
            oleDt.Rows(0).Item("FWORK") = ""
            oleDt.Rows(0).Item("SSDATE") = ""
            OleDbAdapt.Update(oleDt)

            ibd.is용지승인여부 = False
            F사용자정보변경(conn, "용지승인여부", CStr(ibd.PAPER), True)
            lb안내.Text = "주문자의 주문을 비승인하였습니다, 주문자유의사항을 참조하세요" & read거래처정보("POSNO")
            lb안내.ForeColor = Color.Red
        End If

        iek()

        Return True
    End Function

    ''' <summary>
    ''' Reads the log row for order m_작업번호, decodes its 사용자정보 into a fresh COrderMsn, changes one field
    ''' chosen by key, re-encodes it and saves it, then calls icp when writeLog is True.
    ''' </summary>
    Private Sub F사용자정보변경(conn As OleDbConnection, key As String, value As String, Optional writeLog As Boolean = True)
        Dim logQuery As String = "select * from " & "[" & "23))" & "로그기록]" & " where ORDERID=" & CStr(m_작업번호)
        Dim OleDbAdapt_로그 As OleDbDataAdapter = New OleDbDataAdapter(logQuery, conn)
        Dim OleDbBldr_로그 As OleDbCommandBuilder = New OleDbCommandBuilder(OleDbAdapt_로그)
        Dim Dt_로그 As DataTable = New DataTable

        Try
            OleDbAdapt_로그.Fill(Dt_로그)
            ' When no log row exists, Rows(0) throws, and the Catch reports it without saving
            ' anything.
            iau = NullToStr(Dt_로그.Rows(0).Item("사용자정보"))

            Dim sul As New COrderMsn : sul.Decoding(iau)
            Select Case key
                Case "입금여부" : sul.입금여부 = value
                ' Numeric keys apply only when the value parses above zero; for example "0" or
                ' "-5" leaves 고객코드 unchanged.
                Case "고객코드" : If drVAL(value, True) > 0 Then sul.고객코드 = CInt(drVAL(value, True))
                Case "V고객코드" : If drVAL(value, True) > 0 Then sul.V고객코드 = CInt(drVAL(value, True))
                Case "예금번호" : If drVAL(value, True) > 0 Then sul.dNo = CInt(drVAL(value, True))
                Case "예금금액" : If drVAL(value, True) > 0 Then sul.VAT = CInt(drVAL(value, True))
                Case "계산서발행여부" : If drVAL(value, True) > 0 Then sul.계산서발행여부 = "Y" : sul.SEQ = CInt(drVAL(value, True))
                ' Both approval keys record Y or N as the caller has just set ibd.is용지승인여부; value
                ' supplies only the PAPER number.
                Case "용지승인여부" : sul.용지승인여부 = StrIF(ibd.is용지승인여부, "Y", "N") : sul.PAPER = CInt(drVAL(value, True))
                Case "승인여부" : sul.용지승인여부 = StrIF(ibd.is용지승인여부, "Y", "N") : sul.PAPER = CInt(drVAL(value, True))
                Case "FWORK" : If drVAL(value, True) > 0 Then sul.FWORK = CInt(drVAL(value, True))
                ' An unknown key shows a prompt and returns before any write; Finally still resets
                ' the cursor.
                Case Else : MsgBox(key & "을 입력하세요") : Return
            End Select
            iau = sul.Encoding()

            Dt_로그.Rows(0).Item("사용자정보") = iau
            OleDbAdapt_로그.Update(Dt_로그)

            If writeLog Then icp(conn)

        Catch ex As Exception
            F에러리포트("주문수정시 에러입니다. --> " & logQuery & vbCr & ex.Message, "Desk용지주문관리", False)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub
#End Region


    Private Sub bt전일_Click(sender As Object, e As System.EventArgs) Handles bt전일.Click
        Me.dt1.Value = Me.dt1.Value.AddDays(-1)
    End Sub

    Private Sub ctm상호수정_Click(sender As Object, e As System.EventArgs) Handles ctm상호수정.Click
        bt거래처수정_Click(sender, e)
    End Sub

    Private Sub bt거래처수정_Click(sender As Object, e As System.EventArgs) Handles bt거래처수정.Click
        ' Needs a loaded detail sheet, a selected ledger row and a nonzero customer code in
        ' fpAIS(1,2) before opening the lookup.
        If fpAIS.RowCount = 0 Then Return

        Dim row = fpS.ActiveRowIndex
        If fpS.IsSelected(row, 0) = False Then SIGN("주문관리장부에서 행을 선택해주세요", 2, "알림", True, False, True) : Return
        If drVAL(fpAIS.Cells(1, 2).Text, True) = 0 Then MsgBox("거래처를 먼저 선택해주세요") : Return

        Dim frm = New GuraeGet("우편번호읽기", CInt(drVAL(fpAIS.Cells(1, 2).Text, True)), 0, 0) : frm.MinimizeBox = False

        frm.ShowDialog()   '<--폼출력
        If frm.DialogResult = Global.System.Windows.Forms.DialogResult.OK Then
            ' Combo index 0 picks the first postal code field; any other index picks the second.
            If frm.cb디엠발송지.SelectedIndex = 0 Then fpAIS.Cells(3, 2).Text = frm.tb우편번호1.Text Else fpAIS.Cells(3, 2).Text = frm.tb우편번호2.Text
        End If
        frm.Dispose()
    End Sub

    Private Sub bt택배관리_Click(sender As Object, e As System.EventArgs) Handles bt택배관리.Click
        F독립폼관리(New Desk용지택배승인, "", False, False)
    End Sub

    Private Sub bt검색_Click(sender As Object, e As System.EventArgs) Handles bt검색.Click
        hzr = True
        ' hzr is set before the reload so F목록새로고침 runs with it True; the connection is opened only for
        ' this call and closed right after.
        Using Hostconnection As New OleDbConnection(HostConnStr)
            Hostconnection.Open() : F목록새로고침(Hostconnection, -4) : Hostconnection.Close()
        End Using
    End Sub

    Private Sub ctm팩스상호등록_Click(sender As Object, e As System.EventArgs) Handles ctm팩스상호등록.Click
        If fpS.RowCount = 0 Then Return

        Dim row = fpS.ActiveRowIndex
        ' Only selected rows whose V주문자ID starts with K_REM_ may be linked; every other row gets
        ' the usage notice.
        If Not fpS.IsSelected(row, 0) Or drLEFT(fpS.Cells(row, m_목록열위치.pos("V주문자ID", True, True)).Text, 6) <> "K_REM_" Then
            SIGN("'현상금주문'의 'PAPER주문'에서만 이용해주세요." & vbCr & vbCr & _
                 "<주의>" & vbCr & _
                 "이미 거래처로 등록이 완료된 고객만 이용 가능하며," & vbCr & _
                 "웹사이트등록으로 거래처등록이 필요할 시에는, 사전에 전화상담후" & vbCr & _
                 "관련폼을 출력하여, 전화인증후에 등록해주시면 됩니다",
                      2, "알림", True, False, True)
            Return
        End If

        Dim frm = New XBROW("거래처 검색", False, "", "")

        If frm.ShowDialog() = Global.System.Windows.Forms.DialogResult.OK Then

            ' The first result row gives code, name and a third value; a code of zero or less
            ' cancels the link.
            Dim aArr() As String = {CStr(frm.retArr(0, 0)), CStr(frm.retArr(0, 1)), CStr(frm.retArr(0, 2))} : If CDbl(aArr(0)) <= 0 Then Return
            Dim DB상호1 = aArr(1)
            Dim DB상호2 = CStr(DBUtil.GuraeRead("상호", CInt(aArr(0)), True, False))
            Dim FAX번호 = CStr(DBUtil.GuraeRead("FAX번호", CInt(aArr(0)), False, False))

            Dim aPOS = CInt(fpS.Cells(row, m_목록열위치.pos("DDDDfpS", True, True)).Value)

            Dim ou = New OleDbConnection(HostConnStr) : ou.Open()
            Try
                ' icp runs before and after the POS update, with ibd.고객코드 changed in between.
                icp(ou)
                ibd.고객코드 = CInt(drVAL(aArr(0), True))
                iau = ibd.Encoding()
                Dim cmd = ou.CreateCommand
                ' OleDb binds ? by position, so the four AddWithValue calls must stay in SET-clause
                ' order; FirmName receives the re-encoded order message.
                cmd.CommandText = "Update [POS] SET operID=?, orderTMP=?, WorkPat=?, FirmName=? where no=" & CStr(aPOS)
                cmd.Parameters.AddWithValue("?", If(DB상호1, ""))
                cmd.Parameters.AddWithValue("?", If(DB상호2, ""))
                cmd.Parameters.AddWithValue("?", If(FAX번호, ""))
                cmd.Parameters.AddWithValue("?", If(iau, "")) : cmd.ExecuteNonQuery()
                icp(ou)
            Finally
                ou.Close()
            End Try
        End If
    End Sub

    Private Sub ctm거래처지정해제_Click(sender As Object, e As System.EventArgs) Handles ctm거래처지정해제.Click
        If fpS.RowCount = 0 Then Return
        Dim row = fpS.ActiveRowIndex
        Dim DB상호2 = fpS.Cells(row, m_목록열위치.pos("주문상호", True, True)).Text
        Dim FAX번호 = fpS.Cells(row, m_목록열위치.pos("주문담당", True, True)).Text
        Dim aPOS = CInt(fpS.Cells(row, m_목록열위치.pos("DDDDfpS", True, True)).Value)
        ' An empty 주문상호 cell means the row has no linked customer, so nothing is written.
        If DB상호2 = "" Then MsgBox("등록되어 있지않습니다") : Return

        If MsgBox("이 팩스주문과의 연결을 해제합니다, 괜찮겠습니까?", vbYesNo, DB상호2) = MsgBoxResult.No Then Return
        Dim ou = New OleDbConnection(HostConnStr) : ou.Open()
        Try

            icp(ou)
            ' Unlinking resets only the customer code inside the encoded message; operID, orderTMP and
            ' WorkPat keep their current values.
            ibd.고객코드 = 0
            Dim aMsg = ibd.Encoding()
            Dim cmd = ou.CreateCommand
            cmd.CommandText = "Update [POS] SET FirmName=? where no=" & CStr(aPOS)
            cmd.Parameters.AddWithValue("?", If(aMsg, "")) : cmd.ExecuteNonQuery()

            icp(ou)
        Finally
            ou.Close()
        End Try
    End Sub

End Class
