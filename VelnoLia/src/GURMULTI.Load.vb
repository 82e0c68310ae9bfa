Imports FarPoint.Win.Spread
Imports ed6Ijd6V48tSg9p6EG
Partial Public Class GURMULTI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zeroed together with M_CNT2 whenever F초기화 runs.
    ''' </summary>
    Private M_CNT As Integer
    Private M_CNT2 As Integer
    ''' <summary>
    ''' Default layout string, used when nothing is saved under cfgCurr or when the saved string has
    ''' no column part.
    ''' </summary>
    Private cfgFix As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("GURMULTI.cfgFix")
    Private cfgCurr As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("GURMULTI.cfgCurr")
    ''' <summary>
    ''' Layout string as last loaded. FormTO compares the new layout against it so an unchanged
    ''' layout is not written back.
    ''' </summary>
    Private cfgHand As String
    Private Cfg품목 As String
    Private VA As Boolean
    Private fp품목 As fp유틸
    Private fp전표유틸 As fp유틸
    ''' <summary>
    ''' Selection keys from the caller. Each key is a customer text followed by a serial number
    ''' formatted to width 5.
    ''' </summary>
    Private mAL선택 As ArrayList
    Private m_수주만인쇄 As Boolean

    ''' <summary>
    ''' Opens the window with a caller's date range and a preset selection, then searches at once.
    ''' </summary>
    Public Sub F전표찾기(ByVal mDate1 As String, ByVal mDate2 As String, ByVal al선택 As ArrayList, ByVal is수주만인쇄 As Boolean)
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(9380) Then
            mAL선택 = al선택
            m_수주만인쇄 = is수주만인쇄
            F초기화()
            dt1.Value = CTOD(mDate1)
            dt2.Value = CTOD(mDate2)
            cb출력조건.SelectedIndex = 1
            cb정렬.SelectedIndex = 4
            Dim ii As Integer
            For ii = 0 To FpS.RowCount() - 1
                ' Builds the same key shape as mAL선택: the customer cell text from its third
                ' character on, plus the serial number.
                Dim query1거래처 As String = SUBS(FpS.Cells(ii, fp품목.pos("거래처", True, True)).Text, 3, 10000000)
                Dim query1일련번호 As Integer = drVAL(FpS.Cells(ii, fp품목.pos("일련번호", True, True)).Text, True)
                Dim intI As Integer = mAL선택.IndexOf(query1거래처 & drSTR(query1일련번호, 5))
                ' A row is marked selected only when its key is in the list. Every other row is
                ' explicitly cleared, so earlier marks never carry over.
                If intI > -1 Then
                    FpS.Cells(ii, fp품목.pos("선택", True, True)).Value = True
                Else
                    FpS.Cells(ii, fp품목.pos("선택", True, True)).Value = False
                End If
            Next
            ' Runs the search handler directly, as if the button were pressed.
            bt검색_Click(New Object, New System.EventArgs)
        End If
    End Sub

    Private Sub FormTO(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(9384) Then
        Else
            '화면모양 저장
            Dim ii As Integer
            ' Restoring the normal state first means the saved size and position are the restored
            ' bounds, not the maximized ones.
            Me.WindowState = FormWindowState.Normal
            Dim cfgChange As String = ""
            ' The layout is a fixed-width string: height (4), width (4), top (5), left (5), then 3
            ' characters per column width, then a 2-digit sort index. FpS화면복원 reads it back at the
            ' same offsets.
            cfgChange = cfgChange & drSTR(Me.Height, 4)     '폼높이
            cfgChange = cfgChange & drSTR(Me.Width, 4)      '폼넓이
            cfgChange = cfgChange & drSTR(Me.Top, 5)        '폼위치
            cfgChange = cfgChange & drSTR(Me.Left, 5)       '폼위치
            For ii = 0 To FpS.Columns.Count() - 1
                cfgChange = cfgChange & drSTR(FpS.Columns(ii).Width, 3)
            Next

            cfgChange = cfgChange & STRZERO(cb정렬.SelectedIndex, 2)
            cfgChange = cfgChange & DTOC4(dt1.Value) & DTOC4(dt2.Value)

            ' Writes to the configuration only when something differs from what was loaded.
            If cfgHand <> cfgChange Then cfg(cfgCurr, cfgChange)

        End If

    End Sub

    Private Sub FormCH(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Reinitializes only when no preset selection was passed, so a window prepared by F전표찾기
        ' keeps its state.
        If mAL선택.Count = 0 Then F초기화()
    End Sub

    Private Sub F초기화()
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(9388) Then
        Else

            Me.KeyPreview = True
            ' The FpDB and Fp전표 grids stay visible only when xTEST is set.
            If xTEST = False Then
                Me.FpDB.Visible = False
                Me.Fp전표.Visible = False
            End If
            If cfgFCOLOR = 0 Then
                FpS.ActiveSkin = BlackSkin
                Me.BackColor = SystemColors.Control
            Else
                FpS.ActiveSkin = YellowSkin
                Me.BackColor = cfg가변창바탕색
                F버튼색상처리(Me.BackColor, New Button() {bt거래처, bt검색, bt사원, bt인쇄, bt취소, bt환경})
            End If

            F그리드정의()
            fp품목 = fp검색창유틸 : fp전표유틸 = fp전표kp유틸
            FpS전표.DefaultStyle.CellType = TxtCell
            FpS전표.ColumnCount = fp전표유틸.fpS.ColumnCount
            ' Both pickers start no earlier than the first day of svSTARTYEAR. The default range
            ' is from the first to the last day of the month of x가상시계.
            dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "0101")
            dt1.Value = CTOD(DrLEFT(DTOC(x가상시계), 6) & "01")
            dt2.MinDate = dt1.MinDate
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계)))
            dt1.Format = DateTimePickerFormat.Custom
            dt1.CustomFormat = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759400)
            dt2.Format = DateTimePickerFormat.Custom
            dt2.CustomFormat = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759434)

            Dim arr출력조건() As String = New String() {enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759468), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759524)}
            ' A third output condition is offered only when F특수업종(24) is true.
            If F특수업종(24) Then arrStrADD(arr출력조건, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759576))
            cb출력조건.DataSource = arr출력조건
            cb출력조건.MaxDropDownItems = 20

            cb정렬.DataSource = New String() {enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759640), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759652), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759662), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759670), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759678), SaName(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759688)), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759696)}

            lb합계.Text = ""

            cb양식.DataSource = New String() {enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759710), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759726)}
            cb양식.SelectedIndex = 1

            cb품목합산인쇄.Items.Clear()
            cb품목합산인쇄.Items.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759746))
            cb품목합산인쇄.Items.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759770))
            cb품목합산인쇄.Items.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759796))
            cb품목합산인쇄.Items.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759826))
            cb품목합산인쇄.Items.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759854))
            cb품목합산인쇄.Items.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759876))

            ' Restores the saved item-summing choice.
            cb품목합산인쇄.SelectedIndex = cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759912), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759930), "")


            Me.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759936)
            bt사원.Text = SaName(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759974)) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759982)
            Me.ck사원별.Text = SaName(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1759994))
            ' Restoring after cb정렬 is filled lets the saved sort index be checked against its item
            ' count.
            FpS화면복원()
            ' VA is set only after the combos and the restore are done, so index changes during
            ' the first initialization do not trigger a sort.
            VA = True
            FpS.RowCount = 0
            M_CNT = 0
            M_CNT2 = 0
        End If
    End Sub
    Private Sub FpS화면복원()
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(9392) Then
        Else

            Dim jj As Integer, li_col As Integer
            Dim lc_window As String = ""

            ' Falls back to cfgFix when nothing usable is saved.
            cfgHand = cfgRead(cfgCurr, cfgFix, "")
            If cfgHand.Trim = "" Then cfgHand = cfgFix
            ' Passes the saved top (characters 9–13), left (14–18), width (5–8) and height (1–4)
            ' to F폼조정_독립.
            F폼조정_독립(Me, drVAL(SUBS(cfgHand, 9, 5)), drVAL(SUBS(cfgHand, 14, 5)), drVAL(SUBS(cfgHand, 5, 4)), drVAL(SUBS(cfgHand, 1, 4)))

            ' Everything from character 19 on is the per-column part. For example, with 10 columns
            ' the widths take the first 30 characters and the sort index the next 2.
            Cfg품목 = SUBS(cfgHand, 19)
            If Cfg품목.Trim.Length = 0 Then Cfg품목 = SUBS(cfgFix, 19)

            For jj = 0 To FpS.Columns.Count() - 1
                li_col = CInt(drVAL(SUBS(Cfg품목, jj * 3 + 1, 3)))
                ' A missing or non-positive width becomes 30, so no column is restored hidden.
                FpS.Columns(jj).Width = IIf(li_col <= 0, 30, li_col)
            Next


            lc_window = SUBS(Cfg품목, FpS.Columns.Count() * 3 + 1)

            ' The saved index is applied only if it is below the number of sort options.
            If drVAL(SUBS(lc_window, 1, 2)) < cb정렬.Items.Count Then cb정렬.SelectedIndex = Val(SUBS(lc_window, 1, 2))
        End If
    End Sub

    Private Sub dt1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        ' Turns the search button red with white text whenever the start date changes. The
        ' end-date handler does the same.
        bt검색.BackColor = System.Drawing.Color.Red
        bt검색.ForeColor = System.Drawing.Color.White
    End Sub

    Private Sub dt2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt2.ValueChanged
        bt검색.BackColor = System.Drawing.Color.Red
        bt검색.ForeColor = System.Drawing.Color.White
    End Sub

    Private Sub cb정렬_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb정렬.SelectedIndexChanged
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(9396) Then
            If VA = False Then Exit Sub
            Dim c As String
            ' Option 5 is the one whose label comes from SaName, so a fixed column key is used
            ' instead of its displayed text.
            If cb정렬.SelectedIndex = 5 Then
                c = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1760002)
            Else
                c = cb정렬.Text
            End If
            ' Three ascending keys: the chosen column first, then two fixed columns that break
            ' ties.
            Dim SortKeys(2) As SortInfo

            SortKeys(0) = New SortInfo(fp품목.pos(c, True, True), True, System.Collections.Comparer.Default)
            SortKeys(1) = New SortInfo(fp품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1760010), True, True), True, System.Collections.Comparer.Default)
            SortKeys(2) = New SortInfo(fp품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1760020), True, True), True, System.Collections.Comparer.Default)
            ' Sorts every row of the grid in place.
            FpS.SortRows(0, FpS.RowCount(), SortKeys)

        End If
    End Sub

End Class
