Partial Public Class WS_ITEM
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WS_ITEM))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.bt대분류명수정 = New System.Windows.Forms.Button()
        Me.tb대분류명추가 = New System.Windows.Forms.TextBox()
        Me.bt대분류명추가 = New System.Windows.Forms.Button()
        Me.bt대분류명삭제 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ck정렬연동 = New System.Windows.Forms.CheckBox()
        Me.cb검색 = New System.Windows.Forms.ComboBox()
        Me.ck전체검색 = New System.Windows.Forms.CheckBox()
        Me.bt반복 = New System.Windows.Forms.Button()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.tb검색 = New System.Windows.Forms.TextBox()
        Me.bt삭제 = New System.Windows.Forms.Button()
        Me.bt품목수정 = New System.Windows.Forms.Button()
        Me.bt품목추가 = New System.Windows.Forms.Button()
        Me.bt확인 = New System.Windows.Forms.Button()
        Me.bt품목조회 = New System.Windows.Forms.Button()
        Me.FpItem = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.ctm품목원장 = New System.Windows.Forms.MenuItem()
        Me.ctm품목최근거래 = New System.Windows.Forms.MenuItem()
        Me.ctm최근판매현황 = New System.Windows.Forms.MenuItem()
        Me.ctm품목연간거래현황 = New System.Windows.Forms.MenuItem()
        Me.ctm재료별제품소속현황 = New System.Windows.Forms.MenuItem()
        Me.ctm발주현황 = New System.Windows.Forms.MenuItem()
        Me.ctm수주현황 = New System.Windows.Forms.MenuItem()
        Me.ctmLOT조회 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.ctm품목수정 = New System.Windows.Forms.MenuItem()
        Me.ctm품목추가 = New System.Windows.Forms.MenuItem()
        Me.ctm품목조회 = New System.Windows.Forms.MenuItem()
        Me.ctm품목삭제 = New System.Windows.Forms.MenuItem()
        Me.ctm제외복구 = New System.Windows.Forms.MenuItem()
        Me.ctm품목복사본만들기 = New System.Windows.Forms.MenuItem()
        Me.ctm품목코드합병 = New System.Windows.Forms.MenuItem()
        Me.ctm품목사진보기 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.ctm중간문자검색 = New System.Windows.Forms.MenuItem()
        Me.ctm공란보기 = New System.Windows.Forms.MenuItem()
        Me.ctm제외품목보기 = New System.Windows.Forms.MenuItem()
        Me.ctm특수코드보기 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.ctm양식변경 = New System.Windows.Forms.MenuItem()
        Me.ctm품목처리법 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.ctm다중선택모드 = New System.Windows.Forms.MenuItem()
        Me.ctm다중선택비우기 = New System.Windows.Forms.MenuItem()
        Me.ctm바코드인쇄 = New System.Windows.Forms.MenuItem()
        Me.ctm지점재고조회 = New System.Windows.Forms.MenuItem()
        Me.ctm폰트 = New System.Windows.Forms.MenuItem()
        Me.ctm출력대분류선택 = New System.Windows.Forms.MenuItem()
        Me.lstItem = New FarPoint.Win.Spread.SheetView()
        Me.FpPart = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctm대분류명인쇄ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm대분류제외복구ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm폰트대분류 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm대분류온라인주문제외복구ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm대분류별할인 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstPart = New FarPoint.Win.Spread.SheetView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pn전체 = New System.Windows.Forms.Panel()
        Me.pn품목 = New System.Windows.Forms.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pn대분류 = New System.Windows.Forms.Panel()
        Me.bt대분류명검색 = New System.Windows.Forms.Button()
        Me.bt다시읽기 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt도움말 = New System.Windows.Forms.Button()
        Me.ck재고일자적용 = New System.Windows.Forms.CheckBox()
        Me.FontDlg = New System.Windows.Forms.FontDialog()
        Me.bt아래로 = New System.Windows.Forms.Button()
        Me.bt위로 = New System.Windows.Forms.Button()
        Me.bt최근거래 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dt재고일자 = New System.Windows.Forms.DateTimePicker()
        Me.ctm클라우드이미지관리 = New System.Windows.Forms.MenuItem()
        Me.GroupBox1.SuspendLayout()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn전체.SuspendLayout()
        Me.pn품목.SuspendLayout()
        Me.pn대분류.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt대분류명수정
        '
        Me.bt대분류명수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt대분류명수정.BackColor = System.Drawing.Color.Transparent
        Me.bt대분류명수정.Image = CType(resources.GetObject("bt대분류명수정.Image"), System.Drawing.Image)
        Me.bt대분류명수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt대분류명수정.Location = New System.Drawing.Point(8, 511)
        Me.bt대분류명수정.Name = "bt대분류명수정"
        Me.bt대분류명수정.Size = New System.Drawing.Size(112, 40)
        Me.bt대분류명수정.TabIndex = 4
        Me.bt대분류명수정.Text = ""
        Me.bt대분류명수정.UseVisualStyleBackColor = False
        '
        'tb대분류명추가
        '
        Me.tb대분류명추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb대분류명추가.Location = New System.Drawing.Point(8, 475)
        Me.tb대분류명추가.Name = "tb대분류명추가"
        Me.tb대분류명추가.Size = New System.Drawing.Size(104, 21)
        Me.tb대분류명추가.TabIndex = 2
        '
        'bt대분류명추가
        '
        Me.bt대분류명추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt대분류명추가.BackColor = System.Drawing.Color.Transparent
        Me.bt대분류명추가.Image = CType(resources.GetObject("bt대분류명추가.Image"), System.Drawing.Image)
        Me.bt대분류명추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt대분류명추가.Location = New System.Drawing.Point(120, 467)
        Me.bt대분류명추가.Name = "bt대분류명추가"
        Me.bt대분류명추가.Size = New System.Drawing.Size(112, 40)
        Me.bt대분류명추가.TabIndex = 3
        Me.bt대분류명추가.Text = ""
        Me.bt대분류명추가.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt대분류명추가.UseVisualStyleBackColor = False
        '
        'bt대분류명삭제
        '
        Me.bt대분류명삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt대분류명삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt대분류명삭제.Image = CType(resources.GetObject("bt대분류명삭제.Image"), System.Drawing.Image)
        Me.bt대분류명삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt대분류명삭제.Location = New System.Drawing.Point(120, 511)
        Me.bt대분류명삭제.Name = "bt대분류명삭제"
        Me.bt대분류명삭제.Size = New System.Drawing.Size(56, 40)
        Me.bt대분류명삭제.TabIndex = 5
        Me.bt대분류명삭제.Text = ""
        Me.bt대분류명삭제.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ck정렬연동)
        Me.GroupBox1.Controls.Add(Me.cb검색)
        Me.GroupBox1.Controls.Add(Me.ck전체검색)
        Me.GroupBox1.Controls.Add(Me.bt반복)
        Me.GroupBox1.Controls.Add(Me.bt검색)
        Me.GroupBox1.Controls.Add(Me.tb검색)
        Me.GroupBox1.Location = New System.Drawing.Point(240, 456)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(208, 96)
        Me.GroupBox1.TabIndex = 63
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'ck정렬연동
        '
        Me.ck정렬연동.AutoSize = True
        Me.ck정렬연동.Checked = True
        Me.ck정렬연동.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck정렬연동.Location = New System.Drawing.Point(112, 77)
        Me.ck정렬연동.Name = "ck정렬연동"
        Me.ck정렬연동.Size = New System.Drawing.Size(48, 16)
        Me.ck정렬연동.TabIndex = 72
        Me.ck정렬연동.Text = ""
        '
        'cb검색
        '
        Me.cb검색.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb검색.Location = New System.Drawing.Point(8, 61)
        Me.cb검색.MaxDropDownItems = 20
        Me.cb검색.Name = "cb검색"
        Me.cb검색.Size = New System.Drawing.Size(96, 20)
        Me.cb검색.TabIndex = 71
        '
        'ck전체검색
        '
        Me.ck전체검색.AutoSize = True
        Me.ck전체검색.Checked = True
        Me.ck전체검색.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck전체검색.Location = New System.Drawing.Point(112, 61)
        Me.ck전체검색.Name = "ck전체검색"
        Me.ck전체검색.Size = New System.Drawing.Size(76, 16)
        Me.ck전체검색.TabIndex = 70
        Me.ck전체검색.Text = ""
        '
        'bt반복
        '
        Me.bt반복.BackColor = System.Drawing.Color.Transparent
        Me.bt반복.Location = New System.Drawing.Point(152, 16)
        Me.bt반복.Name = "bt반복"
        Me.bt반복.Size = New System.Drawing.Size(48, 40)
        Me.bt반복.TabIndex = 66
        Me.bt반복.Text = ""
        Me.bt반복.UseVisualStyleBackColor = False
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt검색.Location = New System.Drawing.Point(112, 16)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(40, 40)
        Me.bt검색.TabIndex = 65
        Me.bt검색.Text = ""
        Me.bt검색.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.Location = New System.Drawing.Point(8, 20)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(96, 21)
        Me.tb검색.TabIndex = 64
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(825, 509)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(82, 40)
        Me.bt삭제.TabIndex = 66
        Me.bt삭제.Text = ""
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'bt품목수정
        '
        Me.bt품목수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt품목수정.BackColor = System.Drawing.Color.Transparent
        Me.bt품목수정.Image = CType(resources.GetObject("bt품목수정.Image"), System.Drawing.Image)
        Me.bt품목수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt품목수정.Location = New System.Drawing.Point(743, 469)
        Me.bt품목수정.Name = "bt품목수정"
        Me.bt품목수정.Size = New System.Drawing.Size(82, 40)
        Me.bt품목수정.TabIndex = 68
        Me.bt품목수정.Text = ""
        Me.bt품목수정.UseVisualStyleBackColor = False
        '
        'bt품목추가
        '
        Me.bt품목추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt품목추가.BackColor = System.Drawing.Color.Transparent
        Me.bt품목추가.Image = CType(resources.GetObject("bt품목추가.Image"), System.Drawing.Image)
        Me.bt품목추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt품목추가.Location = New System.Drawing.Point(825, 469)
        Me.bt품목추가.Name = "bt품목추가"
        Me.bt품목추가.Size = New System.Drawing.Size(82, 40)
        Me.bt품목추가.TabIndex = 69
        Me.bt품목추가.Text = ""
        Me.bt품목추가.UseVisualStyleBackColor = False
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Image = CType(resources.GetObject("bt확인.Image"), System.Drawing.Image)
        Me.bt확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt확인.Location = New System.Drawing.Point(907, 469)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(82, 80)
        Me.bt확인.TabIndex = 1
        Me.bt확인.Text = ""
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'bt품목조회
        '
        Me.bt품목조회.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt품목조회.BackColor = System.Drawing.Color.Transparent
        Me.bt품목조회.Image = CType(resources.GetObject("bt품목조회.Image"), System.Drawing.Image)
        Me.bt품목조회.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt품목조회.Location = New System.Drawing.Point(743, 509)
        Me.bt품목조회.Name = "bt품목조회"
        Me.bt품목조회.Size = New System.Drawing.Size(82, 40)
        Me.bt품목조회.TabIndex = 71
        Me.bt품목조회.Text = ""
        Me.bt품목조회.UseVisualStyleBackColor = False
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = ""
        Me.FpItem.ContextMenu = Me.ContextMenu1
        Me.FpItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpItem.Location = New System.Drawing.Point(0, 0)
        Me.FpItem.Name = "FpItem"
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstItem})
        Me.FpItem.Size = New System.Drawing.Size(792, 452)
        Me.FpItem.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = TipAppearance1
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm품목원장, Me.ctm품목최근거래, Me.ctm최근판매현황, Me.ctm품목연간거래현황, Me.ctm재료별제품소속현황, Me.ctm발주현황, Me.ctm수주현황, Me.ctmLOT조회, Me.MenuItem1, Me.ctm품목수정, Me.ctm품목추가, Me.ctm품목조회, Me.ctm품목삭제, Me.ctm제외복구, Me.ctm품목복사본만들기, Me.ctm품목코드합병, Me.ctm품목사진보기, Me.ctm클라우드이미지관리, Me.MenuItem2, Me.ctm중간문자검색, Me.ctm공란보기, Me.ctm제외품목보기, Me.ctm특수코드보기, Me.MenuItem5, Me.ctm양식변경, Me.ctm품목처리법, Me.MenuItem3, Me.ctm다중선택모드, Me.ctm다중선택비우기, Me.ctm바코드인쇄, Me.ctm지점재고조회, Me.ctm폰트, Me.ctm출력대분류선택})
        '
        'ctm품목원장
        '
        Me.ctm품목원장.Index = 0
        Me.ctm품목원장.Text = ""
        '
        'ctm품목최근거래
        '
        Me.ctm품목최근거래.Index = 1
        Me.ctm품목최근거래.Text = ""
        '
        'ctm최근판매현황
        '
        Me.ctm최근판매현황.Index = 2
        Me.ctm최근판매현황.Text = ""
        '
        'ctm품목연간거래현황
        '
        Me.ctm품목연간거래현황.Index = 3
        Me.ctm품목연간거래현황.Text = ""
        '
        'ctm재료별제품소속현황
        '
        Me.ctm재료별제품소속현황.Index = 4
        Me.ctm재료별제품소속현황.Text = ""
        '
        'ctm발주현황
        '
        Me.ctm발주현황.Index = 5
        Me.ctm발주현황.Text = ""
        '
        'ctm수주현황
        '
        Me.ctm수주현황.Index = 6
        Me.ctm수주현황.Text = ""
        '
        'ctmLOT조회
        '
        Me.ctmLOT조회.Index = 7
        Me.ctmLOT조회.Text = ""
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 8
        Me.MenuItem1.Text = ""
        '
        'ctm품목수정
        '
        Me.ctm품목수정.Index = 9
        Me.ctm품목수정.Text = ""
        '
        'ctm품목추가
        '
        Me.ctm품목추가.Index = 10
        Me.ctm품목추가.Text = ""
        '
        'ctm품목조회
        '
        Me.ctm품목조회.Index = 11
        Me.ctm품목조회.Text = ""
        '
        'ctm품목삭제
        '
        Me.ctm품목삭제.Index = 12
        Me.ctm품목삭제.Text = ""
        '
        'ctm제외복구
        '
        Me.ctm제외복구.Index = 13
        Me.ctm제외복구.Text = ""
        '
        'ctm품목복사본만들기
        '
        Me.ctm품목복사본만들기.Index = 14
        Me.ctm품목복사본만들기.Text = ""
        '
        'ctm품목코드합병
        '
        Me.ctm품목코드합병.Index = 15
        Me.ctm품목코드합병.Text = ""
        '
        'ctm품목사진보기
        '
        Me.ctm품목사진보기.Index = 16
        Me.ctm품목사진보기.Text = ""
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 18
        Me.MenuItem2.Text = ""
        '
        'ctm중간문자검색
        '
        Me.ctm중간문자검색.Index = 19
        Me.ctm중간문자검색.Text = ""
        '
        'ctm공란보기
        '
        Me.ctm공란보기.Index = 20
        Me.ctm공란보기.Text = ""
        '
        'ctm제외품목보기
        '
        Me.ctm제외품목보기.Index = 21
        Me.ctm제외품목보기.Text = ""
        '
        'ctm특수코드보기
        '
        Me.ctm특수코드보기.Index = 22
        Me.ctm특수코드보기.Text = ""
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 23
        Me.MenuItem5.Text = ""
        '
        'ctm양식변경
        '
        Me.ctm양식변경.Index = 24
        Me.ctm양식변경.Text = ""
        '
        'ctm품목처리법
        '
        Me.ctm품목처리법.Index = 25
        Me.ctm품목처리법.Text = ""
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 26
        Me.MenuItem3.Text = ""
        '
        'ctm다중선택모드
        '
        Me.ctm다중선택모드.Index = 27
        Me.ctm다중선택모드.Text = ""
        '
        'ctm다중선택비우기
        '
        Me.ctm다중선택비우기.Index = 28
        Me.ctm다중선택비우기.Text = ""
        '
        'ctm바코드인쇄
        '
        Me.ctm바코드인쇄.Index = 29
        Me.ctm바코드인쇄.Text = ""
        '
        'ctm지점재고조회
        '
        Me.ctm지점재고조회.Index = 30
        Me.ctm지점재고조회.Text = ""
        '
        'ctm폰트
        '
        Me.ctm폰트.Index = 31
        Me.ctm폰트.Text = ""
        '
        'ctm출력대분류선택
        '
        Me.ctm출력대분류선택.Index = 32
        Me.ctm출력대분류선택.Text = ""
        '
        'lstItem
        '
        Me.lstItem.Reset()
        Me.lstItem.SheetName = ""
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstItem.ColumnCount = 7
        Me.lstItem.RowCount = 10
        Me.lstItem.AutoUpdateNotes = True
        Me.lstItem.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.lstItem.ColumnHeader.Cells.Get(0, 1).Value = ""
        Me.lstItem.ColumnHeader.Cells.Get(0, 2).Value = ""
        Me.lstItem.ColumnHeader.Cells.Get(0, 3).Value = ""
        Me.lstItem.ColumnHeader.Cells.Get(0, 4).Value = ""
        Me.lstItem.ColumnHeader.Cells.Get(0, 5).Value = ""
        Me.lstItem.ColumnHeader.Cells.Get(0, 6).Value = ""
        Me.lstItem.RowHeader.Columns.Default.Resizable = False
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'FpPart
        '
        Me.FpPart.AccessibleDescription = ""
        Me.FpPart.ContextMenuStrip = Me.ContextMenuStrip1
        Me.FpPart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpPart.Location = New System.Drawing.Point(0, 0)
        Me.FpPart.Name = "FpPart"
        Me.FpPart.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstPart})
        Me.FpPart.Size = New System.Drawing.Size(200, 452)
        Me.FpPart.TabIndex = 0
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpPart.TextTipAppearance = TipAppearance2
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm대분류명인쇄ToolStripMenuItem, Me.ctm대분류제외복구ToolStripMenuItem, Me.ctm폰트대분류, Me.ctm대분류온라인주문제외복구ToolStripMenuItem, Me.ctm대분류별할인})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(243, 114)
        '
        'ctm대분류명인쇄ToolStripMenuItem
        '
        Me.ctm대분류명인쇄ToolStripMenuItem.Image = CType(resources.GetObject("ctm대분류명인쇄ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ctm대분류명인쇄ToolStripMenuItem.Name = "ctm대분류명인쇄ToolStripMenuItem"
        Me.ctm대분류명인쇄ToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ctm대분류명인쇄ToolStripMenuItem.Text = ""
        '
        'ctm대분류제외복구ToolStripMenuItem
        '
        Me.ctm대분류제외복구ToolStripMenuItem.Name = "ctm대분류제외복구ToolStripMenuItem"
        Me.ctm대분류제외복구ToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ctm대분류제외복구ToolStripMenuItem.Text = ""
        '
        'ctm폰트대분류
        '
        Me.ctm폰트대분류.Name = "ctm폰트대분류"
        Me.ctm폰트대분류.Size = New System.Drawing.Size(242, 22)
        Me.ctm폰트대분류.Text = ""
        '
        'ctm대분류온라인주문제외복구ToolStripMenuItem
        '
        Me.ctm대분류온라인주문제외복구ToolStripMenuItem.Name = "ctm대분류온라인주문제외복구ToolStripMenuItem"
        Me.ctm대분류온라인주문제외복구ToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ctm대분류온라인주문제외복구ToolStripMenuItem.Text = ""
        '
        'ctm대분류별할인
        '
        Me.ctm대분류별할인.Name = "ctm대분류별할인"
        Me.ctm대분류별할인.Size = New System.Drawing.Size(242, 22)
        Me.ctm대분류별할인.Text = ""
        '
        'lstPart
        '
        Me.lstPart.Reset()
        Me.lstPart.SheetName = ""
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstPart.ColumnCount = 3
        Me.lstPart.RowCount = 10
        Me.lstPart.AutoUpdateNotes = True
        Me.lstPart.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.lstPart.ColumnHeader.Cells.Get(0, 1).Value = ""
        Me.lstPart.ColumnHeader.Cells.Get(0, 2).Value = ""
        Me.lstPart.Columns.Get(0).Width = 1.0!
        Me.lstPart.Columns.Get(1).Label = ""
        Me.lstPart.Columns.Get(1).Width = 312.0!
        Me.lstPart.RowHeader.Columns.Default.Resizable = False
        Me.lstPart.RowHeader.Visible = False
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'pn전체
        '
        Me.pn전체.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn전체.Controls.Add(Me.pn품목)
        Me.pn전체.Controls.Add(Me.Splitter1)
        Me.pn전체.Controls.Add(Me.pn대분류)
        Me.pn전체.Location = New System.Drawing.Point(0, 0)
        Me.pn전체.Name = "pn전체"
        Me.pn전체.Size = New System.Drawing.Size(995, 452)
        Me.pn전체.TabIndex = 0
        '
        'pn품목
        '
        Me.pn품목.Controls.Add(Me.FpItem)
        Me.pn품목.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn품목.Location = New System.Drawing.Point(203, 0)
        Me.pn품목.Name = "pn품목"
        Me.pn품목.Size = New System.Drawing.Size(792, 452)
        Me.pn품목.TabIndex = 2
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(200, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 452)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'pn대분류
        '
        Me.pn대분류.Controls.Add(Me.FpPart)
        Me.pn대분류.Dock = System.Windows.Forms.DockStyle.Left
        Me.pn대분류.Location = New System.Drawing.Point(0, 0)
        Me.pn대분류.Name = "pn대분류"
        Me.pn대분류.Size = New System.Drawing.Size(200, 452)
        Me.pn대분류.TabIndex = 0
        '
        'bt대분류명검색
        '
        Me.bt대분류명검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt대분류명검색.BackColor = System.Drawing.Color.Transparent
        Me.bt대분류명검색.Image = CType(resources.GetObject("bt대분류명검색.Image"), System.Drawing.Image)
        Me.bt대분류명검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt대분류명검색.Location = New System.Drawing.Point(176, 511)
        Me.bt대분류명검색.Name = "bt대분류명검색"
        Me.bt대분류명검색.Size = New System.Drawing.Size(56, 40)
        Me.bt대분류명검색.TabIndex = 6
        Me.bt대분류명검색.Text = ""
        Me.bt대분류명검색.UseVisualStyleBackColor = False
        '
        'bt다시읽기
        '
        Me.bt다시읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt다시읽기.BackColor = System.Drawing.Color.Transparent
        Me.bt다시읽기.Image = CType(resources.GetObject("bt다시읽기.Image"), System.Drawing.Image)
        Me.bt다시읽기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt다시읽기.Location = New System.Drawing.Point(661, 469)
        Me.bt다시읽기.Name = "bt다시읽기"
        Me.bt다시읽기.Size = New System.Drawing.Size(82, 40)
        Me.bt다시읽기.TabIndex = 102
        Me.bt다시읽기.Text = ""
        Me.bt다시읽기.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(454, 472)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(26, 40)
        Me.bt도움말.TabIndex = 157
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = ""
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.bt도움말, "")
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'ck재고일자적용
        '
        Me.ck재고일자적용.AutoSize = True
        Me.ck재고일자적용.Location = New System.Drawing.Point(8, 21)
        Me.ck재고일자적용.Name = "ck재고일자적용"
        Me.ck재고일자적용.Size = New System.Drawing.Size(15, 14)
        Me.ck재고일자적용.TabIndex = 93
        Me.ToolTip1.SetToolTip(Me.ck재고일자적용, "")
        '
        'bt아래로
        '
        Me.bt아래로.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt아래로.BackColor = System.Drawing.Color.Transparent
        Me.bt아래로.Font = New System.Drawing.Font("", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt아래로.Location = New System.Drawing.Point(621, 509)
        Me.bt아래로.Name = "bt아래로"
        Me.bt아래로.Size = New System.Drawing.Size(40, 40)
        Me.bt아래로.TabIndex = 167
        Me.bt아래로.Text = ""
        Me.bt아래로.UseVisualStyleBackColor = False
        '
        'bt위로
        '
        Me.bt위로.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt위로.BackColor = System.Drawing.Color.Transparent
        Me.bt위로.Font = New System.Drawing.Font("", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt위로.Location = New System.Drawing.Point(621, 469)
        Me.bt위로.Name = "bt위로"
        Me.bt위로.Size = New System.Drawing.Size(40, 40)
        Me.bt위로.TabIndex = 166
        Me.bt위로.Text = ""
        Me.bt위로.UseVisualStyleBackColor = False
        '
        'bt최근거래
        '
        Me.bt최근거래.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt최근거래.BackColor = System.Drawing.Color.Transparent
        Me.bt최근거래.Image = CType(resources.GetObject("bt최근거래.Image"), System.Drawing.Image)
        Me.bt최근거래.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt최근거래.Location = New System.Drawing.Point(661, 509)
        Me.bt최근거래.Name = "bt최근거래"
        Me.bt최근거래.Size = New System.Drawing.Size(82, 40)
        Me.bt최근거래.TabIndex = 165
        Me.bt최근거래.Text = ""
        Me.bt최근거래.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ck재고일자적용)
        Me.GroupBox2.Controls.Add(Me.dt재고일자)
        Me.GroupBox2.Location = New System.Drawing.Point(487, 501)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(128, 46)
        Me.GroupBox2.TabIndex = 171
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ""
        '
        'dt재고일자
        '
        Me.dt재고일자.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt재고일자.CustomFormat = ""
        Me.dt재고일자.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt재고일자.Location = New System.Drawing.Point(28, 17)
        Me.dt재고일자.Name = "dt재고일자"
        Me.dt재고일자.Size = New System.Drawing.Size(91, 21)
        Me.dt재고일자.TabIndex = 92
        '
        'ctm클라우드이미지관리
        '
        Me.ctm클라우드이미지관리.Index = 17
        Me.ctm클라우드이미지관리.Text = ""
        '
        'WS_ITEM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(995, 558)
        Me.Controls.Add(Me.bt다시읽기)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.bt아래로)
        Me.Controls.Add(Me.bt위로)
        Me.Controls.Add(Me.bt최근거래)
        Me.Controls.Add(Me.bt대분류명검색)
        Me.Controls.Add(Me.pn전체)
        Me.Controls.Add(Me.bt품목조회)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.bt품목추가)
        Me.Controls.Add(Me.bt품목수정)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tb대분류명추가)
        Me.Controls.Add(Me.bt대분류명삭제)
        Me.Controls.Add(Me.bt대분류명추가)
        Me.Controls.Add(Me.bt대분류명수정)
        Me.Controls.Add(Me.bt도움말)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "WS_ITEM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn전체.ResumeLayout(False)
        Me.pn품목.ResumeLayout(False)
        Me.pn대분류.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bt대분류명수정 As System.Windows.Forms.Button
    Friend WithEvents tb대분류명추가 As System.Windows.Forms.TextBox
    Friend WithEvents bt대분류명추가 As System.Windows.Forms.Button
    Friend WithEvents bt대분류명삭제 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ck정렬연동 As System.Windows.Forms.CheckBox
    Friend WithEvents cb검색 As System.Windows.Forms.ComboBox
    Friend WithEvents ck전체검색 As System.Windows.Forms.CheckBox
    Friend WithEvents bt반복 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt품목수정 As System.Windows.Forms.Button
    Friend WithEvents bt품목추가 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt품목조회 As System.Windows.Forms.Button
    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm품목원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근판매현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목연간거래현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm재료별제품소속현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm발주현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm수주현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmLOT조회 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목추가 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm제외복구 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목복사본만들기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목코드합병 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목사진보기 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm중간문자검색 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm공란보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm제외품목보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm특수코드보기 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm양식변경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목처리법 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다중선택모드 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다중선택비우기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm바코드인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm지점재고조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm폰트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm출력대분류선택 As System.Windows.Forms.MenuItem
    Friend WithEvents lstItem As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpPart As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctm대분류명인쇄ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm대분류제외복구ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm폰트대분류 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm대분류별할인 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstPart As FarPoint.Win.Spread.SheetView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pn전체 As System.Windows.Forms.Panel
    Friend WithEvents pn품목 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pn대분류 As System.Windows.Forms.Panel
    Friend WithEvents bt대분류명검색 As System.Windows.Forms.Button
    Friend WithEvents bt다시읽기 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents ck재고일자적용 As System.Windows.Forms.CheckBox
    Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents bt아래로 As System.Windows.Forms.Button
    Friend WithEvents bt위로 As System.Windows.Forms.Button
    Friend WithEvents bt최근거래 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
