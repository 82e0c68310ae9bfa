' Event handlers for the card history form. They load stored card lines into the grid, save layout
' strings, shift the date range, start searches and switch the company. zlj reads rows for the
' current dates, company key and card name, and places each value through f그리드.pos. It totals
' approvals and cancellations separately. The date buttons only set dt1 and dt2; nothing is
' queried until a search button runs. The handlers share n사업자번호키, c사업자번호, the layout strings and
' isErrorExist, which JTimerChkError watches.
Imports System.Data.OleDb
Partial Public Class J_LandefenCard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In rb여신 mode, F그리드정의 both builds the grid and loads the rows. Otherwise one specific combo
    ''' value stops with a message, and any other card goes to zlj. F작업중표시(False) is reached on
    ''' every path.
    ''' </summary>
    Private Sub bt저장된계좌조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장된계좌조회.Click
        F작업중표시(True)
        If rb여신.Checked = True Then
            F그리드정의()
        ElseIf cb카드명.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132364) Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132376))
            F작업중표시(False)
            Exit Sub
        Else
            zlj()
        End If
        F작업중표시(False)
    End Sub

    Private Sub zlj()
        ' The whole body runs only when this check returns True. Otherwise the grid and labels are
        ' left as they were.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(11676) Then
            Dim s010015 As String = J_DTOC(dt1.Value, True, 0)
            Dim s010015_to As String = J_DTOC(dt2.Value, True, 0)
            Dim s카드명 As String = After(cb카드명.Text, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131406))
            Dim adpt_1 As New OleDbDataAdapter
            Dim CBD_1 As OleDbCommandBuilder
            Dim cnn_1 As New OleDbConnection(config.ConnStr)
            ' The two dates, the company key and the card name are joined straight into the SQL
            ' text between fixed pieces. Their text must therefore match the stored formats
            ' exactly.
            Dim sSql As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131414) + s010015 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131512) + s010015_to + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131530) + CStr(n사업자번호키) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131568) + s카드명 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131608)
            adpt_1 = New OleDbDataAdapter(sSql, cnn_1)
            CBD_1 = New OleDbCommandBuilder(adpt_1)
            Dim DTb_1 As New DataTable
            Dim DTb_Row_1 As DataRowView
            adpt_1.Fill(DTb_1)
            ' Setting RowCount to 0 before the new count drops the previous card's rows, so none
            ' of their contents survive into this result.
            fpS.RowCount = 0
            fpS.RowCount = DTb_1.Rows.Count
            JProgressBar.Maximum = DTb_1.Rows.Count
            Dim cng As Integer
            Dim 건수 As Decimal
            Dim amt As Decimal
            Dim tot_Amount As Decimal
            Dim tot_cancel_Amount As Decimal
            Dim tot_cancel_count As Decimal
            Dim yymmdd, view_day, hhmiss As String
            Dim autorization_no As String
            If DTb_1.DefaultView.Count > 0 Then
                lb카드내역안내.Visible = False
                ' CInt rounds half to even. For example, 1 step of 8 gives 12.5, which is shown as
                ' 12.
                cng = CInt(JProgressBar.Value / JProgressBar.Maximum * 100)
                For i1 = 0 To DTb_1.DefaultView.Count - 1
                    JProgressBar.PerformStep()
                    cng = CInt(JProgressBar.Value / JProgressBar.Maximum * 100)
                    lbPer.Text = cng.ToString + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131686)
                    DTb_Row_1 = DTb_1.DefaultView(i1)
                    yymmdd = NullToStr(DTb_Row_1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131692)))
                    ' The date is taken as characters 0–3, 4–5 and 6–7 joined with separators. A
                    ' value shorter than eight characters throws from Substring.
                    view_day = yymmdd.Substring(0, 4) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131710) + yymmdd.Substring(4, 2) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131716) + yymmdd.Substring(6, 2)
                    fpS.Cells(i1, f그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131722), True, True)).Value = view_day + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131734) + YOIL(Date.Parse(view_day), False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131740)
                    hhmiss = NullToStr(DTb_Row_1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131746)))
                    ' The time is cut the same way into characters 0–1, 2–3 and 4–5, so it needs
                    ' at least six characters.
                    fpS.Cells(i1, f그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131764), True, True)).Value = hhmiss.Substring(0, 2) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131776) + hhmiss.Substring(2, 2) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131782) + hhmiss.Substring(4, 2)
                    fpS.Cells(i1, f그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131788), True, True)).Value = NullToStr(DTb_Row_1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131800)))
                    autorization_no = NullToStr(DTb_Row_1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131820)))
                    ' One fixed substring is removed from the authorization number first. Pieces
                    ' starting at offsets 0, 4 and 6 are then joined with separators, so the
                    ' character at offset 3 never appears.
                    autorization_no = autorization_no.Replace(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131836), "")
                    fpS.Cells(i1, f그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131842), True, True)).Value = SUBS(autorization_no, 0, 3) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131862) + SUBS(autorization_no, 4, 2) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131868) + SUBS(autorization_no, 6, 5)
                    fpS.Cells(i1, f그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131874), True, True)).Value = TRA(drVAL(NullToStr(DTb_Row_1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131886))), True), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131902), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131936), 0, -1)
                    fpS.Cells(i1, f그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131942), True, True)).Value = TRA(drVAL(NullToStr(DTb_Row_1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131952))), True), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131962), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2131996), 0, -1)
                    fpS.Cells(i1, f그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132002), True, True)).Value = NullToStr(DTb_Row_1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132014)))
                    fpS.Cells(i1, f그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132030), True, True)).Value = NullToStr(DTb_Row_1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132042)))
                    fpS.Cells(i1, f그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132058), True, True)).Value = NullToStr(DTb_Row_1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132070)))
                    건수 = 건수 + 1
                    amt = NullToNum(DTb_Row_1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132092)))
                    fpS.Cells(i1, f그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132108), True, True)).Value = NullToStr(DTb_Row_1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132116)))

                    ' The cancel test compares the cell just written with a fixed value. Matching
                    ' rows turn red and add only to the cancel totals; other rows add to
                    ' tot_Amount. Unlike F그리드정의, cancellations are not netted out of the main
                    ' total. For example, 10000 approved and 3000 cancelled give 합계 10000, 취소합계
                    ' 3000, 건수 2 and 취소건수 1.
                    If fpS.Cells(i1, f그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132132), True, True)).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132140) Then
                        fpS.Cells(i1, f그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132148), True, True)).ForeColor = System.Drawing.Color.FromArgb(&HFF, &H0, &H6)
                        tot_cancel_Amount += amt
                        tot_cancel_count += 1
                    Else
                        fpS.Cells(i1, f그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132156), True, True)).ForeColor = Color.Black
                        tot_Amount += amt
                    End If
                Next i1
            Else
                ' With no rows, only the notice changes. The totals below then show zero.
                lb카드내역안내.Visible = True
                lb카드내역안내.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132164)
            End If

            lb합계.Text = TRA(tot_Amount, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132252), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132286), -1, -1).Trim + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132292)
            lb건수.Text = 건수 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132300)

            lb취소합계.Text = TRA(tot_cancel_Amount, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132308), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132342), -1, -1).Trim + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132348)
            lb취소건수.Text = tot_cancel_count & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132356)

            F진행바초기화()

            F작업중표시(False)
        End If
    End Sub

#Region " 사용자정의 서브-함수 "
    ''' <summary>
    ''' Error paths set isErrorExist. Each tick that finds the flag resets the progress bar once and
    ''' clears the flag.
    ''' </summary>
    Private Sub JTimerChkError_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JTimerChkError.Tick
        ' 2014년9월 오류발생시 종료안되는 문제 해결
        If isErrorExist = True Then
            F진행바초기화()
            isErrorExist = False
        End If
    End Sub

    ''' <summary>
    ''' Here a True result returns early, which is the opposite sense of the check in zlj. The
    ''' form's height, width, top and left are encoded by drSTR as fixed-width fields of 4, 4, 5 and
    ''' 5 characters, 18 in all. Each column width follows as 3 characters, so 10 columns give 18 +
    ''' 30 = 48 characters.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(11680) Then Return
        Dim i As Integer
        Dim 칼럼배열 As String

        칼럼배열 = ""
        칼럼배열 += drSTR(Me.Height, 4)
        칼럼배열 += drSTR(Me.Width, 4)
        칼럼배열 += drSTR(Me.Top, 5)
        칼럼배열 += drSTR(Me.Left, 5)
        c폼배치 = 칼럼배열

        칼럼배열 = ""
        For i = 0 To fpS.Columns.Count - 1
            칼럼배열 += drSTR(fpS.Columns(i).Width, 3)
        Next
        ' The column widths are stored for the current mode only, while c폼배치 is shared by both
        ' modes.
        If rb여신.Checked = True Then
            c여신열폭 = 칼럼배열
            c여신저장배치 = c폼배치 + c여신열폭
        Else
            c카드사열폭 = 칼럼배열
            c카드사저장배치 = c폼배치 + c카드사열폭
        End If

        System.Windows.Forms.MessageBox.Show(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132402), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132434))
    End Sub
#End Region

    ''' <summary>
    ''' Keeps the first six characters of the date string one month before dt1 and appends a fixed
    ''' suffix. dt2 becomes ENDDAY of the new dt1. A failure is swallowed and leaves whichever date
    ''' was already set.
    ''' </summary>
    Private Sub bt전월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddMonths(-1), False, 0), 6) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132446))
            dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value, False, 0)))
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' DayOfWeek counts Sunday as 0. For a Wednesday (3), AddDays(-10) lands on the previous week's
    ''' Sunday, and dt2 is six days later, on Saturday.
    ''' </summary>
    Private Sub bt전주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전주.Click
        Dim 요일 As Integer
        요일 = dt1.Value.DayOfWeek
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays((-1 * 요일) - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Both ends become the single day before dt1.
    ''' </summary>
    Private Sub bt전일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The week is taken from x가상시계, not from dt1, and runs Sunday through Saturday. For a Friday
    ''' (5), the range is AddDays(-5) to AddDays(1).
    ''' </summary>
    Private Sub bt금주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금주.Click
        Dim 요일 As Integer
        요일 = x가상시계.DayOfWeek
        Try
            dt1.Value = CTOD(DTOC(x가상시계.AddDays(-1 * 요일), False, 0))
            dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - 요일), False, 0))
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' AddYears(0) leaves x가상시계 unchanged. Both dates keep its four-character year and take
    ''' different fixed suffixes.
    ''' </summary>
    Private Sub zlr(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132454))
            dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132470))
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' dt1 moves to the year before its own. dt2 reads the year back from the new dt1, so both ends
    ''' fall in the same year.
    ''' </summary>
    Private Sub zls(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132486))
            dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 4) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132502))
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The search runs for the mode in use, with the busy indicator shown around it.
    ''' </summary>
    Private Sub btDB검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDB검색.Click
        F작업중표시(True)
        If rb여신.Checked = True Then
            F여신내역조회()
        Else
            F카드사내역조회()
        End If
        F작업중표시(False)
    End Sub
    ''' <summary>
    ''' A True check returns early. After a company is saved, the grid and some labels are cleared;
    ''' the cancel labels are left as they were.
    ''' </summary>
    Private Sub btn회사변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn회사변경.Click
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(11684) Then Return
        Dim frm회사선택 As New 기초정보등록_회사선택
        frm회사선택.ShowDialog()
        If frm회사선택.isSaved = True Then
            fpS.RowCount = 0                  '여신내역조회 Sheet Clear
            lb조회일시.Text = ""              '조회일시 Clear
            lb안내.Text = ""
            lb건수.Text = ""
            lb합계.Text = ""

            ' A returned key of 1 reloads the company through F회사정보읽기. Any other key is copied
            ' from the dialog into n사업자번호키 and c사업자번호. In both cases the card list and credit ID
            ' are read again afterwards.
            If frm회사선택.send사업자번호Autokey = 1 Then
                F회사정보읽기()
            Else
                n사업자번호키 = frm회사선택.send사업자번호Autokey
                c사업자번호 = frm회사선택.send사업자번호
                lb회사정보.Text = frm회사선택.send상호 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132518) + frm회사선택.send사업자번호
            End If
            F카드목록읽기()
            F여신아이디표시()
            ' The notice label is shown in either mode, with text that depends on the selected
            ' mode.
            If rb카드사.Checked = True Then
                lb카드내역안내.Visible = True
                lb카드내역안내.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132524)
            Else
                lb카드내역안내.Visible = True
                lb카드내역안내.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2132612)
            End If

        End If
    End Sub

End Class
