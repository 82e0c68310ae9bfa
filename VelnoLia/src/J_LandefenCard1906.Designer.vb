Partial Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(J_LandefenCard1906))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver)
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, True, True, False, True)
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.fpCopy = New FarPoint.Win.Spread.FpSpread
        Me.fpCopyS = New FarPoint.Win.Spread.SheetView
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btDB검색 = New System.Windows.Forms.Button
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.lbPer = New System.Windows.Forms.Label
        Me.JProgressBar = New System.Windows.Forms.ProgressBar
        Me.bt액셀출력 = New System.Windows.Forms.Button
        Me.lb안내 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cb검색 = New System.Windows.Forms.ComboBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.JTimerPer = New System.Windows.Forms.Timer(Me.components)
        Me.JTimerChkError = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btn입력초기화 = New System.Windows.Forms.Button
        Me.btn설정 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.btn도움말 = New System.Windows.Forms.Button
        Me.btnHistory = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.lb회사정보 = New System.Windows.Forms.Label
        Me.btn회사변경 = New System.Windows.Forms.Button
        Me.chk전표입력숨기기 = New System.Windows.Forms.CheckBox
        Me.btn거래처자동매칭 = New System.Windows.Forms.Button
        Me.btn받을카드매칭 = New System.Windows.Forms.Button
        Me.lb카드내역안내 = New System.Windows.Forms.Label
        Me.btn매출일괄 = New System.Windows.Forms.Button
        Me.chk한전표 = New System.Windows.Forms.CheckBox
        Me.chk수수료반영여부 = New System.Windows.Forms.CheckBox
        Me.btn가수금제외 = New System.Windows.Forms.Button
        Me.bt전표연결 = New System.Windows.Forms.Button
        Me.chk카드대장 = New System.Windows.Forms.CheckBox
        Me.btn전표지정해지 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chk다중선택 = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.lb총가수금_건수 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lb총취소_건수 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lb총매입_건수 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lb총건수 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lb총_건수 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lb총취소금액 = New System.Windows.Forms.Label
        Me.lb총가수금 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lb가수금 = New System.Windows.Forms.Label
        Me.lb총금액 = New System.Windows.Forms.Label
        Me.lb총매입금액 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lb거래처중복 = New System.Windows.Forms.Label
        Me.lbColor거래처중복 = New System.Windows.Forms.Button
        Me.gb출력기간.SuspendLayout()
        CType(Me.fpCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpCopyS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn여신.SuspendLayout()
        Me.pn카드사.SuspendLayout()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.Label14)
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
        Me.gb출력기간.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gb출력기간.Location = New System.Drawing.Point(5, 58)
        Me.gb출력기간.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gb출력기간.Size = New System.Drawing.Size(563, 178)
        Me.gb출력기간.TabIndex = 41
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "&  Card Sum1906"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label14.Location = New System.Drawing.Point(112, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 13)
        Me.Label14.TabIndex = 214
        Me.Label14.Text = "복사간격"
        Me.Label14.Visible = False
        '
        'fpCopy
        '
        Me.fpCopy.AccessibleDescription = "fpS, Sheet1, Row 0, Column 0, "
        Me.fpCopy.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fpCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpCopy.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpCopy.Location = New System.Drawing.Point(495, 22)
        Me.fpCopy.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fpCopy.Name = "fpCopy"
        Me.fpCopy.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fpCopy.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpCopyS})
        Me.fpCopy.Size = New System.Drawing.Size(18, 23)
        Me.fpCopy.TabIndex = 202
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fpCopy.TextTipAppearance = TipAppearance1
        Me.fpCopy.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpCopy.Visible = False
        '
        'fpCopyS
        '
        Me.fpCopyS.Reset()
        Me.fpCopyS.SheetName = "Sheet1"
        Me.fpCopyS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpCopyS.ColumnCount = 13
        Me.fpCopyS.RowCount = 10
        Me.fpCopyS.AutoUpdateNotes = True
        Me.fpCopyS.RowHeader.Columns.Default.Resizable = False
        Me.fpCopyS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pn여신
        '
        Me.pn여신.Controls.Add(Me.cb일자기준)
        Me.pn여신.Controls.Add(Me.btn아이디등록)
        Me.pn여신.Controls.Add(Me.lb여신아이디)
        Me.pn여신.Location = New System.Drawing.Point(115, 55)
        Me.pn여신.Name = "pn여신"
        Me.pn여신.Size = New System.Drawing.Size(438, 28)
        Me.pn여신.TabIndex = 187
        '
        'cb일자기준
        '
        Me.cb일자기준.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb일자기준.FormattingEnabled = True
        Me.cb일자기준.Items.AddRange(New Object() {"청구일자", "매출일자"})
        Me.cb일자기준.Location = New System.Drawing.Point(202, 2)
        Me.cb일자기준.Name = "cb일자기준"
        Me.cb일자기준.Size = New System.Drawing.Size(101, 23)
        Me.cb일자기준.TabIndex = 187
        '
        'btn아이디등록
        '
        Me.btn아이디등록.BackColor = System.Drawing.Color.Transparent
        Me.btn아이디등록.Image = CType(resources.GetObject("btn아이디등록.Image"), System.Drawing.Image)
        Me.btn아이디등록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn아이디등록.Location = New System.Drawing.Point(308, 0)
        Me.btn아이디등록.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn아이디등록.Name = "btn아이디등록"
        Me.btn아이디등록.Size = New System.Drawing.Size(126, 28)
        Me.btn아이디등록.TabIndex = 184
        Me.btn아이디등록.Text = "아이디등록"
        Me.btn아이디등록.UseVisualStyleBackColor = False
        '
        'lb여신아이디
        '
        Me.lb여신아이디.AutoSize = True
        Me.lb여신아이디.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb여신아이디.ForeColor = System.Drawing.Color.Black
        Me.lb여신아이디.Location = New System.Drawing.Point(3, 7)
        Me.lb여신아이디.Name = "lb여신아이디"
        Me.lb여신아이디.Size = New System.Drawing.Size(78, 15)
        Me.lb여신아이디.TabIndex = 0
        Me.lb여신아이디.Text = "청구일자 :"
        '
        'pn카드사
        '
        Me.pn카드사.Controls.Add(Me.cb카드명)
        Me.pn카드사.Controls.Add(Me.btn카드등록)
        Me.pn카드사.Location = New System.Drawing.Point(115, 60)
        Me.pn카드사.Name = "pn카드사"
        Me.pn카드사.Size = New System.Drawing.Size(438, 29)
        Me.pn카드사.TabIndex = 187
        '
        'cb카드명
        '
        Me.cb카드명.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb카드명.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb카드명.FormattingEnabled = True
        Me.cb카드명.Items.AddRange(New Object() {"하나(외환)"})
        Me.cb카드명.Location = New System.Drawing.Point(0, 4)
        Me.cb카드명.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb카드명.Name = "cb카드명"
        Me.cb카드명.Size = New System.Drawing.Size(303, 23)
        Me.cb카드명.TabIndex = 181
        '
        'btn카드등록
        '
        Me.btn카드등록.BackColor = System.Drawing.Color.Transparent
        Me.btn카드등록.Image = CType(resources.GetObject("btn카드등록.Image"), System.Drawing.Image)
        Me.btn카드등록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn카드등록.Location = New System.Drawing.Point(309, 2)
        Me.btn카드등록.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn카드등록.Name = "btn카드등록"
        Me.btn카드등록.Size = New System.Drawing.Size(125, 28)
        Me.btn카드등록.TabIndex = 183
        Me.btn카드등록.Text = "비번등록"
        Me.btn카드등록.UseVisualStyleBackColor = False
        '
        'rb카드사
        '
        Me.rb카드사.AutoSize = True
        Me.rb카드사.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb카드사.Location = New System.Drawing.Point(288, 27)
        Me.rb카드사.Name = "rb카드사"
        Me.rb카드사.Size = New System.Drawing.Size(130, 21)
        Me.rb카드사.TabIndex = 190
        Me.rb카드사.Text = "카드사직접접속"
        Me.rb카드사.UseVisualStyleBackColor = True
        '
        'rb여신
        '
        Me.rb여신.AutoSize = True
        Me.rb여신.Checked = True
        Me.rb여신.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb여신.Location = New System.Drawing.Point(116, 27)
        Me.rb여신.Name = "rb여신"
        Me.rb여신.Size = New System.Drawing.Size(169, 21)
        Me.rb여신.TabIndex = 189
        Me.rb여신.TabStop = True
        Me.rb여신.Text = "여신금융협회접속"
        Me.rb여신.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button2.Location = New System.Drawing.Point(12, 23)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(98, 29)
        Me.Button2.TabIndex = 188
        Me.Button2.TabStop = False
        Me.Button2.Text = "이번주"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'lb조회일시
        '
        Me.lb조회일시.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb조회일시.AutoSize = True
        Me.lb조회일시.Location = New System.Drawing.Point(431, 0)
        Me.lb조회일시.Name = "lb조회일시"
        Me.lb조회일시.Size = New System.Drawing.Size(55, 15)
        Me.lb조회일시.TabIndex = 187
        Me.lb조회일시.Text = "조회일시"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button3.Location = New System.Drawing.Point(12, 97)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(98, 68)
        Me.Button3.TabIndex = 184
        Me.Button3.TabStop = False
        Me.Button3.Text = "이번달"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'pb시디
        '
        Me.pb시디.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb시디.BackColor = System.Drawing.Color.Transparent
        Me.pb시디.Image = CType(resources.GetObject("pb시디.Image"), System.Drawing.Image)
        Me.pb시디.Location = New System.Drawing.Point(519, 22)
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
        Me.bt저장된계좌조회.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장된계좌조회.ForeColor = System.Drawing.Color.White
        Me.bt저장된계좌조회.Image = CType(resources.GetObject("bt저장된계좌조회.Image"), System.Drawing.Image)
        Me.bt저장된계좌조회.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장된계좌조회.Location = New System.Drawing.Point(424, 134)
        Me.bt저장된계좌조회.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt저장된계좌조회.Name = "bt저장된계좌조회"
        Me.bt저장된계좌조회.Size = New System.Drawing.Size(125, 30)
        Me.bt저장된계좌조회.TabIndex = 180
        Me.bt저장된계좌조회.Text = "   저장된계좌조회"
        Me.bt저장된계좌조회.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.Location = New System.Drawing.Point(12, 60)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 29)
        Me.Button1.TabIndex = 182
        Me.Button1.TabStop = False
        Me.Button1.Text = "조회년월"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(211, 135)
        Me.bt전일.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 29)
        Me.bt전일.TabIndex = 68
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(163, 135)
        Me.bt전주.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 29)
        Me.bt전주.TabIndex = 67
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(325, 135)
        Me.bt금주.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 29)
        Me.bt금주.TabIndex = 63
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(115, 135)
        Me.bt전월.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 29)
        Me.bt전월.TabIndex = 62
        Me.bt전월.Text = "전월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(373, 135)
        Me.bt금월.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 29)
        Me.bt금월.TabIndex = 61
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt오늘.Location = New System.Drawing.Point(277, 135)
        Me.bt오늘.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 29)
        Me.bt오늘.TabIndex = 60
        Me.bt오늘.Text = "당일"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy년 MM월 dd일"
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(277, 100)
        Me.dt2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(141, 23)
        Me.dt2.TabIndex = 5
        '
        'dt1
        '
        Me.dt1.CustomFormat = "yyyy년 MM월 dd일"
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(115, 100)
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
        Me.bt계좌거래내역.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt계좌거래내역.ForeColor = System.Drawing.Color.White
        Me.bt계좌거래내역.Image = CType(resources.GetObject("bt계좌거래내역.Image"), System.Drawing.Image)
        Me.bt계좌거래내역.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt계좌거래내역.Location = New System.Drawing.Point(424, 98)
        Me.bt계좌거래내역.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt계좌거래내역.Name = "bt계좌거래내역"
        Me.bt계좌거래내역.Size = New System.Drawing.Size(125, 30)
        Me.bt계좌거래내역.TabIndex = 39
        Me.bt계좌거래내역.Text = "   승인내역조회"
        Me.bt계좌거래내역.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(258, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btDB검색)
        Me.Panel1.Controls.Add(Me.tb검색)
        Me.Panel1.Location = New System.Drawing.Point(15, 23)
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
        Me.btDB검색.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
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
        'fp
        '
        Me.fp.AccessibleDescription = "fpS, Sheet1, Row 0, Column 0, "
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 243)
        Me.fp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(1552, 452)
        Me.fp.TabIndex = 42
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance2
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.ColumnHeader.RowCount = 2
        Me.fpS.RowCount = 10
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
        Me.fpS.Rows.Get(0).Height = 26.0!
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lbPer
        '
        Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbPer.AutoSize = True
        Me.lbPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbPer.Location = New System.Drawing.Point(650, 722)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(17, 15)
        Me.lbPer.TabIndex = 198
        Me.lbPer.Text = "%"
        '
        'JProgressBar
        '
        Me.JProgressBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.JProgressBar.Location = New System.Drawing.Point(5, 719)
        Me.JProgressBar.Name = "JProgressBar"
        Me.JProgressBar.Size = New System.Drawing.Size(639, 23)
        Me.JProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.JProgressBar.TabIndex = 197
        '
        'bt액셀출력
        '
        Me.bt액셀출력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt액셀출력.BackColor = System.Drawing.Color.Transparent
        Me.bt액셀출력.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt액셀출력.Image = CType(resources.GetObject("bt액셀출력.Image"), System.Drawing.Image)
        Me.bt액셀출력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt액셀출력.Location = New System.Drawing.Point(1216, 714)
        Me.bt액셀출력.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt액셀출력.Name = "bt액셀출력"
        Me.bt액셀출력.Size = New System.Drawing.Size(122, 28)
        Me.bt액셀출력.TabIndex = 196
        Me.bt액셀출력.Text = "엑셀출력"
        Me.bt액셀출력.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt액셀출력.UseVisualStyleBackColor = False
        '
        'lb안내
        '
        Me.lb안내.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb안내.AutoSize = True
        Me.lb안내.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb안내.Location = New System.Drawing.Point(4, 701)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(31, 15)
        Me.lb안내.TabIndex = 195
        Me.lb안내.Text = "안내"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb검색)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(858, 58)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(255, 64)
        Me.GroupBox1.TabIndex = 199
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "검색"
        '
        'cb검색
        '
        Me.cb검색.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb검색.FormattingEnabled = True
        Me.cb검색.ItemHeight = 15
        Me.cb검색.Location = New System.Drawing.Point(162, 25)
        Me.cb검색.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb검색.MaxDropDownItems = 50
        Me.cb검색.Name = "cb검색"
        Me.cb검색.Size = New System.Drawing.Size(79, 23)
        Me.cb검색.TabIndex = 219
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(1112, 714)
        Me.Button6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(98, 28)
        Me.Button6.TabIndex = 187
        Me.Button6.Text = "삭제"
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
        Me.Panel2.Controls.Add(Me.btn입력초기화)
        Me.Panel2.Controls.Add(Me.btn설정)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.btn도움말)
        Me.Panel2.Controls.Add(Me.btnHistory)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.lb회사정보)
        Me.Panel2.Controls.Add(Me.btn회사변경)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1551, 51)
        Me.Panel2.TabIndex = 200
        '
        'btn입력초기화
        '
        Me.btn입력초기화.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn입력초기화.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn입력초기화.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn입력초기화.FlatAppearance.BorderSize = 0
        Me.btn입력초기화.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn입력초기화.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn입력초기화.ForeColor = System.Drawing.Color.White
        Me.btn입력초기화.Image = CType(resources.GetObject("btn입력초기화.Image"), System.Drawing.Image)
        Me.btn입력초기화.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn입력초기화.Location = New System.Drawing.Point(1032, 0)
        Me.btn입력초기화.Name = "btn입력초기화"
        Me.btn입력초기화.Size = New System.Drawing.Size(102, 51)
        Me.btn입력초기화.TabIndex = 220
        Me.btn입력초기화.Text = " 설정초기화"
        Me.btn입력초기화.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn입력초기화.UseVisualStyleBackColor = False
        '
        'btn설정
        '
        Me.btn설정.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn설정.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn설정.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn설정.FlatAppearance.BorderSize = 0
        Me.btn설정.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn설정.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn설정.ForeColor = System.Drawing.Color.White
        Me.btn설정.Image = CType(resources.GetObject("btn설정.Image"), System.Drawing.Image)
        Me.btn설정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn설정.Location = New System.Drawing.Point(1140, 0)
        Me.btn설정.Name = "btn설정"
        Me.btn설정.Size = New System.Drawing.Size(80, 51)
        Me.btn설정.TabIndex = 215
        Me.btn설정.Text = " 설정"
        Me.btn설정.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn설정.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.Location = New System.Drawing.Point(285, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 15)
        Me.Label4.TabIndex = 213
        Me.Label4.Text = "단축키"
        Me.Label4.Visible = False
        '
        'btn도움말
        '
        Me.btn도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn도움말.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn도움말.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn도움말.FlatAppearance.BorderSize = 0
        Me.btn도움말.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn도움말.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn도움말.ForeColor = System.Drawing.Color.White
        Me.btn도움말.Image = CType(resources.GetObject("btn도움말.Image"), System.Drawing.Image)
        Me.btn도움말.Location = New System.Drawing.Point(1452, 0)
        Me.btn도움말.Name = "btn도움말"
        Me.btn도움말.Size = New System.Drawing.Size(88, 51)
        Me.btn도움말.TabIndex = 168
        Me.btn도움말.Text = "   도움말"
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
        Me.btnHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnHistory.ForeColor = System.Drawing.Color.White
        Me.btnHistory.Image = CType(resources.GetObject("btnHistory.Image"), System.Drawing.Image)
        Me.btnHistory.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHistory.Location = New System.Drawing.Point(1226, 0)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(107, 51)
        Me.btnHistory.TabIndex = 166
        Me.btnHistory.Text = "   Ver125.0"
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
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(9, 8)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(49, 36)
        Me.Button7.TabIndex = 164
        Me.Button7.UseVisualStyleBackColor = True
        '
        'lb회사정보
        '
        Me.lb회사정보.AutoSize = True
        Me.lb회사정보.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb회사정보.ForeColor = System.Drawing.Color.White
        Me.lb회사정보.Location = New System.Drawing.Point(62, 18)
        Me.lb회사정보.Name = "lb회사정보"
        Me.lb회사정보.Size = New System.Drawing.Size(39, 20)
        Me.lb회사정보.TabIndex = 163
        Me.lb회사정보.Text = "Bird"
        '
        'btn회사변경
        '
        Me.btn회사변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn회사변경.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn회사변경.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn회사변경.FlatAppearance.BorderSize = 0
        Me.btn회사변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn회사변경.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn회사변경.ForeColor = System.Drawing.Color.White
        Me.btn회사변경.Image = CType(resources.GetObject("btn회사변경.Image"), System.Drawing.Image)
        Me.btn회사변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn회사변경.Location = New System.Drawing.Point(1339, 0)
        Me.btn회사변경.Name = "btn회사변경"
        Me.btn회사변경.Size = New System.Drawing.Size(107, 51)
        Me.btn회사변경.TabIndex = 162
        Me.btn회사변경.Text = "   회사변경"
        Me.btn회사변경.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn회사변경.UseVisualStyleBackColor = False
        '
        'chk전표입력숨기기
        '
        Me.chk전표입력숨기기.AutoSize = True
        Me.chk전표입력숨기기.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk전표입력숨기기.ForeColor = System.Drawing.Color.Black
        Me.chk전표입력숨기기.Location = New System.Drawing.Point(148, 58)
        Me.chk전표입력숨기기.Name = "chk전표입력숨기기"
        Me.chk전표입력숨기기.Size = New System.Drawing.Size(114, 19)
        Me.chk전표입력숨기기.TabIndex = 212
        Me.chk전표입력숨기기.Text = "전표입력숨기기"
        Me.chk전표입력숨기기.UseVisualStyleBackColor = True
        '
        'btn거래처자동매칭
        '
        Me.btn거래처자동매칭.BackColor = System.Drawing.Color.Transparent
        Me.btn거래처자동매칭.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn거래처자동매칭.FlatAppearance.BorderSize = 0
        Me.btn거래처자동매칭.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn거래처자동매칭.ForeColor = System.Drawing.Color.Black
        Me.btn거래처자동매칭.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn거래처자동매칭.Location = New System.Drawing.Point(16, 119)
        Me.btn거래처자동매칭.Name = "btn거래처자동매칭"
        Me.btn거래처자동매칭.Size = New System.Drawing.Size(120, 43)
        Me.btn거래처자동매칭.TabIndex = 216
        Me.btn거래처자동매칭.Text = "거래처매칭"
        Me.btn거래처자동매칭.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn거래처자동매칭.UseVisualStyleBackColor = False
        '
        'btn받을카드매칭
        '
        Me.btn받을카드매칭.BackColor = System.Drawing.Color.Transparent
        Me.btn받을카드매칭.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn받을카드매칭.FlatAppearance.BorderSize = 0
        Me.btn받을카드매칭.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn받을카드매칭.ForeColor = System.Drawing.Color.Black
        Me.btn받을카드매칭.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn받을카드매칭.Location = New System.Drawing.Point(16, 119)
        Me.btn받을카드매칭.Name = "btn받을카드매칭"
        Me.btn받을카드매칭.Size = New System.Drawing.Size(120, 43)
        Me.btn받을카드매칭.TabIndex = 215
        Me.btn받을카드매칭.Text = "타입매칭"
        Me.btn받을카드매칭.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn받을카드매칭.UseVisualStyleBackColor = False
        '
        'lb카드내역안내
        '
        Me.lb카드내역안내.AutoSize = True
        Me.lb카드내역안내.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb카드내역안내.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb카드내역안내.Location = New System.Drawing.Point(259, 437)
        Me.lb카드내역안내.Name = "lb카드내역안내"
        Me.lb카드내역안내.Size = New System.Drawing.Size(527, 20)
        Me.lb카드내역안내.TabIndex = 201
        Me.lb카드내역안내.Text = "좀더 정확한 승인금액 반영을 원할 시 사전 등록한 매입처 전표 를 카드 취소건에 연결 지정해주시기 바랍니"
        Me.lb카드내역안내.Visible = False
        '
        'btn매출일괄
        '
        Me.btn매출일괄.BackColor = System.Drawing.Color.Transparent
        Me.btn매출일괄.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn매출일괄.ForeColor = System.Drawing.Color.Black
        Me.btn매출일괄.Image = CType(resources.GetObject("btn매출일괄.Image"), System.Drawing.Image)
        Me.btn매출일괄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn매출일괄.Location = New System.Drawing.Point(142, 120)
        Me.btn매출일괄.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn매출일괄.Name = "btn매출일괄"
        Me.btn매출일괄.Size = New System.Drawing.Size(120, 43)
        Me.btn매출일괄.TabIndex = 210
        Me.btn매출일괄.Text = "   기준반영"
        Me.btn매출일괄.UseVisualStyleBackColor = False
        '
        'chk한전표
        '
        Me.chk한전표.AutoSize = True
        Me.chk한전표.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk한전표.Location = New System.Drawing.Point(16, 33)
        Me.chk한전표.Name = "chk한전표"
        Me.chk한전표.Size = New System.Drawing.Size(126, 19)
        Me.chk한전표.TabIndex = 211
        Me.chk한전표.Text = "전표 한줄로 묶기"
        Me.chk한전표.UseVisualStyleBackColor = True
        '
        'chk수수료반영여부
        '
        Me.chk수수료반영여부.AutoSize = True
        Me.chk수수료반영여부.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk수수료반영여부.Location = New System.Drawing.Point(148, 33)
        Me.chk수수료반영여부.Name = "chk수수료반영여부"
        Me.chk수수료반영여부.Size = New System.Drawing.Size(114, 19)
        Me.chk수수료반영여부.TabIndex = 214
        Me.chk수수료반영여부.Text = "수수료 미 반영"
        Me.chk수수료반영여부.UseVisualStyleBackColor = True
        '
        'btn가수금제외
        '
        Me.btn가수금제외.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn가수금제외.BackColor = System.Drawing.Color.Transparent
        Me.btn가수금제외.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn가수금제외.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn가수금제외.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn가수금제외.Location = New System.Drawing.Point(1344, 714)
        Me.btn가수금제외.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn가수금제외.Name = "btn가수금제외"
        Me.btn가수금제외.Size = New System.Drawing.Size(104, 28)
        Me.btn가수금제외.TabIndex = 215
        Me.btn가수금제외.Text = "가수금제외"
        Me.btn가수금제외.UseVisualStyleBackColor = False
        '
        'bt전표연결
        '
        Me.bt전표연결.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전표연결.BackColor = System.Drawing.Color.Transparent
        Me.bt전표연결.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전표연결.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt전표연결.Image = CType(resources.GetObject("bt전표연결.Image"), System.Drawing.Image)
        Me.bt전표연결.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전표연결.Location = New System.Drawing.Point(1023, 714)
        Me.bt전표연결.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bt전표연결.Name = "bt전표연결"
        Me.bt전표연결.Size = New System.Drawing.Size(83, 28)
        Me.bt전표연결.TabIndex = 216
        Me.bt전표연결.Text = "전표연결"
        Me.bt전표연결.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt전표연결.UseVisualStyleBackColor = False
        Me.bt전표연결.Visible = False
        '
        'chk카드대장
        '
        Me.chk카드대장.AutoSize = True
        Me.chk카드대장.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk카드대장.Location = New System.Drawing.Point(16, 58)
        Me.chk카드대장.Name = "chk카드대장"
        Me.chk카드대장.Size = New System.Drawing.Size(102, 19)
        Me.chk카드대장.TabIndex = 217
        Me.chk카드대장.Text = "카드대장입력"
        Me.chk카드대장.UseVisualStyleBackColor = True
        '
        'btn전표지정해지
        '
        Me.btn전표지정해지.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn전표지정해지.BackColor = System.Drawing.Color.Transparent
        Me.btn전표지정해지.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn전표지정해지.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn전표지정해지.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn전표지정해지.Location = New System.Drawing.Point(1454, 715)
        Me.btn전표지정해지.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn전표지정해지.Name = "btn전표지정해지"
        Me.btn전표지정해지.Size = New System.Drawing.Size(87, 28)
        Me.btn전표지정해지.TabIndex = 218
        Me.btn전표지정해지.Text = "지정해지"
        Me.btn전표지정해지.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chk다중선택)
        Me.GroupBox2.Controls.Add(Me.chk한전표)
        Me.GroupBox2.Controls.Add(Me.btn거래처자동매칭)
        Me.GroupBox2.Controls.Add(Me.chk수수료반영여부)
        Me.GroupBox2.Controls.Add(Me.chk카드대장)
        Me.GroupBox2.Controls.Add(Me.btn받을카드매칭)
        Me.GroupBox2.Controls.Add(Me.btn매출일괄)
        Me.GroupBox2.Controls.Add(Me.chk전표입력숨기기)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(574, 58)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(278, 178)
        Me.GroupBox2.TabIndex = 219
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "옵션"
        '
        'chk다중선택
        '
        Me.chk다중선택.AutoSize = True
        Me.chk다중선택.Location = New System.Drawing.Point(16, 83)
        Me.chk다중선택.Name = "chk다중선택"
        Me.chk다중선택.Size = New System.Drawing.Size(74, 19)
        Me.chk다중선택.TabIndex = 218
        Me.chk다중선택.Text = "다중선택"
        Me.chk다중선택.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.lb총가수금_건수)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.lb총취소_건수)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.lb총매입_건수)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.lb총건수)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.lb총_건수)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.lb총취소금액)
        Me.Panel3.Controls.Add(Me.lb총가수금)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.lb가수금)
        Me.Panel3.Controls.Add(Me.lb총금액)
        Me.Panel3.Controls.Add(Me.lb총매입금액)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Location = New System.Drawing.Point(1167, 69)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(362, 135)
        Me.Panel3.TabIndex = 220
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label18.Location = New System.Drawing.Point(325, 76)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 17)
        Me.Label18.TabIndex = 220
        Me.Label18.Text = "건"
        '
        'lb총가수금_건수
        '
        Me.lb총가수금_건수.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총가수금_건수.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb총가수금_건수.Location = New System.Drawing.Point(255, 76)
        Me.lb총가수금_건수.Name = "lb총가수금_건수"
        Me.lb총가수금_건수.Size = New System.Drawing.Size(64, 17)
        Me.lb총가수금_건수.TabIndex = 219
        Me.lb총가수금_건수.Text = "총 건수"
        Me.lb총가수금_건수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label16.Location = New System.Drawing.Point(325, 54)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 17)
        Me.Label16.TabIndex = 218
        Me.Label16.Text = "건"
        '
        'lb총취소_건수
        '
        Me.lb총취소_건수.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총취소_건수.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb총취소_건수.Location = New System.Drawing.Point(255, 54)
        Me.lb총취소_건수.Name = "lb총취소_건수"
        Me.lb총취소_건수.Size = New System.Drawing.Size(64, 17)
        Me.lb총취소_건수.TabIndex = 217
        Me.lb총취소_건수.Text = "총 건수"
        Me.lb총취소_건수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label12.Location = New System.Drawing.Point(325, 33)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 17)
        Me.Label12.TabIndex = 216
        Me.Label12.Text = "건"
        '
        'lb총매입_건수
        '
        Me.lb총매입_건수.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총매입_건수.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb총매입_건수.Location = New System.Drawing.Point(255, 33)
        Me.lb총매입_건수.Name = "lb총매입_건수"
        Me.lb총매입_건수.Size = New System.Drawing.Size(64, 17)
        Me.lb총매입_건수.TabIndex = 215
        Me.lb총매입_건수.Text = "총 건수"
        Me.lb총매입_건수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label15.Location = New System.Drawing.Point(325, 107)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 17)
        Me.Label15.TabIndex = 214
        Me.Label15.Text = "건"
        '
        'lb총건수
        '
        Me.lb총건수.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총건수.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb총건수.Location = New System.Drawing.Point(246, 95)
        Me.lb총건수.Name = "lb총건수"
        Me.lb총건수.Size = New System.Drawing.Size(73, 34)
        Me.lb총건수.TabIndex = 213
        Me.lb총건수.Text = "12341"
        Me.lb총건수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label13.Location = New System.Drawing.Point(214, 107)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(26, 17)
        Me.Label13.TabIndex = 212
        Me.Label13.Text = "합"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label11.Location = New System.Drawing.Point(325, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 17)
        Me.Label11.TabIndex = 211
        Me.Label11.Text = "건"
        '
        'lb총_건수
        '
        Me.lb총_건수.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총_건수.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb총_건수.Location = New System.Drawing.Point(255, 11)
        Me.lb총_건수.Name = "lb총_건수"
        Me.lb총_건수.Size = New System.Drawing.Size(64, 17)
        Me.lb총_건수.TabIndex = 210
        Me.lb총_건수.Text = "총 건수"
        Me.lb총_건수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label9.Location = New System.Drawing.Point(228, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 17)
        Me.Label9.TabIndex = 209
        Me.Label9.Text = "건"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.Location = New System.Drawing.Point(228, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 17)
        Me.Label10.TabIndex = 208
        Me.Label10.Text = "건"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label8.Location = New System.Drawing.Point(228, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 17)
        Me.Label8.TabIndex = 207
        Me.Label8.Text = "건"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(228, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 17)
        Me.Label3.TabIndex = 206
        Me.Label3.Text = "건"
        '
        'lb총취소금액
        '
        Me.lb총취소금액.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총취소금액.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(6, Byte), Integer))
        Me.lb총취소금액.Location = New System.Drawing.Point(80, 54)
        Me.lb총취소금액.Name = "lb총취소금액"
        Me.lb총취소금액.Size = New System.Drawing.Size(142, 17)
        Me.lb총취소금액.TabIndex = 192
        Me.lb총취소금액.Text = "991,681"
        Me.lb총취소금액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb총가수금
        '
        Me.lb총가수금.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총가수금.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.lb총가수금.Location = New System.Drawing.Point(77, 74)
        Me.lb총가수금.Name = "lb총가수금"
        Me.lb총가수금.Size = New System.Drawing.Size(145, 17)
        Me.lb총가수금.TabIndex = 189
        Me.lb총가수금.Text = "991,681"
        Me.lb총가수금.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 17)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "취소금액:"
        '
        'lb가수금
        '
        Me.lb가수금.AutoSize = True
        Me.lb가수금.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb가수금.Location = New System.Drawing.Point(11, 76)
        Me.lb가수금.Name = "lb가수금"
        Me.lb가수금.Size = New System.Drawing.Size(70, 17)
        Me.lb가수금.TabIndex = 190
        Me.lb가수금.Text = "가수금액:"
        '
        'lb총금액
        '
        Me.lb총금액.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총금액.ForeColor = System.Drawing.Color.Black
        Me.lb총금액.Location = New System.Drawing.Point(80, 11)
        Me.lb총금액.Name = "lb총금액"
        Me.lb총금액.Size = New System.Drawing.Size(142, 17)
        Me.lb총금액.TabIndex = 188
        Me.lb총금액.Text = "991,681"
        Me.lb총금액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb총매입금액
        '
        Me.lb총매입금액.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총매입금액.ForeColor = System.Drawing.Color.OrangeRed
        Me.lb총매입금액.Location = New System.Drawing.Point(80, 33)
        Me.lb총매입금액.Name = "lb총매입금액"
        Me.lb총매입금액.Size = New System.Drawing.Size(142, 17)
        Me.lb총매입금액.TabIndex = 178
        Me.lb총매입금액.Text = "991,681"
        Me.lb총매입금액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 17)
        Me.Label1.TabIndex = 187
        Me.Label1.Text = "총액합계:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 17)
        Me.Label5.TabIndex = 186
        Me.Label5.Text = "매입금액:"
        '
        'lb거래처중복
        '
        Me.lb거래처중복.AutoSize = True
        Me.lb거래처중복.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb거래처중복.Location = New System.Drawing.Point(919, 146)
        Me.lb거래처중복.Name = "lb거래처중복"
        Me.lb거래처중복.Size = New System.Drawing.Size(92, 13)
        Me.lb거래처중복.TabIndex = 225
        Me.lb거래처중복.Text = "거래처 중복표시"
        Me.lb거래처중복.Visible = False
        '
        'lbColor거래처중복
        '
        Me.lbColor거래처중복.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lbColor거래처중복.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.lbColor거래처중복.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MistyRose
        Me.lbColor거래처중복.FlatAppearance.MouseOverBackColor = System.Drawing.Color.MistyRose
        Me.lbColor거래처중복.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbColor거래처중복.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbColor거래처중복.Location = New System.Drawing.Point(873, 141)
        Me.lbColor거래처중복.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lbColor거래처중복.Name = "lbColor거래처중복"
        Me.lbColor거래처중복.Size = New System.Drawing.Size(40, 20)
        Me.lbColor거래처중복.TabIndex = 224
        Me.lbColor거래처중복.TabStop = False
        Me.lbColor거래처중복.UseVisualStyleBackColor = False
        Me.lbColor거래처중복.Visible = False
        '
        'J_LandefenCard1906
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1552, 750)
        Me.Controls.Add(Me.lb거래처중복)
        Me.Controls.Add(Me.lbColor거래처중복)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btn전표지정해지)
        Me.Controls.Add(Me.bt전표연결)
        Me.Controls.Add(Me.btn가수금제외)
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
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1438, 789)
        Me.Name = "J_LandefenCard1906"
        Me.Text = "알디스 Business 국민 Card Sum1906.23 :: 타임 올리브"
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        CType(Me.fpCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpCopyS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn여신.ResumeLayout(False)
        Me.pn여신.PerformLayout()
        Me.pn카드사.ResumeLayout(False)
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
