Option Strict Off
Option Explicit On

Imports System.Web.Mail
Imports VB = Microsoft.VisualBasic
Imports System.web.HttpUtility
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread

Partial Public Class VATMULTI
    Inherits System.Windows.Forms.Form

    Private Sub 그리드정의()
        fpUtil = New fp유틸(Fp)
        Dim ckType As FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim i As Integer

        fpUtil.spFIELD = New String(,) { _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", config.xxPICGUM, ""}, _
            {"", config.xxPICGUM, ""}, _
            {"", config.xxPICGUM, ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}}
        fpUtil.spEXTEND = New String(,) { _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}}
        fpUtil.fp정의(False, True)
        Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        FpS.ColumnHeader.Cells(0, fpUtil.pos("", True, True)).Text = config.SaName("")

        ' When config.cfgFCOLOR is 0, the grid gets the black skin and the form gets the system
        ' control colour. Any other value gives the yellow skin. 화면초기화 makes the same choice
        ' before calling this method, and it also applies the configured back colour.
        If config.cfgFCOLOR = 0 Then
            FpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            FpS.ActiveSkin = util_Farpoint.YellowSkin
        End If

        ' Column 0 becomes a two-state check box with no caption text. The same cell type object
        ' is reused below for column 0 of FpsDB, so both grids share one instance.
        ckType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        ckType.ThreeState = False
        ckType.TextTrue = ""
        ckType.TextFalse = ""
        FpS.Columns(0).CellType = ckType

        ' The combo column is not editable, so only the listed items can be chosen. Typing a
        ' single character jumps to a matching item, and at most 10 items drop down at once.
        comboCellType.Items = New String() {"", "", ""}
        comboCellType.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        comboCellType.Editable = False
        comboCellType.MaxDrop = 10
        FpS.Columns(fpUtil.pos("", True, True)).CellType = comboCellType

        FpS.Rows.Default.Resizable = False
        ' Freezing two columns keeps the check box column and the one beside it in view while the
        ' rest of the sheet scrolls sideways.
        FpS.FrozenColumnCount = 2

        ' When config.xCPU is not found in config.xBOSS, every column from the looked-up position
        ' through the last column is hidden.
        If Array.IndexOf(config.xBOSS, config.xCPU) = -1 Then
            FpS.Columns(fpUtil.pos("", True, True), FpS.Columns.Count - 1).Visible = False
        End If

        ' The loop starts at 1, so column 0, the check box, is never locked. Every other column is
        ' locked and made auto-sortable. The unlocks that follow must come after this loop, or the
        ' loop would lock those columns again.
        For i = 1 To FpS.ColumnCount - 1
            FpS.Columns(i).AllowAutoSort = True
            FpS.Columns(i).Locked = True
        Next
        FpS.Columns(fpUtil.pos("", True, True)).Locked = False
        FpS.Columns(fpUtil.pos("", True, True)).Locked = False
        FpS.Columns(fpUtil.pos("", True, True), fpUtil.pos("", True, True)).Locked = False
        FpS.Columns(fpUtil.pos("", True, True)).Visible = False
        FpS.Columns(fpUtil.pos("", True, True)).Visible = False

        ' The second helper drives FpDB. Unlike the first, it takes its column definitions from
        ' config.aVATfps instead of a local table.
        fpUtilDB = New fp유틸(FpDB)
        fpUtilDB.spFIELD = config.aVATfps
        fpUtilDB.spEXTEND = New String(,) { _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}}
        fpUtilDB.fp정의(False, True)
        FpsDB.Columns(0).CellType = ckType

        ' The visible grid starts with no rows, and the search fills it later.
        FpS.RowCount = 0
    End Sub

    ''' <summary>
    ''' Window and grid layout are packed into one fixed-width string: height and width take 4
    ''' characters each, top and left take 5 each, then each column width takes 3. The window state
    ''' is forced to Normal first, so the restored size is measured rather than the maximized one.
    ''' </summary>
    Private Sub VATMULTI_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Dim s As String = ""
        s = s & drSTR(Me.Height, 4)
        s = s & drSTR(Me.Width, 4)
        s = s & drSTR(Me.Top, 5)
        s = s & drSTR(Me.Left, 5)

        ' Each column adds a 3-character field, so the total string length depends on the column
        ' count at closing time.
        For I As Integer = 0 To FpS.Columns.Count - 1
            s = s & drSTR(FpS.Columns(I).Width, 3)
        Next
        ' Sort and filter choices are added only when 예약거래ddate조건 is empty. In the other case
        ' 화면초기화 forces these controls to fixed values and hides them.
        If 예약거래ddate조건 = "" Then
            s = s & STRZERO(cb정렬.SelectedIndex, 2)
            s = s & DTOC4(dt1.Value, False) & DTOC4(dt2.Value, False)


            ' Each check box or radio button adds exactly one character, "1" or "0". The order of
            ' these lines is therefore the order in which the stored string's positions are laid
            ' out.
            s = s & StrIF(ck카드장부포함.Checked, "1", "0")
            s = s & StrIF(rd사업번호.Checked, "1", "0")
            s = s & StrIF(ck자동검색.Checked, "1", "0")
            s = s & StrIF(ctm합계금액0표시.Checked, "1", "0")
            s = s & StrIF(rd관리코드.Checked, "1", "0")

            s = s & StrIF(ckVATOff상호제외.Checked, "1", "0")

        End If


        ' The setting is written only when the string differs from s화면설정, so an unchanged layout
        ' causes no write.
        If s화면설정 <> s Then cfg(apis, s)


        ' This restores the FPART value that 화면초기화 saved and blanked on opening. It is restored
        ' both in memory and in the stored configuration.
        config.cfgFPART = 이전FPART
        cfg("FPART", 이전FPART)
        cfg("CB거래처사원선택", 거래처사원선택값)

    End Sub

    Private Sub VATMULTI_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' FpDB stays hidden unless xTEST is true. It is still defined and filled like the visible
        ' grid.
        If xTEST = False Then FpDB.Visible = False

        화면초기화()
    End Sub

    ''' <summary>
    ''' The steps run in this order: save and clear FPART, apply the skin, define the grids, set the
    ''' dates and lists, load saved settings, then apply the reserved-mode overrides, and finally
    ''' run the first search. 로드완료 is set just before that search.
    ''' </summary>
    Private Sub 화면초기화()
        이전FPART = config.cfgFPART
        거래처사원선택값 = cfgRead("", "", "")
        config.cfgFPART = ""

        Dim 출력조건목록() As String

        If config.cfgFCOLOR = 0 Then
            FpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            FpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
            F버튼색상처리(Me.BackColor, New System.Windows.Forms.Button() {bt거래처, bt검색, bt공급자등록, bt도움말, bt사원, bt인쇄, bt전자계산서, bt출력대분류, bt취소})
        End If

        그리드정의()

        ' The earliest selectable date comes from config.svSTARTYEAR. The default range follows
        ' the server clock, not the local PC clock: dt1 is built from the first six characters of
        ' the server date, and dt2 from ENDDAY of that same date.
        dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) & "")
        dt1.Value = CTOD(drLEFT(DTOC(config.x서버시계, False, 0), 6) & "")
        dt2.MinDate = dt1.MinDate
        dt2.Value = CTOD(ENDDAY(DTOC(config.x서버시계, False, 0)))
        dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        dt1.CustomFormat = ""
        dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        dt2.CustomFormat = ""
        dt발행일.Value = config.x서버시계

        출력조건목록 = New String() {"", "", "", "", ""}
        cb출력조건.DataSource = 출력조건목록
        cb출력조건.MaxDropDownItems = 20

        cb정렬.DataSource = New String() {"", "", "", "", "", config.SaName(""), "", "", config.SaName("") & "", ""}
        ' Index 1 is only a default, and the saved settings loaded later can replace it.
        cb정렬.SelectedIndex = 1

        lb합계.Text = ""
        lb합계선택.Text = ""
        cb품목합산처리.SelectedIndex = 0

        ' ck사원별집계 is switched on only when F특수업종(24) is true; otherwise it keeps its designer
        ' state.
        If MainUt.F특수업종(24) Then
            ck사원별집계.Enabled = True
        End If
        ck금액직접수정.Enabled = (cfg숫자("", "", "") = 1)

        MainUt.F복수공급자컨트롤제어(New Object() {bt공급자등록})

        Me.Text = ""
        bt사원.Text = config.SaName("") & ""
        ck특정사원.Text = config.SaName("")

        설정불러오기()

        ' The electronic invoice button is disabled if either check fails. Because OrElse
        ' short-circuits, the clock synchronization check is skipped when the region check already
        ' fails.
        If Not F한국지역체크(True) OrElse Not F시계동기화(True, True) Then
            bt전자계산서.Enabled = False
        End If

        ' In this mode the range is today only. The customer, employee, grouping and display
        ' controls are set to fixed values and hidden, overriding whatever 설정불러오기 restored.
        If 예약거래ddate조건 <> "" Then
            dt1.Value = Today
            dt2.Value = Today
            dt1.Visible = False
            dt2.Visible = False
            lb에서.Visible = False
            ck특정거래처.Checked = False
            ck특정거래처.Visible = False
            ck특정사원.Checked = False
            ck특정사원.Visible = False
            bt거래처.Visible = False
            bt사원.Visible = False
            tb거래처.Visible = False
            tb사원.Visible = False
            bt복수거래처사원검색.Visible = False
            ck자동검색.Checked = True
            ck자동검색.Visible = False
            ck외한줄발행.Checked = True
            ck외한줄발행.Visible = False
            ck품목별합산처리.Checked = False
            ck품목별합산처리.Visible = False
            cb품목합산처리.Visible = False
            ck발행완료보기.Checked = False
            ck발행완료보기.Visible = False
            ck미발행체크.Checked = False
            ck미발행체크.Visible = False
            ck총액나누기.Checked = False
            ck총액나누기.Visible = False
            ck사원별집계.Checked = False
            ck사원별집계.Visible = False
            ck금액직접수정.Checked = False
            ck금액직접수정.Visible = False
            ck카드장부포함.Checked = False
            ck카드장부포함.Visible = False
            rd전표번호별.Checked = True
            gb집계방법1.Enabled = False
            rd거래코드.Checked = True
            gb집계방법2.Enabled = False
            bt출력대분류.Visible = False
        End If

        로드완료 = True

        ' With automatic search on, the first search runs at once. Otherwise the search button
        ' turns red with white text to prompt a manual search.
        If ck자동검색.Checked Then
            bt검색_Click(New Object, New System.EventArgs)
        Else
            bt검색.BackColor = System.Drawing.Color.Red
            bt검색.ForeColor = System.Drawing.Color.White
        End If

        선택건수 = 0
        선택합계 = 0

        복수거래처사원창.bt거래처.Enabled = False
        복수거래처사원창.bt사원.Enabled = False
        복수거래처사원창.ck개별거래처.Enabled = False
        복수거래처사원창.ck개별사원.Enabled = False
    End Sub

End Class
