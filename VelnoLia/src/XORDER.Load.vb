Imports System.Data.OleDb


Partial Public Class XORDER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' s주문테이블, autm and autn receive label text chosen by WORK in Load. autm and autn are then joined
    ''' into the sort choices, the grid column headers and the print button caption.
    ''' </summary>
    Private s주문테이블 As String
    Private autm As String
    Private autn As String
    ''' <summary>
    ''' is로드완료 becomes True only after the first F주문목록읽기 call in Load, immediately before bt검색_Click runs, so
    ''' it stays False during that first listing.
    ''' </summary>
    Private is로드완료 As Boolean

    ''' <summary>
    ''' fpu온라인수주 drives the FpGTIT grid and fpu주문 drives the fp grid. Each receives a field layout, then
    ''' builds its columns with fp정의, then answers pos lookups that turn a field name into a column
    ''' index.
    ''' </summary>
    Private fpu온라인수주 As fp유틸
    Private fpu주문 As fp유틸

    ''' <summary>
    ''' Load must define both grids' columns before F주문목록읽기 fills them, and it starts the timer only at
    ''' the very end, once everything is set up.
    ''' </summary>
    Private Sub XORDER_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        ' Both dates come from config.x가상시계 rather than the system clock. dt1 is rebuilt from the
        ' first six characters of that date's text plus a fixed suffix. dt2 is ENDDAY of the same
        ' text.
        Me.dt1.Value = CTOD(drLEFT(DTOC(config.x가상시계, False, 0), 6) & CustomStr(25958))
        Me.dt2.Value = CTOD(ENDDAY(DTOC(config.x가상시계, False, 0)))

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = CustomStr(25966)

        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = CustomStr(26000)

        ' A cfgFCOLOR of 0 gives the black skin and the system control colour. Any other value
        ' gives the yellow skin and cfg메뉴바탕색, and recolours only the eight listed buttons, so
        ' bt발주등록 and bt매출등록 keep their colours.
        If config.cfgFCOLOR = 0 Then
            Me.FpGTITS.ActiveSkin = util_Farpoint.BlackSkin
            Me.fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.FpGTITS.ActiveSkin = util_Farpoint.YellowSkin
            Me.fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg메뉴바탕색
            Call F버튼색상처리(Me.BackColor, New Button() {Me.bt추가, Me.bt수정, Me.bt삭제, Me.bt읽기, Me.bt검색, Me.bt공란삭제, Me.bt인쇄, Me.bt종료})
        End If


        ' The And here is not short-circuiting, so F특수업종(5) is called even when WORK is not 2.
        If (Me.WORK = 2) And F특수업종(5) = True Then
            Me.bt발주등록.Visible = True
        Else
            Me.bt발주등록.Visible = False
        End If

        Me.bt매출등록.Visible = (Me.WORK = 2)
        Me.cb온라인수주.Visible = (Me.WORK = 2)

        If Me.WORK = 1 Then
            Me.s주문테이블 = CustomStr(26004)
            Me.autm = CustomStr(26010)
            Me.autn = CustomStr(26014)
        Else
            Me.s주문테이블 = CustomStr(26018)
            Me.autm = CustomStr(26022)
            Me.autn = CustomStr(26026)
        End If

        ' A single two-state checkbox cell type is shared by the checkbox columns of both grids.
        ' Checked cells show fixed text and unchecked cells show nothing.
        Dim 채우기 As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        채우기.ThreeState = False
        채우기.TextTrue = CustomStr(26032)
        채우기.TextFalse = ""

        ' The sort list has nine entries, three of which start with autm. Its index is set to 0
        ' only at the end of Load.
        Me.cb정렬.DataSource = New String() {Me.autm & CustomStr(26038), CustomStr(26044), CustomStr(26060), CustomStr(26068), Me.autm & CustomStr(26078), Me.autm & CustomStr(26086), CustomStr(26100), CustomStr(26120), CustomStr(26144)}

        Me.fpu온라인수주 = New fp유틸(Me.FpGTIT)


        Me.fpu온라인수주.spFIELD = New String(,) {{CustomStr(26170), "", ""}, {CustomStr(26178), "", ""}, {CustomStr(26190), "", ""}, {CustomStr(26202), "", ""}, {CustomStr(26212), "", ""}, {CustomStr(26224), "", ""}, {CustomStr(26232), "", ""}, {CustomStr(26244), "", ""}, {CustomStr(26256), "", ""}, {CustomStr(26268), "", ""}, {CustomStr(26302), config.xxPICEA, CustomStr(26320)}, {CustomStr(26330), config.xxPICEA, CustomStr(26344)}, {CustomStr(26354), config.xxPICEA, CustomStr(26368)}, {CustomStr(26378), "", ""}, {CustomStr(26388), "", ""}, {CustomStr(26398), CustomStr(26406), ""}, {CustomStr(26422), "", ""}, {SaName(CustomStr(26430)), "", ""}}
        Me.fpu온라인수주.spEXTEND = New String(,) {{CustomStr(26438), CustomStr(26456)}, {CustomStr(26462), CustomStr(26474)}, {CustomStr(26480), CustomStr(26488)}}
        ' fp정의 must run after spFIELD and spEXTEND are assigned, because every pos lookup and
        ' column setting below indexes the columns it creates.
        Me.fpu온라인수주.fp정의(False, True)
        ' pos is called with True, True where the field must exist. Elsewhere a False second
        ' argument is tested against -1 to detect a missing field.
        Me.FpGTITS.Columns(Me.fpu온라인수주.pos(CustomStr(26494), True, True)).CellType = 채우기
        Me.FpGTITS.Columns(Me.fpu온라인수주.pos(CustomStr(26502), True, True)).CellType = 채우기
        ' This column-level unlock keeps the column editable even though the sheet default style
        ' is locked a few steps later.
        Me.FpGTITS.Columns(Me.fpu온라인수주.pos(CustomStr(26510), True, True)).Locked = False
        Me.FpGTITS.ColumnHeader.Cells(0, Me.fpu온라인수주.pos(CustomStr(26518), True, True)).Text = Me.autm & CustomStr(26530)
        Me.FpGTITS.ColumnHeader.Cells(0, Me.fpu온라인수주.pos(CustomStr(26538), True, True)).Text = Me.autn & CustomStr(26550)
        Me.FpGTITS.ColumnHeader.Cells(0, Me.fpu온라인수주.pos(CustomStr(26558), True, True)).Text = CustomStr(26570) & Me.autn & CustomStr(26576)
        Me.FpGTITS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.FpGTITS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.FpGTITS.Rows.Default.Resizable = False
        Me.FpGTITS.DefaultStyle.Locked = True
        Dim A As Integer
        ' The loop starts at 1, so column 0 never gets automatic sorting.
        For A = 1 To Me.FpGTITS.ColumnCount - 1
            Me.FpGTITS.Columns(A).AllowAutoSort = True
        Next
        ' Columns(first, last) hides every column in the contiguous range between the two named
        ' fields, both ends included.
        Me.FpGTITS.Columns(Me.fpu온라인수주.pos(CustomStr(26582), True, True), Me.fpu온라인수주.pos(CustomStr(26600), True, True)).Visible = False


        Me.fpu주문 = New fp유틸(Me.fp)

        ' A cfgFWORK of 38 gets its own ordering of the 19 fields. Both layouts have 19 rows, with
        ' config.xxPICEA and config.xxPICPR formats on matching fields.
        If config.cfgFWORK = 38 Then
            Me.fpu주문.spFIELD = New String(,) {{CustomStr(26618), "", ""}, {CustomStr(26626), "", ""}, {CustomStr(26638), "", ""}, {CustomStr(26648), "", ""}, {CustomStr(26658), "", ""}, {CustomStr(26670), "", ""}, {CustomStr(26678), "", ""}, {CustomStr(26686), "", ""}, {CustomStr(26698), "", ""}, {CustomStr(26710), "", ""}, {CustomStr(26744), config.xxPICEA, CustomStr(26762)}, {CustomStr(26772), config.xxPICEA, CustomStr(26786)}, {CustomStr(26796), config.xxPICEA, CustomStr(26810)}, {CustomStr(26818), config.xxPICPR, ""}, {CustomStr(26826), "", ""}, {SaName(CustomStr(26834)), "", ""}, {CustomStr(26842), config.xxPICPR, ""}, {CustomStr(26854), config.xxPICPR, ""}, {CustomStr(26866), "", ""}}
        Else
            Me.fpu주문.spFIELD = New String(,) {{CustomStr(26874), "", ""}, {CustomStr(26882), "", ""}, {CustomStr(26894), "", ""}, {CustomStr(26904), "", ""}, {CustomStr(26916), "", ""}, {CustomStr(26924), "", ""}, {CustomStr(26932), "", ""}, {CustomStr(26944), "", ""}, {CustomStr(26956), "", ""}, {CustomStr(26968), config.xxPICEA, CustomStr(26980)}, {CustomStr(26990), config.xxPICEA, CustomStr(27002)}, {CustomStr(27012), config.xxPICEA, CustomStr(27024)}, {CustomStr(27034), config.xxPICPR, ""}, {CustomStr(27042), "", ""}, {CustomStr(27050), "", ""}, {SaName(CustomStr(27060)), "", ""}, {CustomStr(27068), config.xxPICPR, ""}, {CustomStr(27080), config.xxPICPR, ""}, {CustomStr(27092), "", ""}}
        End If

        ' Twelve extension pairs are defined, and some of them have an empty second value.
        Me.fpu주문.spEXTEND = New String(,) {{CustomStr(27100), CustomStr(27118)}, {CustomStr(27124), ""}, {CustomStr(27136), CustomStr(27148)}, {CustomStr(27154), CustomStr(27162)}, {CustomStr(27168), CustomStr(27188)}, {CustomStr(27194), CustomStr(27210)}, {CustomStr(27216), CustomStr(27240)}, {CustomStr(27246), CustomStr(27264)}, {CustomStr(27270), CustomStr(27290)}, {CustomStr(27296), ""}, {CustomStr(27308), ""}, {CustomStr(27320), ""}}
        Me.fpu주문.fp정의(False, True)
        Me.fpS.Columns(Me.fpu주문.pos(CustomStr(27328), True, True)).CellType = 채우기
        Me.fpS.Columns(Me.fpu주문.pos(CustomStr(27336), True, True)).Locked = False
        Me.fpS.Columns(Me.fpu주문.pos(CustomStr(27344), True, True)).BackColor = Color.LightCyan
        Me.fpS.ColumnHeader.Cells(0, Me.fpu주문.pos(CustomStr(27356), True, True)).Text = Me.autm & CustomStr(27368)
        Me.fpS.ColumnHeader.Cells(0, Me.fpu주문.pos(CustomStr(27376), True, True)).Text = Me.autm & CustomStr(27388)
        Me.fpS.ColumnHeader.Cells(0, Me.fpu주문.pos(CustomStr(27396), True, True)).Text = Me.autn & CustomStr(27408)
        Me.fpS.ColumnHeader.Cells(0, Me.fpu주문.pos(CustomStr(27416), True, True)).Text = Me.autm & CustomStr(27428)
        Me.fpS.ColumnHeader.Cells(0, Me.fpu주문.pos(CustomStr(27436), True, True)).Text = Me.autn & CustomStr(27448)
        Me.fpS.ColumnHeader.Cells(0, Me.fpu주문.pos(CustomStr(27456), True, True)).Text = CustomStr(27468) & Me.autn & CustomStr(27474)
        ' The two optional headers are replaced by cfgFPHANG1 and cfgFPHANG2 only when the field
        ' exists in this layout and the configured text is not blank after trimming.
        If Me.fpu주문.pos(CustomStr(27480), False, True) > -1 Then
            If Not (config.cfgFPHANG1.Trim = "") Then
                Me.fpS.ColumnHeader.Cells(0, Me.fpu주문.pos(CustomStr(27492), True, True)).Text = config.cfgFPHANG1
            End If
        End If
        If Me.fpu주문.pos(CustomStr(27504), False, True) > -1 Then
            If Not (config.cfgFPHANG2.Trim = "") Then
                Me.fpS.ColumnHeader.Cells(0, Me.fpu주문.pos(CustomStr(27516), True, True)).Text = config.cfgFPHANG2
            End If
        End If
        Me.fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpS.Rows.Default.Resizable = False
        Me.fpS.DefaultStyle.Locked = True
        For A = 1 To Me.fpS.ColumnCount - 1
            Me.fpS.Columns(A).AllowAutoSort = True
        Next

        Me.fpS.Columns(Me.fpu주문.pos(CustomStr(27528), True, True), Me.fpu주문.pos(CustomStr(27546), True, True)).Visible = False

        ' The SaName column stays visible only when F특수업종(24) returns True.
        If F특수업종(24) = False Then
            Me.fpS.Columns(Me.fpu주문.pos(SaName(CustomStr(27566)), True, True)).Visible = False
        End If
        ' BooIF just passes the booleans through. The menu item is enabled only when WORK is 2 and
        ' cfg숫자 returns exactly 1.
        ctm거래처수정.Enabled = BooIF(Me.WORK = 2, True, False) AndAlso BooIF(cfg숫자(CustomStr(27574), CustomStr(27588), "") = 1, True, False)


        ' The required order is to select a sort entry, restore the saved layout (F화면설정읽기: it may pick
        ' another sort entry, the dates and the options F주문목록읽기 lists by), list with F주문목록읽기, raise is로드완료,
        ' and then run bt검색_Click with the Load arguments.
        Me.cb정렬.SelectedIndex = 0
        Me.F화면설정읽기()
        Me.F주문목록읽기()
        Me.is로드완료 = True
        Me.bt검색_Click(sender, e)
        Me.bt인쇄.Text = CustomStr(27594) & Me.autm & CustomStr(27606)

        ' tm온라인주문신청_Tick is called once directly here, before the timer starts, so the first
        ' online-order check happens during Load instead of on a tick.
        Me.tm온라인주문신청_Tick(sender, e)

        tm온라인주문신청.Start()
    End Sub


End Class
