Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Data.OleDb
''' <summary>
''' Moves stock items from one major category (대분류) to another. F_대분류조회 fills the left grid with
''' categories, and entering or searching a row sets the labels and the target code fp대분류변환.
''' bt품목불러오기 takes the label code as the source Fp대분류고유번호 and loads that category's stock into a
''' DataTable, a sorted DataView and the right grid. bt변환실시 writes the target code into the DataView
''' rows picked in the grid, saves them through the adapter and removes them from the grid. So items
''' must be loaded from one category and another category then picked before converting. Window
''' geometry, column widths and the show-deleted flag are read on load and written back on close.
''' </summary>
Public Class PartChange
    Private cWINDOW_POS As String = "L200305281098" 'INI 파일에서 읽는 키값이 됨
    ''' <summary>
    ''' Packed layout, as written on close: characters 1-4 height, 5-8 width, 9-13 top, 14-18 left,
    ''' then three characters per column width of fpS from character 19.
    ''' </summary>
    Private cWINDOW_POS_DEFAULT As String = "01880170010001000038002000200020002000200020002000200020002000200200"
    ''' <summary>
    ''' Kept so that closing rewrites the setting only when the layout has changed.
    ''' </summary>
    Private cWINDOW_POS_DATA As String = ""
    Private cCOLUMN_WIDTH_DATA As String = ""
    Private cFIELD_NAME As String = "PartChange" 'INI 파일에서 읽는 키값이 됨
    Private cFIELD_NAME_DEFAULT As String = ""
    ''' <summary>
    ''' Its first character "1" means the deleted-entries checkbox was checked.
    ''' </summary>
    Private vFIELD_NAME_DATA As String

    ''' <summary>
    ''' These hold the loaded items between bt품목불러오기 and bt변환실시; the command builder gives the
    ''' adapter the update command that Update needs.
    ''' </summary>
    Private xcbSEL_OLD As System.Data.OleDb.OleDbCommandBuilder
    Private xdbSEL_OLD As System.Data.DataTable
    Private xdaSEL_OLD As System.Data.OleDb.OleDbDataAdapter
    Private xdvSEL_OLD As System.Data.DataView

    ''' <summary>
    ''' Source category, captured only when items are loaded.
    ''' </summary>
    Private Fp대분류고유번호 As Integer
    ''' <summary>
    ''' Target category, updated each time a category row is entered or found by search.
    ''' </summary>
    Private fp대분류변환 As Integer
    Private fpUtil1, fpUtil2 As fp유틸

    ''' <summary>
    ''' Stays False until Form_Load ends, so setting the checkbox from the INI does not trigger a
    ''' reload.
    ''' </summary>
    Private bLOADING_OK As Boolean = False
    ''' <summary>
    ''' True makes the next category search start from the top.
    ''' </summary>
    Private bSEACH_COMPLETE As Boolean = True


    Private Sub F_INI파일_화면정보_읽고적용()
        '화면(폼), 필드 정보 읽기
        '-----------------------------------------------------------
        cWINDOW_POS_DATA = util.cfgRead(cWINDOW_POS, cWINDOW_POS_DEFAULT, "")
        ' A blank stored value falls back to the default string.
        If cWINDOW_POS_DATA.Trim = "" Then cWINDOW_POS_DATA = cWINDOW_POS_DEFAULT
        MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(cWINDOW_POS_DATA, 9, 5), True)), CInt(util.drVAL(util.SUBS(cWINDOW_POS_DATA, 14, 5), True)), CInt(util.drVAL(util.SUBS(cWINDOW_POS_DATA, 5, 4), True)), CInt(util.drVAL(util.SUBS(cWINDOW_POS_DATA, 1, 4), True)), False)

        '상세 digit 칼럼그리드 폭조정
        '------------------------------------------------------------
        cCOLUMN_WIDTH_DATA = util.SUBS(cWINDOW_POS_DATA, 19, 10000000) '3X22
        ' Load runs this after F_SheetView정의, so these widths are the last ones applied. For
        ' example, if the text from character 19 begins "040120", column 0 gets width 40 and
        ' column 1 gets 120.
        Dim s칼럼폭 As String = cCOLUMN_WIDTH_DATA
        Dim x As Integer
        For i As Integer = 0 To fpS.Columns.Count - 1
            x = CInt(util.drVAL(util.SUBS(s칼럼폭, i * 3 + 1, 3), True))
            ' A parsed zero is replaced by 2.
            fpS.Columns(i).Width = IIf(x = 0, 2, x)
        Next

        vFIELD_NAME_DATA = util.cfgRead(cFIELD_NAME, cFIELD_NAME_DEFAULT, "")
        If vFIELD_NAME_DATA = "" Then vFIELD_NAME_DATA = cFIELD_NAME_DEFAULT
        '제외품목보기 초기화
        ck제외품목보기.Checked = util.BooIF(util.SUBS(vFIELD_NAME_DATA, 1, 1) = "1", True, False)

    End Sub

    Private Sub F_label초기화()
        lb대분류명.Text = ""
        lb대분류코드.Text = ""
    End Sub

    ''' <summary>
    ''' Rebuilds the category grid. Deleted categories are left out unless the checkbox is on, and
    ''' the labels are reset.
    ''' </summary>
    Private Sub F_대분류조회()
        Dim con대분류코드 As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim st대분류코드조회 As String
        st대분류코드조회 = " Select 대분류코드,대분류명  From  대분류 "
        If ck제외품목보기.Checked = False Then
            st대분류코드조회 &= "  Where 삭제일 is null  "
        End If
        st대분류코드조회 &= " order by 대분류코드 "
        ' Clears old rows before the refill.
        Fps대분류.RowCount = 0
        Dim ad대분류코드조회 As New System.Data.OleDb.OleDbDataAdapter(st대분류코드조회, con대분류코드)
        Dim dtb대분류코드조회 As New System.Data.DataTable()
        ad대분류코드조회.Fill(dtb대분류코드조회)
        dtb대분류코드조회.DefaultView.Sort = "대분류코드"
        Fps대분류.RowCount = dtb대분류코드조회.DefaultView.Count()
        For i As Integer = 0 To dtb대분류코드조회.DefaultView.Count - 1
            With dtb대분류코드조회.DefaultView.Item(i)
                Fps대분류.Cells(i, 0).Text = .Item("대분류코드")
                Fps대분류.Cells(i, 1).Text = .Item("대분류명")
            End With
        Next
        ' A code of 0 makes bt품목불러오기 refuse until a category is picked.
        lb대분류코드.Text = 0
        lb대분류명.Text = ""
    End Sub

    Private Sub F_SheetView정의()

        fpUtil1 = New fp유틸(Fp대분류)
        With fpUtil1
            .spFIELD = New String(,) {{"0", "", ""}, _
                                      {"대분류명", "", ""}}

            .spEXTEND = New String(-1, -1) {}
            .fp정의(False, True)
        End With
        Fp대분류.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        Fps대분류.RowCount = 40
        ' Categories are read-only and picked one at a time.
        Fps대분류.Columns(0, 1).Locked = True
        Fps대분류.OperationMode = OperationMode.SingleSelect
        Fps대분류.Rows.Default.Resizable = False
        Fps대분류.Columns(0).Width = 37.0F
        Fps대분류.Columns(1).Width = 220.0F


        fpUtil2 = New fp유틸(Me.fp)
        With fpUtil2
            .spFIELD = New String(,) {{"제품코드", "", ""}, _
                                      {"대분류", "", ""}, _
                                      {"브랜드", "", ""}, _
                                      {"품명 ", "", ""}, _
                                      {"규격", config.xxPICEA, ""}, _
                                      {"색상코드", "", ""}, _
                                      {"색상명", "", ""}, _
                                      {"수량", "", ""}, _
                                      {"입고일자", "", ""}}
            .spEXTEND = New String(-1, -1) {}
            .fp정의(False, True)
        End With
        ' Extended selection by whole rows lets the user pick several rows, which bt변환실시 tests
        ' with IsSelected(row, 0).
        fpS.OperationMode = OperationMode.ExtendedSelect
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both

        ' Sorting reorders grid rows only. Conversion reads each product code from the cell, so
        ' the matching data row is still found.
        For j As Integer = 0 To fpS.ColumnCount - 1
            fpS.Columns(j).AllowAutoSort = True
        Next
    End Sub

    Private Sub Fp대분류_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp대분류.EnterCell
        Dim iROW As Integer
        iROW = Fps대분류.ActiveRowIndex
        ' Guards against no active row or an empty grid.
        If iROW = -1 Or Fps대분류.RowCount = 0 Then Exit Sub
        Fps대분류.AddSelection(iROW, 0, 1, 1)
        lb대분류코드.Text = Fps대분류.Cells(iROW, 0).Text
        lb대분류명.Text = Fps대분류.Cells(iROW, 1).Text

        ' Picking a category after loading items sets the target without changing the source.
        fp대분류변환 = CInt(util.drVAL(lb대분류코드.Text, True))

    End Sub

    Private Sub bt변환실시_Click(sender As Object, e As EventArgs) Handles bt변환실시.Click

        ' Items must be loaded first.
        If xdbSEL_OLD Is Nothing Then
            MsgBox("변환 하고자 하는 품목을 아래에서 선택하십시요!")
            Exit Sub
        End If
        ' If items were loaded from category 3 and the target is still 3, nothing is converted.
        If Fp대분류고유번호 = fp대분류변환 Then
            MsgBox("변환전후 동일한 품목입니다. ")
            Exit Sub
        End If

        If fpS.RowCount = 0 Then
            MsgBox("선택된 변환할 품목이 없습니다.")
            Exit Sub
        End If

        '관리자로 작업 기록확인
        Dim con대분류코드 As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        ' The log entry is written before any row is changed.
        con대분류코드.Open()
        MainUt.F작업로그기록(con대분류코드, Me.Text, "변환실시", False)
        con대분류코드.Close()
        '변환-업데이트 실시
        Dim iROW As Integer
        Dim vCHK_SELECTED, vPCODE As Integer
        Dim vCOUNT As Integer = 0
        For iROW = 0 To fpS.RowCount - 1
            '선택된 데이타만 업데이트대상으로(소속변경)
            If fpS.IsSelected(iROW, 0) Then
                vCOUNT += 1
                ' The product code cell is converted to Integer and used as the key for Find on
                ' xdvSEL_OLD. Find works because that view is sorted by 제품코드.
                vPCODE = fpS.Cells(iROW, fpUtil2.pos("제품코드", True, True)).Text()
                With xdvSEL_OLD
                    vCHK_SELECTED = .Find(vPCODE)
                    ' Find returns -1 when no row matches, and such grid rows are skipped without
                    ' changing data. They are still counted in vCOUNT.
                    If vCHK_SELECTED > -1 Then
                        .Item(vCHK_SELECTED)("대분류코드") = fp대분류변환
                    End If
                End With
            End If
        Next

        ' Update sends only the rows changed above. If it throws, the grid rows stay in place and
        ' the message is shown.
        Try
            '정보수정 업데이트_대분류코드변환된 타겟데이타
            xdaSEL_OLD.Update(xdbSEL_OLD)
            Dim xarr As System.Collections.ArrayList = New System.Collections.ArrayList()
            Dim i As Integer
            With fpS
                ' Indices are gathered bottom-up, so removing one row does not shift those still
                ' to go. With rows 2 and 5 selected, row 5 is removed first, then row 2.
                For i = .RowCount - 1 To 0 Step -1
                    If .IsSelected(i, 0) Then
                        xarr.Add(i)
                    End If
                Next
                Dim S As Integer
                For S = 0 To xarr.Count - 1
                    i = CInt(xarr(S))
                    .RemoveRows(i, 1)
                Next
                .ClearSelection()
            End With
            MsgBox(vCOUNT & "개의 데이터가 변환되었습니다.")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub bt품목불러오기_Click(sender As Object, e As EventArgs) Handles bt품목불러오기.Click
        ' The category shown in the labels at load time becomes the conversion source.
        Fp대분류고유번호 = CInt(util.drVAL(lb대분류코드.Text, True))
        If Fp대분류고유번호 = 0 Then
            MsgBox("변환하고자 하는 품목의 대분류를 선택하세요")
            Exit Sub
        End If

        Dim con품목코드 = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim st품목조회 As String
        ' The category code is appended as a number; the joins add the supplier name and product
        ' fields.
        st품목조회 = "Select GW.거래선명, D.*, P.* From 본사재고 as D left join 제품코드 as P on D.제품코드=P.제품코드" & _
                     " left join 거래선 as GW on D.거래선코드=GW.거래선코드" & _
                     " Where D.대분류코드=" & CStr(Fp대분류고유번호)

        '제외품목보기
        If Me.ck제외품목보기.Checked = False Then
            st품목조회 &= " and D.삭제일 is null "
        End If
        xdaSEL_OLD = New System.Data.OleDb.OleDbDataAdapter(st품목조회, con품목코드)
        xcbSEL_OLD = New System.Data.OleDb.OleDbCommandBuilder(xdaSEL_OLD)
        ' The select joins three tables, so the update command is given explicitly for 본사재고.
        xdaSEL_OLD.UpdateCommand = New System.Data.OleDb.OleDbCommand("Update 본사재고 Set 대분류코드=? Where 제품코드=? and 대분류코드=?", con품목코드)
        xdaSEL_OLD.UpdateCommand.Parameters.Add("p대분류코드", OleDbType.Integer, 0, "대분류코드")
        xdaSEL_OLD.UpdateCommand.Parameters.Add("p제품코드", OleDbType.Integer, 0, "제품코드").SourceVersion = System.Data.DataRowVersion.Original
        xdaSEL_OLD.UpdateCommand.Parameters.Add("p원대분류코드", OleDbType.Integer, 0, "대분류코드").SourceVersion = System.Data.DataRowVersion.Original
        xdbSEL_OLD = New System.Data.DataTable      '그리드에 불러온 데이타셋
        xdaSEL_OLD.Fill(xdbSEL_OLD)                 '데이타셋에 모집단(디비에서 끌어옴)

        ' DefaultView drives the display order, and the separate DataView with the same sort
        ' serves Find in bt변환실시.
        xdbSEL_OLD.DefaultView.Sort = "제품코드"
        xdvSEL_OLD = New System.Data.DataView(xdbSEL_OLD)     '다시 데이타셋을 데이타뷰에 담는다
        xdvSEL_OLD.RowStateFilter = System.Data.DataViewRowState.CurrentRows
        xdvSEL_OLD.Sort = "제품코드"

        Dim sC As New C본사재고(xdbSEL_OLD, fpS, fpUtil2, "")

        fpS.RowCount = 0
        fpS.RowCount = xdvSEL_OLD.Count
        For j As Integer = 0 To xdbSEL_OLD.DefaultView.Count - 1
            With xdbSEL_OLD.DefaultView.Item(j)
                ' The 규격 column shows element 1 returned by sC.F본사재고 for the product, formatted
                ' with config.xxPICEA, while 수량 shows the row's own 수량 field.
                Dim 수량 As Decimal = sC.F본사재고(CInt(.Item("제품코드")))(1)
                fpS.Cells(j, fpUtil2.pos("제품코드", True, True)).Text = .Item("제품코드")
                fpS.Cells(j, fpUtil2.pos("대분류", True, True)).Text = .Item("대분류코드")
                fpS.Cells(j, fpUtil2.pos("브랜드", True, True)).Text = .Item("제조사")
                fpS.Cells(j, fpUtil2.pos("품명", True, True)).Text = .Item("제품명")
                fpS.Cells(j, fpUtil2.pos("규격", True, True)).Text = util.TRA(수량, config.xxPICEA, "№", -1, -1)
                fpS.Cells(j, fpUtil2.pos("색상코드", True, True)).Text = util.NullToStr(.Item("색상코드"))
                fpS.Cells(j, fpUtil2.pos("색상명", True, True)).Text = util.NullToStr(.Item("색상"))
                fpS.Cells(j, fpUtil2.pos("수량", True, True)).Text = util.NullToStr(.Item("수량"))

                Dim sCODE As Integer = .Item("품목구분")
                Dim sNAME As String
                ' An out-of-range 품목구분 falls back to entry 0: with three entries, code 5 shows
                ' entry 0. The name goes into the 입고일자 column.
                If sCODE >= 0 And sCODE <= config.a품목구분.Length - 1 Then
                    sNAME = config.a품목구분(sCODE)
                Else
                    sNAME = config.a품목구분(0)
                End If
                fpS.Cells(j, fpUtil2.pos("입고일자", True, True)).Text = sNAME
            End With
        Next
    End Sub

    Private Sub bt취소_Click(sender As Object, e As EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    Private Sub bt전체_Click(sender As Object, e As EventArgs) Handles bt전체.Click
        ' One column across all rows is enough, since rows are selected whole and conversion tests
        ' column 0.
        fpS.AddSelection(0, 0, fpS.RowCount, 1)
    End Sub

    Private Sub bt대분류검색_Click(sender As Object, e As EventArgs) Handles bt대분류검색.Click
        Dim startRow As Integer
        ' A search continues below the active row unless the last search failed or the next row
        ' would be past the end; in those cases it starts from row 0.
        startRow = Fps대분류.ActiveRow.Index + 1
        Dim foundColumn As Integer = -1
        Dim foundRow As Integer = -1
        If bSEACH_COMPLETE = True Or startRow > (Fps대분류.RowCount - 1) Then
            startRow = 0
        End If

        ' Searches the name column only, from startRow to the last row.
        Fp대분류.Search(0, tb대분류검색.Text, False, True, False, True, startRow, 1, Fps대분류.RowCount - 1, 1, foundRow, foundColumn)

        If foundRow > -1 And foundColumn > -1 Then
            Fps대분류.SetActiveCell(foundRow, 0)
            Fps대분류.AddSelection(foundRow, 0, 1, 1)
            Fp대분류.ShowRow(0, foundRow, VerticalPosition.Center)
            bSEACH_COMPLETE = False

            ' A found row becomes the target just as entering it would.
            lb대분류코드.Text = Val(Fps대분류.Cells(foundRow, 0).Text)
            lb대분류명.Text = Fps대분류.Cells(foundRow, 1).Text
            fp대분류변환 = CInt(util.drVAL(lb대분류코드.Text, True))
        Else
            util.SIGN("모든 데이터를 검색하였지만, 지정한 데이타를", 2, "찾을 수 없습니다.", True, False, True)
            ' After a miss, the next search starts over from the top.
            bSEACH_COMPLETE = True
        End If
        Fp대분류.Focus()
    End Sub

    Private Sub tmFocus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmFocus.Tick
        ' The timer fires once and then disables itself.
        tmFocus.Enabled = False
        Me.Focus()
    End Sub

    Private Sub ck제외품목보기_CheckedChanged(sender As Object, e As EventArgs) Handles ck제외품목보기.CheckedChanged
        ' Skipped during load; afterwards, categories are reloaded and the item grid is emptied,
        ' since its rows may no longer match the filter.
        If bLOADING_OK = False Then Exit Sub
        F_대분류조회()
        fpS.RowCount = 0
    End Sub

    Private Sub cM_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR = 0 Then
            Fps대분류.ActiveSkin = util_Farpoint.BlackSkin
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Fps대분류.ActiveSkin = util_Farpoint.YellowSkin
            fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
            util.F버튼색상처리(Me.BackColor, bt변환실시, bt전체, bt취소, bt품목불러오기)

        End If
        ' The grid definition comes before the INI widths, and the labels are cleared before the
        ' category load sets them.
        F_SheetView정의()
        F_INI파일_화면정보_읽고적용()
        F_label초기화()
        F_대분류조회()

        bLOADING_OK = True
    End Sub

    Private Sub cM_Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '사용한 폼 사이즈, 폼위치, digit 그리드 칼럼폭 저장
        '=======================================================================
        Me.WindowState = FormWindowState.Normal
        ' The window is made Normal first so the saved size and position are not those of a
        ' maximized or minimized state. Field lengths 4, 4, 5, 5 and 3 per column match the
        ' positions read in F_INI파일_화면정보_읽고적용.
        Dim s위치_new As String = ""
        s위치_new = s위치_new & util.drSTR(Me.Height, 4)
        s위치_new = s위치_new & util.drSTR(Me.Width, 4)
        s위치_new = s위치_new & util.drSTR(Me.Top, 5)
        s위치_new = s위치_new & util.drSTR(Me.Left, 5)
        Dim i As Integer
        For i = 0 To fpS.Columns.Count - 1
            s위치_new = s위치_new & util.drSTR(fpS.Columns(i).Width, 3)
        Next
        ' Only changed values are written.
        If cWINDOW_POS_DATA <> s위치_new Then
            util.cfg(cWINDOW_POS, s위치_new)
        End If


        Dim s정렬_new As String = ""
        ' One character records the checkbox, read back as character 1 on load.
        s정렬_new = s정렬_new & util.StrIF(ck제외품목보기.Checked, "1", "0")
        If vFIELD_NAME_DATA <> s정렬_new Then
            util.cfg(cFIELD_NAME, s정렬_new)
        End If
    End Sub


End Class
