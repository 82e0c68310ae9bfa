Imports System.Drawing.Color
Imports enForce.ModProc

Partial Public Class VATMULTI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Customer code picked in bt거래처_Click or passed into XVAT_F거래검색; reset to 0 before each pick,
    ''' and it stays 0 when the picker returns nothing.
    ''' </summary>
    Private i선택거래처코드 As Integer
    Private s거래처명 As String
    ''' <summary>
    ''' Employee code from the first element MAINUT3.S_EDIT returns; a value below 1 means no
    ''' employee was chosen, and the rest of the pick is skipped.
    ''' </summary>
    Private i선택사원코드 As Integer
    ''' <summary>
    ''' Employee search text handed to S_EDIT: empty on a button click, the typed text after Enter,
    ''' then replaced by the chosen name.
    ''' </summary>
    Private s사원검색어 As String
    ''' <summary>
    ''' Passed with apis to util.cfgRead, and also used as the whole layout string whenever the
    ''' saved one is blank.
    ''' </summary>
    Private apir As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("VATMULTI.apir")
    Private apis As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("VATMULTI.apis")
    ''' <summary>
    ''' Layout string laid out as fixed-width slices: four numeric fields in its first 18
    ''' characters, then three characters per grid column, then the option flags.
    ''' </summary>
    Private s화면설정 As String
    Private s컬럼폭설정 As String
    ''' <summary>
    ''' Picker mode flag: the Enter-key handlers clear it before calling a picker, and every picker
    ''' call sets it back to True.
    ''' </summary>
    Private apiv As Boolean
    ''' <summary>
    ''' Every handler returns at once while this is False, so control changes made before it is set
    ''' neither sort, search nor mark the search button.
    ''' </summary>
    Private apix As Boolean
    ''' <summary>
    ''' Recomputed on every change of cb출력조건; True only for its second entry (index 1).
    ''' </summary>
    Private isVAT추가 As Boolean
    ''' <summary>
    ''' Its pos method turns a column name into a column index for every grid lookup here.
    ''' </summary>
    Private apjo As fp유틸

    Private Sub 설정불러오기()

        ' A blank saved layout falls back to apir, so the slices below always read the default
        ' rather than spaces.
        s화면설정 = util.cfgRead(apis, apir, "")
        If s화면설정.Trim = "" Then s화면설정 = apir
        ' The four numeric fields at character positions 1, 5, 9 and 14 are passed to
        ' MainUt.F폼조정_독립 in reverse slice order.
        MainUt.F폼조정_독립(Me, drVAL(SUBS(s화면설정, 9, 5), True), drVAL(SUBS(s화면설정, 14, 5), True), drVAL(SUBS(s화면설정, 5, 4), True), drVAL(SUBS(s화면설정, 1, 4), True), False)

        ' Everything from character 19 on holds column widths and then the option flags.
        s컬럼폭설정 = SUBS(s화면설정, 19, 10000000)
        ' If the saved string ends before character 19, the default's tail is used instead.
        If s컬럼폭설정.Trim.Length = 0 Then s컬럼폭설정 = SUBS(apir, 19, 10000000)

        Dim X, XX As Integer
        For X = 0 To FpS.Columns.Count - 1
            ' Column X reads its width from characters X*3+1 to X*3+3; for column 2 that is
            ' characters 7 to 9, so "085" gives width 85.
            XX = drVAL(SUBS(s컬럼폭설정, X * 3 + 1, 3), True)
            ' A blank, zero or negative field gives width 30, so no column is hidden by a short or
            ' damaged layout string.
            FpS.Columns(X).Width = IIf(XX <= 0, 30, XX)
        Next

        '추가조건
        Dim A정렬 As String : A정렬 = SUBS(s컬럼폭설정, FpS.Columns.Count * 3 + 1, 10000000)

        Dim temp As String : temp = SUBS(A정렬, 3, 20)
        '카드장부만
        ck카드장부포함.Checked = BooIF(SUBS(A정렬, 23, 1) = "O", True, False)
        '사업번호
        rd사업번호.Checked = BooIF(SUBS(A정렬, 24, 1) = "O", True, False)
        '자동검색
        ck자동검색.Checked = BooIF(SUBS(A정렬, 25, 1) <> "O", True, False)
        '합계금액0 표시
        ctm합계금액0표시.Checked = BooIF(SUBS(A정렬, 26, 1) <> "O", True, False)
        '관리코드표시
        rd관리코드.Checked = BooIF(SUBS(A정렬, 27, 1) = "O", True, False)
        'VATOFF 제외
        ckVATOff상호제외.Checked = BooIF(SUBS(A정렬, 28, 1) = "O", True, False)

    End Sub


    Private Sub cb정렬_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb정렬.SelectedIndexChanged
        ' Runs on each index change once the form is ready, and sorts the grid rows already loaded
        ' without searching again.
        If Not apix Then Exit Sub


        ' Holds up to three keys, all ascending with the default comparer; only the date order
        ' (index 1) fills the third slot.
        Dim SORT(2) As FarPoint.Win.Spread.SortInfo

        Select Case cb정렬.SelectedIndex

            Case 0
                ' Index 0 sorts on the columns named by xxSORT1 and xxSORT2 rather than a fixed
                ' name.
                SORT(0) = New FarPoint.Win.Spread.SortInfo(apjo.pos(xxSORT1, True, True), True, System.Collections.Comparer.Default)
                SORT(1) = New FarPoint.Win.Spread.SortInfo(apjo.pos(xxSORT2, True, True), True, System.Collections.Comparer.Default)
            Case 1
                SORT(0) = New FarPoint.Win.Spread.SortInfo(apjo.pos("거래일자", True, True), True, System.Collections.Comparer.Default)
                SORT(1) = New FarPoint.Win.Spread.SortInfo(apjo.pos("일련번호", True, True), True, System.Collections.Comparer.Default)
                SORT(2) = New FarPoint.Win.Spread.SortInfo(apjo.pos("순위1", True, True), True, System.Collections.Comparer.Default)
            Case 2

                SORT(0) = New FarPoint.Win.Spread.SortInfo(apjo.pos("체크여부", True, True), True, System.Collections.Comparer.Default)
                SORT(1) = New FarPoint.Win.Spread.SortInfo(apjo.pos("발행완료1", True, True), True, System.Collections.Comparer.Default)
            Case 3
                SORT(0) = New FarPoint.Win.Spread.SortInfo(apjo.pos("사원코드1", True, True), True, System.Collections.Comparer.Default)
                SORT(1) = New FarPoint.Win.Spread.SortInfo(apjo.pos("거래일자", True, True), True, System.Collections.Comparer.Default)
            Case 4
                SORT(0) = New FarPoint.Win.Spread.SortInfo(apjo.pos("품의번호1", True, True), True, System.Collections.Comparer.Default)
                SORT(1) = New FarPoint.Win.Spread.SortInfo(apjo.pos("거래일자", True, True), True, System.Collections.Comparer.Default)
            Case 5
                SORT(0) = New FarPoint.Win.Spread.SortInfo(apjo.pos("사업번호1", True, True), True, System.Collections.Comparer.Default)
                SORT(1) = New FarPoint.Win.Spread.SortInfo(apjo.pos("사업명1", True, True), True, System.Collections.Comparer.Default)
            Case 6
                SORT(0) = New FarPoint.Win.Spread.SortInfo(apjo.pos("전표번호1", True, True), True, System.Collections.Comparer.Default)
                SORT(1) = New FarPoint.Win.Spread.SortInfo(apjo.pos("거래처코드1", True, True), True, System.Collections.Comparer.Default)
            Case 7
                SORT(0) = New FarPoint.Win.Spread.SortInfo(apjo.pos("집계관리번호", True, True), True, System.Collections.Comparer.Default)
                SORT(1) = New FarPoint.Win.Spread.SortInfo(apjo.pos("금액", True, True), True, System.Collections.Comparer.Default)
            Case 8
                SORT(0) = New FarPoint.Win.Spread.SortInfo(apjo.pos("품목그룹1", True, True), True, System.Collections.Comparer.Default)
                SORT(1) = New FarPoint.Win.Spread.SortInfo(apjo.pos("품목코드1", True, True), True, System.Collections.Comparer.Default)
            Case 9
                SORT(0) = New FarPoint.Win.Spread.SortInfo(apjo.pos("관리코드", True, True), True, System.Collections.Comparer.Default)
                SORT(1) = New FarPoint.Win.Spread.SortInfo(apjo.pos("관리코드1", True, True), True, System.Collections.Comparer.Default)
        End Select

        ' Sorts every row from row 0, so any row selection or issued marks move along with their
        ' rows.
        FpS.SortRows(0, FpS.RowCount, SORT)

    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    Private Sub dt1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        If Not apix Then Exit Sub


        ' The red button shows that the rows on screen no longer match the criteria until the
        ' search runs again.
        bt검색.BackColor = Color.Red
        bt검색.ForeColor = Color.White
    End Sub


    Private Sub dt2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt2.ValueChanged
        If Not apix Then Exit Sub


        bt검색.BackColor = Color.Red
        bt검색.ForeColor = Color.White
    End Sub

    Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        ' Enter moves focus to the sort button first, then runs the customer picker with apiv
        ' False, so the typed text is searched instead of the button-click mode.
        If e.KeyValue = Keys.Enter Then
            bt정렬.Focus()
            e.Handled = True
            apiv = False
            bt거래처_Click(sender, e)
        End If
    End Sub

    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click

        Dim G As String()

        Cursor = Cursors.WaitCursor

        i선택거래처코드 = 0

        ' apiv tells G_EDIT whether the pick came from the button (True) or from Enter in the text
        ' box (False).
        G = MAINUT3.G_EDIT(0, tb거래처.Text, False, apiv, False, False)
        apiv = True
        ' The first element holds the code as text, compared here as a number; a result of 0
        ' leaves i선택거래처코드 at 0 and the text box unchanged.
        If G(0) > 0 Then
            i선택거래처코드 = G(0)
            s거래처명 = G(1)
            tb거래처.Text = s거래처명
            bt인쇄.Enabled = True
        End If

        ' The search button is marked even when nothing was picked, because i선택거래처코드 was already reset
        ' to 0.
        bt검색.BackColor = Color.Red
        bt검색.ForeColor = Color.White

        Cursor = Cursors.Arrow


    End Sub

    Private Sub tb사원_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb사원.KeyUp
        If e.KeyValue = Keys.Enter Then

            e.Handled = True
            apiv = False
            bt사원_Click(sender, e)
        End If
    End Sub

    Private Sub bt사원_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원.Click


        Dim G As String()

        ' A button click sends an empty search text, while Enter in the text box sends what was
        ' typed.
        If apiv Then
            '그리드 포함
            s사원검색어 = ""
        Else
            s사원검색어 = tb사원.Text
        End If
        apiv = True
        G = MAINUT3.S_EDIT(0, s사원검색어, False, False)
        i선택사원코드 = G(0)
        If i선택사원코드 < 1 Then Exit Sub
        tb사원.Text = G(1)
        s사원검색어 = G(1)

        bt인쇄.Enabled = True
        bt검색.BackColor = Color.Red
        bt검색.ForeColor = Color.White

    End Sub
    Private Sub FpS_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        Dim X As Integer
        Dim A As Boolean
        Dim B As String

        ' Only header clicks on a grid that has rows do anything here; ordinary cell clicks are
        ' ignored.
        If FpS.RowCount > 0 And e.ColumnHeader Then
            Select Case e.Column
                Case 0
                    '체크
                    A = Not (FpS.Cells(0, 0).Value)
                    For X = 0 To FpS.RowCount - 1
                        FpS.Cells(X, 0).Value = A
                    Next
                    ' Called directly because setting cell values in code here does not pass
                    ' through the ButtonClicked handler that normally refreshes the totals.
                    FpS_SelectionChanged()

                Case apjo.pos("발행완료1", True, True)
                    '발행완료 
                    B = FpS.Cells(0, apjo.pos("발행완료", True, True)).Text
                    ' Y becomes N, blank stays blank, and any other value becomes Y; a first row
                    ' of "N" turns every row to "Y".
                    Select Case B
                        Case "Y" : B = "N"
                        Case "" : B = ""
                        Case Else : B = "Y"
                    End Select
                    For X = 0 To FpS.RowCount - 1
                        FpS.Cells(X, apjo.pos("발행완료", True, True)).Text = B
                    Next

            End Select

        End If

    End Sub
    Private Sub FpS_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.ButtonClicked

        ' Only checkbox clicks in column 0 change the selection, so only they refresh the totals
        ' label.
        If e.Column = 0 Then    '체크
            FpS_SelectionChanged()
        End If
    End Sub

    Private Sub FpS_SelectionChanged()
        Dim I As Decimal
        Dim CNT As Decimal = 0
        Dim 공급가액, 세액 As Decimal

        ' Adds supply amount and tax over checked rows only; rows of 1000/100 and 2000/200 give 공
        ' 3000, 세 300, 합 3300.
        For I = 0 To FpS.RowCount - 1
            If FpS.Cells(I, 0).Value = True Then
                CNT = CNT + 1
                공급가액 = 공급가액 + drVAL(FpS.Cells(I, apjo.pos("공급가액", True, True)).Text, True)
                세액 = 세액 + drVAL(FpS.Cells(I, apjo.pos("세액", True, True)).Text, True)
            End If
        Next
        ' Each sum is formatted with xxPICGUM and trimmed before it is placed in the label; with
        ' nothing checked, all three show zero.
        lb합계선택.Text = "선택/ 공:" + TRG(공급가액, xxPICGUM).Trim + "/ 세:" + TRG(세액, xxPICGUM).Trim + "/ 합:" + TRG(공급가액 + 세액, xxPICGUM).Trim

    End Sub

    Private Sub FpS_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp.KeyUp


    End Sub


    Private Sub cb출력조건_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb출력조건.SelectedIndexChanged
        If Not apix Then Exit Sub

        'VAT추가
        isVAT추가 = False

        ' Works with index plus one, so the second entry is case 2; every other entry leaves isVAT추가
        ' False.
        Select Case cb출력조건.SelectedIndex + 1
            Case 1
            Case 2
                isVAT추가 = True
            Case 3
            Case 4
            Case 5
        End Select
        ' Every change of this list searches again, so the other option handlers call this method
        ' to get isVAT추가 recomputed before their own search.
        bt검색_Click(sender, e)


    End Sub

    ''' <summary>
    ''' Shared by three controls; the search or the button marking runs first, and the dependent
    ''' controls are enabled afterwards.
    ''' </summary>
    Private Sub ck품목별합산처리_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck품목별합산처리.CheckedChanged, ck사원별집계.CheckedChanged, rd전표번호별.CheckedChanged
        If Not apix Then Exit Sub


        If ck자동검색.Checked Then
            cb출력조건_SelectedIndexChanged(New Object, New EventArgs)
        Else
            bt검색.BackColor = Color.Red
            bt검색.ForeColor = Color.White
        End If

        ' Per-item totalling disables the grouping, one-line issue, unissued-check and card-ledger
        ' options, though their checked states are kept.
        gb집계방법1.Enabled = Not ck품목별합산처리.Checked
        ck외한줄발행.Enabled = Not ck품목별합산처리.Checked
        ck미발행체크.Enabled = Not ck품목별합산처리.Checked
        ck카드장부포함.Enabled = Not ck품목별합산처리.Checked

        ' The employee checkbox, button and text box stay usable only while per-employee totals
        ' are on.
        ck특정사원.Enabled = ck사원별집계.Checked
        bt사원.Enabled = ck사원별집계.Checked
        tb사원.Enabled = ck사원별집계.Checked


    End Sub


    Private Sub ck외한줄발행_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck외한줄발행.CheckedChanged
        If Not apix Then Exit Sub
        If ck자동검색.Checked Then
            cb출력조건_SelectedIndexChanged(New Object, New EventArgs)
        Else
            bt검색.BackColor = Color.Red
            bt검색.ForeColor = Color.White
        End If

        ' Direct amount editing is offered only when one-line issue is on and the config value
        ' read for VALL연결 equals 1.
        ck금액직접수정.Enabled = (ck외한줄발행.Checked AndAlso cfg숫자(xxMY + "VALL연결", xxPATH + xxPGM, "") = 1)

    End Sub

    Private Sub ck총액나누기_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck총액나누기.CheckedChanged
        If Not apix Then Exit Sub
        If ck자동검색.Checked Then
            cb출력조건_SelectedIndexChanged(New Object, New EventArgs)
        Else
            bt검색.BackColor = Color.Red
            bt검색.ForeColor = Color.White
        End If
        If ck총액나누기.Checked Then
            ' Forcing one-line issue on raises that box's own CheckedChanged handler when the
            ' state changes, so with auto-search on a second search can follow.
            ck외한줄발행.Checked = True
        End If

    End Sub



    Private Sub rd기간별_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd기간별.CheckedChanged, rd일별.CheckedChanged
        If Not apix Then Exit Sub
        If ck자동검색.Checked Then
            cb출력조건_SelectedIndexChanged(New Object, New EventArgs)
        Else
            bt검색.BackColor = Color.Red
            bt검색.ForeColor = Color.White
        End If

        ' One-line issue follows whether either period option is checked, and it too runs its own
        ' handler when its state changes.
        ck외한줄발행.Checked = rd기간별.Checked Or rd일별.Checked

    End Sub

    Private Sub ck발행완료보기_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck발행완료보기.CheckedChanged, ck미발행체크.CheckedChanged, ck카드장부포함.CheckedChanged, ckVATOff상호제외.CheckedChanged
        If Not apix Then Exit Sub
        If ck자동검색.Checked Then
            cb출력조건_SelectedIndexChanged(New Object, New EventArgs)
        Else
            bt검색.BackColor = Color.Red
            bt검색.ForeColor = Color.White
        End If

    End Sub

    Private Sub ctm수량합계표시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm수량합계표시.Click
        ' Only flips the menu check; unlike the zero-total item, it does not search or mark the
        ' search button.
        ctm수량합계표시.Checked = Not ctm수량합계표시.Checked
    End Sub

    Private Sub ctm합계금액0표시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm합계금액0표시.Click
        If Not apix Then Exit Sub
        ' The menu item flips its own check, so the option saved in the layout flags is toggled
        ' here, not by the menu.
        ctm합계금액0표시.Checked = Not ctm합계금액0표시.Checked

        If ck자동검색.Checked Then
            cb출력조건_SelectedIndexChanged(New Object, New EventArgs)
        Else
            bt검색.BackColor = Color.Red
            bt검색.ForeColor = Color.White
        End If


    End Sub


    ''' <summary>
    ''' Runs a search in code for one customer and period, then returns the supply amount and tax of
    ''' the first result row through MSUMEX and MSUMVAT.
    ''' </summary>
    Public Sub XVAT_F거래검색(ByVal mCust As Integer, _
                              ByVal dt거래검색1 As Date, _
                              ByVal dt거래검색2 As Date, _
                              ByRef MSUMEX As Decimal, _
                              ByRef MSUMVAT As Decimal, _
                              ByVal cb출력조건index As Integer)


        ' F_INIT runs first; the customer, checkboxes, dates and output option are set after it,
        ' so the search below sees these values.
        F_INIT()
        i선택거래처코드 = mCust
        ck특정거래처.Checked = True
        ck미발행체크.Checked = True
        ck카드장부포함.Checked = True
        ck외한줄발행.Checked = True
        ' Checking total splitting also forces one-line issue, which is already checked on the
        ' line above.
        ck총액나누기.Checked = True

        dt1.Value = dt거래검색1
        dt2.Value = dt거래검색2
        ' Setting the index raises cb출력조건_SelectedIndexChanged, which recomputes isVAT추가 and can
        ' already search once when the form is ready.
        cb출력조건.SelectedIndex = cb출력조건index

        bt검색_Click(New Object, New EventArgs)

        ' Only row 0 is read, which matches the combined single result that one-line issue with
        ' total splitting is set up to give; an empty grid returns 0 for both sums.
        If FpS.RowCount > 0 Then
            MSUMEX = drVAL(FpS.Cells(0, apjo.pos("공급가액", True, True)).Text, True)
            MSUMVAT = drVAL(FpS.Cells(0, apjo.pos("세액", True, True)).Text, True)
        Else
            MSUMEX = 0
            MSUMVAT = 0
        End If

    End Sub


End Class
