Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Data.OleDb

Public Class ITEMGT2
    ''' <summary>
    ''' Public fields are set by the caller before the dialog is shown; pWORK, pYY and p품목코드 pick
    ''' the mode, year and item, and p본사재고 is added to the branch total in the second total box.
    ''' </summary>
    Public pWORK As String
    Public p대분류코드 As Integer
    Public p품목코드 As Integer
    Public c품명 As String
    Public c규격 As String
    Public pYY As String
    Public p본사재고 As Decimal
    ''' <summary>
    ''' mtb21 and mtb22 hold the branch stock and box stock rows that are written back; their
    ''' adapters are rebuilt on every reload, and cb is overwritten each time so the most recent
    ''' builder serves the most recent adapter.
    ''' </summary>
    Dim MyConn As OleDbConnection
    Dim MyComm As OleDbCommand
    Dim cb As OleDbCommandBuilder
    Dim MyReader As OleDbDataReader
    Dim myadapter21 As OleDbDataAdapter
    Dim mtb21 As DataTable
    ''' <summary>
    ''' mtb22Copy is a copy of mtb21 and mtb23Copy is a copy of mtb22; the stock calculators fill
    ''' these copies, so the editable tables keep only the stored columns.
    ''' </summary>
    Dim mtb22Copy As DataTable
    Dim myadapter22 As OleDbDataAdapter
    Dim mtb22 As DataTable
    Dim mtb23Copy As DataTable
    ''' <summary>
    ''' mtb23 is the grid's data source, one row per selected branch, rebuilt from scratch on every
    ''' load.
    ''' </summary>
    Dim mtb23 As DataTable

    Dim c255 As Integer '확장어미(,20060910)
    Dim c산입 As Integer '지점재고 취합산출(,20060910)
    Dim c리턴타입 As Integer '지점재고 취합산출(,20060910)
    Dim xlsht As fp유틸
    Dim fp1 As fp유틸
    Dim xx지점advan As String
    Dim xx지점연결지점 As String
    Dim xx재고초기화 As String

    Dim gfpSS1採用 As Boolean
    Dim gfpSS1SAVE採用 As Boolean
    ''' <summary>
    ''' One flag per grid row, set to 1 by an edit and read by the save loop; ReDim clears every
    ''' element back to 0.
    ''' </summary>
    Dim gfpSS1SAVEROW() As Integer

    ''' <summary>
    ''' Writes back only the rows flagged in gfpSS1SAVEROW, copying the grid's receipt and issue
    ''' figures into the matching stock rows by PSTORECODE, then clears the dirty state and both red
    ''' button colours.
    ''' </summary>
    Private Sub F저장한다()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        For mi As Integer = 0 To mtb23.Rows.Count - 1
            If gfpSS1SAVEROW(mi) = 1 Then
                ' Grid cells are read through xlsht.pos so that a column moved in spFIELD still
                ' maps to the right value; drVAL with True gives a numeric value for blank cells
                ' before CDec.
                Dim mY업체재고입고 As Decimal = CDec(drVAL(mtb23.Rows(mi).Item(xlsht.pos("비즈입고", True, True)), True))
                Dim mY박스입고 As Decimal = CDec(drVAL(mtb23.Rows(mi).Item(xlsht.pos("박스입고", True, True)), True))
                Dim mY업체재고출고 As Decimal = CDec(drVAL(mtb23.Rows(mi).Item(xlsht.pos("비즈출고", True, True)), True))
                Dim mY업체재고위탁 As Decimal = CDec(drVAL(mtb23.Rows(mi).Item(xlsht.pos("비즈위탁", True, True)), True))
                Dim mPSTORECODE As Integer = CInt(drVAL(mtb23.Rows(mi).Item(xlsht.pos("이카운트코드", True, True)), True))

                '------------------------------------------------------------------
                ' 매장재고TABLE 을 갱신한다 
                '------------------------------------------------------------------
                mtb21.DefaultView.RowFilter = "PSTORECODE=" & mPSTORECODE
                ' A branch with no stock row for this year and item is skipped; the reload
                ' normally prevents that by inserting a zero row for every branch.
                If mtb21.DefaultView.Count > 0 Then
                    mtb21.DefaultView(0).Item("S업체재고입고") = mY업체재고입고
                    mtb21.DefaultView(0).Item("S업체재고출고") = mY업체재고출고
                    mtb21.DefaultView(0).Item("S업체재고위탁") = mY업체재고위탁
                    ' Update sends every pending change in mtb21, so each call within the loop
                    ' also flushes rows edited on earlier passes.
                    myadapter21.Update(mtb21)
                End If
                '------------------------------------------------------------------
                ' 박스재고를 갱신한다 
                '------------------------------------------------------------------
                mtb22.DefaultView.RowFilter = "PSTORECODE=" & mPSTORECODE
                If mtb22.DefaultView.Count > 0 Then
                    ' Only box receipts are stored back; box issues shown in the grid are not
                    ' written.
                    mtb22.DefaultView(0).Item("S박스입고") = mY박스입고

                    myadapter22.Update(mtb22)
                End If
                '------------------------------------------------------------------
            End If
        Next
        gfpSS1SAVE採用 = False
        BT저장.ForeColor = System.Drawing.Color.Black
        bt적용.ForeColor = System.Drawing.Color.Black
        If fpS.RowCount > 0 Then
            ' Resizing the flag array to the current row count zeroes it, so a later save writes
            ' nothing until another edit occurs.
            ReDim gfpSS1SAVEROW(fpS.RowCount - 1)
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Marks the active row dirty on any keystroke in an editor; the save button turns red for any
    ''' edit, the apply button only for the two receipt columns.
    ''' </summary>
    Private Sub fpSS1_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        '-------------------------------------------------------------------------------------
        ' 그리드내의 내용이 변한 경우 전체적인 colors를 변경한다
        '-------------------------------------------------------------------------------------
        Dim iRow, iCol, irow1 As Integer

        iRow = fpS.ActiveRowIndex
        iCol = fpS.ActiveColumnIndex
        irow1 = CInt(fpS.Cells(iRow, xlsht.pos("행번호", True, True)).Text - 1)
        '아래 2개는 삭제해서는 안됨
        gfpSS1SAVEROW(fpS.GetModelRowFromViewRow(iRow)) = 1
        gfpSS1SAVE採用 = True
        BT저장.ForeColor = System.Drawing.Color.Red
        If iCol = xlsht.pos("비즈입고", True, True) Or iCol = xlsht.pos("박스입고", True, True) Then
            bt적용.ForeColor = System.Drawing.Color.Red
        End If
    End Sub

    Private Sub fpSS1_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        ' Entering any cell starts editing at once, so typing replaces the value without a double
        ' click.
        fp.EditMode = True
        Exit Sub
    End Sub

    Private Sub fpSS1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
        ' 커서가 들어오면 전부선택 및 Color
        Dim myedit As GeneralEditor = fp.EditingControl
        ' Editing starts with all text selected, so a new number replaces the old one rather than
        ' being appended to it.
        myedit.BackColor = Color.GreenYellow
        myedit.EditModeCursorPosition = EditModeCursorPosition.SelectAll
    End Sub

    Private Sub ITEMGT2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' Skin and colours follow config.cfgFCOLOR: 0 gives the dark skin on the system colour,
        ' any other value the yellow skin with the menu background colour.
        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else

            fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(BackColor, bt저장, bt적용, bt취소)

        End If

        Me.Text = YEAR4(pYY) & "년 " & "[" & pWORK & "지점재고(기본7)]  이카운트코드=" & p품목코드 & "  품명[" & c품명 & "]규격[" & c규격 & "]  본사재고[ " & disp수량단가원본값(p본사재고)
        ' In the "전체" mode the dialog is view-only: saving is disabled, the cancel button becomes
        ' a close button, and the apply button depends on the user's permission.
        If pWORK = "전체" Then
            bt저장.Enabled = False
            bt취소.Text = "닫기"
            Call 버튼권한()
        End If

        xlsht = New fp유틸(fp)
        ' Each spFIELD entry gives a column name and its display format; fp정의 builds the sheet
        ' columns from this list plus spEXTEND, and pos later turns a name into a column index.
        xlsht.spFIELD = {{"행번호", "9", ""}, _
                            {"매장명", "", ""}, _
                            {"약칭", "", ""}, _
                            {"TEL", config.xxPICEA, ""}, _
                            {"FAX", config.xxPICEA, ""}, _
                            {"비즈입고", config.xxPICEA, ""}, _
                            {"비즈출고", config.xxPICEA, ""}, _
                            {"박스입고", config.xxPIC박스, ""}, _
                            {"박스출고", config.xxPIC박스, ""}, _
                            {"이카운트코드", "", ""}}

        xlsht.spEXTEND = {{"주민번호1", ""}}

        xlsht.fp정의(False, True)

        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        ' Every cell starts locked; only the ranges unlocked below can be edited, and they are
        ' unlocked only when the mode is not "전체".
        fpS.DefaultStyle.Locked = True
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        fpS.ColumnHeader.Cells(0, xlsht.pos("비즈입고", True, True), _
                               0, xlsht.pos("비즈위탁", True, True)).ForeColor = Color.Blue

        fpS.ColumnHeader.Cells(0, xlsht.pos("박스입고", True, True), _
                               0, xlsht.pos("박스출고", True, True)).ForeColor = Color.Blue
        fpS.ColumnHeader.Cells(0, xlsht.pos("이카운트코드", True, True), _
                               0, xlsht.pos("이카운트코드", True, True)).ForeColor = Color.Blue

        fpS.Columns(xlsht.pos("비즈입고", True, True), _
                                xlsht.pos("이카운트코드", True, True)).BackColor = Color.PaleGreen
        fpS.RowHeader.Visible = False
        If pWORK <> "전체" Then
            fpS.Columns(xlsht.pos("행번호", True, True), _
                        xlsht.pos("약칭", True, True)).Locked = False
            fpS.Columns(xlsht.pos("주민번호1", True, True), _
                        xlsht.pos("이카운트코드", True, True)).Locked = False


            fpS.Columns(xlsht.pos("비즈입고", True, True), _
                        xlsht.pos("박스출고", True, True)).Locked = False
        End If
        ' When config.svFEA_EDIT is 2 the receipt and issue columns are locked again even for a
        ' single branch; any other value just tints them green as editable.
        If config.svFEA_EDIT = 2 Then
            fpS.Columns(xlsht.pos("비즈입고", True, True), _
                        xlsht.pos("박스입고", True, True)).Locked = True
            fpS.Columns(xlsht.pos("업체재고위탁", True, True), _
                        xlsht.pos("박스출고", True, True)).Locked = True
        Else

            fpS.Columns(xlsht.pos("비즈입고", True, True), _
                        xlsht.pos("비즈위탁", True, True)).BackColor = Color.PaleGreen
            fpS.Columns(xlsht.pos("박스입고", True, True), _
                        xlsht.pos("박스출고", True, True)).BackColor = Color.PaleGreen
        End If
        Dim ij As Integer
        For ij = 0 To fpS.ColumnCount - 1
            fpS.Columns(ij).AllowAutoSort = True
        Next

        ' The mtb23 columns line up with the grid columns in order, so the binding places each
        ' value under the spFIELD heading at the same position.
        mtb23 = New DataTable
        mtb23.Columns.Add(New DataColumn("FMANGER"))
        mtb23.Columns.Add(New DataColumn("FSTRNAME"))
        mtb23.Columns.Add(New DataColumn("FTEL"))
        mtb23.Columns.Add(New DataColumn("비즈재고"))
        mtb23.Columns.Add(New DataColumn("박스재고"))
        mtb23.Columns.Add(New DataColumn("S업체재고입고"))
        mtb23.Columns.Add(New DataColumn("S업체재고출고"))
        mtb23.Columns.Add(New DataColumn("S박스입고"))
        mtb23.Columns.Add(New DataColumn("S박스출고"))
        mtb23.Columns.Add(New DataColumn("PSTORECODE"))

        ' Blocking new and deleted rows keeps the grid to exactly one row per branch, which the
        ' row-indexed flag array relies on.
        mtb23.DefaultView.AllowNew = False
        mtb23.DefaultView.AllowDelete = False
        fpS.DataSource = mtb23

        ' With a fixed branch setting, the "전체" view hides the receipt columns.
        If pWORK = "전체" AndAlso config.x지점고정 > 0 Then
            fpS.Columns(xlsht.pos("비즈입고", True, True)).Visible = False
            fpS.Columns(xlsht.pos("비즈입고", True, True)).Visible = False
            fpS.Columns(xlsht.pos("박스입고", True, True)).Visible = False
        End If

        ' Box columns are shown only when cfgFJUNINP5 is 5.
        If cfgFJUNINP5 <> 5 Then
            fpS.Columns(xlsht.pos("박스입고", True, True)).Visible = False
            fpS.Columns(xlsht.pos("박스출고", True, True)).Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Restores column widths from a saved string holding three characters per column; column 2
    ''' reads characters 7 to 9, so "080" gives a width of 80, and a blank or zero slot falls back
    ''' to 30.
    ''' </summary>
    Private Sub F환경설정읽기()
        Me.xx재고초기화 = Util.cfgRead(xx지점연결지점, xx지점advan, "")
        Dim ii As Integer
        Dim w1 As Integer
        For ii = 0 To fpS.ColumnCount - 1
            w1 = CInt(drVAL(SUBS(xx재고초기화, ii * 3 + 1, 3), True))
            If w1 <= 0 Then W1 = 30
            fpS.Columns(ii).Width = w1
        Next
    End Sub
    ''' <summary>
    ''' yn상태 is always False here, so the apply button's state comes from ChkPass alone.
    ''' </summary>
    Private Sub 버튼권한()
        Dim yn상태 As Boolean
        yn상태 = False
        bt적용.Enabled = yn상태 Or ChkPass("BT적용", 22, "")
    End Sub
    ''' <summary>
    ''' Rebuilds the grid for the branches in OUTARR: loads branch and box stock for the year and
    ''' item, inserts missing rows, computes current stock through the calculator classes, then
    ''' fills mtb23 and both totals; returns False when no branch is selected.
    ''' </summary>
    Private Function F지점재고전표가져오기() As Boolean
        Dim MyADT As OleDbDataAdapter
        Dim MyTB As DataTable
        Dim mv As DataView
        Dim Fmessage As String
        Dim MyCon As New OleDbConnection(config.ConnStr)
        Dim ivrow As Integer
        Dim istore As Integer
        Dim brow11 As Boolean
        Dim brow22 As Boolean
        Dim qty11 As Decimal
        Dim s박스입고, s박스출고 As Decimal
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        '----------------------------------------------------------------------
        ' 지점리스트
        Fmessage = ""
        ' Builds the comma list for the IN clause from non-zero OUTARR entries; for example, 12, 0
        ' and 7 give "12,7," and trimming the last character leaves "12,7".
        For myvrow As Integer = 1 To config.xxJIEA
            If OUTARR(myvrow) > 0 Then
                Fmessage = Fmessage & OUTARR(myvrow) & ","
            End If
        Next
        Fmessage = drLEFT(Fmessage, Fmessage.Length - 1)
        If Fmessage = "" Then Return False
        MyCon.Open()

        MyTB = New DataTable
        ' This query has no year or item filter; its rows are used only to look up each branch's
        ' name and telephone through mv.
        MyADT = New OleDbDataAdapter( _
        "SELECT * FROM 매장재고 " & _
        "  WHERE PSTORECODE IN (" & Fmessage & ")", MyCon)

        MyTB = New DataTable
        MyADT.Fill(MyTB)
        mv = New DataView(MyTB)
        mv.RowStateFilter = DataViewRowState.CurrentRows

        myadapter21 = New OleDbDataAdapter( _
        "SELECT * FROM 매장재고 " & _
        "  WHERE PYY = " & CLng(Val(pYY)) & " And PITEMCODE = " & p품목코드 & _
        "  AND PSTORECODE IN (" & Fmessage & ")" _
        , MyCon)

        cb = New OleDb.OleDbCommandBuilder(myadapter21)

        mtb21 = New DataTable

        myadapter21.Fill(mtb21)

        myadapter22 = New OleDbDataAdapter( _
        "SELECT * FROM 박스재고 " & _
        "  WHERE PYY = " & CLng(Val(pYY)) & " And PITEMCODE = " & p품목코드 & _
        "  AND PSTORECODE IN (" & Fmessage & ")" _
        , MyCon)

        cb = New OleDbCommandBuilder(myadapter22)

        mtb22 = New DataTable

        myadapter22.Fill(mtb22)

        ' Every selected branch without a stock row gets a zero row, PTYPE 1 for branch stock and
        ' 2 for box stock, so that saving always finds a row to update.
        For ivrow = 1 To config.xxJIEA
            istore = OUTARR(ivrow)
            If istore > 0 Then
                mtb21.DefaultView.RowFilter = "PSTORECODE=" & istore
                If mtb21.DefaultView.Count = 0 Then
                    Dim row5 As DataRow = mtb21.NewRow()

                    row5("PTYPE") = 1
                    row5("PYY") = CLng(Val(pYY))
                    row5("PSTORECODE") = istore
                    row5("PITEMCODE") = p품목코드
                    row5("S업체재고입고") = 0
                    row5("S업체재고출고") = 0
                    row5("S업체재고위탁") = 0

                    mtb21.Rows.Add(row5)
                    brow11 = True
                End If

                mtb22.DefaultView.RowFilter = "PSTORECODE=" & istore
                If mtb22.DefaultView.Count = 0 Then
                    Dim row6 As DataRow = mtb22.NewRow()

                    row6("PTYPE") = 2
                    row6("PYY") = CLng(Val(pYY))
                    row6("PSTORECODE") = istore
                    row6("PITEMCODE") = p품목코드
                    row6("S박스입고") = 0
                    mtb22.Rows.Add(row6)
                    brow22 = True
                End If
            End If
        Next
        ' After inserting, the rows are written and then fetched again, so mtb21 holds the stored
        ' rows rather than the locally built ones.
        If brow11 Then
            myadapter21.Update(mtb21)
            myadapter21 = New OleDbDataAdapter( _
           "SELECT * FROM 매장재고 " & _
           "  WHERE PYY = " & CLng(Val(pYY)) & " And PITEMCODE = " & p품목코드 & _
           "  AND PSTORECODE IN (" & Fmessage & ")" _
           , MyCon)

            cb = New OleDb.OleDbCommandBuilder(myadapter21)

            mtb21 = New DataTable

            myadapter21.Fill(mtb21)
        End If

        mtb22Copy = mtb21.Copy()
        ' The calculator works on the copy; afterwards the copy supplies stockQty, s박스재고 and the
        ' receipt and issue figures shown in the grid.
        Dim c지점재고Clss As New C매장재고(mtb22Copy)
        '--------------------------------------------------------
        c지점재고Clss.F지점현재고산출(MyCon, "")

        If brow22 Then
            myadapter22.Update(mtb22)
            myadapter22 = New OleDbDataAdapter( _
          "SELECT * FROM 박스재고 " & _
          "  WHERE PYY = " & CLng(Val(pYY)) & " And PITEMCODE = " & p품목코드 & _
          "  AND PSTORECODE IN (" & Fmessage & ")" _
          , MyCon)

            cb = New OleDb.OleDbCommandBuilder(myadapter22)

            mtb22 = New DataTable

            myadapter22.Fill(mtb22)

        End If

        mtb23Copy = mtb22.Copy()
        Dim c박스재고Class As New C박스재고(mtb23Copy)

        c박스재고Class.F박스현재고산출(MyCon, "")

        ' The connection is closed here; the adapters reopen it on their own when F저장한다 later
        ' calls Update.
        MyCon.Close()

        mtb23.Rows.Clear()
        Dim NEWROW As DataRow
        For myvrow As Integer = 1 To config.xxJIEA
            istore = OUTARR(myvrow)
            If istore > 0 Then
                mv.RowFilter = "PSTORECODE=" & istore
                NEWROW = mtb23.NewRow

                ' FMANGER holds the position in OUTARR formatted as three digits, and the edit
                ' handler reads it back as the row number.
                NEWROW.Item("FMANGER") = TRA(CDec(myvrow), "999")
                If mv.Count > 0 Then
                    With mv.Item(0)
                        NEWROW.Item("FSTRNAME") = .Item("STORENAME")
                        NEWROW.Item("FTEL") = NullToStr(.Item("TEL"))
                    End With

                Else
                    ' A branch missing from the lookup query still gets a row, labelled with its
                    ' ID.
                    NEWROW.Item("FSTRNAME") = "지점ID: " & istore
                    NEWROW.Item("FTEL") = ""
                End If

                mtb21.DefaultView.RowFilter = "PSTORECODE=" & istore
                mtb22Copy.DefaultView.RowFilter = "PSTORECODE=" & istore

                mtb22.DefaultView.RowFilter = "PSTORECODE=" & istore
                mtb23Copy.DefaultView.RowFilter = "PSTORECODE=" & istore

                If mtb23Copy.DefaultView.Count > 0 Then
                    s박스입고 = NullToNum(mtb23Copy.DefaultView(0).Item("S박스입고"))
                    s박스출고 = NullToNum(mtb23Copy.DefaultView(0).Item("S박스출고"))
                Else
                    s박스입고 = 0
                    s박스출고 = 0
                End If

                If mtb22Copy.DefaultView.Count > 0 Then
                    With mtb22Copy.DefaultView.Item(0)
                        NEWROW.Item("비즈재고") = disp수량단가원본값(CDec(.Item("stockQty")))
                        NEWROW.Item("박스재고") = disp수량단가원본값(NullToNum(.Item("s박스재고")))
                        NEWROW.Item("S업체재고입고") = TRA(NullToNum(.Item("S업체재고입고")), config.xxPICEA)
                        NEWROW.Item("S업체재고출고") = TRA(NullToNum(.Item("S업체재고출고")), config.xxPICEA)
                        NEWROW.Item("S박스입고") = TRA(s박스입고, config.xxPIC박스)
                        NEWROW.Item("S박스출고") = TRA(s박스출고, config.xxPIC박스)
                        NEWROW.Item("PSTORECODE") = istore

                        ' Only branches with a computed stock row add to the total; for example,
                        ' 30 and 12.5 give 42.5.
                        qty11 = qty11 + NullToNum(.Item("stockQty"))

                        mtb23.Rows.Add(NEWROW)
                    End With
                Else
                    ' Branches with no computed row show zeros, so each selected branch still
                    ' appears once.
                    NEWROW.Item("비즈재고") = disp수량단가원본값(CDec(0))
                    NEWROW.Item("박스재고") = disp수량단가원본값(CDec(0))
                    NEWROW.Item("S업체재고입고") = TRA(CDec(0), config.xxPICEA)
                    NEWROW.Item("S업체재고출고") = TRA(CDec(0), config.xxPICEA)
                    NEWROW.Item("S박스입고") = TRA(s박스입고, config.xxPIC박스)
                    NEWROW.Item("S박스출고") = TRA(s박스출고, config.xxPIC박스)
                    NEWROW.Item("PSTORECODE") = istore

                    mtb23.Rows.Add(NEWROW)
                End If
            End If
        Next
        ' Accepting changes marks the rebuilt rows as unchanged, so only later edits set the save
        ' flags.
        mtb23.AcceptChanges()
        ' Continuing the example, a head-office stock of 100 makes the second box 142.5.
        tb현재고합계.Text = disp수량단가원본값(qty11)
        '----------------------------------------------------------------------
        tb본사지점재고.Text = disp수량단가원본값(qty11 + p본사재고)
        '----------------------------------------------------------------------
        F환경설정읽기()
        If fpS.RowCount > 0 Then
            ' The flag array is sized after binding so that it has one slot for each grid row.
            ReDim gfpSS1SAVEROW(fpS.RowCount - 1)
        End If

        '----------------------------------------------------------------------
        System.Windows.Forms.Cursor.Current = Cursors.Arrow
        Return True
    End Function

    Private Sub BT적용_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt적용.Click
        '-----------------------------------
        '지점재고 저장 
        '----------------------------------- 
        F저장한다()
        ' Reloading after the save recomputes current stock and both totals from what was just
        ' written.
        Call F지점재고전표가져오기()

    End Sub

    Private Sub BT저장_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT저장.Click

        ' F저장한다 clears the dirty flag, so the closing handler does not ask again.
        F저장한다()     '-----------------------------------
        '지점재고 저장 
        '----------------------------------- 
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub bt취소_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape goes through the cancel path, which still reaches the closing prompt when edits are
    ''' unsaved.
    ''' </summary>
    Private Sub ITEMGT2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                bt취소_Click_1(sender, e)
        End Select

    End Sub

    ''' <summary>
    ''' Writes the column widths back in the same three-characters-per-column format that F환경설정읽기
    ''' reads, and only when they differ from the loaded string.
    ''' </summary>
    Private Sub F환경설정저장읽기()
        Dim i As Integer
        Dim st As String = ""
        For i = 0 To fpS.ColumnCount - 1
            st = st & DrSTR(fpS.Columns.Get(i).Width, 3)
        Next
        If st <> xx재고초기화 Then
            cfg(Me.xx지점연결지점, st)
        End If

    End Sub

    ''' <summary>
    ''' Closing by any route offers to save pending edits and always saves the column widths.
    ''' </summary>
    Private Sub ITEMGT2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If gfpSS1SAVE採用 Then
            If MsgBox("저장하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                F저장한다()
            End If
        End If
        F환경설정저장읽기()

    End Sub

    Private Sub ITEMGT2_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' When no branch is selected the dialog closes immediately instead of showing an empty
        ' grid.
        If Not F지점재고전표가져오기() Then
            Me.Close()
        End If
    End Sub

End Class
