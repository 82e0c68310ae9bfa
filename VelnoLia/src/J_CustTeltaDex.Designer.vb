Partial Class J_CustTeltaDex
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오. 
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, True, True, True, False)
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, True, True, False, True)
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(J_CustTeltaDex))
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim LineBorder3 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, True, True, True, False)
        Dim LineBorder4 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver)
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.fpCopy = New FarPoint.Win.Spread.FpSpread
        Me.fpCopyS = New FarPoint.Win.Spread.SheetView
        Me.lb가수금_가지급금 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btDB검색 = New System.Windows.Forms.Button
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.btn통장등록 = New System.Windows.Forms.Button
        Me.cb은행명 = New System.Windows.Forms.ComboBox
        Me.pb시디 = New System.Windows.Forms.PictureBox
        Me.bt저장된계좌조회 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.lb합계 = New System.Windows.Forms.Label
        Me.bt전일 = New System.Windows.Forms.Button
        Me.cb입출금 = New System.Windows.Forms.ComboBox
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
        Me.bt리스트검색 = New System.Windows.Forms.Button
        Me.tm결과찾기 = New System.Windows.Forms.Timer(Me.components)
        Me.tm자동검색 = New System.Windows.Forms.Timer(Me.components)
        Me.lb안내 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt액셀출력 = New System.Windows.Forms.Button
        Me.bt전표연결 = New System.Windows.Forms.Button
        Me.btn가수금제외 = New System.Windows.Forms.Button
        Me.gb매출전표작성 = New System.Windows.Forms.GroupBox
        Me.btn매입일괄 = New System.Windows.Forms.Button
        Me.btn매출일괄 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.bt품목선택 = New System.Windows.Forms.Button
        Me.tb품명 = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.lb거래처코드 = New System.Windows.Forms.Label
        Me.lb품목코드 = New System.Windows.Forms.Label
        Me.tb규격 = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.btn사원찾기1 = New System.Windows.Forms.Button
        Me.tb사원1 = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.lb사원코드1 = New System.Windows.Forms.Label
        Me.bt더미 = New System.Windows.Forms.Button
        Me.tm1000ms컨트롤 = New System.Windows.Forms.Timer(Me.components)
        Me.fp가수금 = New FarPoint.Win.Spread.FpSpread
        Me.fp가수금S = New FarPoint.Win.Spread.SheetView
        Me.ctFAQ = New System.Windows.Forms.ContextMenu
        Me.ctmJavaCheck = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm도움말 = New System.Windows.Forms.MenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btn경비일괄 = New System.Windows.Forms.Button
        Me.tb적요 = New System.Windows.Forms.TextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.bt계정찾기 = New System.Windows.Forms.Button
        Me.tb계정 = New System.Windows.Forms.TextBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.lb계정코드 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.lb통장내역안내 = New System.Windows.Forms.Label
        Me.JProgressBar = New System.Windows.Forms.ProgressBar
        Me.JTimerPer = New System.Windows.Forms.Timer(Me.components)
        Me.lbPer = New System.Windows.Forms.Label
        Me.JTimerChkError = New System.Windows.Forms.Timer(Me.components)
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.btn도움말 = New System.Windows.Forms.Button
        Me.btn설정 = New System.Windows.Forms.Button
        Me.btnHistory = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.lb회사정보 = New System.Windows.Forms.Label
        Me.btn회사변경 = New System.Windows.Forms.Button
        Me.ctxMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem가수금 = New System.Windows.Forms.MenuItem
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.fpCopyTest = New FarPoint.Win.Spread.SheetView
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb출력기간.SuspendLayout()
        CType(Me.fpCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpCopyS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb매출전표작성.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.fp가수금, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp가수금S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.fpCopyTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 0)
        Me.fp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(1078, 214)
        Me.fp.TabIndex = 37
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fpS.ColumnHeader.DefaultStyle.Border = LineBorder1
        Me.fpS.ColumnHeader.DefaultStyle.Locked = False
        Me.fpS.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fpS.RowHeader.DefaultStyle.Border = LineBorder2
        Me.fpS.RowHeader.DefaultStyle.Locked = False
        Me.fpS.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fpS.Rows.Default.Height = 25.0!
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.fpCopy)
        Me.gb출력기간.Controls.Add(Me.lb가수금_가지급금)
        Me.gb출력기간.Controls.Add(Me.Button4)
        Me.gb출력기간.Controls.Add(Me.Button3)
        Me.gb출력기간.Controls.Add(Me.Panel1)
        Me.gb출력기간.Controls.Add(Me.btn통장등록)
        Me.gb출력기간.Controls.Add(Me.cb은행명)
        Me.gb출력기간.Controls.Add(Me.pb시디)
        Me.gb출력기간.Controls.Add(Me.bt저장된계좌조회)
        Me.gb출력기간.Controls.Add(Me.Button1)
        Me.gb출력기간.Controls.Add(Me.lb합계)
        Me.gb출력기간.Controls.Add(Me.bt전일)
        Me.gb출력기간.Controls.Add(Me.cb입출금)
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
        Me.gb출력기간.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gb출력기간.Location = New System.Drawing.Point(5, 56)
        Me.gb출력기간.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb출력기간.Size = New System.Drawing.Size(550, 216)
        Me.gb출력기간.TabIndex = 40
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "조회기간"
        '
        'fpCopy
        '
        Me.fpCopy.AccessibleDescription = Nothing
        Me.fpCopy.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fpCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpCopy.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpCopy.Location = New System.Drawing.Point(459, 137)
        Me.fpCopy.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fpCopy.Name = "fpCopy"
        Me.fpCopy.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fpCopy.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpCopyS})
        Me.fpCopy.Size = New System.Drawing.Size(87, 30)
        Me.fpCopy.TabIndex = 178
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fpCopy.TextTipAppearance = TipAppearance2
        Me.fpCopy.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpCopy.Visible = False
        '
        'fpCopyS
        '
        Me.fpCopyS.Reset()
        Me.fpCopyS.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpCopyS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpCopyS.ColumnCount = 13
        Me.fpCopyS.RowCount = 10
        Me.fpCopyS.AutoUpdateNotes = True
        Me.fpCopyS.RowHeader.Columns.Default.Resizable = False
        Me.fpCopyS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lb가수금_가지급금
        '
        Me.lb가수금_가지급금.AutoSize = True
        Me.lb가수금_가지급금.Location = New System.Drawing.Point(7, 195)
        Me.lb가수금_가지급금.Name = "lb가수금_가지급금"
        Me.lb가수금_가지급금.Size = New System.Drawing.Size(31, 15)
        Me.lb가수금_가지급금.TabIndex = 186
        Me.lb가수금_가지급금.Text = "합계"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("돋움", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button4.Location = New System.Drawing.Point(9, 138)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(98, 29)
        Me.Button4.TabIndex = 185
        Me.Button4.TabStop = False
        Me.Button4.Text = "경비 분류"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button3.Location = New System.Drawing.Point(9, 62)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(98, 68)
        Me.Button3.TabIndex = 184
        Me.Button3.TabStop = False
        Me.Button3.Text = "계좌번호찾기"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btDB검색)
        Me.Panel1.Controls.Add(Me.tb검색)
        Me.Panel1.Location = New System.Drawing.Point(112, 139)
        Me.Panel1.Name = "Panel1"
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
        Me.btDB검색.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btDB검색.Image = CType(resources.GetObject("btDB검색.Image"), System.Drawing.Image)
        Me.btDB검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDB검색.Location = New System.Drawing.Point(111, -1)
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
        Me.tb검색.Size = New System.Drawing.Size(104, 16)
        Me.tb검색.TabIndex = 90
        '
        'btn통장등록
        '
        Me.btn통장등록.BackColor = System.Drawing.Color.Transparent
        Me.btn통장등록.Image = CType(resources.GetObject("btn통장등록.Image"), System.Drawing.Image)
        Me.btn통장등록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn통장등록.Location = New System.Drawing.Point(421, 26)
        Me.btn통장등록.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn통장등록.Name = "btn통장등록"
        Me.btn통장등록.Size = New System.Drawing.Size(125, 28)
        Me.btn통장등록.TabIndex = 183
        Me.btn통장등록.Text = " 통장관리"
        Me.btn통장등록.UseVisualStyleBackColor = False
        '
        'cb은행명
        '
        Me.cb은행명.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb은행명.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb은행명.FormattingEnabled = True
        Me.cb은행명.Items.AddRange(New Object() {"전체"})
        Me.cb은행명.Location = New System.Drawing.Point(112, 28)
        Me.cb은행명.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb은행명.Name = "cb은행명"
        Me.cb은행명.Size = New System.Drawing.Size(303, 23)
        Me.cb은행명.TabIndex = 181
        '
        'pb시디
        '
        Me.pb시디.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb시디.BackColor = System.Drawing.Color.Transparent
        Me.pb시디.Image = CType(resources.GetObject("pb시디.Image"), System.Drawing.Image)
        Me.pb시디.Location = New System.Drawing.Point(357, 136)
        Me.pb시디.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pb시디.Name = "pb시디"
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
        Me.bt저장된계좌조회.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장된계좌조회.ForeColor = System.Drawing.Color.White
        Me.bt저장된계좌조회.Image = CType(resources.GetObject("bt저장된계좌조회.Image"), System.Drawing.Image)
        Me.bt저장된계좌조회.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장된계좌조회.Location = New System.Drawing.Point(421, 99)
        Me.bt저장된계좌조회.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt저장된계좌조회.Name = "bt저장된계좌조회"
        Me.bt저장된계좌조회.Size = New System.Drawing.Size(125, 30)
        Me.bt저장된계좌조회.TabIndex = 180
        Me.bt저장된계좌조회.Text = "연결 계좌 조회"
        Me.ToolTip1.SetToolTip(Me.bt저장된계좌조회, "거래소를 사용 중인 은행만 작동합니다.")
        Me.bt저장된계좌조회.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.Location = New System.Drawing.Point(9, 25)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 29)
        Me.Button1.TabIndex = 182
        Me.Button1.TabStop = False
        Me.Button1.Text = "은행조회"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lb합계
        '
        Me.lb합계.AutoSize = True
        Me.lb합계.ForeColor = System.Drawing.Color.Black
        Me.lb합계.Location = New System.Drawing.Point(7, 175)
        Me.lb합계.Name = "lb합계"
        Me.lb합계.Size = New System.Drawing.Size(31, 15)
        Me.lb합계.TabIndex = 178
        Me.lb합계.Text = "합계"
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(208, 100)
        Me.bt전일.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 29)
        Me.bt전일.TabIndex = 68
        Me.bt전일.Text = "전 일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'cb입출금
        '
        Me.cb입출금.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb입출금.FormattingEnabled = True
        Me.cb입출금.ItemHeight = 15
        Me.cb입출금.Items.AddRange(New Object() {"전체", "입금", "출금"})
        Me.cb입출금.Location = New System.Drawing.Point(274, 141)
        Me.cb입출금.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb입출금.MaxDropDownItems = 50
        Me.cb입출금.Name = "cb입출금"
        Me.cb입출금.Size = New System.Drawing.Size(66, 23)
        Me.cb입출금.TabIndex = 104
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(160, 100)
        Me.bt전주.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 29)
        Me.bt전주.TabIndex = 67
        Me.bt전주.Text = "전 주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(322, 100)
        Me.bt금주.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 29)
        Me.bt금주.TabIndex = 63
        Me.bt금주.Text = "금 주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(112, 100)
        Me.bt전월.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 29)
        Me.bt전월.TabIndex = 62
        Me.bt전월.Text = "전 월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(370, 100)
        Me.bt금월.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 29)
        Me.bt금월.TabIndex = 61
        Me.bt금월.Text = "금 월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(274, 100)
        Me.bt오늘.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 29)
        Me.bt오늘.TabIndex = 60
        Me.bt오늘.Text = "오 늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy년 MM월 dd일"
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(274, 65)
        Me.dt2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(141, 23)
        Me.dt2.TabIndex = 5
        '
        'dt1
        '
        Me.dt1.CustomFormat = "yyyy년 MM월 dd일"
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(112, 65)
        Me.dt1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(141, 23)
        Me.dt1.TabIndex = 4
        '
        'bt계좌거래내역
        '
        Me.bt계좌거래내역.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt계좌거래내역.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt계좌거래내역.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt계좌거래내역.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt계좌거래내역.ForeColor = System.Drawing.Color.White
        Me.bt계좌거래내역.Image = CType(resources.GetObject("bt계좌거래내역.Image"), System.Drawing.Image)
        Me.bt계좌거래내역.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt계좌거래내역.Location = New System.Drawing.Point(421, 63)
        Me.bt계좌거래내역.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt계좌거래내역.Name = "bt계좌거래내역"
        Me.bt계좌거래내역.Size = New System.Drawing.Size(125, 30)
        Me.bt계좌거래내역.TabIndex = 39
        Me.bt계좌거래내역.Text = "거래내역 조회"
        Me.bt계좌거래내역.UseVisualStyleBackColor = False
        '
        'lb조회일시
        '
        Me.lb조회일시.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb조회일시.AutoSize = True
        Me.lb조회일시.Location = New System.Drawing.Point(434, 0)
        Me.lb조회일시.Name = "lb조회일시"
        Me.lb조회일시.Size = New System.Drawing.Size(55, 15)
        Me.lb조회일시.TabIndex = 92
        Me.lb조회일시.Text = "조회일시"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(255, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.bt리스트검색.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt리스트검색, "5초 간격 변화 감지 다실행")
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
        Me.lb안내.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb안내.Location = New System.Drawing.Point(11, 620)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(31, 15)
        Me.lb안내.TabIndex = 93
        Me.lb안내.Text = "안내"
        '
        'bt액셀출력
        '
        Me.bt액셀출력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt액셀출력.BackColor = System.Drawing.Color.Transparent
        Me.bt액셀출력.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt액셀출력.Image = CType(resources.GetObject("bt액셀출력.Image"), System.Drawing.Image)
        Me.bt액셀출력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt액셀출력.Location = New System.Drawing.Point(757, 633)
        Me.bt액셀출력.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt액셀출력.Name = "bt액셀출력"
        Me.bt액셀출력.Size = New System.Drawing.Size(122, 28)
        Me.bt액셀출력.TabIndex = 105
        Me.bt액셀출력.Text = "엑 셀 출 력"
        Me.bt액셀출력.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt액셀출력, "조회된 목록을 엑셀로 출력합니다")
        Me.bt액셀출력.UseVisualStyleBackColor = False
        '
        'bt전표연결
        '
        Me.bt전표연결.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전표연결.BackColor = System.Drawing.Color.Transparent
        Me.bt전표연결.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전표연결.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt전표연결.Image = CType(resources.GetObject("bt전표연결.Image"), System.Drawing.Image)
        Me.bt전표연결.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전표연결.Location = New System.Drawing.Point(995, 633)
        Me.bt전표연결.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전표연결.Name = "bt전표연결"
        Me.bt전표연결.Size = New System.Drawing.Size(83, 28)
        Me.bt전표연결.TabIndex = 108
        Me.bt전표연결.Text = " 전표연결"
        Me.bt전표연결.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt전표연결, "거래처와 품목의 연결상태를 확인합니다")
        Me.bt전표연결.UseVisualStyleBackColor = False
        '
        'btn가수금제외
        '
        Me.btn가수금제외.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn가수금제외.BackColor = System.Drawing.Color.Transparent
        Me.btn가수금제외.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn가수금제외.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn가수금제외.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn가수금제외.Location = New System.Drawing.Point(885, 633)
        Me.btn가수금제외.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn가수금제외.Name = "btn가수금제외"
        Me.btn가수금제외.Size = New System.Drawing.Size(104, 28)
        Me.btn가수금제외.TabIndex = 202
        Me.btn가수금제외.Text = "가수금제외"
        Me.ToolTip1.SetToolTip(Me.btn가수금제외, "가수금에서 제외하여 체크 표시합니다")
        Me.btn가수금제외.UseVisualStyleBackColor = False
        '
        'gb매출전표작성
        '
        Me.gb매출전표작성.Controls.Add(Me.btn매입일괄)
        Me.gb매출전표작성.Controls.Add(Me.btn매출일괄)
        Me.gb매출전표작성.Controls.Add(Me.Panel3)
        Me.gb매출전표작성.Controls.Add(Me.Button6)
        Me.gb매출전표작성.Controls.Add(Me.Panel2)
        Me.gb매출전표작성.Controls.Add(Me.Button5)
        Me.gb매출전표작성.Controls.Add(Me.lb거래처코드)
        Me.gb매출전표작성.Controls.Add(Me.lb품목코드)
        Me.gb매출전표작성.Controls.Add(Me.tb규격)
        Me.gb매출전표작성.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gb매출전표작성.Location = New System.Drawing.Point(561, 56)
        Me.gb매출전표작성.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb매출전표작성.Name = "gb매출전표작성"
        Me.gb매출전표작성.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb매출전표작성.Size = New System.Drawing.Size(258, 216)
        Me.gb매출전표작성.TabIndex = 106
        Me.gb매출전표작성.TabStop = False
        Me.gb매출전표작성.Text = "매출전표작성 지정"
        '
        'btn매입일괄
        '
        Me.btn매입일괄.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn매입일괄.ForeColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.btn매입일괄.Image = CType(resources.GetObject("btn매입일괄.Image"), System.Drawing.Image)
        Me.btn매입일괄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn매입일괄.Location = New System.Drawing.Point(130, 166)
        Me.btn매입일괄.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn매입일괄.Name = "btn매입일괄"
        Me.btn매입일괄.Size = New System.Drawing.Size(122, 36)
        Me.btn매입일괄.TabIndex = 191
        Me.btn매입일괄.Text = " 매입 선택 등록"
        '
        'btn매출일괄
        '
        Me.btn매출일괄.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn매출일괄.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btn매출일괄.Image = CType(resources.GetObject("btn매출일괄.Image"), System.Drawing.Image)
        Me.btn매출일괄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn매출일괄.Location = New System.Drawing.Point(5, 167)
        Me.btn매출일괄.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn매출일괄.Name = "btn매출일괄"
        Me.btn매출일괄.Size = New System.Drawing.Size(122, 36)
        Me.btn매출일괄.TabIndex = 190
        Me.btn매출일괄.Text = " 매출 선택 등록"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.bt품목선택)
        Me.Panel3.Controls.Add(Me.tb품명)
        Me.Panel3.Location = New System.Drawing.Point(98, 71)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(155, 27)
        Me.Panel3.TabIndex = 188
        '
        'bt품목선택
        '
        Me.bt품목선택.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt품목선택.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt품목선택.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt품목선택.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt품목선택.FlatAppearance.BorderSize = 0
        Me.bt품목선택.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt품목선택.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt품목선택.Image = CType(resources.GetObject("bt품목선택.Image"), System.Drawing.Image)
        Me.bt품목선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt품목선택.Location = New System.Drawing.Point(125, -1)
        Me.bt품목선택.Name = "bt품목선택"
        Me.bt품목선택.Size = New System.Drawing.Size(28, 26)
        Me.bt품목선택.TabIndex = 89
        Me.bt품목선택.UseVisualStyleBackColor = False
        '
        'tb품명
        '
        Me.tb품명.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb품명.Location = New System.Drawing.Point(3, 5)
        Me.tb품명.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tb품명.Name = "tb품명"
        Me.tb품명.Size = New System.Drawing.Size(119, 16)
        Me.tb품명.TabIndex = 2
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button6.Location = New System.Drawing.Point(5, 70)
        Me.Button6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(90, 29)
        Me.Button6.TabIndex = 187
        Me.Button6.TabStop = False
        Me.Button6.Text = "등록되는 품명"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.bt거래처)
        Me.Panel2.Controls.Add(Me.tb거래처)
        Me.Panel2.Location = New System.Drawing.Point(98, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(155, 27)
        Me.Panel2.TabIndex = 186
        '
        'bt거래처
        '
        Me.bt거래처.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt거래처.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt거래처.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt거래처.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt거래처.FlatAppearance.BorderSize = 0
        Me.bt거래처.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래처.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt거래처.Image = CType(resources.GetObject("bt거래처.Image"), System.Drawing.Image)
        Me.bt거래처.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt거래처.Location = New System.Drawing.Point(125, -1)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(28, 26)
        Me.bt거래처.TabIndex = 89
        Me.bt거래처.UseVisualStyleBackColor = False
        '
        'tb거래처
        '
        Me.tb거래처.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb거래처.Location = New System.Drawing.Point(3, 5)
        Me.tb거래처.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(119, 16)
        Me.tb거래처.TabIndex = 0
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button5.Location = New System.Drawing.Point(5, 24)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(90, 29)
        Me.Button5.TabIndex = 186
        Me.Button5.TabStop = False
        Me.Button5.Text = "등록되는 거래처"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'lb거래처코드
        '
        Me.lb거래처코드.AutoSize = True
        Me.lb거래처코드.Font = New System.Drawing.Font("돋움", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb거래처코드.Location = New System.Drawing.Point(7, 56)
        Me.lb거래처코드.Name = "lb거래처코드"
        Me.lb거래처코드.Size = New System.Drawing.Size(62, 13)
        Me.lb거래처코드.TabIndex = 105
        Me.lb거래처코드.Text = "거래처코드"
        '
        'lb품목코드
        '
        Me.lb품목코드.AutoSize = True
        Me.lb품목코드.Font = New System.Drawing.Font("돋움", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb품목코드.Location = New System.Drawing.Point(6, 103)
        Me.lb품목코드.Name = "lb품목코드"
        Me.lb품목코드.Size = New System.Drawing.Size(51, 13)
        Me.lb품목코드.TabIndex = 172
        Me.lb품목코드.Text = "품목코드"
        '
        'tb규격
        '
        Me.tb규격.Location = New System.Drawing.Point(98, 100)
        Me.tb규격.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tb규격.Name = "tb규격"
        Me.tb규격.Size = New System.Drawing.Size(125, 23)
        Me.tb규격.TabIndex = 2
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.btn사원찾기1)
        Me.Panel6.Controls.Add(Me.tb사원1)
        Me.Panel6.Location = New System.Drawing.Point(923, 65)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(155, 27)
        Me.Panel6.TabIndex = 192
        '
        'btn사원찾기1
        '
        Me.btn사원찾기1.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn사원찾기1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn사원찾기1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn사원찾기1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.btn사원찾기1.FlatAppearance.BorderSize = 0
        Me.btn사원찾기1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn사원찾기1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn사원찾기1.Image = CType(resources.GetObject("btn사원찾기1.Image"), System.Drawing.Image)
        Me.btn사원찾기1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn사원찾기1.Location = New System.Drawing.Point(125, -1)
        Me.btn사원찾기1.Name = "btn사원찾기1"
        Me.btn사원찾기1.Size = New System.Drawing.Size(28, 26)
        Me.btn사원찾기1.TabIndex = 89
        Me.btn사원찾기1.UseVisualStyleBackColor = False
        '
        'tb사원1
        '
        Me.tb사원1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb사원1.Location = New System.Drawing.Point(3, 5)
        Me.tb사원1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tb사원1.Name = "tb사원1"
        Me.tb사원1.Size = New System.Drawing.Size(119, 16)
        Me.tb사원1.TabIndex = 2
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button7.Location = New System.Drawing.Point(830, 64)
        Me.Button7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(90, 29)
        Me.Button7.TabIndex = 191
        Me.Button7.TabStop = False
        Me.Button7.Text = "등록되는 사원"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'lb사원코드1
        '
        Me.lb사원코드1.AutoSize = True
        Me.lb사원코드1.Font = New System.Drawing.Font("돋움", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb사원코드1.Location = New System.Drawing.Point(831, 97)
        Me.lb사원코드1.Name = "lb사원코드1"
        Me.lb사원코드1.Size = New System.Drawing.Size(51, 13)
        Me.lb사원코드1.TabIndex = 190
        Me.lb사원코드1.Text = "사원코드"
        '
        'bt더미
        '
        Me.bt더미.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt더미.Location = New System.Drawing.Point(451, 297)
        Me.bt더미.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(62, 26)
        Me.bt더미.TabIndex = 177
        Me.bt더미.Text = "테스트용"
        Me.bt더미.UseVisualStyleBackColor = True
        '
        'tm1000ms컨트롤
        '
        Me.tm1000ms컨트롤.Enabled = True
        Me.tm1000ms컨트롤.Interval = 1000
        '
        'fp가수금
        '
        Me.fp가수금.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, "
        Me.fp가수금.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp가수금.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp가수금.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp가수금.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp가수금.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp가수금.Location = New System.Drawing.Point(0, 0)
        Me.fp가수금.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fp가수금.Name = "fp가수금"
        Me.fp가수금.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp가수금.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp가수금S})
        Me.fp가수금.Size = New System.Drawing.Size(1078, 119)
        Me.fp가수금.TabIndex = 180
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp가수금.TextTipAppearance = TipAppearance3
        Me.fp가수금.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fp가수금S
        '
        Me.fp가수금S.Reset()
        Me.fp가수금S.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fp가수금S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fp가수금S.ColumnCount = 13
        Me.fp가수금S.RowCount = 10
        Me.fp가수금S.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fp가수금S.AutoUpdateNotes = True
        Me.fp가수금S.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fp가수금S.ColumnHeader.DefaultStyle.Border = LineBorder3
        Me.fp가수금S.ColumnHeader.DefaultStyle.Locked = False
        Me.fp가수금S.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fp가수금S.RowHeader.Columns.Default.Resizable = False
        Me.fp가수금S.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fp가수금S.RowHeader.DefaultStyle.Border = LineBorder4
        Me.fp가수금S.RowHeader.DefaultStyle.Locked = False
        Me.fp가수금S.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fp가수금S.Rows.Default.Height = 25.0!
        Me.fp가수금S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ctFAQ
        '
        Me.ctFAQ.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctmJavaCheck, Me.MenuItem1, Me.ctm도움말})
        '
        'ctmJavaCheck
        '
        Me.ctmJavaCheck.Index = 0
        Me.ctmJavaCheck.Text = "제어항목 체크"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "　"
        '
        'ctm도움말
        '
        Me.ctm도움말.Index = 2
        Me.ctm도움말.Text = "도움말"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn경비일괄)
        Me.GroupBox1.Controls.Add(Me.tb적요)
        Me.GroupBox1.Controls.Add(Me.Button9)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.lb계정코드)
        Me.GroupBox1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(825, 124)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(258, 151)
        Me.GroupBox1.TabIndex = 186
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "비용전표작성 지정"
        '
        'btn경비일괄
        '
        Me.btn경비일괄.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn경비일괄.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn경비일괄.Image = CType(resources.GetObject("btn경비일괄.Image"), System.Drawing.Image)
        Me.btn경비일괄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn경비일괄.Location = New System.Drawing.Point(130, 104)
        Me.btn경비일괄.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn경비일괄.Name = "btn경비일괄"
        Me.btn경비일괄.Size = New System.Drawing.Size(122, 36)
        Me.btn경비일괄.TabIndex = 190
        Me.btn경비일괄.Text = " 경비 선택 등록"
        '
        'tb적요
        '
        Me.tb적요.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb적요.Location = New System.Drawing.Point(98, 72)
        Me.tb적요.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tb적요.Name = "tb적요"
        Me.tb적요.Size = New System.Drawing.Size(154, 23)
        Me.tb적요.TabIndex = 2
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button9.Location = New System.Drawing.Point(5, 70)
        Me.Button9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(90, 29)
        Me.Button9.TabIndex = 187
        Me.Button9.TabStop = False
        Me.Button9.Text = "등록되는 적요"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.bt계정찾기)
        Me.Panel5.Controls.Add(Me.tb계정)
        Me.Panel5.Location = New System.Drawing.Point(98, 25)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(155, 27)
        Me.Panel5.TabIndex = 186
        '
        'bt계정찾기
        '
        Me.bt계정찾기.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt계정찾기.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt계정찾기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt계정찾기.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt계정찾기.FlatAppearance.BorderSize = 0
        Me.bt계정찾기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt계정찾기.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt계정찾기.Image = CType(resources.GetObject("bt계정찾기.Image"), System.Drawing.Image)
        Me.bt계정찾기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt계정찾기.Location = New System.Drawing.Point(125, -1)
        Me.bt계정찾기.Name = "bt계정찾기"
        Me.bt계정찾기.Size = New System.Drawing.Size(28, 26)
        Me.bt계정찾기.TabIndex = 89
        Me.bt계정찾기.UseVisualStyleBackColor = False
        '
        'tb계정
        '
        Me.tb계정.BackColor = System.Drawing.Color.White
        Me.tb계정.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb계정.Location = New System.Drawing.Point(3, 5)
        Me.tb계정.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tb계정.Name = "tb계정"
        Me.tb계정.Size = New System.Drawing.Size(119, 16)
        Me.tb계정.TabIndex = 0
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button11.Location = New System.Drawing.Point(5, 24)
        Me.Button11.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(90, 29)
        Me.Button11.TabIndex = 186
        Me.Button11.TabStop = False
        Me.Button11.Text = "등록되는 계정"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'lb계정코드
        '
        Me.lb계정코드.AutoSize = True
        Me.lb계정코드.Font = New System.Drawing.Font("돋움", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb계정코드.Location = New System.Drawing.Point(7, 56)
        Me.lb계정코드.Name = "lb계정코드"
        Me.lb계정코드.Size = New System.Drawing.Size(51, 13)
        Me.lb계정코드.TabIndex = 105
        Me.lb계정코드.Text = "계정코드"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.SplitContainer1)
        Me.Panel4.Location = New System.Drawing.Point(5, 279)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1078, 337)
        Me.Panel4.TabIndex = 187
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lb통장내역안내)
        Me.SplitContainer1.Panel1.Controls.Add(Me.fp)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.fp가수금)
        Me.SplitContainer1.Size = New System.Drawing.Size(1078, 337)
        Me.SplitContainer1.SplitterDistance = 214
        Me.SplitContainer1.TabIndex = 0
        '
        'lb통장내역안내
        '
        Me.lb통장내역안내.AutoSize = True
        Me.lb통장내역안내.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb통장내역안내.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb통장내역안내.Location = New System.Drawing.Point(250, 112)
        Me.lb통장내역안내.Name = "lb통장내역안내"
        Me.lb통장내역안내.Size = New System.Drawing.Size(527, 20)
        Me.lb통장내역안내.TabIndex = 202
        Me.lb통장내역안내.Text = "조회 조건에 맞는 결과가 없습니다. 정확한 검색을 위해서는 은행,계좌번호,검색기간을 알맞게 선택 후 조회하여주십시오."
        Me.lb통장내역안내.Visible = False
        '
        'JProgressBar
        '
        Me.JProgressBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.JProgressBar.Location = New System.Drawing.Point(12, 638)
        Me.JProgressBar.Name = "JProgressBar"
        Me.JProgressBar.Size = New System.Drawing.Size(708, 23)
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
        Me.lbPer.Location = New System.Drawing.Point(724, 640)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(17, 15)
        Me.lbPer.TabIndex = 194
        Me.lbPer.Text = "0%"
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
        Me.Panel7.Controls.Add(Me.btn도움말)
        Me.Panel7.Controls.Add(Me.btn설정)
        Me.Panel7.Controls.Add(Me.btnHistory)
        Me.Panel7.Controls.Add(Me.Button2)
        Me.Panel7.Controls.Add(Me.lb회사정보)
        Me.Panel7.Controls.Add(Me.btn회사변경)
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1091, 51)
        Me.Panel7.TabIndex = 201
        '
        'btn도움말
        '
        Me.btn도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn도움말.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn도움말.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn도움말.FlatAppearance.BorderSize = 0
        Me.btn도움말.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn도움말.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn도움말.ForeColor = System.Drawing.Color.White
        Me.btn도움말.Image = CType(resources.GetObject("btn도움말.Image"), System.Drawing.Image)
        Me.btn도움말.Location = New System.Drawing.Point(980, 0)
        Me.btn도움말.Name = "btn도움말"
        Me.btn도움말.Size = New System.Drawing.Size(94, 51)
        Me.btn도움말.TabIndex = 167
        Me.btn도움말.Text = "도움말  "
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
        Me.btn설정.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn설정.ForeColor = System.Drawing.Color.White
        Me.btn설정.Image = CType(resources.GetObject("btn설정.Image"), System.Drawing.Image)
        Me.btn설정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn설정.Location = New System.Drawing.Point(668, 0)
        Me.btn설정.Name = "btn설정"
        Me.btn설정.Size = New System.Drawing.Size(80, 51)
        Me.btn설정.TabIndex = 166
        Me.btn설정.Text = " 설정"
        Me.btn설정.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn설정.UseVisualStyleBackColor = False
        '
        'btnHistory
        '
        Me.btnHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHistory.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnHistory.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btnHistory.FlatAppearance.BorderSize = 0
        Me.btnHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHistory.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnHistory.ForeColor = System.Drawing.Color.White
        Me.btnHistory.Image = CType(resources.GetObject("btnHistory.Image"), System.Drawing.Image)
        Me.btnHistory.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHistory.Location = New System.Drawing.Point(754, 0)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(107, 51)
        Me.btnHistory.TabIndex = 165
        Me.btnHistory.Text = " 변경이력"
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
        Me.lb회사정보.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb회사정보.ForeColor = System.Drawing.Color.White
        Me.lb회사정보.Location = New System.Drawing.Point(62, 18)
        Me.lb회사정보.Name = "lb회사정보"
        Me.lb회사정보.Size = New System.Drawing.Size(39, 20)
        Me.lb회사정보.TabIndex = 163
        Me.lb회사정보.Text = "주식"
        '
        'btn회사변경
        '
        Me.btn회사변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn회사변경.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn회사변경.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn회사변경.FlatAppearance.BorderSize = 0
        Me.btn회사변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn회사변경.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn회사변경.ForeColor = System.Drawing.Color.White
        Me.btn회사변경.Image = CType(resources.GetObject("btn회사변경.Image"), System.Drawing.Image)
        Me.btn회사변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn회사변경.Location = New System.Drawing.Point(867, 0)
        Me.btn회사변경.Name = "btn회사변경"
        Me.btn회사변경.Size = New System.Drawing.Size(107, 51)
        Me.btn회사변경.TabIndex = 162
        Me.btn회사변경.Text = " 회사변경"
        Me.btn회사변경.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn회사변경.UseVisualStyleBackColor = False
        '
        'ctxMenu
        '
        Me.ctxMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem가수금})
        '
        'MenuItem가수금
        '
        Me.MenuItem가수금.Index = 0
        Me.MenuItem가수금.Text = "가수금 지정"
        '
        'fpCopyTest
        '
        Me.fpCopyTest.Reset()
        Me.fpCopyTest.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpCopyTest.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpCopyTest.ColumnCount = 13
        Me.fpCopyTest.RowCount = 10
        Me.fpCopyTest.AutoUpdateNotes = True
        Me.fpCopyTest.RowHeader.Columns.Default.Resizable = False
        Me.fpCopyTest.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'J_CustTeltaDex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1086, 667)
        Me.Controls.Add(Me.btn가수금제외)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.JProgressBar)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt전표연결)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.lb사원코드1)
        Me.Controls.Add(Me.gb매출전표작성)
        Me.Controls.Add(Me.bt액셀출력)
        Me.Controls.Add(Me.bt리스트검색)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.bt더미)
        Me.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MinimumSize = New System.Drawing.Size(1102, 658)
        Me.Name = "J_CustTeltaDex"
        Me.Text = "회사자금놀이터"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        CType(Me.fpCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpCopyS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb매출전표작성.ResumeLayout(False)
        Me.gb매출전표작성.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.fp가수금, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp가수금S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.fpCopyTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
