Imports System.Collections.Generic
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads card approvals from TA_wacard for the period in dt1 to dt2 into the fpS grid and
    ''' refreshes the summary labels. The query text depends on sumKind, the date-basis combo, the
    ''' search box and cb검색, and it is wrapped with the seqNo condition before it is run. Each row
    ''' gets a key, dates followed by weekday text, formatted amounts, a status message and colours,
    ''' and feeds running totals. Positional parameters are collected in sqlParams while the text is
    ''' built, so their order must match the order of the placeholders.
    ''' </summary>
    Private Sub LoadCardList()
        Dim dt시작일 As String
        Dim dt끝일 As String
        ' dTot and dTotCnt take every row's 총금액 and count, whatever its sign or status.
        Dim dTot As Decimal, dTotCnt As Decimal

        ' dGSum and dGCnt take rows with non-negative 총금액; dTotG and dTotGCnt take rows where
        ' 구래처건수 is at most 0 and 전표생성유무 is 0.
        Dim dGSum As Decimal, dGCnt As Decimal, dTotG As Decimal, dTotGCnt As Decimal
        Dim dCancSum As Decimal, dCancCnt As Decimal

        ' Leaving here keeps the grid and labels as they were.
        If gm.CheckDB(C_ADO_CONN) = False Then Exit Sub

        dt시작일 = J_config.J_DTOC(dt1.Value, False, 0)
        dt끝일 = J_config.J_DTOC(dt2.Value, False, 0)
        Dim clt일자 As String

        ' The date column is always one of two fixed names, because it is concatenated into the
        ' SQL text rather than bound.
        If cb일자기준.Text = "승인일자" Then
            clt일자 = "승인일자"
        Else
            clt일자 = "전송일자"
        End If
        Dim mysearch As String = MainUt.F순상호(Me.tb검색.Text.Trim)
        Dim sqlParams As New List(Of Object)

        Dim da As New OleDbDataAdapter
        Dim cb As OleDbCommandBuilder

        Dim conn As New OleDbConnection(config.ConnStr)
        Dim dt As DataTable
        Dim str As String
        Dim strSQL As String

        ' Only the Else branch adds parameters, two of them, matching its two placeholders.
        Select Case sumKind
            Case "일자별합계"
                strSQL = " SELECT 업체코드,가승인번호,승인일자,승인시간,전송일자,전송시간,사업자번호,거래처명,승인금액,세액 " & _
                    " FROM TA_wacard WHERE " & clt일자 & " BETWEEN '" & dt시작일 & "' AND '" & dt끝일 & "' AND " & _
                    " " & clt일자 & "<='" & dt끝일 & "' "
            Case "거래처별합계"
                strSQL = " SELECT 업체코드,SUM(승인금액) as 승인금액,SUM(세액) as 세액 " & _
                    " FROM TA_wacard WHERE " & clt일자 & " BETWEEN '" & dt시작일 & "' AND '" & dt끝일 & "'  " & _
                    " GROUP BY 업체코드 "
            Case Else
                strSQL = " SELECT A.업체코드,A.업체명,a.가승인번호,a.승인일자,a.승인시간,A.전송일자,A.전송시간,A.사업자번호,A.거래처명,A.승인금액,A.세액,A.순상호 " & _
                    " , b.업체코드 as 검색업체코드,b.업태,b.종목,B.대표자,B.순상호 as 거래처순상호,B.사업장주소 " & _
                    " FROM TA_wacard A LEFT OUTER JOIN TC_거래처 B " & _
                    " ON A.업체코드=B.업체코드 AND A.사업자번호=b.사업자등록번호 " & _
                    " WHERE " & clt일자 & " BETWEEN '" & dt시작일 & "' AND '" & dt끝일 & "' " & _
                    " AND " & clt일자 & "<>? AND '" & dt끝일 & "'>=" & clt일자 & " AND ?<>'' "
                ' The first placeholder is compared with the date column and the second with '',
                ' and both receive sumKind.
                sqlParams.Add(sumKind)
                sqlParams.Add(sumKind)
        End Select

        Dim is상세 As Boolean = (sumKind <> "일자별합계" AndAlso sumKind <> "거래처별합계")

        ' Seven placeholders are added after any sumKind ones, so the bound values follow the text
        ' order.
        If mysearch <> "" AndAlso is상세 Then
            strSQL = strSQL & " AND (거래처명 LIKE ? " & _
                                        " OR B.순상호 LIKE ? " & _
                                        " OR A.순상호 LIKE ? " & _
                                        " OR A.가승인번호 LIKE ? " & _
                                        " OR B.업태 LIKE ? " & _
                                        " OR B.종목 LIKE ? " & _
                                        " OR B.대표자 LIKE ? " & _
                                   ") "
            ' A search of "abc" becomes "%abc%", which matches that text anywhere in each of the
            ' seven columns.
            Dim likeValue As String = "%" & mysearch & "%"
            Dim k As Integer
            For k = 1 To 7
                sqlParams.Add(likeValue)
            Next

        End If

        ' Index 1 keeps only rows with non-zero 금액 in the detail mode; every other case adds no condition.
        Select Case Me.cb검색.SelectedIndex

            Case 0

            Case 1
                If is상세 Then strSQL = strSQL + " AND a.금액 <> 0 "

            Case Else

        End Select

        ' The inner query becomes derived table X, so the seqNo condition and the ascending sort
        ' on the chosen date column apply to its output.
        str = "SELECT * FROM ( " & strSQL & ") X " & _
            " WHERE " & vbCr & seqNo & vbCr & _
            " ORDER BY " & clt일자 & " ASC "
        Dim selCmd As New OleDbCommand(str, conn)
        ' OleDb binds "?" placeholders by position, so the name passed here does not matter; only
        ' the order of the list does.
        For Each p As Object In sqlParams
            selCmd.Parameters.AddWithValue("?", p)
        Next
        da = New OleDbDataAdapter(selCmd)
        cb = New OleDbCommandBuilder(da)

        dt = New DataTable
        da.Fill(dt)
        Dim i As Integer
        Dim zkey As String
        ' Setting the count to zero first drops the previous load's rows before the grid is sized
        ' to the new result.
        fpS.RowCount = 0

        fpS.RowCount = dt.Rows.Count
        Me.JProgressBar.Maximum = dt.Rows.Count
        Dim jj As Integer
        '-- 건수가 있는 데이타만
        If dt.DefaultView.Count > 0 Then
            Me.lb카드내역안내.Visible = False

            ' The percentage is computed only inside this branch, so Maximum is never zero here;
            ' at Value 50 and Maximum 200, jj is 50 / 200 * 100 = 25.
            jj = Me.JProgressBar.Value / Me.JProgressBar.Maximum * 100
            For i = 0 To dt.DefaultView.Count - 1
                Me.JProgressBar.PerformStep()
                jj = Me.JProgressBar.Value / Me.JProgressBar.Maximum * 100
                Me.lbPer.Text = jj.ToString + " %"

                With dt.DefaultView(i)
                    ' PrepareRow runs before any cell of row i is written.
                    PrepareRow(i)

                    ' The key joins 가승인번호 with 업체코드 and 사업자번호, each passed through STRZERO at
                    ' width 12, and seqNo at width 5.
                    zkey = util.NullToStr(.Item("가승인번호"))
                    zkey = zkey & util.STRZERO(util.drVAL(util.NullToStr(.Item("업체코드")), True), 12)
                    zkey = zkey & util.STRZERO(util.drVAL(util.NullToStr(.Item("사업자번호")), True), 12)
                    zkey = zkey & util.STRZERO(seqNo, 5)

                    fpS.Cells(i, colMap.pos("전송키", True, True)).Text = zkey
                    ' Each row gets its own combo cell type offering blank or 거부, and its 거부버튼
                    ' cell stays editable.
                    Dim withe As String() = {"", "거부"}
                    Dim cbCell As New ComboBoxCellType
                    cbCell.Items = withe
                    fpS.Cells(i, colMap.pos("거부버튼", True, True)).CellType = cbCell
                    fpS.Cells(i, colMap.pos("선택", True, True)).Value = "0"
                    fpS.Cells(i, colMap.pos("거부버튼", True, True)).Locked = False
                    Dim dstr1 As String

                    dstr1 = util.NullToStr(.Item("승인일자"))
                    ' The parsed date is used only to get the weekday text from util.YOIL; the
                    ' cell shows the original string followed by that text and ")".
                    Dim dt1 As DateTime = DateTime.Parse(dstr1)

                    Dim dstr2 As String

                    dstr2 = util.NullToStr(.Item("전송일자"))
                    Dim dt2 As DateTime = DateTime.Parse(dstr2)

                    fpS.Cells(i, colMap.pos("승인일자", True, True)).Value = dstr1 + " " + util.YOIL(dt1, False) + ")"
                    fpS.Cells(i, colMap.pos("전송일자", True, True)).Value = dstr2 + " " + util.YOIL(dt2, False) + ")"
                    fpS.Cells(i, colMap.pos("승인시간", True, True)).Value = util.NullToStr(.Item("승인시간"))
                    fpS.Cells(i, colMap.pos("전송시간", True, True)).Value = util.NullToStr(.Item("전송시간"))
                    fpS.Cells(i, colMap.pos("가승인번호", True, True)).Value = util.NullToStr(.Item("가승인번호"))
                    fpS.Cells(i, colMap.pos("승인금액", True, True)).Value = util.TRA(util.drVAL(util.NullToStr(.Item("승인금액")), True), "######################", "######################", 0, -1)
                    fpS.Cells(i, colMap.pos("세액", True, True)).Value = util.TRA(util.drVAL(util.NullToStr(.Item("세액")), True), "######################", "######################", 0, -1)
                    fpS.Cells(i, colMap.pos("총금액", True, True)).Value = util.TRA(util.drVAL(util.NullToStr(.Item("총금액")), True), "######################", "######################", 0, -1)

                    fpS.Cells(i, colMap.pos("승인금액", True, True)).ForeColor = Color.Black

                    fpS.Cells(i, colMap.pos("오류메세지", True, True)).ForeColor = Color.Black

                    Dim dstr3 As String

                    dstr3 = util.NullToStr(.Item("전표입력일자"))
                    fpS.Cells(i, colMap.pos("전표입력일자", True, True)).Value = If(dstr3 = "", "", dstr3 + " " + util.YOIL(DateTime.Parse(dstr3), False) + ")")
                    fpS.Cells(i, colMap.pos("결의번호", True, True)).Value = util.NullToStr(.Item("결의번호"))

                    ' The test reads the amount back from the formatted cell; a zero amount leaves
                    ' the message empty.
                    If (util.drVAL(Me.fpS.Cells(i, colMap.pos("승인금액", True, True)).Value, True) > 0 Or util.drVAL(Me.fpS.Cells(i, colMap.pos("승인금액", True, True)).Value, True) < 0) Then

                        ' At most 0 for 구래처건수 with 전표생성유무 0 is flagged in OrangeRed; with 전표생성유무 1
                        ' it shows 신거래처종료; any other case shows the 구래처건수 count itself.
                        If (util.NullToNum(.Item("구래처건수")) <= 0 And util.NullToNum(.Item("전표생성유무")) = 0) Then
                            Me.fpS.Cells(i, colMap.pos("오류메세지", True, True)).Text = "거래처구분오류"
                            Me.fpS.Cells(i, colMap.pos("승인금액", True, True)).ForeColor = Color.OrangeRed
                            Me.fpS.Cells(i, colMap.pos("총금액", True, True)).ForeColor = Color.OrangeRed
                        ElseIf (util.NullToNum(.Item("구래처건수")) <= 0 And util.NullToNum(.Item("전표생성유무")) = 1) Then ' 신거래처 종료 시 
                            Me.fpS.Cells(i, colMap.pos("오류메세지", True, True)).Text = "신거래처종료"
                        Else
                            Me.fpS.Cells(i, colMap.pos("오류메세지", True, True)).Text = util.NullToNum(.Item("구래처건수"))
                        End If
                    Else
                        Me.fpS.Cells(i, colMap.pos("오류메세지", True, True)).Text = ""
                    End If

                    ' The totals use 총금액 from the data row, not the formatted cell.
                    Dim 총금액 As Decimal = util.NullToNum(.Item("총금액"))

                    dTot += 총금액
                    dTotCnt += 1
                    ' This uses the same condition as the error message but ignores the amount, so
                    ' rows with zero amount are counted too.
                    If (util.NullToNum(.Item("구래처건수")) <= 0 And util.NullToNum(.Item("전표생성유무")) = 0) Then
                        dTotG += 총금액
                        dTotGCnt += 1
                    End If

                    ' 총금액 of -3000 adds 3000 to dCancSum and 1 to dCancCnt; a zero amount counts
                    ' as a purchase.
                    If 총금액 < 0 Then
                        fpS.Cells(i, colMap.pos("총금액", True, True)).ForeColor = Color.FromArgb(255, 0, 6)

                        dCancSum += System.Math.Abs(총금액)
                        dCancCnt += 1
                    Else
                        dGSum += 총금액
                        dGCnt += 1
                        fpS.Cells(i, colMap.pos("총금액", True, True)).ForeColor = Color.Black
                    End If

                    fpS.Cells(i, colMap.pos("완료구분", True, True)).BackColor = doneColor
                    fpS.Cells(i, colMap.pos("완료구분", True, True)).Locked = True

                    ' The attachName field is cleared and then reloaded for each row before
                    ' SetAttachCell reads it.
                    Me.attachName = ""
                    '첨부파일

                    Me.attachName = util.NullToStr(.Item("첨부파일명"))
                    SetAttachCell(Me.fpS, i, Me.attachName)
                    fpS.Cells(i, colMap.pos("첨부파일명", True, True)).Text = Me.attachName
                    Me.fpS.Cells(i, colMap.pos("구래처건수", True, True)).Value = util.NullToNum(.Item("구래처건수"))

                    fpS.Cells(i, colMap.pos("순번", True, True)).Text = util.NullToNum(.Item("순번"))
                    fpS.Cells(i, colMap.pos("전표생성유무", True, True)).Text = util.NullToNum(.Item("전표생성유무"))
                    fpS.Cells(i, colMap.pos("건수구분", True, True)).Text = util.NullToStr(.Item("건수구분"))

                    fpS.Cells(i, colMap.pos("승인금액", True, True)).BackColor = Color.White

                    ' Posted rows get grey text and lockedColor on every column; cancelled rows
                    ' only get the background.
                    If util.NullToNum(.Item("전표생성유무")) = 1 Then
                        Dim x As Integer

                        For x = 0 To fpS.ColumnCount - 1
                            fpS.Cells(i, x).ForeColor = Color.Gray
                            fpS.Cells(i, x).BackColor = lockedColor

                        Next
                    End If

                    If util.NullToNum(.Item("취소유무")) > 0 Then
                        Dim x As Integer

                        For x = 0 To fpS.ColumnCount - 1
                            fpS.Cells(i, x).BackColor = lockedColor
                        Next
                    End If

                    ' This runs after both row-wide colourings, so the 거부버튼 combo keeps its white
                    ' background.
                    fpS.Cells(i, colMap.pos("거부버튼", True, True)).BackColor = Color.White
                    fpS.Cells(i, colMap.pos("거부버튼", True, True)).ForeColor = Color.Black
                End With
            Next
        Else
            ' With no rows, the grid stays at zero rows and every total label shows zero.
            Me.lb카드내역안내.Visible = True
            lb카드내역안내.Text = "카드내역 및 전송내역이 없는데 통합조회합니다."
            MsgBox("요청하신 기간에 카드인식 데이터가 없습니다. 기간을 조정해 주시기 바랍니다.")
        End If
        Dim iCol As Integer
        ' Columns 0 to lastInputCol are repainted with C_INPUT_COLOR on every row after the loop,
        ' overriding the lockedColor, doneColor and white set above for those columns.
        For iCol = 0 To lastInputCol
            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, iCol).BackColor = ColorTranslator.FromHtml(C_INPUT_COLOR)
            Next
        Next
        Me.lb총금액.Text = util.TRA(dTot, "###,###,###,###", "###,###,###,###", -1, -1).Trim
        ' lb총_건수 and lb총건수 both show the same total count.
        Me.lb총_건수.Text = util.TRA(dTotCnt, "###,###,###,###", "###,###,###,###", -1, -1).Trim
        Me.lb총매입금액.Text = util.TRA(dGSum, "###,###,###,###", "###,###,###,###", -1, -1).Trim
        Me.lb총매입_건수.Text = util.TRA(dGCnt, "###,###,###,###", "###,###,###,###", -1, -1).Trim
        Me.lb총취소금액.Text = util.TRA(dCancSum, "###,###,###,###", "###,###,###,###", -1, -1).Trim
        Me.lb총취소_건수.Text = util.TRA(dCancCnt, "###,###,###,###", "###,###,###,###", -1, -1).Trim
        Me.lb총가수금.Text = util.TRA(dTotG, "###,###,###,###", "###,###,###,###", -1, -1).Trim
        Me.lb총가수금_건수.Text = util.TRA(dTotGCnt, "###,###,###,###", "###,###,###,###", -1, -1).Trim
        Me.lb총건수.Text = util.TRA(dTotCnt, "###,###,###,###", "###,###,###,###", -1, -1).Trim

        ' Fill opens and closes the connection on its own when it starts closed, so this close
        ' only matters if it was left open.
        conn.Close()
        Me.UpdateView()
        Me.lbColor거래처중복.Visible = False
        Me.lb거래처중복.Visible = False


    End Sub


End Class
