Partial Class CustTeltaDex
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustTeltaDex))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.pb시디 = New System.Windows.Forms.PictureBox
        Me.bt저장된계좌조회 = New System.Windows.Forms.Button
        Me.lb지연시간 = New System.Windows.Forms.Label
        Me.lb합계 = New System.Windows.Forms.Label
        Me.bt검색붙여넣기 = New System.Windows.Forms.Button
        Me.bt검색열지우기 = New System.Windows.Forms.Button
        Me.bt전일 = New System.Windows.Forms.Button
        Me.cb입출금 = New System.Windows.Forms.ComboBox
        Me.bt전주 = New System.Windows.Forms.Button
        Me.btDB검색 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.bt계좌거래내역 = New System.Windows.Forms.Button
        Me.lb조회일시 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.bt리스트검색 = New System.Windows.Forms.Button
        Me.tm결과찾기 = New System.Windows.Forms.Timer(Me.components)
        Me.tm자동검색 = New System.Windows.Forms.Timer(Me.components)
        Me.lb안내 = New System.Windows.Forms.Label
        Me.bt예금주 = New System.Windows.Forms.Button
        Me.tb예금주계좌 = New System.Windows.Forms.TextBox
        Me.lb예금주 = New System.Windows.Forms.Label
        Me.cb은행코드 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt액셀출력 = New System.Windows.Forms.Button
        Me.bt거래처붙여넣기 = New System.Windows.Forms.Button
        Me.bt품목붙여넣기 = New System.Windows.Forms.Button
        Me.bt이체등록 = New System.Windows.Forms.Button
        Me.bt전표연결 = New System.Windows.Forms.Button
        Me.bt검색법도움말 = New System.Windows.Forms.Button
        Me.gb매출전표작성 = New System.Windows.Forms.GroupBox
        Me.bt품명지우기 = New System.Windows.Forms.Button
        Me.bt거래처지우기 = New System.Windows.Forms.Button
        Me.lb품목코드 = New System.Windows.Forms.Label
        Me.bt매출 = New System.Windows.Forms.Button
        Me.lb거래처코드 = New System.Windows.Forms.Label
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.tb규격 = New System.Windows.Forms.TextBox
        Me.tb품명 = New System.Windows.Forms.TextBox
        Me.bt품목선택 = New System.Windows.Forms.Button
        Me.bt더미 = New System.Windows.Forms.Button
        Me.tm1000ms컨트롤 = New System.Windows.Forms.Timer(Me.components)
        Me.fpCopy = New FarPoint.Win.Spread.FpSpread
        Me.fpCopyS = New FarPoint.Win.Spread.SheetView
        Me.gb안내 = New System.Windows.Forms.GroupBox
        Me.lst안내 = New System.Windows.Forms.ListBox
        Me.fp가수금 = New FarPoint.Win.Spread.FpSpread
        Me.fp가수금S = New FarPoint.Win.Spread.SheetView
        Me.cb조회계좌 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ctFAQ = New System.Windows.Forms.ContextMenu
        Me.ctmJavaCheck = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm도움말 = New System.Windows.Forms.MenuItem
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb출력기간.SuspendLayout()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb매출전표작성.SuspendLayout()
        CType(Me.fpCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpCopyS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb안내.SuspendLayout()
        CType(Me.fp가수금, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp가수금S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = CDes2.EDS("166485616")
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(1, 172)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(841, 104)
        Me.fp.TabIndex = 37
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font(CDes2.EDS("166485648"), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = CDes2.EDS("166485656")
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.pb시디)
        Me.gb출력기간.Controls.Add(Me.bt저장된계좌조회)
        Me.gb출력기간.Controls.Add(Me.lb지연시간)
        Me.gb출력기간.Controls.Add(Me.lb합계)
        Me.gb출력기간.Controls.Add(Me.bt검색붙여넣기)
        Me.gb출력기간.Controls.Add(Me.bt검색열지우기)
        Me.gb출력기간.Controls.Add(Me.bt전일)
        Me.gb출력기간.Controls.Add(Me.cb입출금)
        Me.gb출력기간.Controls.Add(Me.bt전주)
        Me.gb출력기간.Controls.Add(Me.btDB검색)
        Me.gb출력기간.Controls.Add(Me.bt금주)
        Me.gb출력기간.Controls.Add(Me.bt전월)
        Me.gb출력기간.Controls.Add(Me.bt금월)
        Me.gb출력기간.Controls.Add(Me.bt오늘)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.bt계좌거래내역)
        Me.gb출력기간.Controls.Add(Me.lb조회일시)
        Me.gb출력기간.Controls.Add(Me.Label2)
        Me.gb출력기간.Controls.Add(Me.tb검색)
        Me.gb출력기간.Location = New System.Drawing.Point(5, 6)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(428, 131)
        Me.gb출력기간.TabIndex = 40
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "조회"
        '
        'pb시디
        '
        Me.pb시디.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb시디.BackColor = System.Drawing.Color.Transparent
        Me.pb시디.Image = CType(resources.GetObject(CDes2.EDS("166485664")), System.Drawing.Image)
        Me.pb시디.Location = New System.Drawing.Point(396, 77)
        Me.pb시디.Name = CDes2.EDS("166485696")
        Me.pb시디.Size = New System.Drawing.Size(25, 25)
        Me.pb시디.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb시디.TabIndex = 99
        Me.pb시디.TabStop = False
        '
        'bt저장된계좌조회
        '
        Me.bt저장된계좌조회.BackColor = System.Drawing.Color.Transparent
        Me.bt저장된계좌조회.Image = CType(resources.GetObject(CDes2.EDS("166485704")), System.Drawing.Image)
        Me.bt저장된계좌조회.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장된계좌조회.Location = New System.Drawing.Point(297, 47)
        Me.bt저장된계좌조회.Name = CDes2.EDS("166485744")
        Me.bt저장된계좌조회.Size = New System.Drawing.Size(125, 27)
        Me.bt저장된계좌조회.TabIndex = 180
        Me.bt저장된계좌조회.Text = "저장된계좌조회"
        Me.ToolTip1.SetToolTip(Me.bt저장된계좌조회, CDes2.EDS("166485784"))
        Me.bt저장된계좌조회.UseVisualStyleBackColor = False
        '
        'lb지연시간
        '
        Me.lb지연시간.AutoSize = True
        Me.lb지연시간.Location = New System.Drawing.Point(372, 89)
        Me.lb지연시간.Name = CDes2.EDS("166485832")
        Me.lb지연시간.Size = New System.Drawing.Size(49, 12)
        Me.lb지연시간.TabIndex = 179
        Me.lb지연시간.Text = "지연시간"
        '
        'lb합계
        '
        Me.lb합계.AutoSize = True
        Me.lb합계.Location = New System.Drawing.Point(7, 112)
        Me.lb합계.Name = CDes2.EDS("166485872")
        Me.lb합계.Size = New System.Drawing.Size(29, 12)
        Me.lb합계.TabIndex = 178
        Me.lb합계.Text = "합계"
        '
        'bt검색붙여넣기
        '
        Me.bt검색붙여넣기.Font = New System.Drawing.Font(CDes2.EDS("166485880"), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검색붙여넣기.Location = New System.Drawing.Point(143, 82)
        Me.bt검색붙여넣기.Name = CDes2.EDS("166485904")
        Me.bt검색붙여넣기.Size = New System.Drawing.Size(14, 21)
        Me.bt검색붙여넣기.TabIndex = 177
        Me.bt검색붙여넣기.Text = "V"
        Me.ToolTip1.SetToolTip(Me.bt검색붙여넣기, CDes2.EDS("166485928"))
        Me.bt검색붙여넣기.UseVisualStyleBackColor = True
        '
        'bt검색열지우기
        '
        Me.bt검색열지우기.Font = New System.Drawing.Font(CDes2.EDS("166485960"), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검색열지우기.Location = New System.Drawing.Point(128, 82)
        Me.bt검색열지우기.Name = CDes2.EDS("166485968")
        Me.bt검색열지우기.Size = New System.Drawing.Size(14, 21)
        Me.bt검색열지우기.TabIndex = 109
        Me.bt검색열지우기.Text = "X"
        Me.bt검색열지우기.UseVisualStyleBackColor = True
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(98, 49)
        Me.bt전일.Name = CDes2.EDS("166485984")
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 68
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'cb입출금
        '
        Me.cb입출금.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb입출금.FormattingEnabled = True
        Me.cb입출금.ItemHeight = 12
        Me.cb입출금.Items.AddRange(New Object() {CDes2.EDS("166485992"), CDes2.EDS("166486000"), CDes2.EDS("166486008")})
        Me.cb입출금.Location = New System.Drawing.Point(297, 82)
        Me.cb입출금.MaxDropDownItems = 50
        Me.cb입출금.Name = CDes2.EDS("166486016")
        Me.cb입출금.Size = New System.Drawing.Size(66, 20)
        Me.cb입출금.TabIndex = 104
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(53, 49)
        Me.bt전주.Name = CDes2.EDS("166486032")
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 67
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'btDB검색
        '
        Me.btDB검색.BackColor = System.Drawing.Color.Transparent
        Me.btDB검색.Image = CType(resources.GetObject(CDes2.EDS("166486040")), System.Drawing.Image)
        Me.btDB검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDB검색.Location = New System.Drawing.Point(158, 79)
        Me.btDB검색.Name = CDes2.EDS("166486080")
        Me.btDB검색.Size = New System.Drawing.Size(135, 27)
        Me.btDB검색.TabIndex = 102
        Me.btDB검색.Text = "DB검색"
        Me.ToolTip1.SetToolTip(Me.btDB검색, CDes2.EDS("166486120"))
        Me.btDB검색.UseVisualStyleBackColor = False
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(203, 49)
        Me.bt금주.Name = CDes2.EDS("166486176")
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 63
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(8, 49)
        Me.bt전월.Name = CDes2.EDS("166486192")
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 62
        Me.bt전월.Text = "전월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(248, 49)
        Me.bt금월.Name = CDes2.EDS("166486208")
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 61
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(158, 49)
        Me.bt오늘.Name = CDes2.EDS("166486224")
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 60
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.CustomFormat = CDes2.EDS("166486240")
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(158, 18)
        Me.dt2.Name = CDes2.EDS("166486296")
        Me.dt2.Size = New System.Drawing.Size(133, 21)
        Me.dt2.TabIndex = 5
        '
        'dt1
        '
        Me.dt1.CustomFormat = CDes2.EDS("166486304")
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(8, 18)
        Me.dt1.Name = CDes2.EDS("166486360")
        Me.dt1.Size = New System.Drawing.Size(133, 21)
        Me.dt1.TabIndex = 4
        '
        'bt계좌거래내역
        '
        Me.bt계좌거래내역.BackColor = System.Drawing.Color.Transparent
        Me.bt계좌거래내역.Image = CType(resources.GetObject(CDes2.EDS("166486368")), System.Drawing.Image)
        Me.bt계좌거래내역.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt계좌거래내역.Location = New System.Drawing.Point(297, 14)
        Me.bt계좌거래내역.Name = CDes2.EDS("166486416")
        Me.bt계좌거래내역.Size = New System.Drawing.Size(125, 30)
        Me.bt계좌거래내역.TabIndex = 39
        Me.bt계좌거래내역.Text = "전체거래내역"
        Me.bt계좌거래내역.UseVisualStyleBackColor = False
        '
        'lb조회일시
        '
        Me.lb조회일시.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb조회일시.AutoSize = True
        Me.lb조회일시.Location = New System.Drawing.Point(312, 0)
        Me.lb조회일시.Name = CDes2.EDS("166486472")
        Me.lb조회일시.Size = New System.Drawing.Size(53, 12)
        Me.lb조회일시.TabIndex = 92
        Me.lb조회일시.Text = "조회일자"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font(CDes2.EDS("166486496"), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(139, 23)
        Me.Label2.Name = CDes2.EDS("166486552")
        Me.Label2.Size = New System.Drawing.Size(17, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb검색
        '
        Me.tb검색.BackColor = System.Drawing.SystemColors.Window
        Me.tb검색.Location = New System.Drawing.Point(8, 82)
        Me.tb검색.Name = CDes2.EDS("166486592")
        Me.tb검색.Size = New System.Drawing.Size(118, 21)
        Me.tb검색.TabIndex = 90
        '
        'bt리스트검색
        '
        Me.bt리스트검색.BackColor = System.Drawing.Color.Transparent
        Me.bt리스트검색.Image = CType(resources.GetObject(CDes2.EDS("166486640")), System.Drawing.Image)
        Me.bt리스트검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt리스트검색.Location = New System.Drawing.Point(576, 369)
        Me.bt리스트검색.Name = CDes2.EDS("166486736")
        Me.bt리스트검색.Size = New System.Drawing.Size(54, 27)
        Me.bt리스트검색.TabIndex = 91
        Me.bt리스트검색.Text = "검색"
        Me.ToolTip1.SetToolTip(Me.bt리스트검색, CDes2.EDS("166486760"))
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
        Me.lb안내.Location = New System.Drawing.Point(8, 425)
        Me.lb안내.Name = CDes2.EDS("166486872")
        Me.lb안내.Size = New System.Drawing.Size(29, 12)
        Me.lb안내.TabIndex = 93
        Me.lb안내.Text = "안내"
        '
        'bt예금주
        '
        Me.bt예금주.BackColor = System.Drawing.Color.Transparent
        Me.bt예금주.Image = CType(resources.GetObject(CDes2.EDS("166486880")), System.Drawing.Image)
        Me.bt예금주.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt예금주.Location = New System.Drawing.Point(301, 141)
        Me.bt예금주.Name = CDes2.EDS("166486920")
        Me.bt예금주.Size = New System.Drawing.Size(126, 27)
        Me.bt예금주.TabIndex = 95
        Me.bt예금주.Text = " 예금주"
        Me.bt예금주.UseVisualStyleBackColor = False
        '
        'tb예금주계좌
        '
        Me.tb예금주계좌.BackColor = System.Drawing.SystemColors.Window
        Me.tb예금주계좌.Location = New System.Drawing.Point(184, 145)
        Me.tb예금주계좌.Name = CDes2.EDS("166486954")
        Me.tb예금주계좌.Size = New System.Drawing.Size(111, 21)
        Me.tb예금주계좌.TabIndex = 94
        '
        'lb예금주
        '
        Me.lb예금주.AutoSize = True
        Me.lb예금주.Location = New System.Drawing.Point(437, 148)
        Me.lb예금주.Name = CDes2.EDS("166486988")
        Me.lb예금주.Size = New System.Drawing.Size(41, 12)
        Me.lb예금주.TabIndex = 96
        Me.lb예금주.Text = "예금주"
        '
        'cb은행코드
        '
        Me.cb은행코드.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb은행코드.FormattingEnabled = True
        Me.cb은행코드.ItemHeight = 12
        Me.cb은행코드.Location = New System.Drawing.Point(11, 145)
        Me.cb은행코드.MaxDropDownItems = 50
        Me.cb은행코드.Name = CDes2.EDS("166487028")
        Me.cb은행코드.Size = New System.Drawing.Size(133, 20)
        Me.cb은행코드.TabIndex = 97
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(149, 150)
        Me.Label1.Name = CDes2.EDS("166487076")
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "계좌"
        '
        'bt액셀출력
        '
        Me.bt액셀출력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt액셀출력.BackColor = System.Drawing.Color.Transparent
        Me.bt액셀출력.Image = CType(resources.GetObject(CDes2.EDS("166487112")), System.Drawing.Image)
        Me.bt액셀출력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt액셀출력.Location = New System.Drawing.Point(637, 420)
        Me.bt액셀출력.Name = CDes2.EDS("166487160")
        Me.bt액셀출력.Size = New System.Drawing.Size(56, 22)
        Me.bt액셀출력.TabIndex = 105
        Me.bt액셀출력.Text = "액셀"
        Me.bt액셀출력.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt액셀출력, CDes2.EDS("166487200"))
        Me.bt액셀출력.UseVisualStyleBackColor = False
        '
        'bt거래처붙여넣기
        '
        Me.bt거래처붙여넣기.Font = New System.Drawing.Font(CDes2.EDS("166487224"), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt거래처붙여넣기.Location = New System.Drawing.Point(163, 18)
        Me.bt거래처붙여넣기.Name = CDes2.EDS("166487256")
        Me.bt거래처붙여넣기.Size = New System.Drawing.Size(14, 21)
        Me.bt거래처붙여넣기.TabIndex = 175
        Me.bt거래처붙여넣기.Text = "V"
        Me.ToolTip1.SetToolTip(Me.bt거래처붙여넣기, CDes2.EDS("166487280"))
        Me.bt거래처붙여넣기.UseVisualStyleBackColor = True
        '
        'bt품목붙여넣기
        '
        Me.bt품목붙여넣기.Font = New System.Drawing.Font(CDes2.EDS("166487296"), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt품목붙여넣기.Location = New System.Drawing.Point(163, 57)
        Me.bt품목붙여넣기.Name = CDes2.EDS("166487328")
        Me.bt품목붙여넣기.Size = New System.Drawing.Size(14, 21)
        Me.bt품목붙여넣기.TabIndex = 176
        Me.bt품목붙여넣기.Text = "V"
        Me.ToolTip1.SetToolTip(Me.bt품목붙여넣기, CDes2.EDS("166487352"))
        Me.bt품목붙여넣기.UseVisualStyleBackColor = True
        '
        'bt이체등록
        '
        Me.bt이체등록.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt이체등록.BackColor = System.Drawing.Color.Transparent
        Me.bt이체등록.Image = CType(resources.GetObject(CDes2.EDS("166487392")), System.Drawing.Image)
        Me.bt이체등록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt이체등록.Location = New System.Drawing.Point(693, 420)
        Me.bt이체등록.Name = CDes2.EDS("166487424")
        Me.bt이체등록.Size = New System.Drawing.Size(74, 22)
        Me.bt이체등록.TabIndex = 103
        Me.bt이체등록.Text = "이체등록"
        Me.bt이체등록.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt이체등록, CDes2.EDS("166487464"))
        Me.bt이체등록.UseVisualStyleBackColor = False
        '
        'bt전표연결
        '
        Me.bt전표연결.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전표연결.BackColor = System.Drawing.Color.Transparent
        Me.bt전표연결.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt전표연결.Image = CType(resources.GetObject(CDes2.EDS("166487496")), System.Drawing.Image)
        Me.bt전표연결.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전표연결.Location = New System.Drawing.Point(767, 420)
        Me.bt전표연결.Name = CDes2.EDS("166487528")
        Me.bt전표연결.Size = New System.Drawing.Size(75, 22)
        Me.bt전표연결.TabIndex = 108
        Me.bt전표연결.Text = "미연결"
        Me.bt전표연결.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt전표연결, CDes2.EDS("166487560"))
        Me.bt전표연결.UseVisualStyleBackColor = False
        '
        'bt검색법도움말
        '
        Me.bt검색법도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색법도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt검색법도움말.Image = CType(resources.GetObject(CDes2.EDS("166487640")), System.Drawing.Image)
        Me.bt검색법도움말.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.bt검색법도움말.Location = New System.Drawing.Point(813, 143)
        Me.bt검색법도움말.Name = CDes2.EDS("166487712")
        Me.bt검색법도움말.Size = New System.Drawing.Size(24, 24)
        Me.bt검색법도움말.TabIndex = 183
        Me.bt검색법도움말.TabStop = False
        Me.bt검색법도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt검색법도움말, CDes2.EDS("166487744"))
        Me.bt검색법도움말.UseVisualStyleBackColor = False
        '
        'gb매출전표작성
        '
        Me.gb매출전표작성.Controls.Add(Me.bt품목붙여넣기)
        Me.gb매출전표작성.Controls.Add(Me.bt거래처붙여넣기)
        Me.gb매출전표작성.Controls.Add(Me.bt품명지우기)
        Me.gb매출전표작성.Controls.Add(Me.bt거래처지우기)
        Me.gb매출전표작성.Controls.Add(Me.lb품목코드)
        Me.gb매출전표작성.Controls.Add(Me.bt매출)
        Me.gb매출전표작성.Controls.Add(Me.lb거래처코드)
        Me.gb매출전표작성.Controls.Add(Me.tb거래처)
        Me.gb매출전표작성.Controls.Add(Me.bt거래처)
        Me.gb매출전표작성.Controls.Add(Me.tb규격)
        Me.gb매출전표작성.Controls.Add(Me.tb품명)
        Me.gb매출전표작성.Controls.Add(Me.bt품목선택)
        Me.gb매출전표작성.Location = New System.Drawing.Point(439, 6)
        Me.gb매출전표작성.Name = CDes2.EDS("166487808")
        Me.gb매출전표작성.Size = New System.Drawing.Size(248, 131)
        Me.gb매출전표작성.TabIndex = 106
        Me.gb매출전표작성.TabStop = False
        Me.gb매출전표작성.Text = "매출전표작성"
        '
        'bt품명지우기
        '
        Me.bt품명지우기.Font = New System.Drawing.Font(CDes2.EDS("166487824"), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt품명지우기.Location = New System.Drawing.Point(147, 57)
        Me.bt품명지우기.Name = CDes2.EDS("166487832")
        Me.bt품명지우기.Size = New System.Drawing.Size(14, 21)
        Me.bt품명지우기.TabIndex = 3
        Me.bt품명지우기.Text = "X"
        Me.bt품명지우기.UseVisualStyleBackColor = True
        '
        'bt거래처지우기
        '
        Me.bt거래처지우기.Font = New System.Drawing.Font(CDes2.EDS("166487856"), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt거래처지우기.Location = New System.Drawing.Point(147, 18)
        Me.bt거래처지우기.Name = CDes2.EDS("166487896")
        Me.bt거래처지우기.Size = New System.Drawing.Size(14, 21)
        Me.bt거래처지우기.TabIndex = 1
        Me.bt거래처지우기.Text = "X"
        Me.bt거래처지우기.UseVisualStyleBackColor = True
        '
        'lb품목코드
        '
        Me.lb품목코드.AutoSize = True
        Me.lb품목코드.Location = New System.Drawing.Point(9, 107)
        Me.lb품목코드.Name = CDes2.EDS("166487936")
        Me.lb품목코드.Size = New System.Drawing.Size(53, 12)
        Me.lb품목코드.TabIndex = 172
        Me.lb품목코드.Text = "품목코드"
        '
        'bt매출
        '
        Me.bt매출.Font = New System.Drawing.Font(CDes2.EDS("166487976"), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt매출.ForeColor = System.Drawing.Color.Red
        Me.bt매출.Image = CType(resources.GetObject(CDes2.EDS("166488016")), System.Drawing.Image)
        Me.bt매출.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt매출.Location = New System.Drawing.Point(179, 89)
        Me.bt매출.Name = CDes2.EDS("166488120")
        Me.bt매출.Size = New System.Drawing.Size(63, 39)
        Me.bt매출.TabIndex = 171
        Me.bt매출.Text = "매출"
        '
        'lb거래처코드
        '
        Me.lb거래처코드.AutoSize = True
        Me.lb거래처코드.Location = New System.Drawing.Point(9, 42)
        Me.lb거래처코드.Name = CDes2.EDS("166488160")
        Me.lb거래처코드.Size = New System.Drawing.Size(65, 12)
        Me.lb거래처코드.TabIndex = 105
        Me.lb거래처코드.Text = "거래처코드"
        '
        'tb거래처
        '
        Me.tb거래처.Location = New System.Drawing.Point(8, 18)
        Me.tb거래처.Name = CDes2.EDS("166488192")
        Me.tb거래처.Size = New System.Drawing.Size(137, 21)
        Me.tb거래처.TabIndex = 0
        '
        'bt거래처
        '
        Me.bt거래처.BackColor = System.Drawing.Color.Transparent
        Me.bt거래처.Image = CType(resources.GetObject(CDes2.EDS("166488216")), System.Drawing.Image)
        Me.bt거래처.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt거래처.Location = New System.Drawing.Point(179, 14)
        Me.bt거래처.Name = CDes2.EDS("166488272")
        Me.bt거래처.Size = New System.Drawing.Size(63, 30)
        Me.bt거래처.TabIndex = 1
        Me.bt거래처.Text = "거래처"
        Me.bt거래처.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt거래처.UseVisualStyleBackColor = False
        '
        'tb규격
        '
        Me.tb규격.Location = New System.Drawing.Point(8, 83)
        Me.tb규격.Name = CDes2.EDS("166488304")
        Me.tb규격.Size = New System.Drawing.Size(137, 21)
        Me.tb규격.TabIndex = 2
        '
        'tb품명
        '
        Me.tb품명.Location = New System.Drawing.Point(8, 57)
        Me.tb품명.Name = CDes2.EDS("166488336")
        Me.tb품명.Size = New System.Drawing.Size(137, 21)
        Me.tb품명.TabIndex = 2
        '
        'bt품목선택
        '
        Me.bt품목선택.Image = CType(resources.GetObject(CDes2.EDS("166488368")), System.Drawing.Image)
        Me.bt품목선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt품목선택.Location = New System.Drawing.Point(179, 53)
        Me.bt품목선택.Name = CDes2.EDS("166488456")
        Me.bt품목선택.Size = New System.Drawing.Size(63, 30)
        Me.bt품목선택.TabIndex = 41
        Me.bt품목선택.TabStop = False
        Me.bt품목선택.Text = "품목"
        Me.bt품목선택.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt더미
        '
        Me.bt더미.Font = New System.Drawing.Font(CDes2.EDS("166488464"), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt더미.Location = New System.Drawing.Point(451, 206)
        Me.bt더미.Name = CDes2.EDS("166488512")
        Me.bt더미.Size = New System.Drawing.Size(62, 21)
        Me.bt더미.TabIndex = 177
        Me.bt더미.Text = "동부홈"
        Me.bt더미.UseVisualStyleBackColor = True
        '
        'tm1000ms컨트롤
        '
        Me.tm1000ms컨트롤.Enabled = True
        Me.tm1000ms컨트롤.Interval = 1000
        '
        'fpCopy
        '
        Me.fpCopy.AccessibleDescription = CDes2.EDS("166488544")
        Me.fpCopy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fpCopy.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fpCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpCopy.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpCopy.Location = New System.Drawing.Point(684, 14)
        Me.fpCopy.Name = CDes2.EDS("166488608")
        Me.fpCopy.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fpCopy.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpCopyS})
        Me.fpCopy.Size = New System.Drawing.Size(158, 63)
        Me.fpCopy.TabIndex = 178
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font(CDes2.EDS("166488640"), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fpCopy.TextTipAppearance = TipAppearance2
        Me.fpCopy.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpCopy.Visible = False
        '
        'fpCopyS
        '
        Me.fpCopyS.Reset()
        Me.fpCopyS.SheetName = CDes2.EDS("166488648")
        Me.fpCopyS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpCopyS.ColumnCount = 13
        Me.fpCopyS.RowCount = 10
        Me.fpCopyS.AutoUpdateNotes = True
        Me.fpCopyS.RowHeader.Columns.Default.Resizable = False
        Me.fpCopyS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'gb안내
        '
        Me.gb안내.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb안내.Controls.Add(Me.lst안내)
        Me.gb안내.Location = New System.Drawing.Point(693, 6)
        Me.gb안내.Name = CDes2.EDS("166488680")
        Me.gb안내.Size = New System.Drawing.Size(141, 131)
        Me.gb안내.TabIndex = 179
        Me.gb안내.TabStop = False
        Me.gb안내.Text = "안내"
        '
        'lst안내
        '
        Me.lst안내.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lst안내.BackColor = System.Drawing.SystemColors.Control
        Me.lst안내.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lst안내.Font = New System.Drawing.Font(CDes2.EDS("166488712"), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lst안내.FormattingEnabled = True
        Me.lst안내.ItemHeight = 12
        Me.lst안내.Location = New System.Drawing.Point(6, 14)
        Me.lst안내.Name = CDes2.EDS("166488744")
        Me.lst안내.Size = New System.Drawing.Size(129, 108)
        Me.lst안내.TabIndex = 0
        '
        'fp가수금
        '
        Me.fp가수금.AccessibleDescription = CDes2.EDS("166488776")
        Me.fp가수금.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp가수금.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp가수금.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp가수금.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp가수금.Location = New System.Drawing.Point(1, 278)
        Me.fp가수금.Name = CDes2.EDS("166488880")
        Me.fp가수금.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp가수금.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp가수금S})
        Me.fp가수금.Size = New System.Drawing.Size(841, 141)
        Me.fp가수금.TabIndex = 180
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font(CDes2.EDS("166488912"), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp가수금.TextTipAppearance = TipAppearance3
        Me.fp가수금.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fp가수금S
        '
        Me.fp가수금S.Reset()
        Me.fp가수금S.SheetName = CDes2.EDS("166488920")
        Me.fp가수금S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fp가수금S.ColumnCount = 13
        Me.fp가수금S.RowCount = 10
        Me.fp가수금S.AutoUpdateNotes = True
        Me.fp가수금S.RowHeader.Columns.Default.Resizable = False
        Me.fp가수금S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cb조회계좌
        '
        Me.cb조회계좌.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb조회계좌.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb조회계좌.FormattingEnabled = True
        Me.cb조회계좌.ItemHeight = 12
        Me.cb조회계좌.Location = New System.Drawing.Point(687, 145)
        Me.cb조회계좌.MaxDropDownItems = 50
        Me.cb조회계좌.Name = CDes2.EDS("166488944")
        Me.cb조회계좌.Size = New System.Drawing.Size(124, 20)
        Me.cb조회계좌.TabIndex = 181
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(631, 150)
        Me.Label3.Name = CDes2.EDS("166488976")
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 182
        Me.Label3.Text = "저장계좌"
        '
        'ctFAQ
        '
        Me.ctFAQ.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctmJavaCheck, Me.MenuItem1, Me.ctm도움말})
        '
        'ctmJavaCheck
        '
        Me.ctmJavaCheck.Index = 0
        Me.ctmJavaCheck.Text = CDes2.EDS("166488992")
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = CDes2.EDS("166489016")
        '
        'ctm도움말
        '
        Me.ctm도움말.Index = 2
        Me.ctm도움말.Text = CDes2.EDS("166489044")
        '
        'CustTeltaDex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(839, 442)
        Me.Controls.Add(Me.bt검색법도움말)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cb조회계좌)
        Me.Controls.Add(Me.fp가수금)
        Me.Controls.Add(Me.gb안내)
        Me.Controls.Add(Me.fpCopy)
        Me.Controls.Add(Me.bt전표연결)
        Me.Controls.Add(Me.gb매출전표작성)
        Me.Controls.Add(Me.bt액셀출력)
        Me.Controls.Add(Me.bt이체등록)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb은행코드)
        Me.Controls.Add(Me.lb예금주)
        Me.Controls.Add(Me.bt예금주)
        Me.Controls.Add(Me.bt리스트검색)
        Me.Controls.Add(Me.tb예금주계좌)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.bt더미)
        Me.MinimumSize = New System.Drawing.Size(855, 481)
        Me.Name = CDes2.EDS("166489056")
        Me.Text = CDes2.EDS("166489090")
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb매출전표작성.ResumeLayout(False)
        Me.gb매출전표작성.PerformLayout()
        CType(Me.fpCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpCopyS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb안내.ResumeLayout(False)
        CType(Me.fp가수금, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp가수금S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
