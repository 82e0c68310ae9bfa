Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports dzSpreadUt
Imports dzNet

''' <summary>
''' Two grids work together: picking a category row on the left fills the item grid on the right
''' from the database. Every change of category, year, head office/branch choice or branch first
''' flushes pending edits through F자료저장 and then reloads through F화면출력, because F화면출력 overwrites
''' every item cell.
''' </summary>
Public Class IWOLJEGO
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

    Public Sub New()
        MyBase.New()

        ' Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        ' 초기화 코드를 InitializeComponent() 호출 뒤에 추가하십시오.

    End Sub

#End Region

    '사용자 정의 변수
    Dim lf000cfg거래처별 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("IWOLJEGO.lf000cfg거래처별"), lf000cfg거래처별rev As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("IWOLJEGO.lf000cfg거래처별rev") '파일
    ''' <summary>
    ''' oldP17 keeps the whole layout string read at load, so closing can skip rewriting it when
    ''' nothing changed. newP17 keeps only the column-width part of that string.
    ''' </summary>
    Dim newP17, oldP17 As String 'P17
    Dim ispis월별수정 As Boolean = False '월별 컬럼 수정가능 여부
    ''' <summary>
    ''' Dirty flag. Any grid edit sets it, and a finished update clears it. While it is False, F자료저장
    ''' returns without touching the database.
    ''' </summary>
    Dim isup데이타관리 As Boolean = False
    ''' <summary>
    ''' Stays False until Load has finished setting the controls, so the change handlers fired
    ''' during Load neither save nor reload.
    ''' </summary>
    Dim ispis업무 As Boolean = False '본사,지점
    ''' <summary>
    ''' Year used to build the yearly table names through cYY. It follows up이월연도.
    ''' </summary>
    Dim Icy이월연도 As Integer      '올해
    ''' <summary>
    ''' 1 means head office and 2 means branch, as set by the head-office radio handler. It picks
    ''' which query and which update path run.
    ''' </summary>
    Dim lb지점코드 As Integer      '본사,지점
    Dim sTitleTxt As String
    ''' <summary>
    ''' Column helpers for the two grids, created in F그리드초기화. Every flEA.pos lookup needs that
    ''' method to have run first.
    ''' </summary>
    Dim flEA As fp유틸
    Dim flHEAD As fp유틸
    '사용자 정의 함수

#Region "    F폼조정읽기"

    ''' <summary>
    ''' Restores the window bounds and the item-grid column widths from the stored layout string.
    ''' The string is laid out exactly as the closing handler writes it: 4 characters height, 4
    ''' width, 5 top, 5 left, then 3 characters per column.
    ''' </summary>
    Private Sub F폼조정읽기()

        oldP17 = cfgRead(lf000cfg거래처별, lf000cfg거래처별rev, "")
        ' A blank stored value falls back to lf000cfg거래처별rev, so a first run still has a layout to
        ' parse.
        If oldP17.Trim = "" Then oldP17 = lf000cfg거래처별rev
        ' The four slices are passed as top, left, width, height, the same fields the closing
        ' handler writes at offsets 9, 14, 5 and 1.
        F폼조정_독립(Me, drVAL(SUBS(oldP17, 9, 5), True), drVAL(SUBS(oldP17, 14, 5), True), drVAL(SUBS(oldP17, 5, 4), True), drVAL(SUBS(oldP17, 1, 4), True), False)

        ' Everything from character 19 on, after the 18 characters of bounds, is the column-width
        ' part.
        newP17 = SUBS(oldP17, 19, 10000000)

        'P18 Read
        Dim s19 As String = newP17
        Dim i19 As Integer
        Dim tmp19 As Integer
        ' Column i reads the 3 characters starting at i*3+1. Column 2, for example, reads
        ' characters 7–9 of the width part. A missing or zero value becomes width 2 instead of
        ' hiding the column.
        For i19 = 0 To fpS.Columns.Count - 1
            tmp19 = drVAL(SUBS(s19, (i19 * 3) + 1, 3), True)
            fpS.Columns(i19).Width = IIf(tmp19 = 0, 2, tmp19)
        Next
    End Sub
#End Region

#Region "    F재고초기화"

    ''' <summary>
    ''' Clears only the cell data (the final True keeps formatting), blanks the category labels and
    ''' locks the editable ranges. The row count is left as it is.
    ''' </summary>
    Private Sub F재고초기화()
        fpS.ClearRange(0, 0, fpS.RowCount, fpS.ColumnCount, True)

        lb대분류명.Text = ""
        lb대분류코드.Text = ""
        F수정가능처리(False)

    End Sub
#End Region

#Region "    Event 처리기 코드"

#Region "        ck현재고_CheckedChanged"

    ''' <summary>
    ''' Marks the stock header range blue while the box is checked. It then saves and reloads so the
    ''' lock state in F화면출력 follows the new setting.
    ''' </summary>
    Private Sub ck현재고_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck현재고.CheckedChanged
        If ispis업무 = False Then Exit Sub
        If ck현재고.Checked Then

            fpS.ColumnHeader.Cells(0, flEA.pos("실재고수량", True, True), 0, flEA.pos("실재고금액", True, True)).ForeColor = Color.Blue
        Else
            fpS.ColumnHeader.Cells(0, flEA.pos("실재고수량", True, True), 0, flEA.pos("실재고금액", True, True)).ForeColor = Color.Black
        End If

        ' Saving must come before the reload, or F화면출력 would overwrite unsaved edits.
        F자료저장()
        F화면출력()
    End Sub
#End Region

#Region "        Fk파라메타설정"

    ''' <summary>
    ''' Fills the branch combo. With no branches, branch mode is disabled and the form can only run
    ''' as head office.
    ''' </summary>
    Private Sub Fk파라메타설정()
        Dim s As New C지점고정
        s.F지점콤보만들기(cb지점, False)
        If cb지점.Items.Count = 0 Then
            rd지점.Enabled = False
            rd지점.Checked = False
        Else
            cb지점.SelectedIndex = 0
            ' OUTARR is read one past the combo index, so entry 1 belongs to the first combo item.
            ' The branch handler uses the same offset.
            lb거래처코드.Text = OUTARR(1)
        End If

    End Sub
#End Region

#Region "        Fk초기화"

    ''' <summary>
    ''' Loads every category code and name from ZHRM01 into the left grid, sorted by name. With an
    ''' empty table the grid ends with zero rows, and F화면출력 then returns without loading items.
    ''' </summary>
    Private Sub Fk초기화()
        Dim comm1 As System.Data.OleDb.OleDbDataAdapter
        Dim conn1 As New System.Data.OleDb.OleDbConnection(ConnStr)
        Dim DT1 As DataTable
        Dim SQL1 As String

        SQL1 = "select code,name from ZHRM01"

        ' Drops the 40 placeholder rows made in F그리드초기화 before the real count is known.
        Fps대분류.RowCount = 0

        comm1 = New System.Data.OleDb.OleDbDataAdapter(SQL1, conn1)
        DT1 = New DataTable
        comm1.Fill(DT1)
        DT1.DefaultView.Sort = "name"
        Fps대분류.RowCount = DT1.DefaultView.Count

        ' Rows are read through the sorted DefaultView, so grid order is name order rather than
        ' table order.
        For Row As Integer = 0 To DT1.DefaultView.Count - 1
            With DT1.DefaultView.Item(Row)
                Fps대분류.Cells(Row, 0).Text = .Item("code")
                Fps대분류.Cells(Row, 1).Text = .Item("name")
            End With
        Next

        lb대분류코드.Text = 0
        lb대분류명.Text = ""

    End Sub
#End Region

#Region "        Fp대분류_EnterCell"

    ''' <summary>
    ''' Moving to another category row flushes edits for the previous category before the new one is
    ''' shown.
    ''' </summary>
    Private Sub Fp대분류_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp대분류.EnterCell
        F자료저장()
        F화면출력()
    End Sub
#End Region


#Region "        fp_EnterCell"

    ''' <summary>
    ''' Entering any cell starts editing at once, so typing goes straight into unlocked cells.
    ''' </summary>
    Private Sub fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        fp.EditMode = True
    End Sub
#End Region

#Region "        fp_EditModeOn"

    Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
        ' The cast requires the active cell's editor to be a GeneralEditor.
        Dim editor As GeneralEditor = CType(fp.EditingControl, GeneralEditor)
        editor.BackColor = Color.GreenYellow
        editor.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
    End Sub
#End Region

#Region "        fp_EditChange"

    ''' <summary>
    ''' Any edit zeroes the row's 피킹수량 and marks the grid dirty. A total is recomputed only when the
    ''' active column is the 1월 column of a group. Edits in other months leave the totals alone
    ''' until that column is edited.
    ''' </summary>
    Private Sub fp_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        Dim icol, irow As Integer
        Dim tmp19 As Decimal
        irow = fpS.ActiveRowIndex
        icol = fpS.ActiveColumnIndex

        fpS.Cells(irow, flEA.pos("피킹수량", True, True)).Text = "0"
        Select Case icol
            Case flEA.pos("1월실재고", True, True)
                tmp19 = drVAL(fpS.Cells(irow, flEA.pos("1월실재고", True, True)).Text, True)
                ' The total starts from the 1월 cell and then adds the cells for months 2 through
                ' 12, writing the formatted result to 실재고금액.
                For i As Integer = 2 To 12
                    tmp19 += drVAL(fpS.Cells(irow, flEA.pos(PSTR(i) & "월실재고", True, True)).Text, True)
                Next
                fpS.Cells(irow, flEA.pos("실재고금액", True, True)).Text = TRA(tmp19, xxPICEA, "", -1, -1)

            Case flEA.pos("1월택가재고", True, True)
                tmp19 = drVAL(fpS.Cells(irow, flEA.pos("1월택가재고", True, True)).Text, True)
                ' Starts from the 1월택가재고 cell and adds months 2 through 12, writing the
                ' result to 택가재고.
                For i As Integer = 2 To 12
                    tmp19 += drVAL(fpS.Cells(irow, flEA.pos(PSTR(i) & "월택가재고", True, True)).Text, True)
                Next
                fpS.Cells(irow, flEA.pos("택가재고", True, True)).Text = TRA(tmp19, xxPICEA, "", -1, -1)

        End Select
        isup데이타관리 = True
    End Sub
#End Region

#Region "        fp_ColumnWidthChanged"

    ''' <summary>
    ''' Resizing a column resizes every other column whose spFIELD format entry matches. Resizing
    ''' 1월실재고 (xxPICEA), for example, also resizes 현재고단가, 택가단가, 할인율 and the other months. Columns
    ''' with a blank format entry are not spread. A column past the defined fields copies its width
    ''' to every other extra column.
    ''' </summary>
    Private Sub fp_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles fp.ColumnWidthChanged '컬럼가로폭변경
        Dim i, irow, icol, isheet As Integer
        irow = fpS.ColumnHeader.RowCount - 1
        icol = e.ColumnList(0).FirstColumn
        If flEA.spFIELD.GetUpperBound(0) > -1 Then
            ' spFIELD row i describes grid column i, so the resized column's index is used
            ' directly as the array row.
            If flEA.spFIELD.GetUpperBound(0) >= icol AndAlso flEA.spFIELD(icol, 1) <> "" Then
                For i = 0 To flEA.spFIELD.GetUpperBound(0)
                    If i <> icol AndAlso flEA.spFIELD(icol, 1) = flEA.spFIELD(i, 1) Then
                        fpS.ColumnHeader.Cells(irow, i).Column.Width = fpS.ColumnHeader.Cells(irow, icol).Column.Width
                    End If
                Next
            ElseIf icol > flEA.spFIELD.GetUpperBound(0) Then
                For i = flEA.spFIELD.GetUpperBound(0) + 1 To fpS.ColumnCount - 1
                    If i <> icol Then
                        fpS.ColumnHeader.Cells(irow, i).Column.Width = fpS.ColumnHeader.Cells(irow, icol).Column.Width
                    End If
                Next
            End If
        End If
        For i = 0 To fp.Sheets(isheet).ColumnCount - 1
            fpS.Columns.Get(i).Width = fp.Sheets(0).Columns.Get(i).Width
        Next
    End Sub
#End Region

#Region "        M지점_SelectedIndexChanged"

    ''' <summary>
    ''' Switching branch saves first, then points the branch code at the OUTARR entry one past the
    ''' combo index before reloading. Selecting the first item, for example, uses OUTARR(1).
    ''' </summary>
    Private Sub M지점_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb지점.SelectedIndexChanged
        If ispis업무 = False Then Exit Sub

        F자료저장()
        lb거래처코드.Text = OUTARR(cb지점.SelectedIndex + 1)
        Text = sTitleTxt & "― " & cb지점.Text
        F화면출력()

    End Sub
#End Region

#Region "        M본사_여부CheckedChanged"

    ''' <summary>
    ''' Only rd본사 is handled. Because both radios share a group box, checking rd지점 unchecks rd본사 and
    ''' still fires this handler once.
    ''' </summary>
    Private Sub M본사_여부CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd본사.CheckedChanged
        If ispis업무 = False Then Exit Sub
        F자료저장()

        ' The combo and code label are usable only in branch mode.
        cb지점.Enabled = rd지점.Checked
        lb거래처코드.Enabled = rd지점.Checked

        If rd본사.Checked Then
            lb지점코드 = 1
            Text = sTitleTxt & "―" & "본사"
            ' The 택가재고 through 실재고금액 column range is shown for head office only.
            fpS.Columns(flEA.pos("택가재고", True, True), flEA.pos("실재고금액", True, True)).Visible = True

        Else
            lb지점코드 = 2
            Text = sTitleTxt & "―" & cb지점.Text
            fpS.Columns(flEA.pos("택가재고", True, True), flEA.pos("실재고금액", True, True)).Visible = False

        End If

        F화면출력()
    End Sub
#End Region

#Region "        M이월연도_ValueChanged"

    ''' <summary>
    ''' The edits are saved under the old year's tables before the year changes, since both save and
    ''' reload build table names from Icy이월연도.
    ''' </summary>
    Private Sub M이월연도_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles up이월연도.ValueChanged
        If ispis업무 = False Then Exit Sub

        F자료저장()
        Icy이월연도 = CInt(up이월연도.Value)
        F화면출력()

    End Sub

#End Region

#Region "        fp초기화"

    ''' <summary>
    ''' The order matters. The columns must exist before widths are restored, and F재고초기화 uses
    ''' flEA.pos, so it runs after F그리드초기화.
    ''' </summary>
    Private Sub 적정재고통제자료관리_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        F그리드초기화()
        F폼조정읽기()

        F재고초기화()

        ' The designer's fixed maximum is replaced at run time: the range runs from svSTARTYEAR to
        ' the year of x가상시계, and the current year is selected.
        up이월연도.Minimum = svSTARTYEAR
        up이월연도.Maximum = x가상시계.Year

        up이월연도.Value = up이월연도.Maximum
        Icy이월연도 = CInt(up이월연도.Value)

        Fk파라메타설정()
        Fk초기화()

        ' Set while ispis업무 is still False, so the radio handler returns early. The gate opens
        ' only on the next line.
        rd본사.Checked = True
        ispis업무 = True
        lb지점코드 = 1
        ck현재고.Visible = False

        F화면출력()
    End Sub
#End Region

#Region "        XXX_FormClosing"

    ''' <summary>
    ''' Saves pending edits and, on success, writes the layout string in the same 4/4/5/5 plus
    ''' 3-per-column format that F폼조정읽기 parses. A failed save cancels the close.
    ''' </summary>
    Private Sub XXX_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If F자료저장() = False Then
            e.Cancel = True
        Else
            Dim newP18 As String
            Dim irow As Integer
            newP18 = ""
            newP18 = newP18 & drSTR(Height, 4)
            newP18 = newP18 & drSTR(Width, 4)
            newP18 = newP18 & drSTR(Top, 5)
            newP18 = newP18 & drSTR(Left, 5)
            For irow = 0 To fpS.Columns.Count - 1
                newP18 = newP18 & drSTR(CDec(fpS.Columns(irow).Width), 3)
            Next irow
            ' Writes only when the layout differs from what was read at load.
            If oldP17 <> newP18 Then
                cfg(lf000cfg거래처별, newP18)
            End If
        End If

    End Sub

#End Region

#Region "        bt취소_Click"

    ''' <summary>
    ''' Close raises FormClosing, so pending edits are saved on this path too.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Close()
    End Sub
#End Region

#End Region

#Region "    F그리드초기화"

    ''' <summary>
    ''' Defines both grids. Each spFIELD row holds a header, a format and a third entry, and row
    ''' order gives column order. The grid is then fully locked, and later calls unlock only the
    ''' editable ranges.
    ''' </summary>
    Private Sub F그리드초기화()

        flHEAD = New fp유틸(Fp대분류)
        flHEAD.spFIELD = New String(,) {
            {"대분류코드", "", ""}, {"대분류명", "", ""}}
        flHEAD.spEXTEND = New String(-1, -1) {}
        flHEAD.fp정의(False, True)
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Fp대분류.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        ' 40 placeholder rows. Fk초기화 replaces them with the real category count.
        Fps대분류.RowCount = 40
        Fps대분류.Columns(0, 1).Locked = True
        Fps대분류.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Fps대분류.Rows.Default.Resizable = False

        Fps대분류.Columns(0).Width = 40
        Fps대분류.Columns(1).Width = 200


        flEA = New fp유틸(fp)
        flEA.spFIELD = New String(,) {{"단위", "", ""}, {"규격", "", ""}, {"브랜드", "", ""}, {"분류", "", ""}, _
        {"품번", "", ""}, {"품명", xxPICPR, ""}, {"현재고단가", xxPICEA, ""}, {"택가단가", xxPICEA, ""}, {"할인율", xxPICEA, ""}, _
        {"1월실재고", xxPICEA, ""}, {"2월실재고", xxPICEA, ""}, {"3월실재고", xxPICEA, ""}, {"4월실재고", xxPICEA, ""}, {"5월실재고", xxPICEA, ""}, _
        {"6월실재고", xxPICEA, ""}, {"7월실재고", xxPICEA, ""}, {"8월실재고", xxPICEA, ""}, {"9월실재고", xxPICEA, ""}, {"10월실재고", xxPICEA, ""}, _
        {"11월실재고", xxPICEA, ""}, {"12월실재고", xxPICEA, ""}, _
        {"실재고수량", "", ""}, {"피킹수량", "", ""}}

        flEA.spEXTEND = New String(-1, -1) {}
        flEA.fp정의(False, True)

        fpS.RowCount = 40
        fpS.Rows.Default.Resizable = False
        ' Every item column starts locked. F수정가능처리 and F화면출력 unlock only the stock ranges.
        fpS.Columns(0, fpS.ColumnCount - 1).Locked = True
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        fpS.ColumnHeader.Cells(0, flEA.pos("전년이월재고", True, True)).ForeColor = Color.Blue
        fpS.ColumnHeader.Cells(0, flEA.pos("1월실재고", True, True), 0, flEA.pos("12월실재고", True, True)).ForeColor = Color.Blue
        fpS.ColumnHeader.Cells(0, flEA.pos("1월택가재고", True, True), 0, flEA.pos("12월택가재고", True, True)).ForeColor = Color.Blue

        fpS.Columns(flEA.pos("택가재고", True, True), flEA.pos("실재고금액", True, True)).BackColor = Color.PaleGreen
        fpS.Columns(flEA.pos("전년이월재고", True, True), flEA.pos("12월택가재고", True, True)).BackColor = Color.PaleGreen

        ' The first three columns (단위, 규격, 브랜드 in spFIELD order) stay visible while scrolling
        ' sideways.
        fpS.FrozenColumnCount = 3
        fpS.Columns(0, fpS.ColumnCount - 1).AllowAutoSort = True

        ' Unless xTEST is set, every column from 1월실재고 to the end is hidden.
        If Not xTEST Then
            fpS.Columns(flEA.pos("1월실재고", True, True), fpS.Columns.Count - 1).Visible = False

        End If

        ' When svFEA_EDIT is 2, the tag-price month range is locked. Otherwise the real-stock
        ' month range is only coloured and its lock is left to F수정가능처리.
        If svFEA_EDIT = 2 Then 'ea
            fpS.Columns(flEA.pos("1월택가재고", True, True), flEA.pos("18월택가재고", True, True)).Locked = True

        Else
            fpS.Columns(flEA.pos("1월실재고", True, True), flEA.pos("18월실재고", True, True)).BackColor = Color.PaleGreen
        End If

        If cfgFCOLOR = 0 Then

            Fps대분류.ActiveSkin = util_Farpoint.BlackSkin
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            BackColor = SystemColors.Control

        Else

            Fps대분류.ActiveSkin = util_Farpoint.YellowSkin
            fpS.ActiveSkin = util_Farpoint.YellowSkin
            BackColor = cfg가변창바탕색
            ' Only bt취소 is recoloured to match the variable background.
            F버튼색상처리(BackColor, New Button() {bt취소})

        End If


    End Sub
#End Region

#Region "    F수정가능처리"

    ''' <summary>
    ''' Locks or unlocks the stock ranges and switches edit mode together. F재고초기화 calls it with
    ''' False, and the lock holds until F화면출력 unlocks again.
    ''' </summary>
    Private Sub F수정가능처리(ByVal isGood As Boolean)
        fpS.Columns(flEA.pos("전년이월재고", True, True), flEA.pos("실재고금액", True, True)).Locked = Not isGood '재고 저장
        If svFEA_EDIT = 2 Then   'ea

            fpS.Columns(flEA.pos("1월택가재고", True, True), flEA.pos("18월택가재고", True, True)).Locked = True

        Else
            fpS.Columns(flEA.pos("1월실재고", True, True), flEA.pos("12월실재고", True, True)).Locked = Not isGood '수정가능,불가능


            If ck현재고.Checked Then


                ' 실재고수량 becomes editable only while ck현재고 is checked.
                fpS.Columns(flEA.pos("실재고수량", True, True), flEA.pos("실재고수량", True, True)).Locked = Not isGood '수정가능,불가능

            End If
        End If

        fp.EditMode = isGood '수정가능,불가능

    End Sub
#End Region

#Region "    F화면출력"

    ''' <summary>
    ''' Fills the item grid for the active category and the chosen year and location. It returns
    ''' without changes when no category row is active.
    ''' </summary>
    Private Sub F화면출력()
        Dim comm1 As System.Data.OleDb.OleDbDataAdapter
        Dim conn As System.Data.OleDb.OleDbConnection
        Dim DT As DataTable
        Dim DT1 As DataTable
        Dim iaP As Integer

        Dim i18 As Integer
        Dim i19 As Integer
        Dim ia As Integer
        Dim iNo As Integer
        Dim imain As Integer
        Dim na As Integer


        iaP = Fps대분류.ActiveRowIndex
        ' Or evaluates both sides, but either condition alone ends the load.
        If iaP = -1 Or Fps대분류.RowCount = 0 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        ' Keeps the chosen category highlighted while focus is in the item grid.
        Fps대분류.AddSelection(iaP, 0, 1, 1)

        lb대분류코드.Text = Fps대분류.Cells(iaP, 0).Text
        lb대분류명.Text = Fps대분류.Cells(iaP, 1).Text

        conn = New System.Data.OleDb.OleDbConnection(ConnStr)
        Try
        conn.Open()


        ' The category code is converted through drVAL and placed as a number in the query. Item
        ' codes starting with B or b are left out.
        Dim SQL1 As String = "SELECT A.거래처,a.구분,C.NAME,A.CODE AS 일련번호, A.CODE,A.NAME AS 브랜드, a.maincode, B.NAME AS 품명, B.SNAME AS 규격, " &
                            " B.GNAME AS 단위, JEGO단가, txt할인율, a.NA FROM DZSHOPJUSTCODE A LEFT JOIN DZSHOPJUST B ON A.CODE = B.SUBJECT LEFT JOIN ZHRM01 C ON A.inputcode =C.code WHERE a.maincode = " & drVAL(lb대분류코드.Text, True) & " AND LEFT(a.code,1) NOT IN (N'B',n'b')"

        comm1 = New System.Data.OleDb.OleDbDataAdapter(SQL1, conn)

        DT1 = New DataTable
        comm1.Fill(DT1)

        ' Head office: C본사재고 fills DT with computed stock. For a past year, ddate조건 is set to that
        ' year's cYY value followed by 1231.
        If lb지점코드 = 1 Then
            DT = New DataTable
            Dim DTB As New C본사재고(DT)
            DTB.pis월별재고산출 = True
            If up이월연도.Value <> x가상시계.Year Then DTB.ddate조건 = cYY(CInt(up이월연도.Value)) & "1231" '전년이월재고..
            DTB.F본사현재고산출(conn)
            F버튼(True)

        Else
            Dim itmp As Integer = cb지점.SelectedIndex + 1
            ' A branch whose OUTARR entry is not positive disables both grids and returns before
            ' any item is loaded, closing the connection first.
            If OUTARR(itmp) > 0 Then
                F버튼(True)

            Else
                F버튼(False)
                Exit Sub
            End If

            iNo = drVAL(lb거래처코드.Text, True)

            ' The branch stock table is picked by year suffix and filtered to this branch's code.
            ' The view filter repeats that restriction.
            Dim SQL2 As String = "SELECT * FROM 지점현재고년월정보" & cYY(Icy이월연도) & " WHERE 거래처 = " & iNo
            comm1 = New System.Data.OleDb.OleDbDataAdapter(SQL2, conn)
            DT = New DataTable
            comm1.Fill(DT)
            Dim DTS As New C매장재고(DT)
            DTS.pis월별재고산출 = True
            If up이월연도.Value <> x가상시계.Year Then DTS.ddate조건 = cYY(CInt(up이월연도.Value)) & "1231" '전년이월재고..
            DTS.F지점현재고산출(conn, CStr(iNo))

            DT.DefaultView.RowFilter = "거래처 = " & iNo
            DT.DefaultView.Sort = ""
        End If

        ' Setting zero rows first discards the previous category's cells before resizing to the
        ' new item count.
        fpS.RowCount = 0
        fpS.RowCount = DT1.Rows.Count

        DT1.DefaultView.Sort = ""

        For i18 = 0 To fpS.RowCount - 1
            With DT1.DefaultView.Item(i18)
                imain = .Item("maincode")
                na = .Item("NA")

                fpS.Cells(i18, flEA.pos("단위", True, True)).Text = .Item("단위")
                fpS.Cells(i18, flEA.pos("규격", True, True)).Text = .Item("규격")
                fpS.Cells(i18, flEA.pos("브랜드", True, True)).Text = .Item("브랜드")
                fpS.Cells(i18, flEA.pos("분류", True, True)).Text = .Item("거래처")
                fpS.Cells(i18, flEA.pos("품번", True, True)).Text = .Item("일련번호")
                fpS.Cells(i18, flEA.pos("품명", True, True)).Text = .Item("품명")
                If lb지점코드 = 1 Then
                    ' The stock unit price is filled for head office only.
                    fpS.Cells(i18, flEA.pos("현재고단가", True, True)).Text = TRA(NullToNum(.Item("jego단가")), xxPICEA, "", -1, -1)
                End If

                ' A result of -1 means no stock row for this item, so all stock cells of the row
                ' stay blank.
                ia = DT.DefaultView.Find(.Item("순번"))
                If ia > -1 Then
                    With DT.DefaultView.Item(ia)
                        fpS.Cells(i18, flEA.pos("택가단가", True, True)).Text = TRA(NullToNum(.Item("택가재고단가")), xxPICEA, "", -1, -1)
                        ' The carried-over quantity is shown only for the current year and only
                        ' when na is not 99.
                        If na <> 99 And up이월연도.Value = x가상시계.Year Then   '삭제된 품번 체크
                            fpS.Cells(i18, flEA.pos("전년이월재고", True, True)).Text = TRA(NullToNum(.Item("수량")), xxPICEA, "", -1, -1)
                        End If
                        ' 전년이월단가 없음
                        If lb지점코드 = 1 Then
                            fpS.Cells(i18, flEA.pos("실재고금액", True, True)).Text = NullToNum(.Item("재고총금액"))
                            fpS.Cells(i18, flEA.pos("택가재고", True, True)).Text = TRA(NullToNum(.Item("택가재고")), xxPICPR, "", -1, -1)
                        Else
                            fpS.Cells(i18, flEA.pos("실재고금액", True, True)).Text = NullToNum(.Item("재고총금액"))
                            fpS.Cells(i18, flEA.pos("택가재고", True, True)).Text = TRA(NullToNum(.Item("택가재고단가")), xxPICEA, "", -1, -1)
                        End If
                        If na <> 99 And svFJEGO < 2 Then   '삭제된 품번 체크
                            ' Months come from the columns named R followed by STRZERO of the
                            ' month number.
                            For i19 = 1 To 12
                                fpS.Cells(i18, flEA.pos(PSTR(i19) & "월실재고", True, True)).Text = TRA(NullToNum(.Item("R" & STRZERO(i19, 2))), xxPICEA, "", -1, -1)
                            Next
                        End If
                    End With
                End If

            End With

        Next

        Finally
            conn.Close()
            Me.Cursor = Cursors.Arrow
        End Try

        If lb지점코드 = 1 Then
            ' The first three text columns are editable for head office and locked for branches.
            fpS.Columns(flEA.pos("단위", True, True), flEA.pos("브랜드", True, True)).Locked = False
        Else
            fpS.Columns(flEA.pos("단위", True, True), flEA.pos("브랜드", True, True)).Locked = True
        End If

        fpS.Columns(flEA.pos("실재고금액", True, True), flEA.pos("실재고금액", True, True)).Locked = False '재고 저장

        If svFEA_EDIT = 2 Then   'ea)

            fpS.Columns(flEA.pos("1월택가재고", True, True), flEA.pos("18월택가재고", True, True)).Locked = True

        Else
            fpS.Columns(flEA.pos("전년이월재고", True, True), flEA.pos("12월실재고", True, True)).Locked = False '재고 저장

            ' na still holds the value from the last row read by the loop above.
            If na <> 99 And ck현재고.Checked Then
                fpS.Columns(flEA.pos("실재고수량", True, True), flEA.pos("실재고수량", True, True)).Locked = False
            End If
        End If


        fp.EditMode = True '수정가능,불가능
    End Sub
#End Region

#Region "    F자료저장"

    ''' <summary>
    ''' Returns True without any database work when nothing was edited. Otherwise it runs the update
    ''' and reports how many statements succeeded.
    ''' </summary>
    Function F자료저장() As Boolean
        If isup데이타관리 = False Then Return True
        Dim cnt As Integer = F업데이트처리()
        MsgBox(cnt & "건이 처리 되었습니다.")
        Return Not isup데이타관리
    End Function
#End Region

#Region "    F업데이트처리()"

    ''' <summary>
    ''' Writes every grid row whose 분류 cell is not blank. Each row is checked with a count query on
    ''' the year's table and then updated or inserted. Values are joined straight into the SQL text.
    ''' The return value counts successful upsert statements: three rows written give 3 and the
    ''' message "3건이 처리 되었습니다".
    ''' </summary>
    Private Function F업데이트처리() As Integer
        '저장처리
        Dim ioR1 As Integer
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        conn.Open()
        cmd = conn.CreateCommand()
        Dim iMA As Integer
        Dim itmp19 As Decimal
        Dim JEGO단가 As Decimal
        Dim JEGO택가단가 As Decimal
        Dim txt할인율 As Decimal
        For i18 As Integer = 0 To fpS.RowCount - 1
            ioR1 = drVAL(fpS.Cells(i18, flEA.pos("품번", True, True)).Text, True)
            ' The item key comes from the cell's Value, while the earlier drVAL read of the same
            ' cell is later replaced by the count.
            iMA = fpS.Cells(i18, flEA.pos("품번", True, True)).Value
            itmp19 = drVAL(fpS.Cells(i18, flEA.pos("실재고수량", True, True)).Text, True)
            JEGO단가 = drVAL(fpS.Cells(i18, flEA.pos("현재고단가", True, True)).Text, True)
            JEGO택가단가 = drVAL(fpS.Cells(i18, flEA.pos("택가단가", True, True)).Text, True)
            txt할인율 = drVAL(fpS.Cells(i18, flEA.pos("할인율", True, True)).Text, True)
            cmd.CommandText = ""
            ' Blank 분류 marks a cleared or padding row, which is skipped.
            If fpS.Cells(i18, flEA.pos("분류", True, True)).Text <> "" Then

                If lb지점코드 = 1 Then '본사
                    ' The head-office discount update runs at once and is not included in the
                    ' returned count.
                    cmd.CommandText = "Update DZSHOPJUSTCODE set txt할인율 = " & txt할인율 & " where  code = " & iMA
                    cmd.ExecuteNonQuery()
                End If


                If lb지점코드 = 1 Then  '본사
                    cmd.CommandText = "Select count(*) as CNT FROM 본사재고수량" & cYY(Icy이월연도) & " as VB_SHOP_STOCK where 품번 =  " & iMA
                    Dim R As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader
                    If R.Read Then
                        ioR1 = R("CNT")
                    Else
                        ioR1 = 0
                    End If
                    R.Close()

                    If ioR1 > 0 Then
                        cmd.CommandText = "UPDATE 본사재고수량" & cYY(Icy이월연도) & " as vb_shop_stock Set 택가단가 = " & JEGO택가단가 & " , 택가재고 =  " & itmp19 &
                        " WHERE vb_shop_stock.품번 = " & iMA
                    Else

                        cmd.CommandText = "INSERT INTO 본사재고수량" & cYY(Icy이월연도) & " (품번,택가단가,택가재고) " &
                           " VALUES (  " & iMA & ", " & JEGO택가단가 & ", " & itmp19 & " ) "
                    End If
                Else  '지점
                    ' A branch row is counted by both item and branch code.
                    cmd.CommandText = "SELECT count(*) as CNT FROM 지점현재고년월정보" & cYY(Icy이월연도) & " as vb_shop_stock where 품번 =  " & iMA & " AND vb_shop_stock.거래처 = " & drVAL(lb거래처코드.Text, True)

                    Dim R As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader
                    If R.Read Then
                        ioR1 = R("CNT")
                    Else
                        ioR1 = 0
                    End If
                    R.Close()

                    If ioR1 > 0 Then
                        cmd.CommandText = "UPDATE 지점현재고년월정보" & cYY(Icy이월연도) & "  as vb_shop_stock Set 입고단가 = " & JEGO단가 & " , 재고수량 =  " & itmp19 &
                        " WHERE vb_shop_stock.품번 = " & iMA & " AND vb_shop_stock.거래처 = " & drVAL(lb거래처코드.Text, True)
                    Else

                        cmd.CommandText = "INSERT INTO 지점현재고년월정보" & cYY(Icy이월연도) & "  (품번,거래처,입고단가,재고수량 " &
                                ") VALUES (  " & iMA & ", " & drVAL(lb거래처코드.Text, True) & ", " & JEGO단가 & ", " & itmp19 & " ) "
                    End If

                End If
                If cmd.CommandText <> "" Then
                    Try
                        cmd.ExecuteNonQuery()
                        F업데이트처리 += 1
                    Catch ex As Exception
                        MsgBox(ex.Message & "입니다.")
                        F업데이트처리 = False
                        conn.Close()
                        Exit Function
                    End Try
                End If

            End If
        Next
        ' One work-log entry per save, tagged with the category name.
        F작업로그기록(conn, lb대분류명.Text, "적정재고통제자료관리", False, "", 0)
        conn.Close()

        isup데이타관리 = False

        ' Clears the grid and labels, so every caller must follow with F화면출력 to show the data
        ' again.
        F재고초기화()


    End Function

#End Region

#Region "    F버튼"

    ''' <summary>
    ''' Enables or disables both grids together, so the user cannot switch category while a branch
    ''' has no code.
    ''' </summary>
    Sub F버튼(ByVal isGood As Boolean)
        Fp대분류.Enabled = isGood
        fp.Enabled = isGood
    End Sub
#End Region

    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
    End Sub

    ''' <summary>
    ''' KeyPreview, set in Load, lets the form see Escape before the grids do, so Escape closes the
    ''' form from anywhere and saves through FormClosing.
    ''' </summary>
    Private Sub IWOLJEGO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Escape
                e.Handled = True '에러,경고음 방지, 이벤트 종료
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The reload is needed because a successful save clears the grid.
    ''' </summary>
    Private Sub bt저장_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        If F자료저장() = False Then
            MsgBox("저장 실패")
        End If
        F화면출력()

    End Sub

End Class
