Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
 Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim FullBorder1 As New FarPoint.Win.LineBorder(System.Drawing.Color.Silver)
        Dim FullBorder2 As New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, True, True, False, True)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(J_CustTeltaDex1906))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.btn통장등록 = New System.Windows.Forms.Button
        Me.bt저장된계좌조회 = New System.Windows.Forms.Button
        Me.bt전일 = New System.Windows.Forms.Button
        Me.cb은행명 = New System.Windows.Forms.ComboBox
        Me.bt전주 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.bt계좌거래내역 = New System.Windows.Forms.Button
        Me.lb조회일시 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.fpCopy = New FarPoint.Win.Spread.FpSpread
        Me.fpCopyS = New FarPoint.Win.Spread.SheetView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btDB검색 = New System.Windows.Forms.Button
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.pb시디 = New System.Windows.Forms.PictureBox
        Me.cb입출금 = New System.Windows.Forms.ComboBox
        Me.bt리스트검색 = New System.Windows.Forms.Button
        Me.tm결과찾기 = New System.Windows.Forms.Timer(Me.components)
        Me.tm자동검색 = New System.Windows.Forms.Timer(Me.components)
        Me.lb안내 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt액셀출력 = New System.Windows.Forms.Button
        Me.bt전표연결 = New System.Windows.Forms.Button
        Me.btn가수금제외 = New System.Windows.Forms.Button
        Me.lb총입금액 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btn매출일괄 = New System.Windows.Forms.Button
        Me.bt더미 = New System.Windows.Forms.Button
        Me.tm1000ms컨트롤 = New System.Windows.Forms.Timer(Me.components)
        Me.ctFAQ = New System.Windows.Forms.ContextMenu
        Me.ctmJavaCheck = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm도움말 = New System.Windows.Forms.MenuItem
        Me.JProgressBar = New System.Windows.Forms.ProgressBar
        Me.JTimerPer = New System.Windows.Forms.Timer(Me.components)
        Me.lbPer = New System.Windows.Forms.Label
        Me.JTimerChkError = New System.Windows.Forms.Timer(Me.components)
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.btn입력초기화 = New System.Windows.Forms.Button
        Me.btn도움말 = New System.Windows.Forms.Button
        Me.btn설정 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnHistory = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.lb회사정보 = New System.Windows.Forms.Label
        Me.btn회사변경 = New System.Windows.Forms.Button
        Me.chk전표입력숨기기 = New System.Windows.Forms.CheckBox
        Me.btn예금주자동매칭 = New System.Windows.Forms.Button
        Me.ctxMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem가수금 = New System.Windows.Forms.MenuItem
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.chk한전표 = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.lb총가지급금_건수 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lb총가수금_건수 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lb총출금_건수 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lb총건수 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lb총입금_건수 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lb총가수금 = New System.Windows.Forms.Label
        Me.lb총가지급금 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lb총출금액 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chk반품처리 = New System.Windows.Forms.CheckBox
        Me.btn전표지정해지 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chk다중선택 = New System.Windows.Forms.CheckBox
        Me.lb계좌내역안내 = New System.Windows.Forms.Label
        Me.lbColor거래처중복 = New System.Windows.Forms.Button
        Me.lb거래처중복 = New System.Windows.Forms.Label
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb출력기간.SuspendLayout()
        CType(Me.fpCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpCopyS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, "
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fp.Location = New System.Drawing.Point(0, 217)
        Me.fp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(1577, 352)
        Me.fp.TabIndex = 37
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance2
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "수입수수료"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.ColumnHeader.RowCount = 2
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fpS.ColumnHeader.DefaultStyle.Border = FullBorder1
        Me.fpS.ColumnHeader.DefaultStyle.Locked = False
        Me.fpS.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fpS.RowHeader.DefaultStyle.Border = FullBorder2
        Me.fpS.RowHeader.DefaultStyle.Locked = False
        Me.fpS.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fpS.Rows.Default.Height = 25.0!
        Me.fpS.Rows.Get(0).Height = 26.0!
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.Label14)
        Me.gb출력기간.Controls.Add(Me.Button1)
        Me.gb출력기간.Controls.Add(Me.Button3)
        Me.gb출력기간.Controls.Add(Me.btn통장등록)
        Me.gb출력기간.Controls.Add(Me.bt저장된계좌조회)
        Me.gb출력기간.Controls.Add(Me.bt전일)
        Me.gb출력기간.Controls.Add(Me.cb은행명)
        Me.gb출력기간.Controls.Add(Me.bt전주)
        Me.gb출력기간.Controls.Add(Me.bt금주)
        Me.gb출력기간.Controls.Add(Me.bt전월)
        Me.gb출력기간.Controls.Add(Me.bt금월)
        Me.gb출력기간.Controls.Add(Me.bt오늘)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.bt계좌거래내역)
        Me.gb출력기간.Controls.Add(Me.lb조회일시)
        Me.gb출력기간.Controls.Add(Me.Label2)
        Me.gb출력기간.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gb출력기간.Location = New System.Drawing.Point(9, 58)
        Me.gb출력기간.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb출력기간.Size = New System.Drawing.Size(569, 150)
        Me.gb출력기간.TabIndex = 40
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label14.Location = New System.Drawing.Point(116, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 13)
        Me.Label14.TabIndex = 210
        Me.Label14.Text = "조회진행"
        Me.Label14.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.Location = New System.Drawing.Point(15, 27)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 26)
        Me.Button1.TabIndex = 185
        Me.Button1.TabStop = False
        Me.Button1.Text = "기간"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button3.Location = New System.Drawing.Point(15, 62)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(98, 68)
        Me.Button3.TabIndex = 184
        Me.Button3.TabStop = False
        Me.Button3.Text = "금융기관 및 계좌번호"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'btn통장등록
        '
        Me.btn통장등록.BackColor = System.Drawing.Color.Transparent
        Me.btn통장등록.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.btn통장등록.Image = CType(resources.GetObject("btn통장등록.Image"), System.Drawing.Image)
        Me.btn통장등록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn통장등록.Location = New System.Drawing.Point(430, 26)
        Me.btn통장등록.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn통장등록.Name = "btn통장등록"
        Me.btn통장등록.Size = New System.Drawing.Size(125, 28)
        Me.btn통장등록.TabIndex = 183
        Me.btn통장등록.Text = " 통장/계좌번호"
        Me.btn통장등록.UseVisualStyleBackColor = False
        '
        'bt저장된계좌조회
        '
        Me.bt저장된계좌조회.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt저장된계좌조회.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt저장된계좌조회.FlatAppearance.BorderSize = 0
        Me.bt저장된계좌조회.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt저장된계좌조회.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장된계좌조회.ForeColor = System.Drawing.Color.White
        Me.bt저장된계좌조회.Image = CType(resources.GetObject("bt저장된계좌조회.Image"), System.Drawing.Image)
        Me.bt저장된계좌조회.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장된계좌조회.Location = New System.Drawing.Point(429, 99)
        Me.bt저장된계좌조회.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt저장된계좌조회.Name = "bt저장된계좌조회"
        Me.bt저장된계좌조회.Size = New System.Drawing.Size(125, 30)
        Me.bt저장된계좌조회.TabIndex = 180
        Me.bt저장된계좌조회.Text = "계좌거래내역"
        Me.ToolTip1.SetToolTip(Me.bt저장된계좌조회, "저장된 계좌를 불러오려면 클릭")
        Me.bt저장된계좌조회.UseVisualStyleBackColor = False
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(214, 100)
        Me.bt전일.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 29)
        Me.bt전일.TabIndex = 68
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'cb은행명
        '
        Me.cb은행명.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb은행명.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb은행명.FormattingEnabled = True
        Me.cb은행명.Items.AddRange(New Object() {""})
        Me.cb은행명.Location = New System.Drawing.Point(119, 28)
        Me.cb은행명.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb은행명.Name = "cb은행명"
        Me.cb은행명.Size = New System.Drawing.Size(303, 23)
        Me.cb은행명.TabIndex = 181
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(166, 100)
        Me.bt전주.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 29)
        Me.bt전주.TabIndex = 67
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(328, 100)
        Me.bt금주.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 29)
        Me.bt금주.TabIndex = 63
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(118, 100)
        Me.bt전월.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 29)
        Me.bt전월.TabIndex = 62
        Me.bt전월.Text = "전월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(376, 100)
        Me.bt금월.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 29)
        Me.bt금월.TabIndex = 61
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(280, 100)
        Me.bt오늘.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 29)
        Me.bt오늘.TabIndex = 60
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy-MM-dd"
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(280, 65)
        Me.dt2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(141, 23)
        Me.dt2.TabIndex = 5
        '
        'dt1
        '
        Me.dt1.CustomFormat = "yyyy-MM-dd"
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(118, 65)
        Me.dt1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(141, 23)
        Me.dt1.TabIndex = 4
        '
        'bt계좌거래내역
        '
        Me.bt계좌거래내역.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt계좌거래내역.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt계좌거래내역.FlatAppearance.BorderSize = 0
        Me.bt계좌거래내역.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt계좌거래내역.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt계좌거래내역.ForeColor = System.Drawing.Color.White
        Me.bt계좌거래내역.Image = CType(resources.GetObject("bt계좌거래내역.Image"), System.Drawing.Image)
        Me.bt계좌거래내역.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt계좌거래내역.Location = New System.Drawing.Point(429, 63)
        Me.bt계좌거래내역.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt계좌거래내역.Name = "bt계좌거래내역"
        Me.bt계좌거래내역.Size = New System.Drawing.Size(125, 30)
        Me.bt계좌거래내역.TabIndex = 39
        Me.bt계좌거래내역.Text = "입출금내역출력  "
        Me.bt계좌거래내역.UseVisualStyleBackColor = False
        '
        'lb조회일시
        '
        Me.lb조회일시.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb조회일시.AutoSize = True
        Me.lb조회일시.Location = New System.Drawing.Point(453, 0)
        Me.lb조회일시.Name = "lb조회일시"
        Me.lb조회일시.Size = New System.Drawing.Size(55, 15)
        Me.lb조회일시.TabIndex = 92
        Me.lb조회일시.Text = "조회일시"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(261, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fpCopy
        '
        Me.fpCopy.AccessibleDescription = "fpCopy, Sheet1, Row 0, Column 0, "
        Me.fpCopy.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fpCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpCopy.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpCopy.Location = New System.Drawing.Point(1159, 64)
        Me.fpCopy.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fpCopy.Name = "fpCopy"
        Me.fpCopy.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fpCopy.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpCopyS})
        Me.fpCopy.Size = New System.Drawing.Size(24, 41)
        Me.fpCopy.TabIndex = 178
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fpCopy.TextTipAppearance = TipAppearance1
        Me.fpCopy.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpCopy.Visible = False
        '
        'fpCopyS
        '
        Me.fpCopyS.Reset()
        Me.fpCopyS.SheetName = "수입수수료"
        Me.fpCopyS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpCopyS.ColumnCount = 13
        Me.fpCopyS.RowCount = 10
        Me.fpCopyS.AutoUpdateNotes = True
        Me.fpCopyS.RowHeader.Columns.Default.Resizable = False
        Me.fpCopyS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btDB검색)
        Me.Panel1.Controls.Add(Me.tb검색)
        Me.Panel1.Location = New System.Drawing.Point(11, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(180, 27)
        Me.Panel1.TabIndex = 184
        '
        'btDB검색
        '
        Me.btDB검색.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btDB검색.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btDB검색.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btDB검색.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btDB검색.FlatAppearance.BorderSize = 0
        Me.btDB검색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDB검색.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btDB검색.Image = CType(resources.GetObject("btDB검색.Image"), System.Drawing.Image)
        Me.btDB검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDB검색.Location = New System.Drawing.Point(151, 0)
        Me.btDB검색.Name = "btDB검색"
        Me.btDB검색.Size = New System.Drawing.Size(28, 26)
        Me.btDB검색.TabIndex = 89
        Me.btDB검색.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.BackColor = System.Drawing.SystemColors.Window
        Me.tb검색.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb검색.Location = New System.Drawing.Point(4, 5)
        Me.tb검색.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(141, 16)
        Me.tb검색.TabIndex = 90
        '
        'pb시디
        '
        Me.pb시디.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb시디.BackColor = System.Drawing.Color.Transparent
        Me.pb시디.Image = CType(resources.GetObject("pb시디.Image"), System.Drawing.Image)
        Me.pb시디.Location = New System.Drawing.Point(1123, 131)
        Me.pb시디.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pb시디.Name = "pb시디"
        Me.pb시디.Size = New System.Drawing.Size(30, 30)
        Me.pb시디.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb시디.TabIndex = 99
        Me.pb시디.TabStop = False
        '
        'cb입출금
        '
        Me.cb입출금.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb입출금.FormattingEnabled = True
        Me.cb입출금.ItemHeight = 15
        Me.cb입출금.Items.AddRange(New Object() {"전체", "출금", "입금", "가수금", "가지급금"})
        Me.cb입출금.Location = New System.Drawing.Point(197, 27)
        Me.cb입출금.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb입출금.MaxDropDownItems = 50
        Me.cb입출금.Name = "cb입출금"
        Me.cb입출금.Size = New System.Drawing.Size(79, 23)
        Me.cb입출금.TabIndex = 104
        '
        'bt리스트검색
        '
        Me.bt리스트검색.BackColor = System.Drawing.Color.Transparent
        Me.bt리스트검색.Image = CType(resources.GetObject("bt리스트검색.Image"), System.Drawing.Image)
        Me.bt리스트검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt리스트검색.Location = New System.Drawing.Point(785, 486)
        Me.bt리스트검색.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt리스트검색.Name = "bt리스트검색"
        Me.bt리스트검색.Size = New System.Drawing.Size(54, 34)
        Me.bt리스트검색.TabIndex = 91
        Me.bt리스트검색.Text = "검색"
        Me.ToolTip1.SetToolTip(Me.bt리스트검색, "자동검색이 불안하면 클릭")
        Me.bt리스트검색.UseVisualStyleBackColor = False
        Me.bt리스트검색.Visible = False
        '
        'tm결과찾기
        '
        Me.tm결과찾기.Interval = 1000
        '
        'tm자동검색
        '
        Me.tm자동검색.Interval = 1000
        '
        'lb안내
        '
        Me.lb안내.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb안내.AutoSize = True
        Me.lb안내.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb안내.Location = New System.Drawing.Point(11, 573)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(31, 15)
        Me.lb안내.TabIndex = 93
        Me.lb안내.Text = "안내"
        '
        'ToolTip1
        '
        '
        'bt액셀출력
        '
        Me.bt액셀출력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt액셀출력.BackColor = System.Drawing.Color.Transparent
        Me.bt액셀출력.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt액셀출력.Image = CType(resources.GetObject("bt액셀출력.Image"), System.Drawing.Image)
        Me.bt액셀출력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt액셀출력.Location = New System.Drawing.Point(1244, 586)
        Me.bt액셀출력.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt액셀출력.Name = "bt액셀출력"
        Me.bt액셀출력.Size = New System.Drawing.Size(122, 28)
        Me.bt액셀출력.TabIndex = 105
        Me.bt액셀출력.Text = "엑셀로 출력하기"
        Me.bt액셀출력.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt액셀출력, "Shift키 누르면 빨리진행 (계좌거래내역 클릭되어 있을시)")
        Me.bt액셀출력.UseVisualStyleBackColor = False
        '
        'bt전표연결
        '
        Me.bt전표연결.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전표연결.BackColor = System.Drawing.Color.Transparent
        Me.bt전표연결.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전표연결.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt전표연결.Image = CType(resources.GetObject("bt전표연결.Image"), System.Drawing.Image)
        Me.bt전표연결.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전표연결.Location = New System.Drawing.Point(1155, 586)
        Me.bt전표연결.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전표연결.Name = "bt전표연결"
        Me.bt전표연결.Size = New System.Drawing.Size(83, 28)
        Me.bt전표연결.TabIndex = 108
        Me.bt전표연결.Text = "전표연결"
        Me.bt전표연결.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt전표연결, "Shift키 누르면 빨리진행 (계좌거래내역 클릭되어 있을시)")
        Me.bt전표연결.UseVisualStyleBackColor = False
        Me.bt전표연결.Visible = False
        '
        'btn가수금제외
        '
        Me.btn가수금제외.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn가수금제외.BackColor = System.Drawing.Color.Transparent
        Me.btn가수금제외.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn가수금제외.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn가수금제외.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn가수금제외.Location = New System.Drawing.Point(1372, 586)
        Me.btn가수금제외.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn가수금제외.Name = "btn가수금제외"
        Me.btn가수금제외.Size = New System.Drawing.Size(104, 28)
        Me.btn가수금제외.TabIndex = 202
        Me.btn가수금제외.Text = "가수금제외"
        Me.ToolTip1.SetToolTip(Me.btn가수금제외, "엑셀에 가수금 제외하고 출력됨(조회에는 영향없음)")
        Me.btn가수금제외.UseVisualStyleBackColor = False
        '
        'lb총입금액
        '
        Me.lb총입금액.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총입금액.ForeColor = System.Drawing.Color.OrangeRed
        Me.lb총입금액.Location = New System.Drawing.Point(80, 11)
        Me.lb총입금액.Name = "lb총입금액"
        Me.lb총입금액.Size = New System.Drawing.Size(142, 17)
        Me.lb총입금액.TabIndex = 188
        Me.lb총입금액.Text = "0"
        Me.lb총입금액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lb총입금액, "출금액에서 출금수수료 제외됨")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 17)
        Me.Label4.TabIndex = 187
        Me.Label4.Text = "총 입금액 :"
        Me.ToolTip1.SetToolTip(Me.Label4, "출금액에서 출금수수료 제외됨")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(228, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 17)
        Me.Label3.TabIndex = 206
        Me.Label3.Text = " 건"
        Me.ToolTip1.SetToolTip(Me.Label3, "매출이 입금일 경우 입금액테이블에서 연결된 매출건수 카운트")
        '
        'btn매출일괄
        '
        Me.btn매출일괄.BackColor = System.Drawing.Color.Transparent
        Me.btn매출일괄.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.btn매출일괄.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn매출일괄.ForeColor = System.Drawing.Color.Black
        Me.btn매출일괄.Image = CType(resources.GetObject("btn매출일괄.Image"), System.Drawing.Image)
        Me.btn매출일괄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn매출일괄.Location = New System.Drawing.Point(142, 86)
        Me.btn매출일괄.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn매출일괄.Name = "btn매출일괄"
        Me.btn매출일괄.Size = New System.Drawing.Size(120, 43)
        Me.btn매출일괄.TabIndex = 190
        Me.btn매출일괄.Text = "전표입력순서로"
        Me.btn매출일괄.UseVisualStyleBackColor = False
        '
        'bt더미
        '
        Me.bt더미.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt더미.Location = New System.Drawing.Point(451, 297)
        Me.bt더미.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(62, 26)
        Me.bt더미.TabIndex = 177
        Me.bt더미.Text = "더미"
        Me.bt더미.UseVisualStyleBackColor = True
        '
        'tm1000ms컨트롤
        '
        Me.tm1000ms컨트롤.Enabled = True
        Me.tm1000ms컨트롤.Interval = 1000
        '
        'ctFAQ
        '
        Me.ctFAQ.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctmJavaCheck, Me.MenuItem1, Me.ctm도움말})
        '
        'ctmJavaCheck
        '
        Me.ctmJavaCheck.Index = 0
        Me.ctmJavaCheck.Text = "자바설치상태 확인하기"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "자바 설치하러가기"
        '
        'ctm도움말
        '
        Me.ctm도움말.Index = 2
        Me.ctm도움말.Text = "프로그램설치"
        '
        'JProgressBar
        '
        Me.JProgressBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.JProgressBar.Location = New System.Drawing.Point(12, 591)
        Me.JProgressBar.Name = "JProgressBar"
        Me.JProgressBar.Size = New System.Drawing.Size(768, 23)
        Me.JProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.JProgressBar.TabIndex = 193
        '
        'JTimerPer
        '
        Me.JTimerPer.Enabled = True
        '
        'lbPer
        '
        Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbPer.AutoSize = True
        Me.lbPer.Location = New System.Drawing.Point(786, 596)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(17, 15)
        Me.lbPer.TabIndex = 194
        Me.lbPer.Text = "%"
        '
        'JTimerChkError
        '
        Me.JTimerChkError.Enabled = True
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Panel7.Controls.Add(Me.btn입력초기화)
        Me.Panel7.Controls.Add(Me.btn도움말)
        Me.Panel7.Controls.Add(Me.btn설정)
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.btnHistory)
        Me.Panel7.Controls.Add(Me.Button2)
        Me.Panel7.Controls.Add(Me.lb회사정보)
        Me.Panel7.Controls.Add(Me.btn회사변경)
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1582, 51)
        Me.Panel7.TabIndex = 201
        '
        'btn입력초기화
        '
        Me.btn입력초기화.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn입력초기화.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn입력초기화.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn입력초기화.FlatAppearance.BorderSize = 0
        Me.btn입력초기화.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn입력초기화.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn입력초기화.ForeColor = System.Drawing.Color.White
        Me.btn입력초기화.Image = CType(resources.GetObject("btn입력초기화.Image"), System.Drawing.Image)
        Me.btn입력초기화.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn입력초기화.Location = New System.Drawing.Point(1051, 0)
        Me.btn입력초기화.Name = "btn입력초기화"
        Me.btn입력초기화.Size = New System.Drawing.Size(102, 51)
        Me.btn입력초기화.TabIndex = 204
        Me.btn입력초기화.Text = "초기화"
        Me.btn입력초기화.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn입력초기화.UseVisualStyleBackColor = False
        '
        'btn도움말
        '
        Me.btn도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn도움말.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn도움말.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn도움말.FlatAppearance.BorderSize = 0
        Me.btn도움말.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn도움말.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn도움말.ForeColor = System.Drawing.Color.White
        Me.btn도움말.Image = CType(resources.GetObject("btn도움말.Image"), System.Drawing.Image)
        Me.btn도움말.Location = New System.Drawing.Point(1471, 0)
        Me.btn도움말.Name = "btn도움말"
        Me.btn도움말.Size = New System.Drawing.Size(94, 51)
        Me.btn도움말.TabIndex = 167
        Me.btn도움말.Text = "도움말"
        Me.btn도움말.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn도움말.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn도움말.UseVisualStyleBackColor = False
        '
        'btn설정
        '
        Me.btn설정.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn설정.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn설정.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn설정.FlatAppearance.BorderSize = 0
        Me.btn설정.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn설정.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn설정.ForeColor = System.Drawing.Color.White
        Me.btn설정.Image = CType(resources.GetObject("btn설정.Image"), System.Drawing.Image)
        Me.btn설정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn설정.Location = New System.Drawing.Point(1159, 0)
        Me.btn설정.Name = "btn설정"
        Me.btn설정.Size = New System.Drawing.Size(80, 51)
        Me.btn설정.TabIndex = 166
        Me.btn설정.Text = "설정"
        Me.btn설정.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn설정.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(307, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 13)
        Me.Label1.TabIndex = 203
        Me.Label1.Text = "개"
        Me.Label1.Visible = False
        '
        'btnHistory
        '
        Me.btnHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHistory.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnHistory.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnHistory.FlatAppearance.BorderSize = 0
        Me.btnHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHistory.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnHistory.ForeColor = System.Drawing.Color.White
        Me.btnHistory.Image = CType(resources.GetObject("btnHistory.Image"), System.Drawing.Image)
        Me.btnHistory.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHistory.Location = New System.Drawing.Point(1245, 0)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(107, 51)
        Me.btnHistory.TabIndex = 165
        Me.btnHistory.Text = "업데이트내역"
        Me.btnHistory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnHistory.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(9, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(49, 36)
        Me.Button2.TabIndex = 164
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lb회사정보
        '
        Me.lb회사정보.AutoSize = True
        Me.lb회사정보.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb회사정보.ForeColor = System.Drawing.Color.White
        Me.lb회사정보.Location = New System.Drawing.Point(62, 18)
        Me.lb회사정보.Name = "lb회사정보"
        Me.lb회사정보.Size = New System.Drawing.Size(39, 20)
        Me.lb회사정보.TabIndex = 163
        Me.lb회사정보.Text = "회사"
        '
        'btn회사변경
        '
        Me.btn회사변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn회사변경.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn회사변경.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn회사변경.FlatAppearance.BorderSize = 0
        Me.btn회사변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn회사변경.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn회사변경.ForeColor = System.Drawing.Color.White
        Me.btn회사변경.Image = CType(resources.GetObject("btn회사변경.Image"), System.Drawing.Image)
        Me.btn회사변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn회사변경.Location = New System.Drawing.Point(1358, 0)
        Me.btn회사변경.Name = "btn회사변경"
        Me.btn회사변경.Size = New System.Drawing.Size(107, 51)
        Me.btn회사변경.TabIndex = 162
        Me.btn회사변경.Text = "회사변경"
        Me.btn회사변경.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn회사변경.UseVisualStyleBackColor = False
        '
        'chk전표입력숨기기
        '
        Me.chk전표입력숨기기.AutoSize = True
        Me.chk전표입력숨기기.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk전표입력숨기기.ForeColor = System.Drawing.Color.Black
        Me.chk전표입력숨기기.Location = New System.Drawing.Point(142, 26)
        Me.chk전표입력숨기기.Name = "chk전표입력숨기기"
        Me.chk전표입력숨기기.Size = New System.Drawing.Size(110, 19)
        Me.chk전표입력숨기기.TabIndex = 209
        Me.chk전표입력숨기기.Text = "전표입력숨기기"
        Me.chk전표입력숨기기.UseVisualStyleBackColor = True
        '
        'btn예금주자동매칭
        '
        Me.btn예금주자동매칭.BackColor = System.Drawing.Color.Transparent
        Me.btn예금주자동매칭.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.btn예금주자동매칭.FlatAppearance.BorderSize = 0
        Me.btn예금주자동매칭.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn예금주자동매칭.ForeColor = System.Drawing.Color.Black
        Me.btn예금주자동매칭.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn예금주자동매칭.Location = New System.Drawing.Point(16, 87)
        Me.btn예금주자동매칭.Name = "btn예금주자동매칭"
        Me.btn예금주자동매칭.Size = New System.Drawing.Size(120, 43)
        Me.btn예금주자동매칭.TabIndex = 205
        Me.btn예금주자동매칭.Text = "예금주자동매칭"
        Me.btn예금주자동매칭.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn예금주자동매칭.UseVisualStyleBackColor = False
        '
        'ctxMenu
        '
        Me.ctxMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem가수금})
        '
        'MenuItem가수금
        '
        Me.MenuItem가수금.Index = 0
        Me.MenuItem가수금.Text = "[가수금]"
        '
        'BackgroundWorker1
        '
        '
        'chk한전표
        '
        Me.chk한전표.AutoSize = True
        Me.chk한전표.Location = New System.Drawing.Point(16, 26)
        Me.chk한전표.Name = "chk한전표"
        Me.chk한전표.Size = New System.Drawing.Size(126, 19)
        Me.chk한전표.TabIndex = 204
        Me.chk한전표.Text = "완료후 다음전표"
        Me.chk한전표.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.lb총가지급금_건수)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.lb총가수금_건수)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.lb총출금_건수)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.lb총건수)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.lb총입금_건수)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.lb총가수금)
        Me.Panel3.Controls.Add(Me.lb총가지급금)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.lb총입금액)
        Me.Panel3.Controls.Add(Me.lb총출금액)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Location = New System.Drawing.Point(1199, 65)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(362, 135)
        Me.Panel3.TabIndex = 205
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label18.Location = New System.Drawing.Point(325, 76)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 17)
        Me.Label18.TabIndex = 220
        Me.Label18.Text = " 건"
        '
        'lb총가지급금_건수
        '
        Me.lb총가지급금_건수.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총가지급금_건수.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb총가지급금_건수.Location = New System.Drawing.Point(255, 76)
        Me.lb총가지급금_건수.Name = "lb총가지급금_건수"
        Me.lb총가지급금_건수.Size = New System.Drawing.Size(64, 17)
        Me.lb총가지급금_건수.TabIndex = 219
        Me.lb총가지급금_건수.Text = "0"
        Me.lb총가지급금_건수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label16.Location = New System.Drawing.Point(325, 54)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 17)
        Me.Label16.TabIndex = 218
        Me.Label16.Text = " 건"
        '
        'lb총가수금_건수
        '
        Me.lb총가수금_건수.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총가수금_건수.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb총가수금_건수.Location = New System.Drawing.Point(255, 54)
        Me.lb총가수금_건수.Name = "lb총가수금_건수"
        Me.lb총가수금_건수.Size = New System.Drawing.Size(64, 17)
        Me.lb총가수금_건수.TabIndex = 217
        Me.lb총가수금_건수.Text = "0"
        Me.lb총가수금_건수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label12.Location = New System.Drawing.Point(325, 33)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 17)
        Me.Label12.TabIndex = 216
        Me.Label12.Text = " 건"
        '
        'lb총출금_건수
        '
        Me.lb총출금_건수.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총출금_건수.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb총출금_건수.Location = New System.Drawing.Point(255, 33)
        Me.lb총출금_건수.Name = "lb총출금_건수"
        Me.lb총출금_건수.Size = New System.Drawing.Size(64, 17)
        Me.lb총출금_건수.TabIndex = 215
        Me.lb총출금_건수.Text = "0"
        Me.lb총출금_건수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label15.Location = New System.Drawing.Point(325, 107)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 17)
        Me.Label15.TabIndex = 214
        Me.Label15.Text = " 건"
        '
        'lb총건수
        '
        Me.lb총건수.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총건수.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb총건수.Location = New System.Drawing.Point(246, 95)
        Me.lb총건수.Name = "lb총건수"
        Me.lb총건수.Size = New System.Drawing.Size(73, 34)
        Me.lb총건수.TabIndex = 213
        Me.lb총건수.Text = "0"
        Me.lb총건수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label13.Location = New System.Drawing.Point(214, 107)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(26, 17)
        Me.Label13.TabIndex = 212
        Me.Label13.Text = " 총"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label11.Location = New System.Drawing.Point(325, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 17)
        Me.Label11.TabIndex = 211
        Me.Label11.Text = " 건"
        '
        'lb총입금_건수
        '
        Me.lb총입금_건수.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총입금_건수.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb총입금_건수.Location = New System.Drawing.Point(255, 11)
        Me.lb총입금_건수.Name = "lb총입금_건수"
        Me.lb총입금_건수.Size = New System.Drawing.Size(64, 17)
        Me.lb총입금_건수.TabIndex = 210
        Me.lb총입금_건수.Text = "0"
        Me.lb총입금_건수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label9.Location = New System.Drawing.Point(228, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 17)
        Me.Label9.TabIndex = 209
        Me.Label9.Text = " 건"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.Location = New System.Drawing.Point(228, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 17)
        Me.Label10.TabIndex = 208
        Me.Label10.Text = " 건"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label8.Location = New System.Drawing.Point(228, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 17)
        Me.Label8.TabIndex = 207
        Me.Label8.Text = " 건"
        '
        'lb총가수금
        '
        Me.lb총가수금.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총가수금.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.lb총가수금.Location = New System.Drawing.Point(80, 54)
        Me.lb총가수금.Name = "lb총가수금"
        Me.lb총가수금.Size = New System.Drawing.Size(142, 17)
        Me.lb총가수금.TabIndex = 192
        Me.lb총가수금.Text = "0"
        Me.lb총가수금.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb총가지급금
        '
        Me.lb총가지급금.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총가지급금.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.lb총가지급금.Location = New System.Drawing.Point(77, 74)
        Me.lb총가지급금.Name = "lb총가지급금"
        Me.lb총가지급금.Size = New System.Drawing.Size(145, 17)
        Me.lb총가지급금.TabIndex = 189
        Me.lb총가지급금.Text = "0"
        Me.lb총가지급금.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 17)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "총 가수금:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 17)
        Me.Label7.TabIndex = 190
        Me.Label7.Text = "총 가지급:"
        '
        'lb총출금액
        '
        Me.lb총출금액.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총출금액.ForeColor = System.Drawing.Color.Blue
        Me.lb총출금액.Location = New System.Drawing.Point(80, 33)
        Me.lb총출금액.Name = "lb총출금액"
        Me.lb총출금액.Size = New System.Drawing.Size(142, 17)
        Me.lb총출금액.TabIndex = 178
        Me.lb총출금액.Text = "0"
        Me.lb총출금액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 17)
        Me.Label5.TabIndex = 186
        Me.Label5.Text = "총 출금액:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.cb입출금)
        Me.GroupBox1.Location = New System.Drawing.Point(866, 58)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(287, 66)
        Me.GroupBox1.TabIndex = 209
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "이름및상호검색"
        '
        'chk반품처리
        '
        Me.chk반품처리.AutoSize = True
        Me.chk반품처리.Location = New System.Drawing.Point(16, 51)
        Me.chk반품처리.Name = "chk반품처리"
        Me.chk반품처리.Size = New System.Drawing.Size(74, 19)
        Me.chk반품처리.TabIndex = 210
        Me.chk반품처리.Text = "반품처리"
        Me.chk반품처리.UseVisualStyleBackColor = True
        '
        'btn전표지정해지
        '
        Me.btn전표지정해지.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn전표지정해지.BackColor = System.Drawing.Color.Transparent
        Me.btn전표지정해지.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn전표지정해지.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn전표지정해지.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn전표지정해지.Location = New System.Drawing.Point(1482, 586)
        Me.btn전표지정해지.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn전표지정해지.Name = "btn전표지정해지"
        Me.btn전표지정해지.Size = New System.Drawing.Size(87, 28)
        Me.btn전표지정해지.TabIndex = 219
        Me.btn전표지정해지.Text = "전표지정해지"
        Me.btn전표지정해지.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chk다중선택)
        Me.GroupBox2.Controls.Add(Me.chk한전표)
        Me.GroupBox2.Controls.Add(Me.chk전표입력숨기기)
        Me.GroupBox2.Controls.Add(Me.chk반품처리)
        Me.GroupBox2.Controls.Add(Me.btn예금주자동매칭)
        Me.GroupBox2.Controls.Add(Me.btn매출일괄)
        Me.GroupBox2.Location = New System.Drawing.Point(584, 58)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(276, 150)
        Me.GroupBox2.TabIndex = 220
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "기타등록"
        '
        'chk다중선택
        '
        Me.chk다중선택.AutoSize = True
        Me.chk다중선택.Location = New System.Drawing.Point(142, 51)
        Me.chk다중선택.Name = "chk다중선택"
        Me.chk다중선택.Size = New System.Drawing.Size(74, 19)
        Me.chk다중선택.TabIndex = 211
        Me.chk다중선택.Text = "다중선택"
        Me.chk다중선택.UseVisualStyleBackColor = True
        '
        'lb계좌내역안내
        '
        Me.lb계좌내역안내.AutoSize = True
        Me.lb계좌내역안내.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb계좌내역안내.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb계좌내역안내.Location = New System.Drawing.Point(333, 339)
        Me.lb계좌내역안내.Name = "lb계좌내역안내"
        Me.lb계좌내역안내.Size = New System.Drawing.Size(542, 20)
        Me.lb계좌내역안내.TabIndex = 221
        Me.lb계좌내역안내.Text = "기간설정후[계좌거래내역]버튼을 클릭하여 거래내역을 불러옵니다.(유,무료버전)"
        Me.lb계좌내역안내.Visible = False
        '
        'lbColor거래처중복
        '
        Me.lbColor거래처중복.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lbColor거래처중복.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.lbColor거래처중복.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MistyRose
        Me.lbColor거래처중복.FlatAppearance.MouseOverBackColor = System.Drawing.Color.MistyRose
        Me.lbColor거래처중복.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbColor거래처중복.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbColor거래처중복.Location = New System.Drawing.Point(877, 137)
        Me.lbColor거래처중복.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lbColor거래처중복.Name = "lbColor거래처중복"
        Me.lbColor거래처중복.Size = New System.Drawing.Size(40, 20)
        Me.lbColor거래처중복.TabIndex = 222
        Me.lbColor거래처중복.TabStop = False
        Me.lbColor거래처중복.UseVisualStyleBackColor = False
        Me.lbColor거래처중복.Visible = False
        '
        'lb거래처중복
        '
        Me.lb거래처중복.AutoSize = True
        Me.lb거래처중복.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb거래처중복.Location = New System.Drawing.Point(923, 142)
        Me.lb거래처중복.Name = "lb거래처중복"
        Me.lb거래처중복.Size = New System.Drawing.Size(92, 13)
        Me.lb거래처중복.TabIndex = 223
        Me.lb거래처중복.Text = "거래처의 여러건"
        Me.lb거래처중복.Visible = False
        '
        'J_CustTeltaDex1906
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1577, 620)
        Me.Controls.Add(Me.lb거래처중복)
        Me.Controls.Add(Me.lb계좌내역안내)
        Me.Controls.Add(Me.lbColor거래처중복)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btn전표지정해지)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.fpCopy)
        Me.Controls.Add(Me.pb시디)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.btn가수금제외)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.JProgressBar)
        Me.Controls.Add(Me.bt전표연결)
        Me.Controls.Add(Me.bt액셀출력)
        Me.Controls.Add(Me.bt리스트검색)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.bt더미)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MinimumSize = New System.Drawing.Size(1593, 659)
        Me.Name = "J_CustTeltaDex1906"
        Me.Text = "계좌거래내역(기타등록)"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        CType(Me.fpCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpCopyS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
