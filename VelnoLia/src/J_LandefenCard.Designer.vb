Partial Class J_LandefenCard
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(J_LandefenCard))
        Dim LineBorder3 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, True, True, True, False)
        Dim LineBorder4 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver)
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.pn여신 = New System.Windows.Forms.Panel
        Me.cb일자기준 = New System.Windows.Forms.ComboBox
        Me.btn아이디등록 = New System.Windows.Forms.Button
        Me.lb여신아이디 = New System.Windows.Forms.Label
        Me.pn카드사 = New System.Windows.Forms.Panel
        Me.cb카드명 = New System.Windows.Forms.ComboBox
        Me.btn카드등록 = New System.Windows.Forms.Button
        Me.rb카드사 = New System.Windows.Forms.RadioButton
        Me.rb여신 = New System.Windows.Forms.RadioButton
        Me.Button2 = New System.Windows.Forms.Button
        Me.lb조회일시 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.pb시디 = New System.Windows.Forms.PictureBox
        Me.bt저장된계좌조회 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.bt전일 = New System.Windows.Forms.Button
        Me.bt전주 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.bt계좌거래내역 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btDB검색 = New System.Windows.Forms.Button
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.lb건수 = New System.Windows.Forms.Label
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.lbPer = New System.Windows.Forms.Label
        Me.JProgressBar = New System.Windows.Forms.ProgressBar
        Me.bt액셀출력 = New System.Windows.Forms.Button
        Me.lb안내 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lb취소합계 = New System.Windows.Forms.Label
        Me.lb취소건수 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lb합계 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.JTimerPer = New System.Windows.Forms.Timer(Me.components)
        Me.JTimerChkError = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btn도움말 = New System.Windows.Forms.Button
        Me.btnHistory = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.lb회사정보 = New System.Windows.Forms.Label
        Me.btn회사변경 = New System.Windows.Forms.Button
        Me.lb카드내역안내 = New System.Windows.Forms.Label
        Me.fpCopy = New FarPoint.Win.Spread.FpSpread
        Me.fpCopyS = New FarPoint.Win.Spread.SheetView
        Me.gb출력기간.SuspendLayout()
        Me.pn여신.SuspendLayout()
        Me.pn카드사.SuspendLayout()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.fpCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpCopyS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.fpCopy)
        Me.gb출력기간.Controls.Add(Me.pn여신)
        Me.gb출력기간.Controls.Add(Me.pn카드사)
        Me.gb출력기간.Controls.Add(Me.rb카드사)
        Me.gb출력기간.Controls.Add(Me.rb여신)
        Me.gb출력기간.Controls.Add(Me.Button2)
        Me.gb출력기간.Controls.Add(Me.lb조회일시)
        Me.gb출력기간.Controls.Add(Me.Button3)
        Me.gb출력기간.Controls.Add(Me.pb시디)
        Me.gb출력기간.Controls.Add(Me.bt저장된계좌조회)
        Me.gb출력기간.Controls.Add(Me.Button1)
        Me.gb출력기간.Controls.Add(Me.bt전일)
        Me.gb출력기간.Controls.Add(Me.bt전주)
        Me.gb출력기간.Controls.Add(Me.bt금주)
        Me.gb출력기간.Controls.Add(Me.bt전월)
        Me.gb출력기간.Controls.Add(Me.bt금월)
        Me.gb출력기간.Controls.Add(Me.bt오늘)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.bt계좌거래내역)
        Me.gb출력기간.Controls.Add(Me.Label2)
        Me.gb출력기간.Font = New System.Drawing.Font("HDFWBST", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gb출력기간.Location = New System.Drawing.Point(5, 58)
        Me.gb출력기간.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb출력기간.Name = "DWGB"
        Me.gb출력기간.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb출력기간.Size = New System.Drawing.Size(563, 178)
        Me.gb출력기간.TabIndex = 41
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "GWWILAU"
        '
        'pn여신
        '
        Me.pn여신.Controls.Add(Me.cb일자기준)
        Me.pn여신.Controls.Add(Me.btn아이디등록)
        Me.pn여신.Controls.Add(Me.lb여신아이디)
        Me.pn여신.Location = New System.Drawing.Point(115, 55)
        Me.pn여신.Name = "HDFBP"
        Me.pn여신.Size = New System.Drawing.Size(438, 28)
        Me.pn여신.TabIndex = 187
        '
        'cb일자기준
        '
        Me.cb일자기준.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb일자기준.FormattingEnabled = True
        Me.cb일자기준.Items.AddRange(New Object() {"GDOR", "JCULD"})
        Me.cb일자기준.Location = New System.Drawing.Point(202, 2)
        Me.cb일자기준.Name = "GRTFG"
        Me.cb일자기준.Size = New System.Drawing.Size(101, 23)
        Me.cb일자기준.TabIndex = 187
        '
        'btn아이디등록
        '
        Me.btn아이디등록.BackColor = System.Drawing.Color.Transparent
        Me.btn아이디등록.Image = CType(resources.GetObject("RTNDF"), System.Drawing.Image)
        Me.btn아이디등록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn아이디등록.Location = New System.Drawing.Point(308, 0)
        Me.btn아이디등록.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn아이디등록.Name = "RTFFGF"
        Me.btn아이디등록.Size = New System.Drawing.Size(126, 28)
        Me.btn아이디등록.TabIndex = 184
        Me.btn아이디등록.Text = "DSFGFD"
        Me.btn아이디등록.UseVisualStyleBackColor = False
        '
        'lb여신아이디
        '
        Me.lb여신아이디.AutoSize = True
        Me.lb여신아이디.Font = New System.Drawing.Font("FDYTG", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb여신아이디.ForeColor = System.Drawing.Color.Black
        Me.lb여신아이디.Location = New System.Drawing.Point(3, 7)
        Me.lb여신아이디.Name = "FDUUJD"
        Me.lb여신아이디.Size = New System.Drawing.Size(78, 15)
        Me.lb여신아이디.TabIndex = 0
        Me.lb여신아이디.Text = "TKPKGODDSL"
        '
        'pn카드사
        '
        Me.pn카드사.Controls.Add(Me.cb카드명)
        Me.pn카드사.Controls.Add(Me.btn카드등록)
        Me.pn카드사.Location = New System.Drawing.Point(115, 60)
        Me.pn카드사.Name = "PJGODVN"
        Me.pn카드사.Size = New System.Drawing.Size(438, 29)
        Me.pn카드사.TabIndex = 187
        '
        'cb카드명
        '
        Me.cb카드명.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb카드명.Font = New System.Drawing.Font("FDWSTG", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb카드명.FormattingEnabled = True
        Me.cb카드명.Items.AddRange(New Object() {"BPFYZXM"})
        Me.cb카드명.Location = New System.Drawing.Point(0, 4)
        Me.cb카드명.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb카드명.Name = "DWWG"
        Me.cb카드명.Size = New System.Drawing.Size(303, 23)
        Me.cb카드명.TabIndex = 181
        '
        'btn카드등록
        '
        Me.btn카드등록.BackColor = System.Drawing.Color.Transparent
        Me.btn카드등록.Image = CType(resources.GetObject("HPJGOD"), System.Drawing.Image)
        Me.btn카드등록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn카드등록.Location = New System.Drawing.Point(309, 2)
        Me.btn카드등록.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn카드등록.Name = "HPJGODVJBTL"
        Me.btn카드등록.Size = New System.Drawing.Size(125, 28)
        Me.btn카드등록.TabIndex = 183
        Me.btn카드등록.Text = "HPJGODTNDLZNQKFUDNVJ"
        Me.btn카드등록.UseVisualStyleBackColor = False
        '
        'rb카드사
        '
        Me.rb카드사.AutoSize = True
        Me.rb카드사.Font = New System.Drawing.Font("XMWXM", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb카드사.Location = New System.Drawing.Point(288, 27)
        Me.rb카드사.Name = "XMWXMG"
        Me.rb카드사.Size = New System.Drawing.Size(130, 21)
        Me.rb카드사.TabIndex = 190
        Me.rb카드사.Text = "BPJGODANZ"
        Me.rb카드사.UseVisualStyleBackColor = True
        '
        'rb여신
        '
        Me.rb여신.AutoSize = True
        Me.rb여신.Checked = True
        Me.rb여신.Font = New System.Drawing.Font("FDYTH", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb여신.Location = New System.Drawing.Point(116, 27)
        Me.rb여신.Name = "FDYTHG"
        Me.rb여신.Size = New System.Drawing.Size(169, 21)
        Me.rb여신.TabIndex = 189
        Me.rb여신.TabStop = True
        Me.rb여신.Text = "RKTJDVNGLTMZ"
        Me.rb여신.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("FHFJSM", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button2.Location = New System.Drawing.Point(12, 23)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "WNTHSG"
        Me.Button2.Size = New System.Drawing.Size(98, 29)
        Me.Button2.TabIndex = 188
        Me.Button2.TabStop = False
        Me.Button2.Text = "TJFKPWK"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'lb조회일시
        '
        Me.lb조회일시.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb조회일시.AutoSize = True
        Me.lb조회일시.Location = New System.Drawing.Point(431, 0)
        Me.lb조회일시.Name = "WHQEISIEJA"
        Me.lb조회일시.Size = New System.Drawing.Size(55, 15)
        Me.lb조회일시.TabIndex = 187
        Me.lb조회일시.Text = "RPWJzl"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("hdh2m", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button3.Location = New System.Drawing.Point(12, 97)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button3.Name = "HGB"
        Me.Button3.Size = New System.Drawing.Size(98, 68)
        Me.Button3.TabIndex = 184
        Me.Button3.TabStop = False
        Me.Button3.Text = "gOHdL"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'pb시디
        '
        Me.pb시디.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb시디.BackColor = System.Drawing.Color.Transparent
        Me.pb시디.Image = CType(resources.GetObject("siss"), System.Drawing.Image)
        Me.pb시디.Location = New System.Drawing.Point(519, 22)
        Me.pb시디.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pb시디.Name = "hUvyUJA"
        Me.pb시디.Size = New System.Drawing.Size(30, 30)
        Me.pb시디.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb시디.TabIndex = 99
        Me.pb시디.TabStop = False
        '
        'bt저장된계좌조회
        '
        Me.bt저장된계좌조회.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt저장된계좌조회.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt저장된계좌조회.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt저장된계좌조회.Font = New System.Drawing.Font("amlaPAShdlem", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장된계좌조회.ForeColor = System.Drawing.Color.White
        Me.bt저장된계좌조회.Image = CType(resources.GetObject("zhfKHGRP"), System.Drawing.Image)
        Me.bt저장된계좌조회.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장된계좌조회.Location = New System.Drawing.Point(424, 134)
        Me.bt저장된계좌조회.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt저장된계좌조회.Name = "amanndlapzhfKHGRPtmd"
        Me.bt저장된계좌조회.Size = New System.Drawing.Size(125, 30)
        Me.bt저장된계좌조회.TabIndex = 180
        Me.bt저장된계좌조회.Text = "amanndlapzhfiej"
        Me.bt저장된계좌조회.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("BMABMA", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.Location = New System.Drawing.Point(12, 60)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "BMABMAG"
        Me.Button1.Size = New System.Drawing.Size(98, 29)
        Me.Button1.TabIndex = 182
        Me.Button1.TabStop = False
        Me.Button1.Text = "BpJGODTmdrh"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(211, 135)
        Me.bt전일.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전일.Name = "WPWAH"
        Me.bt전일.Size = New System.Drawing.Size(45, 29)
        Me.bt전일.TabIndex = 68
        Me.bt전일.Text = "tjfla"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(163, 135)
        Me.bt전주.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전주.Name = "WPWA"
        Me.bt전주.Size = New System.Drawing.Size(45, 29)
        Me.bt전주.TabIndex = 67
        Me.bt전주.Text = "tjfwn"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(325, 135)
        Me.bt금주.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt금주.Name = "POWA"
        Me.bt금주.Size = New System.Drawing.Size(45, 29)
        Me.bt금주.TabIndex = 63
        Me.bt금주.Text = "dbWn"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(115, 135)
        Me.bt전월.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전월.Name = "WPWO"
        Me.bt전월.Size = New System.Drawing.Size(45, 29)
        Me.bt전월.TabIndex = 62
        Me.bt전월.Text = "tjfdl"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(373, 135)
        Me.bt금월.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt금월.Name = "POWO"
        Me.bt금월.Size = New System.Drawing.Size(45, 29)
        Me.bt금월.TabIndex = 61
        Me.bt금월.Text = "dbWdl"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt오늘.Location = New System.Drawing.Point(277, 135)
        Me.bt오늘.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt오늘.Name = "RPdlql"
        Me.bt오늘.Size = New System.Drawing.Size(45, 29)
        Me.bt오늘.TabIndex = 60
        Me.bt오늘.Text = "rhdldf"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.CustomFormat = "fhgdInYY.MM.dd"
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(277, 100)
        Me.dt2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt2.Name = "dhtirari2"
        Me.dt2.Size = New System.Drawing.Size(141, 23)
        Me.dt2.TabIndex = 5
        '
        'dt1
        '
        Me.dt1.CustomFormat = "fhgdInYY.MM.dd"
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(115, 100)
        Me.dt1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt1.Name = "dhtirari1"
        Me.dt1.Size = New System.Drawing.Size(141, 23)
        Me.dt1.TabIndex = 4
        '
        'bt계좌거래내역
        '
        Me.bt계좌거래내역.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt계좌거래내역.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt계좌거래내역.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt계좌거래내역.Font = New System.Drawing.Font("amlaTell2eld2", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt계좌거래내역.ForeColor = System.Drawing.Color.White
        Me.bt계좌거래내역.Image = CType(resources.GetObject("rhksTVywjd"), System.Drawing.Image)
        Me.bt계좌거래내역.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt계좌거래내역.Location = New System.Drawing.Point(424, 98)
        Me.bt계좌거래내역.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt계좌거래내역.Name = "hksTVywjdTnf"
        Me.bt계좌거래내역.Size = New System.Drawing.Size(125, 30)
        Me.bt계좌거래내역.TabIndex = 39
        Me.bt계좌거래내역.Text = "TcjDLAjQhBanf"
        Me.bt계좌거래내역.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("RPWJZHem", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(258, 103)
        Me.Label2.Name = "WHQEISIEJAI"
        Me.Label2.Size = New System.Drawing.Size(17, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "h"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("njQTljgd", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button4.Location = New System.Drawing.Point(18, 22)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button4.Name = "EPEP13PUEPE"
        Me.Button4.Size = New System.Drawing.Size(115, 29)
        Me.Button4.TabIndex = 185
        Me.Button4.TabStop = False
        Me.Button4.Text = "frkdlspdlaqhcjs"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btDB검색)
        Me.Panel1.Controls.Add(Me.tb검색)
        Me.Panel1.Location = New System.Drawing.Point(139, 23)
        Me.Panel1.Name = "gkfhs"
        Me.Panel1.Size = New System.Drawing.Size(141, 27)
        Me.Panel1.TabIndex = 184
        '
        'btDB검색
        '
        Me.btDB검색.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btDB검색.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btDB검색.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btDB검색.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btDB검색.FlatAppearance.BorderSize = 0
        Me.btDB검색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDB검색.Font = New System.Drawing.Font("alc2m", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btDB검색.Image = CType(resources.GetObject("Rkq"), System.Drawing.Image)
        Me.btDB검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDB검색.Location = New System.Drawing.Point(111, -1)
        Me.btDB검색.Name = "gkfhsSWk"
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
        Me.tb검색.Name = "gkfhs2"
        Me.tb검색.Size = New System.Drawing.Size(104, 16)
        Me.tb검색.TabIndex = 90
        '
        'lb건수
        '
        Me.lb건수.Font = New System.Drawing.Font("FHDGJEnfrmlehem", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb건수.ForeColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.lb건수.Location = New System.Drawing.Point(87, 32)
        Me.lb건수.Name = "rudtjsdlql"
        Me.lb건수.Size = New System.Drawing.Size(142, 17)
        Me.lb건수.TabIndex = 178
        Me.lb건수.Text = "h"
        Me.lb건수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fp
        '
        Me.fp.AccessibleDescription = "sss"
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("MSCVTF", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(5, 243)
        Me.fp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fp.Name = "spreadData"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(970, 452)
        Me.fp.TabIndex = 42
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("MSMGUFJGTC", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "fjfnzismrhd"
        '참고: 이 시트의 셀 범위를 설정하려면 SetRange 메서드를 사용하십시오.
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fpS.ColumnHeader.DefaultStyle.Border = LineBorder3
        Me.fpS.ColumnHeader.DefaultStyle.Locked = False
        Me.fpS.ColumnHeader.DefaultStyle.Parent = "w3"
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fpS.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fpS.RowHeader.DefaultStyle.Border = LineBorder4
        Me.fpS.RowHeader.DefaultStyle.Locked = False
        Me.fpS.RowHeader.DefaultStyle.Parent = "w4"
        CType(Me.fpS.Rows.Default, FarPoint.Win.Spread.Row).Height = 25.0!
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lbPer
        '
        Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbPer.AutoSize = True
        Me.lbPer.Font = New System.Drawing.Font("sdfsdf", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbPer.Location = New System.Drawing.Point(706, 722)
        Me.lbPer.Name = "sdfsdf1"
        Me.lbPer.Size = New System.Drawing.Size(17, 15)
        Me.lbPer.TabIndex = 198
        Me.lbPer.Text = "ddd"
        '
        'JProgressBar
        '
        Me.JProgressBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.JProgressBar.Location = New System.Drawing.Point(5, 719)
        Me.JProgressBar.Name = "sdfsdf1111"
        Me.JProgressBar.Size = New System.Drawing.Size(695, 23)
        Me.JProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.JProgressBar.TabIndex = 197
        '
        'bt액셀출력
        '
        Me.bt액셀출력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt액셀출력.BackColor = System.Drawing.Color.Transparent
        Me.bt액셀출력.Font = New System.Drawing.Font("DSGASWDF", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt액셀출력.Image = CType(resources.GetObject("SfvSdf"), System.Drawing.Image)
        Me.bt액셀출력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt액셀출력.Location = New System.Drawing.Point(853, 715)
        Me.bt액셀출력.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt액셀출력.Name = "123"
        Me.bt액셀출력.Size = New System.Drawing.Size(122, 28)
        Me.bt액셀출력.TabIndex = 196
        Me.bt액셀출력.Text = "xmlakxmRnlk"
        Me.bt액셀출력.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt액셀출력.UseVisualStyleBackColor = False
        '
        'lb안내
        '
        Me.lb안내.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb안내.AutoSize = True
        Me.lb안내.Font = New System.Drawing.Font("xzhz", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb안내.Location = New System.Drawing.Point(4, 701)
        Me.lb안내.Name = "xzhz1"
        Me.lb안내.Size = New System.Drawing.Size(31, 15)
        Me.lb안내.TabIndex = 195
        Me.lb안내.Text = "dmlqhd1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Font = New System.Drawing.Font("GFXMNR", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(581, 58)
        Me.GroupBox1.Name = "GFXMNREKR"
        Me.GroupBox1.Size = New System.Drawing.Size(299, 178)
        Me.GroupBox1.TabIndex = 199
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "rPWJzlqhflw"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lb취소합계)
        Me.Panel3.Controls.Add(Me.lb취소건수)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.lb합계)
        Me.Panel3.Controls.Add(Me.lb건수)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(18, 60)
        Me.Panel3.Name = "GFXMNR3"
        Me.Panel3.Size = New System.Drawing.Size(262, 105)
        Me.Panel3.TabIndex = 190
        '
        'lb취소합계
        '
        Me.lb취소합계.Font = New System.Drawing.Font("FHDGJEnsRhgksmlqhrqud", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb취소합계.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(6, Byte), Integer))
        Me.lb취소합계.Location = New System.Drawing.Point(87, 53)
        Me.lb취소합계.Name = "TjfySkdmlaqhrqud"
        Me.lb취소합계.Size = New System.Drawing.Size(142, 17)
        Me.lb취소합계.TabIndex = 192
        Me.lb취소합계.Text = "h"
        Me.lb취소합계.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb취소건수
        '
        Me.lb취소건수.Font = New System.Drawing.Font("FHDGJEnsRhkdtn", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb취소건수.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(6, Byte), Integer))
        Me.lb취소건수.Location = New System.Drawing.Point(84, 73)
        Me.lb취소건수.Name = "TjfySkdmlaqhktn"
        Me.lb취소건수.Size = New System.Drawing.Size(145, 17)
        Me.lb취소건수.TabIndex = 189
        Me.lb취소건수.Text = "h"
        Me.lb취소건수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("FHDGJEnsRhksmlq", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 53)
        Me.Label6.Name = "TjfySkdmasuf"
        Me.Label6.Size = New System.Drawing.Size(73, 17)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "TjfySkdma"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("FHDGJEnsRhkd", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label7.Location = New System.Drawing.Point(18, 75)
        Me.Label7.Name = "TjfySkdmastj"
        Me.Label7.Size = New System.Drawing.Size(73, 17)
        Me.Label7.TabIndex = 190
        Me.Label7.Text = "TjfySkdn"
        '
        'lb합계
        '
        Me.lb합계.Font = New System.Drawing.Font("FHDGJEnsrmlql", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb합계.ForeColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.lb합계.Location = New System.Drawing.Point(87, 10)
        Me.lb합계.Name = "TjfyShrmlql"
        Me.lb합계.Size = New System.Drawing.Size(142, 17)
        Me.lb합계.TabIndex = 188
        Me.lb합계.Text = "h"
        Me.lb합계.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("FHDGJEnsthtmd", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 10)
        Me.Label3.Name = "TjfySthtmdw"
        Me.Label3.Size = New System.Drawing.Size(75, 17)
        Me.Label3.TabIndex = 187
        Me.Label3.Text = "TjfySthtmd"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("FHDGJEnsXTMA", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 32)
        Me.Label1.Name = "TjfySthtmaq"
        Me.Label1.Size = New System.Drawing.Size(75, 17)
        Me.Label1.TabIndex = 186
        Me.Label1.Text = "TjfySthtma"
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        Me.Button6.Font = New System.Drawing.Font("SDFSDDFSFDSDF", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(749, 715)
        Me.Button6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button6.Name = "utlqdlf"
        Me.Button6.Size = New System.Drawing.Size(98, 28)
        Me.Button6.TabIndex = 187
        Me.Button6.Text = "wjdlfheorkqt"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'JTimerPer
        '
        Me.JTimerPer.Enabled = True
        '
        'JTimerChkError
        '
        Me.JTimerChkError.Enabled = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Panel2.Controls.Add(Me.btn도움말)
        Me.Panel2.Controls.Add(Me.btnHistory)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.lb회사정보)
        Me.Panel2.Controls.Add(Me.btn회사변경)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "EjenfRmfod"
        Me.Panel2.Size = New System.Drawing.Size(985, 51)
        Me.Panel2.TabIndex = 200
        '
        'btn도움말
        '
        Me.btn도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn도움말.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn도움말.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn도움말.FlatAppearance.BorderSize = 0
        Me.btn도움말.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn도움말.Font = New System.Drawing.Font("gPtmzldm", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn도움말.ForeColor = System.Drawing.Color.White
        Me.btn도움말.Image = CType(resources.GetObject("gPtmzldmKQd"), System.Drawing.Image)
        Me.btn도움말.Location = New System.Drawing.Point(886, 0)
        Me.btn도움말.Name = "gPtmzldmTmf"
        Me.btn도움말.Size = New System.Drawing.Size(88, 51)
        Me.btn도움말.TabIndex = 168
        Me.btn도움말.Text = "defhclsvm"
        Me.btn도움말.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn도움말.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn도움말.UseVisualStyleBackColor = False
        '
        'btnHistory
        '
        Me.btnHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHistory.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnHistory.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnHistory.FlatAppearance.BorderSize = 0
        Me.btnHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHistory.Font = New System.Drawing.Font("dydfjfqhwk", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnHistory.ForeColor = System.Drawing.Color.White
        Me.btnHistory.Image = CType(resources.GetObject("dydfjfqhwkTka"), System.Drawing.Image)
        Me.btnHistory.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHistory.Location = New System.Drawing.Point(660, 0)
        Me.btnHistory.Name = "dydfjfqhwkTkadndla"
        Me.btnHistory.Size = New System.Drawing.Size(107, 51)
        Me.btnHistory.TabIndex = 166
        Me.btnHistory.Text = "dldndpdlj"
        Me.btnHistory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnHistory.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Image = CType(resources.GetObject("Rlfehd"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(9, 8)
        Me.Button7.Name = "Rlfehd1"
        Me.Button7.Size = New System.Drawing.Size(49, 36)
        Me.Button7.TabIndex = 164
        Me.Button7.UseVisualStyleBackColor = True
        '
        'lb회사정보
        '
        Me.lb회사정보.AutoSize = True
        Me.lb회사정보.Font = New System.Drawing.Font("rPWJZHqhtmqj", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb회사정보.ForeColor = System.Drawing.Color.White
        Me.lb회사정보.Location = New System.Drawing.Point(62, 18)
        Me.lb회사정보.Name = "rPWJZHqhtmqjfls"
        Me.lb회사정보.Size = New System.Drawing.Size(39, 20)
        Me.lb회사정보.TabIndex = 163
        Me.lb회사정보.Text = "zdhzjwmfh"
        '
        'btn회사변경
        '
        Me.btn회사변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn회사변경.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn회사변경.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn회사변경.FlatAppearance.BorderSize = 0
        Me.btn회사변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn회사변경.Font = New System.Drawing.Font("zhsapwjcnffhrmf", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn회사변경.ForeColor = System.Drawing.Color.White
        Me.btn회사변경.Image = CType(resources.GetObject("zhsewofork"), System.Drawing.Image)
        Me.btn회사변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn회사변경.Location = New System.Drawing.Point(773, 0)
        Me.btn회사변경.Name = "ghkwTjsTj"
        Me.btn회사변경.Size = New System.Drawing.Size(107, 51)
        Me.btn회사변경.TabIndex = 162
        Me.btn회사변경.Text = "gghkvadnr"
        Me.btn회사변경.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn회사변경.UseVisualStyleBackColor = False
        '
        'lb카드내역안내
        '
        Me.lb카드내역안내.AutoSize = True
        Me.lb카드내역안내.Font = New System.Drawing.Font("rPWJzlj", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb카드내역안내.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb카드내역안내.Location = New System.Drawing.Point(259, 437)
        Me.lb카드내역안내.Name = "rPWJzlj1"
        Me.lb카드내역안내.Size = New System.Drawing.Size(527, 20)
        Me.lb카드내역안내.TabIndex = 201
        Me.lb카드내역안내.Text = "tPmdjwlj.tjxozldp.ㅅㅊㄴㅣㅇㅗㄹㅁㅐㅎ.dls.ㅇㅓㅁㅇㅟㅣㅢㄴㅐㅇㅕ"
        Me.lb카드내역안내.Visible = False
        '
        'fpCopy
        '
        Me.fpCopy.AccessibleDescription = "sss1"
        Me.fpCopy.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fpCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpCopy.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpCopy.Location = New System.Drawing.Point(495, 22)
        Me.fpCopy.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fpCopy.Name = "spreadData1"
        Me.fpCopy.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fpCopy.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpCopyS})
        Me.fpCopy.Size = New System.Drawing.Size(18, 23)
        Me.fpCopy.TabIndex = 202
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("MSMGUFJGTC", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fpCopy.TextTipAppearance = TipAppearance2
        Me.fpCopy.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpCopy.Visible = False
        '
        'fpCopyS
        '
        Me.fpCopyS.Reset()
        Me.fpCopyS.SheetName = "spreadData1S"
        '참고: 이 시트의 셀 범위를 설정하려면 SetRange 메서드를 사용하십시오.
        Me.fpCopyS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpCopyS.ColumnCount = 13
        Me.fpCopyS.RowCount = 10
        Me.fpCopyS.AutoUpdateNotes = True
        CType(Me.fpCopyS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fpCopyS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'J_LandefenCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(986, 750)
        Me.Controls.Add(Me.lb카드내역안내)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.JProgressBar)
        Me.Controls.Add(Me.bt액셀출력)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.gb출력기간)
        Me.MinimumSize = New System.Drawing.Size(905, 688)
        Me.Name = "J_gnsTjdxhApff"
        Me.Text = "sdfgfdsgcCBV"
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.pn여신.ResumeLayout(False)
        Me.pn여신.PerformLayout()
        Me.pn카드사.ResumeLayout(False)
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.fpCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpCopyS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
