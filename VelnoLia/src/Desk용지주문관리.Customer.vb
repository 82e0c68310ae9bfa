Imports System.Data.OleDb
Imports VelnoLia.config
Partial Public Class Desk용지주문관리 : Inherits System.Windows.Forms.Form

#Region " 멤버변수 "
    ''' <summary>
    ''' Code of the order row that ctm입금취소 reloads from TB_JUNPHQ. It is joined straight into that
    ''' query, so it must hold the current order's code before the handler runs.
    ''' </summary>
    Dim 주문코드 As Integer
    ''' <summary>
    ''' Form-level order text that bt전자계산서 splits to find the schedule customer. Send업무코드 declares a
    ''' local of the same name, which hides this field inside that method.
    ''' </summary>
    Dim 주문내용 As String
    Dim oMSG As String
    ''' <summary>
    ''' Decoded order whose 용지승인여부, 계산서발행여부 and 입금액 decide whether a deposit may be cancelled and
    ''' what the confirmation box shows.
    ''' </summary>
    Dim oMSN As COrderMsn
    ''' <summary>
    ''' The three stxMSG lines are cleared before each issue run and joined with line breaks into
    ''' lb안내 when it ends, on success and on failure alike.
    ''' </summary>
    Dim stxMSG1 As String
    Dim stxMSG2 As String
    Dim stxMSG3 As String
    ''' <summary>
    ''' Keyed customer fields read through read거래처정보 and replaced through write거래처정보. The empty key
    ''' is read as the customer name.
    ''' </summary>
    Dim c거래처정보 As Collection
    ''' <summary>
    ''' Set to "발생" or "성공" as the last step of each invoice or slip run.
    ''' </summary>
    Dim 에러 As String
    ''' <summary>
    ''' Maps column captions to column indexes of fpS, so cells are found by caption rather than by
    ''' fixed position.
    ''' </summary>
    Dim fp위치 As fp유틸
#End Region

    ''' <summary>
    ''' Auto refresh is unchecked before the send, as in bt이지팩스_Click, so the grid does not refresh
    ''' while Send업무코드 reads the active row.
    ''' </summary>
    Private Sub bt가상주문_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt가상주문.Click
        ck자동갱신.Checked = False
        Send업무코드("가상주문")
    End Sub

    Private Sub bt이지팩스_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt이지팩스.Click
        ck자동갱신.Checked = False
        Send업무코드("이지팩스")
    End Sub
    ''' <summary>
    ''' Reads the active row, decodes its order and lets the user pick a record from the row's file
    ''' list in XBROW. It loads that record from TB_WEBTX, Base64-encodes four text blocks and opens
    ''' the order page with them as query parameters.
    ''' </summary>
    Private Sub Send업무코드(ByVal 업무명 As String)
        '----------------------------------------------------
        '업무종류    주문상태    Con         OrderCode
        '----------------------------------------------------
        '가상주문    주문접수    있음        어떤것이든
        '실물주문    주문접수    없음        04
        '가상주문    승인완료    있음        04 단, 이미 업로드된것은 주문상태 "주문접수"로 변경
        '실물주문    승인완료    없음        01
        '이지팩스    출력요청    있음        01, 07
        '매출주문    출력요청    있음        04, 08
        If fpS.RowCount = 0 Then
            ' Every task name is stopped on an empty grid here, before the active row is read.
            SIGN("발주할것이 없습니다", 2D, "", True, False, True)
            Exit Sub
        End If
        Dim row As Integer = fpS.ActiveRowIndex
        ' Cells are located by caption through fp위치. CInt throws if the 일련번호 text is empty or not
        ' numeric.
        Dim irow As Integer = CInt(Me.fpS.Cells(row, fp위치.pos("일련번호", True, True)).Text)
        Dim 주문내용 As String = fpS.Cells(row, fp위치.pos("주문내용", True, True)).Text
        Dim 파일리스트 As String = fpS.Cells(row, fp위치.pos("그림파일", True, True)).Text
        Dim 주문승인 As String = fpS.Cells(row, fp위치.pos("주문숭인", True, True)).Text
        Dim msn As New COrderMsn
        msn.Decoding(주문내용)
        Dim 고객코드 As Integer = msn.고객코드

        If 업무명 = "이지팩스" Then
            ' Fax sending goes ahead only when the approval column begins with 출력요청. 가상주문 skips
            ' this check.
            If drLEFT(주문승인, 4) <> "출력요청" Then
                SIGN("출력요청인 것만 전송가능합니다", 2D, "", True, False, True)
                Exit Sub
            End If
        End If
        '---------------------------------------------------------
        '선택창을 본다
        '---------------------------------------------------------
        Dim 리턴목록 As XBROW
        리턴목록 = New XBROW("", False, 파일리스트, "")
        ' The first row of XBROW.retArr holds the chosen record, and its column 0 is the TB_WEBTX
        ' code.
        If Not 리턴목록.ShowDialog = Windows.Forms.DialogResult.OK Then Exit Sub
        Dim retArr(2) As String
        retArr(0) = 리턴목록.retArr(0, 0)
        retArr(1) = 리턴목록.retArr(0, 1)
        retArr(2) = 리턴목록.retArr(0, 2)
        ' A code of zero or less is treated as no choice, so nothing is sent.
        If CDbl(retArr(0)) <= 0 Then Exit Sub

        '---------------------------------------------------------
        '선택된 파일로 변경한다
        '---------------------------------------------------------
        Dim md_Conn As New OleDbConnection(ConnStr)
        Dim msSql As String = "SELECT * FROM TB_WEBTX WHERE 코드 = " & drVAL(retArr(0), True)
        Dim adt As New OleDbDataAdapter(msSql, md_Conn)
        Dim dt As New DataTable
        adt.Fill(dt)
        ' If no TB_WEBTX row matches, the method returns quietly without opening the page.
        If dt.Rows.Count = 0 Then Exit Sub
        Dim col As New Collection
        Dim tx_NO As String = "?tx_NO="
        With dt.Rows(0)
            col.Add(NullToStr(.Item("사업자번호")), "사업자번호", Nothing, Nothing)
            col.Add(NullToStr(.Item("상호")), "상호", Nothing, Nothing)
            col.Add(NullToStr(.Item("성명")), "성명", Nothing, Nothing)
            col.Add(NullToStr(.Item("사업장전화")), "사업장전화", Nothing, Nothing)
            col.Add(NullToStr(.Item("이메일")), "이메일", Nothing, Nothing)
            col.Add(NullToStr(.Item("사업장주소")), "사업장주소", Nothing, Nothing)
            col.Add(NullToStr(.Item("제목")), "제목", Nothing, Nothing)
            col.Add(NullToStr(.Item("품명")), "품명", Nothing, Nothing)
            col.Add(NullToStr(.Item("수량")), "수량", Nothing, Nothing)
            col.Add(xID, "tx_NO", Nothing, Nothing)
            ' sNO joins the customer code, the result number and xID. sM1 joins the business
            ' fields and short버전.
            Dim sNO As String = .Item("고객코드") & "" & .Item("결과번호") & "" & xID
            Dim sM1 As String = .Item("사업자번호") & "" & .Item("상호") & "" & .Item("성명") & "" & .Item("사업장전화") & "" _
                        & .Item("이메일") & "" & .Item("사업장주소") & "" & .Item("제목") & "" & .Item("품명") & "" & short버전
            ' CStr throws if 거래처사업자 is DBNull, which the NullToStr calls above guard against for
            ' the other fields.
            Dim sM2 As String = CStr(.Item("거래처사업자"))
            ' sM3 places a "<주문증명_결과번호>" marker line between the two message text columns.
            Dim sM3 As String = .Item("전송문구2") & vbCrLf _
                        & "<주문증명_" & .Item("결과번호") & ">" & vbCrLf _
                        & .Item("전송문구_주문증명")
            ' Each block is encoded to UTF-8 and then to Base64, so Korean text and line breaks
            ' are carried as ASCII characters in the query.
            Dim bytes() As Byte = System.Text.Encoding.UTF8.GetBytes(sNO)
            Dim eNO = Convert.ToBase64String(bytes)
            Dim bytes2() As Byte = System.Text.Encoding.UTF8.GetBytes(sM1)
            Dim eM1 = Convert.ToBase64String(bytes2)
            Dim bytes3() As Byte = System.Text.Encoding.UTF8.GetBytes(sM2)
            Dim eM2 = Convert.ToBase64String(bytes3)
            Dim bytes4() As Byte = System.Text.Encoding.UTF8.GetBytes(sM3)
            Dim eM3 = Convert.ToBase64String(bytes4)
            System.Diagnostics.Process.Start("http://www.orders.example/smart/JavascriptParameter.aspx" & _
                                       tx_NO & "&eNO=" & Uri.EscapeDataString(eNO) & "&eM1=" & Uri.EscapeDataString(eM1) & "&eM2=" & Uri.EscapeDataString(eM2) & "&eM3=" & Uri.EscapeDataString(eM3))
        End With
    End Sub

    Private Sub bt전자계산서_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전자계산서.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim row As Integer = fpS.ActiveRowIndex
        If fpS.IsSelected(row, 0) = False Then SIGN("발행할 자료를 선택하세요", 2D, "", True, False, True) : Exit Sub

        '거래처정보
        Dim xArr() As String = drSPLIT(주문내용, "", 2, 1000)
        Dim stxBIZ명 As String = read거래처정보("")

        If xArr(1).Trim.Length > 0 Then
            ' drAT returning 0 means the first three units of the customer name were not found in
            ' the schedule customer, so issuing is refused. This check runs only when the schedule
            ' customer is not blank.
            If drAT(drLEFT(stxBIZ명, 3), xArr(1), False) = 0 Then
                MsgBox("세금계산서 발행할 주체와 스케줄 거래처 가 다릅니다", MsgBoxStyle.Critical, stxBIZ명 & "]/[" & xArr(1))
                Exit Sub
            End If
        End If

        Dim stx사업자번호 As String = read거래처정보("사업자번호")

        ' Hyphens and spaces are removed, so "123-45-67890" becomes ten digits. Only numbers of
        ' exactly ten characters are checked for closure.
        stx사업자번호 = STRT(stx사업자번호, "-", "")
        stx사업자번호 = STRT(stx사업자번호, " ", "")

        '사업자번호 체크
        If stx사업자번호.Length = 10 Then
            Dim resultNum As String = ""
            휴폐업사업자번호조회(stx사업자번호, resultNum, False)
            ' The result passes silently when it is exactly the valid-number message or starts
            ' with 현재사업자. Any other result asks the user before issuing.
            If resultNum <> "유효한 사업자등록번호 입니다." Then
                If drLEFT(resultNum, 5) <> "현재사업자" Then
                    If MsgBox(resultNum & " 계산서를 발행하겠습니까?", MsgBoxStyle.YesNo, stx사업자번호) <> MsgBoxResult.Yes Then Exit Sub
                End If
            End If
        End If

        '전체전송
        Me.Cursor = Cursors.WaitCursor
        bt전자계산서.Enabled = False

        stxMSG1 = "" : stxMSG2 = "" : stxMSG3 = ""

        ' mCon uses HostConnStr for the issuing work and LogCon uses ConnStr. Both are opened here
        ' and closed on every exit path below.
        Dim mCon As New OleDbConnection(HostConnStr)
        Dim LogCon As New OleDbConnection(ConnStr)
        Try
            mCon.Open()
            LogCon.Open()

            ' The tax invoice is issued first. If it fails, 전자계산서 is not attempted. Every path,
            ' whether success or failure, ends with 손익금액 update flag True, 출력정지 and, in the
            ' Finally, closing both connections.
            If Not 전자세금계산서(mCon, LogCon) OrElse Not Do전자계산서발행(mCon, LogCon) Then
                COrderMsn손익금액변경(mCon, True)
                Call 출력정지(mCon)
                에러 = "발생" : lb안내.Text = stxMSG1 & vbCrLf & stxMSG2 & vbCrLf & stxMSG3
                Exit Sub
            End If

            COrderMsn손익금액변경(mCon, True)
            Call 출력정지(mCon)
        Finally
            mCon.Close() : LogCon.Close()
            Me.Cursor = Cursors.Arrow
        End Try

        에러 = "성공" : lb안내.Text = stxMSG1 & vbCrLf & stxMSG2 & vbCrLf & stxMSG3
    End Sub
    ''' <summary>
    ''' Follows the same pattern as the electronic invoice handler but uses one host connection,
    ''' 상품권출력 and flag False for the 손익금액 update.
    ''' </summary>
    Private Sub bt매출전표_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt매출전표.Click
        '----------------------------------------------------------------------
        '매출전표 출력단계 결정
        '----------------------------------------------------------------------
        If fpS.RowCount = 0 Then Exit Sub
        Dim row As Integer = fpS.ActiveRowIndex
        If fpS.IsSelected(row, 0) = False Then SIGN("발행할 자료를 선택하세요", 2D, "", True, False, True) : Exit Sub

        Me.Cursor = Cursors.WaitCursor
        stxMSG1 = "" : stxMSG2 = "" : stxMSG3 = ""
        Dim mCon As New OleDbConnection(HostConnStr)
        Try
            mCon.Open()
            If Not 상품권출력(mCon) Then
                COrderMsn손익금액변경(mCon, False)
                Call 출력정지(mCon)
                에러 = "발생" : lb안내.Text = stxMSG1 & vbCrLf & stxMSG2 & vbCrLf & stxMSG3
                Exit Sub
            End If
            COrderMsn손익금액변경(mCon, False)
            Call 출력정지(mCon)
        Finally
            mCon.Close()
            Me.Cursor = Cursors.Arrow
        End Try
        에러 = "성공" : lb안내.Text = stxMSG1 & vbCrLf & stxMSG2 & vbCrLf & stxMSG3
    End Sub
    '-----------------------------------------------------------------------------------------
    Public Function read거래처정보(ByVal KEY As String) As String
        ' A missing key and a blank value both return an empty string. Trailing spaces are
        ' trimmed.
        If c거래처정보.Contains(KEY) Then
            Return c거래처정보.Item(KEY).ToString.TrimEnd
        Else
            Return ""
        End If
    End Function

    Sub write거래처정보(ByVal VALUE As String, ByVal KEY As String)
        ' Collection.Add throws on a duplicate key, so an existing entry is removed first, which
        ' makes this an upsert.
        If c거래처정보.Contains(KEY) Then c거래처정보.Remove(KEY)
        c거래처정보.Add(VALUE, KEY)
    End Sub

    Sub write메신저거래처(ByVal VALUE As String, ByVal KEY As String)
        ' Uses the same remove-then-add upsert on the shared config collection, so the change is
        ' seen outside this form.
        If config.x메신저_거래처정보.Contains(KEY) Then config.x메신저_거래처정보.Remove(KEY)
        config.x메신저_거래처정보.Add(VALUE, KEY)
    End Sub
    '-----------------------------------------------------------------------------------------

    Private Sub fp선택_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.TextChanged

    End Sub

    Private Sub ctm입금취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm입금취소.Click
        ''----------------------------------------------------------------
        '' 주문내용 원복시킨다
        ''----------------------------------------------------------------
        If fpS.RowCount = 0 Then Exit Sub
        Dim 행 As Integer = fpS.ActiveRowIndex
        If fpS.IsSelected(행, 0) = False Then SIGN("거래처를 선택하세요.", 2D, "", True, False, True) : Exit Sub
        ' These checks use oMSN, the order decoded earlier, not a fresh read of the selected row.
        If oMSN.용지승인여부 = "전송" Or oMSN.계산서발행여부 = "발행" Then
            MsgBox("세금계산서 전송/계산서전송된 거래에 대해서는 해지할 수 없습니다" _
                    + vbCrLf + "오류/메시지보드를 선택한후 작업하십시요")
            Exit Sub
        End If

        ck자동갱신.Checked = False

        If MsgBox("거래처 : " + read거래처정보("") + vbCrLf _
                  + "거래일 : " + read거래처정보("거래일자") + vbCrLf _
                  + "입금액 : " & oMSN.입금액, MsgBoxStyle.YesNo, "입금자정보") = MsgBoxResult.No Then Exit Sub

        '---------------------------------------------------------
        '스케줄 복원
        '---------------------------------------------------------
        Dim logCon As New OleDbConnection(HostConnStr)
        logCon.Open()
        Dim msSql As String
        ' Reloads the stored order row so that the deposit fields are cleared in the database
        ' copy, not in grid text.
        msSql = "SELECT * FROM TB_JUNPHQ WHERE 코드 = " & 주문코드
        Dim LogAdapter As New OleDbDataAdapter(msSql, logCon)
        ' The command builder produces the UPDATE statement that LogAdapter.Update uses, which
        ' requires the selected table to have a key column.
        Dim LogCB As New OleDbCommandBuilder(LogAdapter)
        Dim dt As New DataTable
        Dim msn As COrderMsn
        Try
            LogAdapter.Fill(dt)
            ' Rows(0) throws when no row has this code. The Catch below reports that case.
            oMSG = NullToStr(dt.Rows(0).Item("주문내용"))
            msn = New COrderMsn
            msn.Decoding(oMSG)
            ' Only the four deposit fields are reset. The rest of the order text is re-encoded
            ' unchanged.
            msn.입금여부 = ""
            msn.예금주 = ""
            msn.입금일자 = ""
            msn.입금액 = 0
            oMSG = msn.Encoding()

            dt.Rows(0).Item("주문내용") = oMSG
            ' Writes the changed 주문내용 back through the generated UPDATE before 출력정지 runs on the
            ' same connection.
            LogAdapter.Update(dt)
            Call 출력정지(logCon)
        Catch ex As Exception
            ' The failure is reported with the SQL text and the message and is not rethrown.
            ' Finally still closes the connection.
            F에러리포트("JUNPHQ FILL ERROR" + msSql + "<br>" + ex.Message, "", False)
        Finally
            logCon.Close()
        End Try
    End Sub
End Class
