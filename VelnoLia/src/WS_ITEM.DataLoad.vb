' Sets up the item grid and category grid of the item form, then loads the item rows from the
' database. F초기설정 turns a saved or default layout string into the fpu품목.spFIELD table, builds the
' grid from it and records the positions of two named fields in asor and asos. DataLoad reads
' spFIELD again to build the column list of its query. The result goes to dt_pub and is viewed
' through asoj, sorted by the search choice; when either of two stock fields is in the layout,
' head-office stock is loaded before the grid is filled.
Imports System.Data.OleDb
Partial Public Class WS_ITEM
    Inherits System.Windows.Forms.Form

    Dim asoj As DataView
    ''' <summary>
    ''' asor and asos hold the spFIELD row of two fields found by name in F초기설정, or -1 when the
    ''' layout lacks them.
    ''' </summary>
    Dim asor As Integer
    Dim asos As Integer
    Dim fpu품목 As fp유틸
    ''' <summary>
    ''' aspj, dt본사재고 and aspl are set only when DataLoad finds a stock field in the layout;
    ''' otherwise DataLoad does not touch them.
    ''' </summary>
    Dim aspj As C본사재고
    Dim dt본사재고 As DataTable
    Dim aspl As DataTable

    Private Sub F초기설정()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(19748) = True Then Return
        Dim br As Array
        Dim n, i As Integer
        '초기설정값을 정하면..   br(n,0)[변수명] br(n,1)[변수값]
        br = FreeFormUtil.F018_품목조회화면(35)
        Dim p1 As String = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677526), "", "")
        ' The saved layout is replaced by the default br(0, 0) when MAINWORK equals one particular
        ' string, or when its first two characters do not give a nonzero number.
        If config.MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677546) Or Val(util.SUBS(p1, 1, 2)) = 0 Then p1 = br(0, 0)
        ' The first two characters give the field count n, and field i's two-digit row in br
        ' starts at character 4 * i - 1; for n = 3 these are read at characters 3, 7 and 11.
        n = Val(util.SUBS(p1, 1, 2))

        ' If the layout fails the CHK_FORM check, nothing in the form is set up.
        If FreeFormUtil.CHK_FORM(n, br.GetUpperBound(0), p1, "") = False Then Return
        fpu품목 = New fp유틸(FpItem)
        ' spFIELD gets rows 0 to n + 2 and columns 0 to 4: three fixed leading rows, then field i
        ' in row i + 2. This is why DataLoad starts its scan at row 3.
        ReDim fpu품목.spFIELD(n + 2, 4)
        fpu품목.spFIELD(0, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677552) : fpu품목.spFIELD(0, 1) = "" : fpu품목.spFIELD(0, 2) = "" : fpu품목.spFIELD(0, 3) = ""
        fpu품목.spFIELD(1, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677566) : fpu품목.spFIELD(1, 1) = "" : fpu품목.spFIELD(1, 2) = "" : fpu품목.spFIELD(1, 3) = ""
        fpu품목.spFIELD(2, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677578) : fpu품목.spFIELD(2, 1) = "" : fpu품목.spFIELD(2, 2) = "" : fpu품목.spFIELD(2, 3) = ""
        For i = 1 To n
            Dim p3 As Integer = Val(util.SUBS(p1, 4 * i - 1, 2))
            fpu품목.spFIELD(i + 2, 0) = br(p3, 1)  '필드별 표시명
            fpu품목.spFIELD(i + 2, 1) = br(p3, 4)  '필드별 배열순서
            ' Column 3 holds the text that DataLoad adds to its query, and column 4 the zero-based
            ' br index p3 - 1.
            fpu품목.spFIELD(i + 2, 3) = br(p3, 2)
            fpu품목.spFIELD(i + 2, 4) = p3 - 1
        Next
        ' Called after the field rows are filled and before fp정의 builds the grid from them.
        fpu품목.F항목변경값불러오기(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677590))
        fpu품목.spEXTEND = {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677610), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677622)}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677628), ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677640), ""}}
        fpu품목.fp정의(True, True)

        ' Both positions start at -1 and stay there if no field matches. Names are compared in
        ' upper case, and a later match overwrites an earlier one.
        asor = -1
        asos = -1
        For i = 0 To fpu품목.spFIELD.GetUpperBound(0)
            Select Case fpu품목.spFIELD(i, 0).ToUpper
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677650) : asor = i
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677658) : asos = i
            End Select
        Next
        Dim Chk As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        With Chk
            .ThreeState = False
            .TextTrue = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677666)
            .TextFalse = ""
        End With
        ' Whole-number quantity cell limited to -9,999,999 through 9,999,999, with a spin button.
        Dim cell수량 As New FarPoint.Win.Spread.CellType.NumberCellType()
        With cell수량
            .DecimalPlaces = 0
            .MaximumValue = 9999999.0
            .MinimumValue = -9999999.0
            .SpinButton = True
            .SpinDecimalIncrement = 0
        End With
        lstItem.Rows.Default.Resizable = True
        ' cfgFCOLOR 0 picks the black skin with the system control colour. Any other value picks
        ' the yellow skin with the configured background, which is also applied to the buttons.
        If config.cfgFCOLOR = 0 Then
            lstPart.ActiveSkin = util_Farpoint.BlackSkin    '2006-02-04 3D->BlackSkin  2006-03-30 Blacksking 원복
            lstItem.ActiveSkin = util_Farpoint.BlackSkin
            BackColor = SystemColors.Control
        Else
            lstPart.ActiveSkin = util_Farpoint.YellowSkin   '2006-02-04 DefaultSkin->YellowSkin 2006-03-30 원복
            lstItem.ActiveSkin = util_Farpoint.YellowSkin      '2006-02-04 DefaultSkin->YellowSkin
            BackColor = config.cfg가변창바탕색 : util.F버튼색상처리(BackColor, bt검색, bt도움말, bt삭제, bt아래로, bt위로, bt최근거래, bt다시읽기, bt대분류명검색, bt대분류명삭제, bt대분류명수정, bt대분류명추가, bt반복, bt품목수정, bt품목조회, bt품목추가, bt확인)

        End If

        lstItem.RowHeader.Visible = True
        lstItem.RowCount = 0
        lstItem.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        lstItem.DefaultStyle.Locked = True
        lstItem.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        lstItem.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        ' Column 1 is the check column and column 2 the quantity column; column 2 gets the number
        ' cell only when util.drAT returns 0 for its string in config.xxPICEA.
        lstItem.Columns(1).CellType = Chk
        If util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677674), config.xxPICEA, False) = 0 Then lstItem.Columns(2).CellType = cell수량
        ' Under one MAINWORK value both columns keep the locked default style; otherwise they are
        ' editable while the rest of the grid stays locked.
        If config.MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677680) Then
        Else
            lstItem.Columns(1, 2).Locked = False
        End If
        FpItem.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        FpItem.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        FpItem.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        For i = 0 To lstItem.ColumnCount - 1
            lstItem.SetColumnVisible(i, True)
            ' Auto sort is offered only on the columns after the three fixed ones.
            If i > 2 Then lstItem.Columns(i).AllowAutoSort = True
        Next
        If lstItem.RowCount > 0 Then
            lstItem.SetActiveCell(0, 0)
            lstItem.AddSelection(0, 0, 1, 1)
        End If
        lstItem.SetColumnVisible(fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677686), True, True), False)      '색깔
        lstItem.SetColumnVisible(fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677698), True, True), False)   '사이즈
        lstItem.SetColumnVisible(fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677710), True, True), False)         '재고제로품목명 1
        lstItem.Columns(0).Width = 1
        ' The check and quantity columns are shown, 50 wide each, only when is멀티체크 is set; columns
        ' 0 and 1 stay frozen during scrolling.
        If is멀티체크 = True Then
            lstItem.Columns(1, 2).Visible = True
            lstItem.Columns(1).Width = 50
            lstItem.Columns(2).Width = 50
        Else
            lstItem.Columns(1, 2).Visible = False
        End If
        lstItem.Columns(0, 2).Resizable = False
        lstItem.FrozenColumnCount = 2
        'Part---------------------------------------------------
        FpPart.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        FpPart.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        FpPart.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        MainUt.F스프레드콘트롤키무력화(FpPart)
        '---------------------------------------------------------------------
        lstPart.RowHeader.Visible = True
        lstPart.Rows.Default.Resizable = True
        lstPart.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        lstPart.DefaultStyle.CellType = util_Farpoint.TxtCell
        lstPart.DefaultStyle.Locked = True  '2006-08-14
        lstPart.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        lstPart.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        lstPart.Columns(0).Width = 1
        lstPart.Columns(2).Width = 35
        ' The panel's size handler runs once here, after the widths of columns 0 and 2 are fixed.
        pn대분류_SizeChanged(New Object(), New System.EventArgs())
        lstPart.Columns(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        lstPart.Columns(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

    End Sub

    Public Sub DataLoad(Optional ByVal is다시읽기 As Boolean = False)
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(19752) = True Then Return
        Me.Cursor = Cursors.WaitCursor
        Dim daA As OleDbDataAdapter
        Dim p1 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677720)
        ' With ck정렬연동 checked, the search choice adds one more fixed column string to p1, and the
        ' same choice later picks the sort.
        If ck정렬연동.Checked = True Then
            Select Case cb검색.Text
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677936)
                    p1 = p1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677944)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677986)
                    p1 = p1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3677996)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678038)
                    p1 = p1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678048)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678094)
                    p1 = p1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678104)
            End Select
        End If
        Dim i As Integer
        Dim pLen As Integer
        Dim p4, p6, p7 As String
        ' Six values of column 3 are skipped. For the rest, util.drAT looks for a marker: a result
        ' of 0 adds the whole text, a marker at position 5 adds the first four characters, and a
        ' marker at position 1 adds nothing.
        For i = 3 To fpu품목.spFIELD.GetUpperBound(0)
            p7 = fpu품목.spFIELD(i, 3)
            If p7 <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678150) Then
                If p7 <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678180) Then
                    If p7 <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678192) Then
                        If p7 <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678202) Then
                            If p7 <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678212) Then
                                If p7 <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678246) Then
                                    pLen = util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678276), p7, False)
                                    If pLen = 0 Then
                                        p1 = p1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678284) & p7
                                    ElseIf pLen <> 1 Then
                                        p1 = p1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678290) & util.SUBS(p7, 1, pLen - 1)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' The final statement is p4, a fixed string, then p6. p6 starts from Now대분류코드, and each
        ' unchecked menu option below adds one more fixed condition.
        p4 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678296) & p1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678314)
        p6 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678560) & Now대분류코드            '대분류코드
        If ctm공란보기.Checked = False Then p6 = p6 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678588)
        If ctm제외품목보기.Checked = False Then p6 = p6 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678622)
        If ctm특수코드보기.Checked = False Then p6 = p6 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678704)
        ' sql검색, set by the constructor, is placed between two fixed strings; p2s and p3s from
        ' MainUt.PART아이디별LOAD are added only when non-empty.
        If sql검색 <> "" Then p6 = p6 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678802) & sql검색 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678818)
        Dim p2s As String = ""
        Dim p3s As String = ""
        MainUt.PART아이디별LOAD(p2s, p3s)
        If p2s.Length > 0 Then p6 = p6 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678824) & p2s
        If p3s.Length > 0 Then p6 = p6 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678866) & p3s
        ' A fresh connection from config.ConnStr; the adapter opens and closes it around each
        ' Fill, and it is also handed to C본사재고 below.
        Dim cn As New OleDbConnection(config.ConnStr) : Dim p2 As String = p4 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678900) & p6
        daA = New OleDbDataAdapter(p2, cn)
        dt_pub = New DataTable()
        ' On a failed fill, the cursor is reset and the message shows the error followed by the
        ' full statement. The method then returns with dt_pub left as the new empty table.
        Try : daA.Fill(dt_pub)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678918) & p2) : Return
        End Try
        ' Only current rows are shown; the sort follows the search choice when linked, otherwise a
        ' fixed default sort is used.
        asoj = New DataView(dt_pub)
        asoj.RowStateFilter = DataViewRowState.CurrentRows
        If ck정렬연동.Checked = True Then
            Select Case cb검색.Text
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678924) : asoj.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678932)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678952) : asoj.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678960)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678980) : asoj.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3678992)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679024) : asoj.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679032)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679066) : asoj.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679076)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679110) : asoj.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679120)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679156) : asoj.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679166)
            End Select
        Else
            asoj.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679202)
        End If
        ' Stock data is read only when either of two fields is in the layout; fpu품목.pos gives -1
        ' for a missing one.
        If fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679222), False, True) > -1 Or fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679232), False, True) > -1 Then
            Dim v사f As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679246)
            aspl = New DataTable() : daA = New OleDbDataAdapter(v사f, cn) : daA.Fill(aspl)
            ' aspl's DefaultView is sorted here; aspj wraps dt본사재고, and F본사현재고산출 runs on the same
            ' connection cn.
            aspl.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679352)
            dt본사재고 = New DataTable
            aspj = New C본사재고(dt본사재고)
            aspj.F본사현재고산출(cn)
        End If

        품목그리드표시(is다시읽기)
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
