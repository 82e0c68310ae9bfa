Imports System.Data.OleDb
Imports FarPoint.Win.Spread

Partial Public Class BARCODE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by JIGARR만들기 on each search and forced to 2 when config.x지점고정 is above zero. bt검색 reads
    ''' head-office stock when it is 1 or 3, branch stock when it is 2 or 3, and both when it is 3.
    ''' </summary>
    Private m_nSTOCKTYPE As Integer           '재고구분=1(현재고),2(구분정리)
    ''' <summary>
    ''' Branch indexes whose stock rows are summed. With a fixed branch in config it holds exactly
    ''' one entry taken from config.OUTARR.
    ''' </summary>
    Private m_OUTARR() As Integer             '출고지점 인덱스
    Private ssDATE1 As String
    Private ssDATE2 As String
    Private x_date11 As Integer
    Private x_date12 As Integer
    ''' <summary>
    ''' Picks which of X단가2 to X단가6 fills the 단가 column; any other value, including 0, falls to
    ''' X단가1.
    ''' </summary>
    Private m_nPICOPT As Integer
    Private fp유틸 As fp유틸

    ''' <summary>
    ''' Splits stx at the first config.TAGSPETY separator, treating drAT's result as a 1-based
    ''' position. With the separator at position 4, the front part is characters 1 to 3 and the back
    ''' part starts at 5. Without a separator, the front call returns stx whole and the back call
    ''' returns an empty string.
    ''' </summary>
    Private Function NXTAT(stx As String, Optional bFront As Boolean = True) As String
        Dim nKEY As Integer = UTIL.drAT(config.TAGSPETY, stx, False)
        If nKEY > 0 Then
            If bFront = True Then
                Return UTIL.SUBS(stx, 1, nKEY - 1)
            Else
                Return UTIL.SUBS(stx, nKEY + 1, 10000000)
            End If
        Else
            If bFront = False Then
                Return ""
            End If
        End If
        Return stx
    End Function

    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click

        ' Leaves before the cursor changes when UTIL.BTNDOWN(1) reports True, so no cursor reset
        ' is needed on this path.
        If UTIL.BTNDOWN(1) = True Then Exit Sub

        Dim strJIGJUM As String
        Dim i As Integer
        Dim nCNT As Integer

        Dim strTITLES() As String
        Dim adtMAS As OleDb.OleDbDataAdapter
        Dim conn As OleDbConnection
        Dim tblMAS As DataTable
        Dim tblBAL As DataTable
        Dim tblBAL2 As DataTable
        Dim dvMAS As DataView
        Dim strFieldBAL As String
        Dim strFindLocJIGIDX As String


        Dim X_STOCKVALUE As Decimal
        Dim intFindMAS As Integer
        Dim nIDX引渡し As Integer
        Dim TmpIdx As Integer

        Dim strITEMCODE1 As String
        Dim strITEMCODE2 As String
        Dim nPART As Integer

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        '//달력확장 출력란 [저장일시-확장사용 추가]-------------------------------------
        ssDATE1 = UTIL.DTOC(dt1.Value, False, 0)
        ' Both ends come from the same picker, so DemoCheck is given a one-day range. On False the
        ' cursor is restored and no query runs.
        ssDATE2 = UTIL.DTOC(dt1.Value, False, 0)
        If config.DemoCheck(ssDATE1, ssDATE2, x_date11, x_date12, True) = False Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End If
        '//달력확장 출력란 [저장일시-확장사용 추가]-------------------------------------

        m_OUTARR = m지점고정.JIGARR만들기(lst지점, m_nSTOCKTYPE, rd본사.Checked, rd지점.Checked, False)
        ' Branch-based modes need at least one branch. This check runs before the fixed-branch
        ' override below, so an empty list stops the search even when config.x지점고정 is set.
        If m_nSTOCKTYPE >= 2 Then
            If m_OUTARR.Length = 0 Then
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                UTIL.SIGN("지점을 하나 이상 지정해야 합니다.", 2, "확인", True, False, True)
                Exit Sub
            End If
        End If
        '---------------------------------------------------------------------------------------------------------------

        'KEY MAS 1-마스터 선택 
        '--------------------------------------------------------------------------------------------------------
        strTITLES = MainUt.NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)
        ' NTXITEM returns the start code, the end code, the sort field for the ORDER BY clause,
        ' and a fourth value; the sort choice is the combo index plus one.
        strITEMCODE1 = strTITLES(0)
        strITEMCODE2 = strTITLES(1)
        strFieldBAL = strTITLES(2)
        strFindLocJIGIDX = strTITLES(3)
        conn = New OleDbConnection(config.ConnStr)
        Try
        conn.Open()
        If strITEMCODE2 = "" Then
            ' Padding the end code lets codes that begin with the typed end text fall inside the
            ' range. An end of "AB" becomes "ABZZZ…", so "AB123" still passes the <= test. An
            ' empty end admits everything from the start code up.
            strITEMCODE2 = "ZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZ"
        Else
            strITEMCODE2 = strITEMCODE2 + "ZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZ"
        End If
        ' OleDb binds the ? placeholders by position, so the two AddWithValue calls must stay in
        ' this order; their names are not used for matching. strFieldBAL is placed into the SQL
        ' text as it stands.
        Dim strSQLstring As String = "SELECT PART,X품목코드,X품목명,X단위,X단가,X단가1,X단가2,X단가3,X단가4,X단가5,X단가6,X인덱스,X공급받는자전화,X공급받는자사업자번호,X공급받는자메모 FROM 품목 WHERE X품목코드 >= ? AND  X품목코드 <= ?   ORDER BY " & strFieldBAL
        adtMAS = New OleDb.OleDbDataAdapter(strSQLstring, conn)
        adtMAS.SelectCommand.Parameters.AddWithValue("@ITEMCODE1", If(strITEMCODE1, ""))
        adtMAS.SelectCommand.Parameters.AddWithValue("@ITEMCODE2", If(strITEMCODE2, ""))
        tblMAS = New DataTable
        adtMAS.Fill(tblMAS)
        ' The loop reads rows through dvMAS, so rows reach the sheet in the view's sort order
        ' rather than in table order.
        dvMAS = New DataView(tblMAS)
        dvMAS.RowStateFilter = DataViewRowState.CurrentRows
        dvMAS.Sort = UTIL.STRT(strFieldBAL, " ASC", "")
        ' Sized for every fetched row here, then trimmed after the loop to the rows actually
        ' written.
        fpS.RowCount = tblMAS.Rows.Count
        intFindMAS = -1
        tblBAL = New DataTable '본사
        tblBAL2 = New DataTable '지점
        '---------------------------------------------------------------------------------------------------------------

        '-------------------------------------------------------------------------------------------------------------
        strJIGJUM = ""
        ' Head-office stock is computed on every search, even in branch-only mode, and is looked
        ' up later by PART through tblBAL.DefaultView.
        Dim o본사재고 = New C본사재고(tblBAL)
        o본사재고.F본사현재고산출(conn)

        ' A fixed branch in config overrides the list selection and also makes strJIGJUM that
        ' single index.
        If config.x지점고정 > 0 Then
            nCNT = config.OUTARR(config.x지점고정)
            m_nSTOCKTYPE = 2
            m_OUTARR = New Integer() {nCNT}
            strJIGJUM = nCNT
        Else
            For i = 0 To m_OUTARR.Length - 1
                strJIGJUM = strJIGJUM & m_OUTARR(i) & ","
            Next
            ' Drops the trailing comma, so branches {3,5} give "3,5," and then "3,5" for the IN
            ' list.
            strJIGJUM = UTIL.drLEFT(strJIGJUM, strJIGJUM.Length - 1)
        End If

        'KEY BAL 2-재고금액이 있는 테이블 선택
        '--------------------------------------------------------------------------------------------------------
        If m_nSTOCKTYPE = 2 Or m_nSTOCKTYPE = 3 Then
            ' Groups this year's 매장재고 rows that have an empty baljunno and belong to the chosen
            ' branches by PART, using the year of config.x가상시계.
            adtMAS = New OleDb.OleDbDataAdapter("SELECT AVG(금액) AS 금액, PART, 지점 FROM 매장재고   WHERE X년 = '" & UTIL.cYY(config.x가상시계.Year) & "' AND baljunno ='' and [지점] in (" & strJIGJUM & ") GROUP BY PART, 지점 ", conn)
            tblBAL2 = New DataTable : adtMAS.Fill(tblBAL2)
            Dim o매장재고 = New C매장재고(tblBAL2)
            ' Sorting by PART first makes Find(nPART) land on the first row of a part and keeps
            ' that part's rows next to each other, which the forward scan below relies on.
            o매장재고.F지점현재고산출(conn, strJIGJUM) : tblBAL2.DefaultView.Sort = "PART ASC, 지점 ASC"
        End If

        'KEY MAS 3-마스터의 코드를 루프 
        '4번키분리
        '-------------------------------------------------------------------------------------------------------------
        For i = 0 To tblMAS.Rows.Count - 1
            With dvMAS(i)
                nPART = .Item("PART")
                '건사는 아닌데, X아이템의 ITEMCODE와 틀리다면 스킵... 이런 기이한 상황이?
                '-------------------------------------------------------------------------------------------------------------
                If MainUt.PART_FOUND(nPART, .Item("PART")) = True Then
                    ' Starts from -1, so the first kept item goes to sheet row 0.
                    intFindMAS = intFindMAS + 1 '엑셀줄번호

                    'KEY BAL 값 : 기본값-실제값-0

                    If rd기본수량1.Checked = True Then
                        X_STOCKVALUE = 1
                    ElseIf rd기본수량0.Checked = True Then
                        X_STOCKVALUE = 0
                    Else 'KEY 실제 재고값 : 
                        X_STOCKVALUE = 0
                        If m_nSTOCKTYPE = 1 Or m_nSTOCKTYPE = 3 Then
                            '본사재고 찾아서 대입
                            With tblBAL.DefaultView
                                nIDX引渡し = .Find(nPART)
                                If nIDX引渡し > -1 Then
                                    X_STOCKVALUE = .Item(nIDX引渡し).Item("재고")
                                End If
                            End With
                        End If

                        If m_nSTOCKTYPE = 2 Or m_nSTOCKTYPE = 3 Then
                            '매장의 재고
                            With tblBAL2.DefaultView
                                nIDX引渡し = .Find(nPART)
                                If nIDX引渡し > -1 Then
                                    ' Walks forward from the first match until PART changes,
                                    ' adding 금액 for rows whose 지점 is in m_OUTARR. With rows for
                                    ' branches 3 and 5 holding 2 and 4, and m_OUTARR = {3}, only 2
                                    ' is added.
                                    For TmpIdx = nIDX引渡し To .Count - 1
                                        If .Item(TmpIdx).Item("PART") <> nPART Then Exit For
                                        If Array.IndexOf(m_OUTARR, .Item(TmpIdx).Item("지점")) > -1 Then '포함되는지찾기
                                            X_STOCKVALUE = X_STOCKVALUE + UTIL.NullToNum(.Item(TmpIdx).Item("금액"))
                                        End If
                                    Next
                                End If
                            End With
                        End If
                    End If
                    '-------------------------------------------------------------------------------------------------------------
                    fpS.Cells(intFindMAS, fp유틸.pos("선택", True, True)).Value = False
                    fpS.Cells(intFindMAS, fp유틸.pos("부품코드", True, True)).Text = .Item("X품목코드")
                    fpS.Cells(intFindMAS, fp유틸.pos("부품명", True, True)).Text = .Item("X품목명")
                    fpS.Cells(intFindMAS, fp유틸.pos("규격", True, True)).Text = .Item("X단위") & "" & .Item("X단위") '엄연히안보여줌
                    fpS.Cells(intFindMAS, fp유틸.pos("인덱스", True, True)).Text = .Item("X인덱스")
                    ' Zero or negative stock leaves 수량 blank instead of writing a number.
                    If X_STOCKVALUE > 0 Then
                        fpS.Cells(intFindMAS, fp유틸.pos("수량", True, True)).Text = UTIL.TRA(X_STOCKVALUE, "#,###,###,###,###,##0", , -1, -1)
                    End If
                    fpS.Cells(intFindMAS, fp유틸.pos("공급받는자전화", True, True)).Text = UTIL.NullToStr(.Item("X공급받는자전화"))
                    fpS.Cells(intFindMAS, fp유틸.pos("공급받는자사업자번호", True, True)).Text = UTIL.NullToStr(.Item("X공급받는자사업자번호"))
                    fpS.Cells(intFindMAS, fp유틸.pos("공급받는자메모", True, True)).Text = UTIL.NullToStr(.Item("X공급받는자메모"))

                    ' Cleared on every search because the sheet rows are reused from the previous
                    ' result.
                    fpS.Cells(intFindMAS, fp유틸.pos("바코드1", True, True)).Text = ""
                    fpS.Cells(intFindMAS, fp유틸.pos("바코드", True, True)).Text = ""
                    fpS.Cells(intFindMAS, fp유틸.pos("바코드3", True, True)).Text = ""
                    fpS.Cells(intFindMAS, fp유틸.pos("바코드4", True, True)).Text = ""
                    fpS.Cells(intFindMAS, fp유틸.pos("바코드5", True, True)).Text = ""

                    fpS.Cells(intFindMAS, fp유틸.pos("거래명세표상단메세지", True, True)).Text = ""

                    ' Label barcode data comes from X인덱스 and the memo, each passed through F바코드체크.
                    fpS.Cells(intFindMAS, fp유틸.pos("바코드정보1", True, True)).Text = UTIL.F바코드체크(.Item("X인덱스"))
                    fpS.Cells(intFindMAS, fp유틸.pos("바코드정보2", True, True)).Text = UTIL.F바코드체크(UTIL.NullToStr(.Item("X공급받는자메모")))
                    fpS.Cells(intFindMAS, fp유틸.pos("바코드정보3", True, True)).Text = UTIL.NullToStr(.Item("X공급받는자전화"))
                    fpS.Cells(intFindMAS, fp유틸.pos("바코드정보4", True, True)).Text = UTIL.NullToStr(.Item("X공급받는자사업자번호"))
                    fpS.Cells(intFindMAS, fp유틸.pos("바코드정보5", True, True)).Text = UTIL.NullToStr(.Item("X공급받는자사업자번호"))


                    ' Word wrap lets line breaks in the memo show up in 특기사항.
                    If ck줄바꿈인식.Checked = True Then
                        fpS.Cells(intFindMAS, fp유틸.pos("특기사항", True, True)).CellType = util_Farpoint.TxtCellWordwrap 'KEY 줄바꿈인식 : 특수문자\n보낸다
                    End If
                    fpS.Cells(intFindMAS, fp유틸.pos("특기사항", True, True)).Text = UTIL.NullToStr(.Item("X공급받는자메모"))
                    fpS.Cells(intFindMAS, fp유틸.pos("규격1", True, True)).Text = "1) " & UTIL.TRA(.Item("X단가1"), config.xxPICPR, , -1, -1).Trim
                    fpS.Cells(intFindMAS, fp유틸.pos("규격2", True, True)).Text = "2) " & UTIL.TRA(.Item("X단가2"), config.xxPICPR, , -1, -1).Trim
                    fpS.Cells(intFindMAS, fp유틸.pos("규격3", True, True)).Text = "3) " & UTIL.TRA(.Item("X단가3"), config.xxPICPR, , -1, -1).Trim
                    fpS.Cells(intFindMAS, fp유틸.pos("규격4", True, True)).Text = "4) " & UTIL.TRA(.Item("X단가4"), config.xxPICPR, , -1, -1).Trim
                    fpS.Cells(intFindMAS, fp유틸.pos("규격5", True, True)).Text = "5) " & UTIL.TRA(.Item("X단가5"), config.xxPICPR, , -1, -1).Trim
                    fpS.Cells(intFindMAS, fp유틸.pos("규격6", True, True)).Text = "6) " & UTIL.TRA(.Item("X단가6"), config.xxPICPR, , -1, -1).Trim

                    Select Case m_nPICOPT
                        Case 2 : fpS.Cells(intFindMAS, fp유틸.pos("단가", True, True)).Text = UTIL.TRA(.Item("X단가2"), config.xxPICPR, , -1, -1)
                        Case 3 : fpS.Cells(intFindMAS, fp유틸.pos("단가", True, True)).Text = UTIL.TRA(.Item("X단가3"), config.xxPICPR, , -1, -1)
                        Case 4 : fpS.Cells(intFindMAS, fp유틸.pos("단가", True, True)).Text = UTIL.TRA(.Item("X단가4"), config.xxPICPR, , -1, -1)
                        Case 5 : fpS.Cells(intFindMAS, fp유틸.pos("단가", True, True)).Text = UTIL.TRA(.Item("X단가5"), config.xxPICPR, , -1, -1)
                        Case 6 : fpS.Cells(intFindMAS, fp유틸.pos("단가", True, True)).Text = UTIL.TRA(.Item("X단가6"), config.xxPICPR, , -1, -1)
                        Case Else : fpS.Cells(intFindMAS, fp유틸.pos("단가", True, True)).Text = UTIL.TRA(.Item("X단가1"), config.xxPICPR, , -1, -1)
                    End Select
                    ' The VAT-inclusive price is read back from the 단가 cell text and multiplied by
                    ' 1.1. A 단가 that drVAL reads as 1000 becomes 1100, formatted with xxPICPR.
                    fpS.Cells(intFindMAS, fp유틸.pos("부가세포함단가", True, True)).Text = UTIL.TRA(UTIL.drVAL(fpS.Cells(intFindMAS, fp유틸.pos("단가", True, True)).Text, True) * 1.1, config.xxPICPR, , -1, -1)
                    ' 공급가액 and 세액 copy the 단가 and 부가세포함단가 cells with a backslash in front, so
                    ' those two cells must be written first.
                    fpS.Cells(intFindMAS, fp유틸.pos("공급가액", True, True)).Text = "\" & fpS.Cells(intFindMAS, fp유틸.pos("단가", True, True)).Text.Trim
                    fpS.Cells(intFindMAS, fp유틸.pos("세액", True, True)).Text = "\" & fpS.Cells(intFindMAS, fp유틸.pos("부가세포함단가", True, True)).Text.Trim

                    ' Runs one more read per item on the open connection, so conn must stay open
                    ' until the loop ends.
                    fpS.Cells(intFindMAS, fp유틸.pos("소매가", True, True)).Text = UTIL.TRA(ItemUT.ItemReadFast(conn, "소매가", nPART, False, False), config.xxPICEA, , -1, -1)

                End If
            End With
        Next

        Finally
            conn.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End Try

        fpS.RowCount = intFindMAS + 1

        ' Every 선택 cell was just set to False, so the total recomputed here comes out as zero.
        Call qty변동()

        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub fp_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell

        Dim ACTIVEROWS As Integer = fpS.ActiveRowIndex
        Dim ACTIVECOLS As Integer = fpS.ActiveColumnIndex

        ' Column index 1 is hard-coded here rather than looked up through fp유틸.pos.
        If ACTIVECOLS = 1 Then
            fp.EditMode = True
        End If

    End Sub

    Private Sub fp_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ButtonClicked

        ' A button click in the 수량 column turns a zero quantity into 1 so that the row counts
        ' toward the total. The total is recounted for a click in any column.
        If e.Column = fp유틸.pos("수량", True, True) Then
            If UTIL.drVAL(fpS.Cells(e.Row, fp유틸.pos("수량", True, True)).Text, True) = 0 Then
                fpS.Cells(e.Row, fp유틸.pos("수량", True, True)).Text = 1
            End If
        End If

        qty변동()

    End Sub

    Private Sub qty변동()

        Dim t As Integer
        Dim i As Integer

        ' The label is only refreshed when PRG_SECURE returns True; otherwise it keeps its old
        ' text.
        If UTIL.PRG_SECURE(SECU0_XX5C0X, False) = True Then
            For t = 0 To fpS.RowCount - 1
                ' Sums 수량 over ticked rows only. Ticked rows of 2 and 3 plus an unticked row of 5
                ' give a total of 5.
                If fpS.Cells(t, fp유틸.pos("선택", True, True)).Value = True Then
                    i = i + UTIL.drVAL(fpS.Cells(t, fp유틸.pos("수량", True, True)).Text, True)
                End If
            Next
            lb인쇄수량합계.Text = "인쇄수량합계:" & UTIL.TRA(i, config.xxPICEA, , -1, -1)
        End If

    End Sub

    Private Sub fp_CellClick(sender As Object, e As CellClickEventArgs) Handles fp.CellClick

        If UTIL.BTNDOWN(2) = True Then

            ' A click on the 선택 header sets every row to the opposite of row 0's current state. If
            ' row 0 is ticked, all rows are cleared, so mixed ticks always end up uniform.
            If fpS.RowCount > 0 And e.ColumnHeader And e.Column = fp유틸.pos("선택", True, True) Then
                Dim tf As Boolean = Not fpS.Cells(0, fp유틸.pos("선택", True, True)).Value
                For i = 0 To fpS.RowCount - 1
                    fpS.Cells(i, fp유틸.pos("선택", True, True)).Value = tf
                Next
            End If
            qty변동()
        End If
    End Sub


End Class
