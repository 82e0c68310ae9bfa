Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread

Public Class eTaxBuy

    ''' <summary>
    ''' Opens with no partner chosen, so the search box stays empty and the first load lists every
    ''' partner flagged 진료처 = 1.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
    End Sub
    ''' <summary>
    ''' The code kept here is read by eTaxBuy_Load, which fills the name and search box so the first
    ''' list is already filtered by that partner's business number.
    ''' </summary>
    Public Sub New(ByVal p거래처코드 As Integer)
        MyBase.New()

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Me.p거래처코드 = p거래처코드

    End Sub

    '-------------------------------------------------------------------------
    ' 200701
    '-------------------------------------------------------------------------

    Public p거래처코드 As Integer
    Private ClipObjInfo As String = ""
    Private p사업번호 As String
    Dim ADO연결 As System.Data.OleDb.OleDbCommand
    Dim reader As System.Data.OleDb.OleDbDataReader
    Dim DA As System.Data.OleDb.OleDbDataAdapter
    Dim CB As System.Data.OleDb.OleDbCommandBuilder
    Dim dt As System.Data.DataTable
    Dim dv As System.Data.DataView

    Private Eod_ing As Boolean = False
    Private p선택행 As Integer
    ''' <summary>
    ''' Holds the saved layout string as read at load time; bt종료_Click compares its new layout
    ''' against this and writes only when something changed.
    ''' </summary>
    Private cfgINI읽음 As String = ""
    Private t코드번호 As String
    Private pkg품목The규격 As String

    ''' <summary>
    ''' The column-width part of the saved layout: three characters per column, in the same order as
    ''' FpS columns.
    ''' </summary>
    Private SP갱신값 As String
    Private b변경 As Boolean = False
    Private b닫힘 As Boolean = False
    Private fpS1 As fp유틸
    Private fpS3 As fp유틸


    Private Sub eTaxBuy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        ' The server clock is formatted as text and compared as a string against config.KEYLIMIT;
        ' when it is greater, the form closes before any grid is built or any query runs.
        Dim s_온라인서버시계 As String = util.DTOC4(config.x서버시계, False)
        If s_온라인서버시계 > config.KEYLIMIT Then
            MsgBox("Key Period Over", MsgBoxStyle.Critical, "DB 저장")
            Me.Close()
            Return
        End If

        ' Only a partner code above zero triggers the lookups; the search box text set here drives
        ' the filter in the F조회 call at the end of this method.
        If p거래처코드 > 0 Then
            Me.tb상호.Text = DBUtil.GuraeRead("", p거래처코드, True, False).상호
            ClipObjInfo = DBUtil.GuraeRead("", p거래처코드, True, False).사업번호
            p사업번호 = DBUtil.GuraeRead("", p거래처코드, False, False).사업번호
            Me.tb사업번호검색.Text = p사업번호
        End If

        ' The delete button stays visible when either the office code is E801 or the office name
        ' is 대덕.
        If config.xJIGWON <> "E801" And config.xJIGWON명 <> "대덕" Then
            Me.bt삭제.Visible = False
        End If

        '------------------------------------------------
        ' FP내용 정의
        '------------------------------------------------
        fpS1 = New fp유틸(Me.Fp)
        With fpS1
            .spFIELD = {{"No", "", ""}, _
                        {"거래처코드", "", ""}, _
                        {"거래처명", "", ""}, _
                        {"사업번호", "", ""}, _
                        {"사업자등록", "", ""}, _
                        {"구매코드", "", ""}, _
                        {"EDI", "", ""}}
            .spEXTEND = New String(-1, -1) {}
            .fp정의(False, True)
        End With

        '------------------------------------------------
        ' FP내용 정의
        '------------------------------------------------
        fpS3 = New fp유틸(Me.Fp2)
        ' Both sheets share one field array, so every fpS1.pos lookup below also gives the right
        ' column on Fps2, and F추가폭 can size both sheets by the same index.
        fpS3.spFIELD = fpS1.spFIELD
        fpS3.spEXTEND = New String(-1, -1) {}
        fpS3.fp정의(False, True)

        Me.Fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        Me.FpS.Rows.Default.Resizable = False
        Me.FpS.DefaultStyle.Locked = True
        Me.FpS.DefaultStyle.CellType = util_Farpoint.TxtCell
        Me.FpS.SelectionPolicy = Model.SelectionPolicy.Single
        Me.FpS.SelectionUnit = Model.SelectionUnit.Row

        Me.Fp2.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        Me.Fps2.DefaultStyle.CellType = util_Farpoint.TxtCell
        Me.Fps2.SelectionPolicy = Model.SelectionPolicy.Single
        Me.Fps2.OperationMode = OperationMode.RowMode

        Me.FpS.FrozenColumnCount = 1
        Me.FpS.Columns(0, FpS.ColumnCount - 1).AllowAutoSort = True

        If config.cfgFCOLOR = 0 Then
            Me.FpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.Fps2.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            Me.FpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.Fps2.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
        End If

        ' The 구매코드 column stays in the grids but is hidden for every office except E801, so it is
        ' still filled on load.
        If config.xJIGWON <> "E801" Then
            FpS.Columns(fpS1.pos("구매코드", True, True)).Visible = False
            Fps2.Columns(fpS1.pos("구매코드", True, True)).Visible = False
        End If

        eod_ing = True
        ' Widths are applied after both sheets are defined, because F추가폭 loops over the FpS
        ' columns and sets the same index on Fps2.
        Call F추가폭()
        Call F조회("")
        eod_ing = True
    End Sub

    ''' <summary>
    ''' Reads the saved layout, which is the same fixed-width string bt종료_Click writes: height in
    ''' characters 1-4, width 5-8, top 9-13, left 14-18, then column widths from 19. When nothing is
    ''' stored, the key text itself is used in its place.
    ''' </summary>
    Private Sub F추가폭()
        t코드번호 = "wid" & "0000001"
        pkg품목The규격 = "구매물품코드"
        cfgINI읽음 = util.cfgRead(pkg품목The규격, t코드번호, "")
        If cfgINI읽음.Trim = "" Then
            cfgINI읽음 = t코드번호
        End If
        Call MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(cfgINI읽음, 9 + 0, 5), True), util.drVAL(util.SUBS(cfgINI읽음, 9 + 5, 5), True), util.drVAL(util.SUBS(cfgINI읽음, 1 + 4, 4), True), util.drVAL(util.SUBS(cfgINI읽음, 1 + 0, 4), True), False)
        SP갱신값 = util.SUBS(cfgINI읽음, 19, 10000000)
        Dim i As Integer
        Dim wid As Integer
        For i = 0 To FpS.Columns.Count - 1
            ' For column i the width sits at characters i*3+1 to i*3+3; for example, column 2
            ' reads characters 7-9. A result of 0, such as from a missing entry, falls back to 50.
            wid = util.drVAL(util.SUBS(SP갱신값, i * 3 + 1, 3), True)
            FpS.Columns(i).Width = IIf(wid = 0, 50, wid)
            Fps2.Columns(i).Width = IIf(wid = 0, 50, wid)
        Next
    End Sub

    Private Sub F조회(Optional ByVal p검색어 As String = "")
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim qry As String = ""
        Dim pkg사업번호검색 As String

        Dim FpRow003 As Integer, FpSRow As Integer

        ' Hyphens are removed only to decide whether the search is empty, so an entry of only
        ' hyphens lists all partners. The LIKE pattern below uses the text as typed, with single
        ' quotes doubled.
        pkg사업번호검색 = util.STRT(Me.tb사업번호검색.Text, "-", "")

        Dim strwhere As String = ""
        If Me.ck전체거래처.Checked = True OrElse pkg사업번호검색 = "" Then
            strwhere = "[진료처] = 1"
        Else
            strwhere = "[진료처] = 1 AND [사업번호] LIKE '%" + Replace(Me.tb사업번호검색.Text, "'", "''") + "%'"

        End If

        ' The result is kept in dt and dv for the life of the form; Fp_CellClick filters dv later,
        ' so dv must hold the full current list.
        dt = UtilWebService.QryHome(strwhere, True)
        dv = New DataView(dt)
        dv.RowStateFilter = DataViewRowState.CurrentRows
        ' Rows are added to FpS in partner-code order; clearing Fps2 here drops any detail left
        ' over from an earlier selection.
        dv.Sort = "거래처코드"

        Me.FpS.RowCount = 0
        Me.Fps2.RowCount = 0

        For FpRow003 = 0 To dv.Count - 1
            Me.FpS.RowCount += 1
            FpSRow = Me.FpS.RowCount - 1
            With dv.Item(FpRow003)

                Me.FpS.Cells(FpSRow, fpS1.pos("거래처코드", True, True)).Text = .Item("거래처코드")
                Me.FpS.Cells(FpSRow, fpS1.pos("거래처명", True, True)).Text = util.NullToStr(.Item("상호"))
                Me.FpS.Cells(FpSRow, fpS1.pos("사업번호", True, True)).Text = util.NullToStr(.Item("사업번호"))
                Me.FpS.Cells(FpSRow, fpS1.pos("사업자등록", True, True)).Text = util.NullToStr(.Item("사업자등록번호"))
                Me.FpS.Cells(FpSRow, fpS1.pos("EDI", True, True)).Text = util.NullToStr(.Item("EDI거래처"))
                Me.FpS.Cells(FpSRow, fpS1.pos("구매코드", True, True)).Text = .Item("구매코드")
            End With
        Next

        ' Making the first row active gives a visible selection, but it does not fill the detail
        ' grid or text boxes; only a click does that.
        If Me.FpS.RowCount > 0 Then
            Me.FpS.SetActiveCell(0, 0)
            Me.FpS.AddSelection(0, 0, 1, 1)
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Builds the layout string in the exact widths F추가폭 parses: 4, 4, 5 and 5 characters for size
    ''' and position, then 3 per column, so changing one side means changing the other.
    ''' </summary>
    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Dim outStr As String = ""
        Dim fpCOL As Integer

        outStr = outStr & util.drSTR(Me.Height, 4)
        outStr = outStr & util.drSTR(Me.Width, 4)
        outStr = outStr & util.drSTR(Me.Top, 5)
        outStr = outStr & util.drSTR(Me.Left, 5)
        For fpCOL = 0 To FpS.Columns.Count - 1
            outStr = outStr & util.drSTR(FpS.Columns(fpCOL).Width, 3)
        Next

        If cfgINI읽음 <> outStr Then
            util.cfg(pkg품목The규격, outStr)
        End If
        Me.Close()
    End Sub

    Private Sub Fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        Dim fpRow As Integer
        Dim pk거래처코드 As Integer
        Dim pkg상호 As String, pkg사업번호 As String, i As Integer

        fpRow = e.Row
        pk거래처코드 = Me.FpS.Cells(fpRow, fpS1.pos("거래처코드", True, True)).Text
        pkg상호 = Me.FpS.Cells(fpRow, fpS1.pos("거래처명", True, True)).Text
        pkg사업번호 = Me.FpS.Cells(fpRow, fpS1.pos("사업번호", True, True)).Text
        Me.tb상호.Text = pkg상호
        Me.tb사업번호.Text = pkg사업번호

        ' Narrows dv to rows with the clicked code and business number; for example, code 15 and
        ' "1234" give 거래처코드=15 AND 사업번호='1234'.
        dv.RowFilter = "거래처코드=" + CStr(pk거래처코드) + " AND 사업번호='" & pkg사업번호 & "'"

        Me.Fps2.RowCount = 0
        Me.Fps2.RowCount = dv.Count
        For i = 0 To dv.Count - 1
            fpRow = i
            With dv.Item(i)
                Me.Fps2.Cells(fpRow, fpS1.pos("거래처코드", True, True)).Text = .Item("거래처코드")
                Me.Fps2.Cells(fpRow, fpS1.pos("거래처명", True, True)).Text = util.NullToStr(.Item("상호"))
                Me.Fps2.Cells(fpRow, fpS1.pos("사업번호", True, True)).Text = util.NullToStr(.Item("사업번호"))
                Me.Fps2.Cells(fpRow, fpS1.pos("사업자등록", True, True)).Text = util.NullToStr(.Item("사업자등록번호"))
                Me.Fps2.Cells(fpRow, fpS1.pos("EDI", True, True)).Text = util.NullToStr(.Item("EDI거래처"))
                Me.Fps2.Cells(fpRow, fpS1.pos("구매코드", True, True)).Text = .Item("구매코드")
            End With
        Next
        ' Clearing the filter restores the full list, so the next click filters from every row
        ' again.
        dv.RowFilter = Nothing
    End Sub

    Private Sub ck전체거래처_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck전체거래처.CheckedChanged
        Call F조회("")
    End Sub

    Private Sub bt사업번호검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사업번호검색.Click
        Call F조회(Me.tb사업번호검색.Text)
    End Sub

    Private Sub bt해제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt해제.Click
        ' tb사업번호 is read-only and is filled only by Fp_CellClick, so this stops the update until a
        ' partner row has been clicked.
        If Me.tb사업번호.Text.Trim = "" Then
            util.SIGN("사업번호를 선택하세요", 2, "", True, False, True)
            Exit Sub
        End If

        If MsgBox("거래처 사업번호 정보를 삭제하시겠습니까?", MsgBoxStyle.YesNo, Me.tb사업번호.Text + "_" + Me.tb상호.Text) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim bOK As Boolean
        Dim strqry As String
        ' Clears the selected partner's business number, and writes its name, the office name, the date from
        ' config.x가상시계 and this PC's name, on the 전표등록마스타 rows in a fixed voucher-date range.
        ' The WHERE clause narrows the rows to those holding the selected business number.
        strqry = "UPDATE 전표등록마스타" & _
                    " SET"

        strqry = strqry & " [EDI거래처]='', " & _
                            " [폐기진료처] = '" & Replace(Me.tb상호.Text, "'", "''") & "', " & _
                            " [폐기진료과] = '" & Replace(config.xJIGWON명, "'", "''") & "', " & _
                            " [수정일] = " & "#" & Format(config.x가상시계, "yyyy-MM-dd") & "#" & " , " & _
                            " [수정자PC] = '" & Replace(config.xCPU, "'", "''") & "' " & _
                    " WHERE 전표일자 BETWEEN '2007-11-02' AND '2007-12-31'" & _
                    " AND [EDI거래처] = '" & Replace(Me.tb사업번호.Text, "'", "''") & "'"

        Dim strErr As String = ""
        bOK = UtilWebService.NoneQryHome(strqry, strErr)
        If Not bOK Then
            MsgBox(strErr, MsgBoxStyle.Critical, "DB 저장")
            Exit Sub
        End If
        ' Reloads both grids after the update. The detail grid stays empty until a row is clicked
        ' again.
        Call F조회(Me.tb사업번호.Text)
    End Sub

End Class
