Partial Public Class XCARD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XCARD))
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.cb정렬 = New System.Windows.Forms.ComboBox
        Me.gb검색 = New System.Windows.Forms.GroupBox
        Me.bt더미 = New System.Windows.Forms.Button
        Me.rd전체보기 = New System.Windows.Forms.RadioButton
        Me.rd매출만 = New System.Windows.Forms.RadioButton
        Me.rd매입만 = New System.Windows.Forms.RadioButton
        Me.bt승인일이후읽기 = New System.Windows.Forms.Button
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.bt검색 = New System.Windows.Forms.Button
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.gb입력 = New System.Windows.Forms.GroupBox
        Me.tb매입사 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.bt영세 = New System.Windows.Forms.Button
        Me.gb현금영수증 = New System.Windows.Forms.GroupBox
        Me.rd소득공제 = New System.Windows.Forms.RadioButton
        Me.rd지출증빙 = New System.Windows.Forms.RadioButton
        Me.UpDown부가세 = New System.Windows.Forms.NumericUpDown
        Me.tb부가세 = New System.Windows.Forms.TextBox
        Me.tb면세금액 = New System.Windows.Forms.TextBox
        Me.bt면세금액 = New System.Windows.Forms.Button
        Me.bt승인및취소요청 = New System.Windows.Forms.Button
        Me.bt상태 = New System.Windows.Forms.Button
        Me.gb신용현금 = New System.Windows.Forms.GroupBox
        Me.cb매입용카드구분 = New System.Windows.Forms.ComboBox
        Me.rd신용카드 = New System.Windows.Forms.RadioButton
        Me.rd현금영수증 = New System.Windows.Forms.RadioButton
        Me.Button5 = New System.Windows.Forms.Button
        Me.tb단말기번호 = New System.Windows.Forms.TextBox
        Me.gb승인 = New System.Windows.Forms.GroupBox
        Me.rd환불 = New System.Windows.Forms.RadioButton
        Me.rd승인 = New System.Windows.Forms.RadioButton
        Me.rd승인취소 = New System.Windows.Forms.RadioButton
        Me.tb사업번호 = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.tb승인취소시각 = New System.Windows.Forms.TextBox
        Me.bt승인취소일시 = New System.Windows.Forms.Button
        Me.dt승인취소일 = New System.Windows.Forms.DateTimePicker
        Me.tb봉사료 = New System.Windows.Forms.TextBox
        Me.bt봉사료 = New System.Windows.Forms.Button
        Me.tb승인시각 = New System.Windows.Forms.TextBox
        Me.cb할부개월수 = New System.Windows.Forms.ComboBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.bt부가세 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.tb카드회사 = New System.Windows.Forms.TextBox
        Me.tb과세금액 = New System.Windows.Forms.TextBox
        Me.tb비고 = New System.Windows.Forms.TextBox
        Me.bt과세금액 = New System.Windows.Forms.Button
        Me.gb매출매입 = New System.Windows.Forms.GroupBox
        Me.rd매출 = New System.Windows.Forms.RadioButton
        Me.rd매입 = New System.Windows.Forms.RadioButton
        Me.tb승인번호 = New System.Windows.Forms.TextBox
        Me.bt승인번호 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.tb승인금액 = New System.Windows.Forms.TextBox
        Me.bt승인금액 = New System.Windows.Forms.Button
        Me.tb카드번호 = New System.Windows.Forms.TextBox
        Me.bt카드번호 = New System.Windows.Forms.Button
        Me.bt승인일시 = New System.Windows.Forms.Button
        Me.dt승인일 = New System.Windows.Forms.DateTimePicker
        Me.gb과세면세 = New System.Windows.Forms.GroupBox
        Me.rd영세 = New System.Windows.Forms.RadioButton
        Me.rd면세 = New System.Windows.Forms.RadioButton
        Me.rd과세 = New System.Windows.Forms.RadioButton
        Me.bt추가 = New System.Windows.Forms.Button
        Me.bt수정 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt카드대장인쇄 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ck추가시공백으로초기화 = New System.Windows.Forms.CheckBox
        Me.bt로고저장 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt미니영수증인쇄 = New System.Windows.Forms.Button
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm사용사업자변경 = New System.Windows.Forms.MenuItem
        Me.rb경비기타 = New System.Windows.Forms.RadioButton
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb검색.SuspendLayout()
        Me.gb입력.SuspendLayout()
        Me.gb현금영수증.SuspendLayout()
        CType(Me.UpDown부가세, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb신용현금.SuspendLayout()
        Me.gb승인.SuspendLayout()
        Me.gb매출매입.SuspendLayout()
        Me.gb과세면세.SuspendLayout()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = "SO_OrderEntry          "
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(8, 8)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(944, 71)
        Me.fp.TabIndex = 36
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "SheetO"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cb정렬
        '
        Me.cb정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb정렬.Location = New System.Drawing.Point(13, 123)
        Me.cb정렬.Name = "cb정렬"
        Me.cb정렬.Size = New System.Drawing.Size(96, 20)
        Me.cb정렬.TabIndex = 0
        '
        'gb검색
        '
        Me.gb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb검색.Controls.Add(Me.bt더미)
        Me.gb검색.Controls.Add(Me.rd전체보기)
        Me.gb검색.Controls.Add(Me.rd매출만)
        Me.gb검색.Controls.Add(Me.rd매입만)
        Me.gb검색.Controls.Add(Me.bt승인일이후읽기)
        Me.gb검색.Controls.Add(Me.dt1)
        Me.gb검색.Controls.Add(Me.Label5)
        Me.gb검색.Controls.Add(Me.bt검색)
        Me.gb검색.Controls.Add(Me.tb검색)
        Me.gb검색.Controls.Add(Me.cb정렬)
        Me.gb검색.Location = New System.Drawing.Point(673, 136)
        Me.gb검색.Name = "gb검색"
        Me.gb검색.Size = New System.Drawing.Size(281, 158)
        Me.gb검색.TabIndex = 38
        Me.gb검색.TabStop = False
        Me.gb검색.Text = "검색 및 정렬"
        '
        'bt더미
        '
        Me.bt더미.Location = New System.Drawing.Point(148, 103)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(43, 24)
        Me.bt더미.TabIndex = 162
        Me.bt더미.Text = "더미"
        Me.bt더미.UseVisualStyleBackColor = True
        Me.bt더미.Visible = False
        '
        'rd전체보기
        '
        Me.rd전체보기.Checked = True
        Me.rd전체보기.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd전체보기.Location = New System.Drawing.Point(27, 31)
        Me.rd전체보기.Name = "rd전체보기"
        Me.rd전체보기.Size = New System.Drawing.Size(81, 18)
        Me.rd전체보기.TabIndex = 84
        Me.rd전체보기.TabStop = True
        Me.rd전체보기.Text = "전체보기"
        '
        'rd매출만
        '
        Me.rd매출만.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd매출만.Location = New System.Drawing.Point(114, 31)
        Me.rd매출만.Name = "rd매출만"
        Me.rd매출만.Size = New System.Drawing.Size(69, 18)
        Me.rd매출만.TabIndex = 82
        Me.rd매출만.Text = "매출만"
        '
        'rd매입만
        '
        Me.rd매입만.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd매입만.Location = New System.Drawing.Point(189, 31)
        Me.rd매입만.Name = "rd매입만"
        Me.rd매입만.Size = New System.Drawing.Size(70, 18)
        Me.rd매입만.TabIndex = 83
        Me.rd매입만.Text = "매입만"
        '
        'bt승인일이후읽기
        '
        Me.bt승인일이후읽기.BackColor = System.Drawing.Color.Transparent
        Me.bt승인일이후읽기.Image = CType(resources.GetObject("bt승인일이후읽기.Image"), System.Drawing.Image)
        Me.bt승인일이후읽기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt승인일이후읽기.Location = New System.Drawing.Point(125, 71)
        Me.bt승인일이후읽기.Name = "bt승인일이후읽기"
        Me.bt승인일이후읽기.Size = New System.Drawing.Size(141, 32)
        Me.bt승인일이후읽기.TabIndex = 81
        Me.bt승인일이후읽기.Text = "승인일 이후 읽기"
        Me.bt승인일이후읽기.UseVisualStyleBackColor = False
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy-MM-dd"
        Me.dt1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(13, 75)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(96, 21)
        Me.dt1.TabIndex = 79
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(109, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 13)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "일"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(197, 112)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(69, 40)
        Me.bt검색.TabIndex = 0
        Me.bt검색.Text = "검색"
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(117, 123)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(74, 21)
        Me.tb검색.TabIndex = 1
        '
        'bt양식변경
        '
        Me.bt양식변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Image = CType(resources.GetObject("bt양식변경.Image"), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(856, 101)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(96, 31)
        Me.bt양식변경.TabIndex = 161
        Me.bt양식변경.Text = "그리드변경"
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(585, 350)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(80, 40)
        Me.bt종료.TabIndex = 4
        Me.bt종료.Text = "종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'gb입력
        '
        Me.gb입력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb입력.Controls.Add(Me.tb매입사)
        Me.gb입력.Controls.Add(Me.Button1)
        Me.gb입력.Controls.Add(Me.bt영세)
        Me.gb입력.Controls.Add(Me.gb현금영수증)
        Me.gb입력.Controls.Add(Me.UpDown부가세)
        Me.gb입력.Controls.Add(Me.tb부가세)
        Me.gb입력.Controls.Add(Me.tb면세금액)
        Me.gb입력.Controls.Add(Me.bt면세금액)
        Me.gb입력.Controls.Add(Me.bt승인및취소요청)
        Me.gb입력.Controls.Add(Me.bt상태)
        Me.gb입력.Controls.Add(Me.gb신용현금)
        Me.gb입력.Controls.Add(Me.Button5)
        Me.gb입력.Controls.Add(Me.tb단말기번호)
        Me.gb입력.Controls.Add(Me.gb승인)
        Me.gb입력.Controls.Add(Me.tb사업번호)
        Me.gb입력.Controls.Add(Me.Button3)
        Me.gb입력.Controls.Add(Me.tb승인취소시각)
        Me.gb입력.Controls.Add(Me.bt승인취소일시)
        Me.gb입력.Controls.Add(Me.dt승인취소일)
        Me.gb입력.Controls.Add(Me.tb봉사료)
        Me.gb입력.Controls.Add(Me.bt봉사료)
        Me.gb입력.Controls.Add(Me.tb승인시각)
        Me.gb입력.Controls.Add(Me.cb할부개월수)
        Me.gb입력.Controls.Add(Me.Button10)
        Me.gb입력.Controls.Add(Me.bt부가세)
        Me.gb입력.Controls.Add(Me.Button9)
        Me.gb입력.Controls.Add(Me.tb카드회사)
        Me.gb입력.Controls.Add(Me.tb과세금액)
        Me.gb입력.Controls.Add(Me.tb비고)
        Me.gb입력.Controls.Add(Me.bt과세금액)
        Me.gb입력.Controls.Add(Me.gb매출매입)
        Me.gb입력.Controls.Add(Me.tb승인번호)
        Me.gb입력.Controls.Add(Me.bt승인번호)
        Me.gb입력.Controls.Add(Me.tb거래처)
        Me.gb입력.Controls.Add(Me.bt거래처)
        Me.gb입력.Controls.Add(Me.tb승인금액)
        Me.gb입력.Controls.Add(Me.bt승인금액)
        Me.gb입력.Controls.Add(Me.tb카드번호)
        Me.gb입력.Controls.Add(Me.bt카드번호)
        Me.gb입력.Controls.Add(Me.bt승인일시)
        Me.gb입력.Controls.Add(Me.dt승인일)
        Me.gb입력.Location = New System.Drawing.Point(8, 85)
        Me.gb입력.Name = "gb입력"
        Me.gb입력.Size = New System.Drawing.Size(562, 308)
        Me.gb입력.TabIndex = 0
        Me.gb입력.TabStop = False
        Me.gb입력.Text = "입력영역"
        '
        'tb매입사
        '
        Me.tb매입사.Enabled = False
        Me.tb매입사.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb매입사.Location = New System.Drawing.Point(392, 220)
        Me.tb매입사.Name = "tb매입사"
        Me.tb매입사.Size = New System.Drawing.Size(160, 21)
        Me.tb매입사.TabIndex = 190
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(296, 220)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 23)
        Me.Button1.TabIndex = 191
        Me.Button1.TabStop = False
        Me.Button1.Text = "매입사"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt영세
        '
        Me.bt영세.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt영세.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt영세.Location = New System.Drawing.Point(78, 219)
        Me.bt영세.Name = "bt영세"
        Me.bt영세.Size = New System.Drawing.Size(19, 23)
        Me.bt영세.TabIndex = 188
        Me.bt영세.TabStop = False
        Me.bt영세.Text = "*"
        Me.bt영세.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.bt영세, "영세율적용으로 전환")
        '
        'gb현금영수증
        '
        Me.gb현금영수증.Controls.Add(Me.rd소득공제)
        Me.gb현금영수증.Controls.Add(Me.rd지출증빙)
        Me.gb현금영수증.Location = New System.Drawing.Point(107, 82)
        Me.gb현금영수증.Name = "gb현금영수증"
        Me.gb현금영수증.Size = New System.Drawing.Size(183, 39)
        Me.gb현금영수증.TabIndex = 185
        Me.gb현금영수증.TabStop = False
        '
        'rd소득공제
        '
        Me.rd소득공제.Checked = True
        Me.rd소득공제.Location = New System.Drawing.Point(6, 15)
        Me.rd소득공제.Name = "rd소득공제"
        Me.rd소득공제.Size = New System.Drawing.Size(73, 18)
        Me.rd소득공제.TabIndex = 0
        Me.rd소득공제.TabStop = True
        Me.rd소득공제.Text = "소득공제"
        '
        'rd지출증빙
        '
        Me.rd지출증빙.Location = New System.Drawing.Point(92, 15)
        Me.rd지출증빙.Name = "rd지출증빙"
        Me.rd지출증빙.Size = New System.Drawing.Size(84, 18)
        Me.rd지출증빙.TabIndex = 1
        Me.rd지출증빙.Text = "지출증빙"
        '
        'UpDown부가세
        '
        Me.UpDown부가세.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UpDown부가세.Font = New System.Drawing.Font("굴림", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UpDown부가세.Location = New System.Drawing.Point(265, 217)
        Me.UpDown부가세.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.UpDown부가세.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.UpDown부가세.Name = "UpDown부가세"
        Me.UpDown부가세.Size = New System.Drawing.Size(18, 35)
        Me.UpDown부가세.TabIndex = 182
        '
        'tb부가세
        '
        Me.tb부가세.Location = New System.Drawing.Point(105, 222)
        Me.tb부가세.Name = "tb부가세"
        Me.tb부가세.ReadOnly = True
        Me.tb부가세.Size = New System.Drawing.Size(160, 21)
        Me.tb부가세.TabIndex = 181
        Me.tb부가세.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb면세금액
        '
        Me.tb면세금액.Location = New System.Drawing.Point(105, 248)
        Me.tb면세금액.Name = "tb면세금액"
        Me.tb면세금액.Size = New System.Drawing.Size(160, 21)
        Me.tb면세금액.TabIndex = 179
        Me.tb면세금액.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt면세금액
        '
        Me.bt면세금액.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt면세금액.ForeColor = System.Drawing.Color.Blue
        Me.bt면세금액.Location = New System.Drawing.Point(9, 248)
        Me.bt면세금액.Name = "bt면세금액"
        Me.bt면세금액.Size = New System.Drawing.Size(88, 23)
        Me.bt면세금액.TabIndex = 180
        Me.bt면세금액.TabStop = False
        Me.bt면세금액.Text = "면세금액"
        Me.bt면세금액.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt승인및취소요청
        '
        Me.bt승인및취소요청.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt승인및취소요청.BackColor = System.Drawing.Color.RoyalBlue
        Me.bt승인및취소요청.ForeColor = System.Drawing.Color.White
        Me.bt승인및취소요청.Location = New System.Drawing.Point(9, 28)
        Me.bt승인및취소요청.Name = "bt승인및취소요청"
        Me.bt승인및취소요청.Size = New System.Drawing.Size(88, 59)
        Me.bt승인및취소요청.TabIndex = 174
        Me.bt승인및취소요청.TabStop = False
        Me.bt승인및취소요청.Text = "승인 및 취소입력"
        Me.bt승인및취소요청.UseVisualStyleBackColor = False
        '
        'bt상태
        '
        Me.bt상태.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt상태.Location = New System.Drawing.Point(9, 133)
        Me.bt상태.Name = "bt상태"
        Me.bt상태.Size = New System.Drawing.Size(88, 23)
        Me.bt상태.TabIndex = 178
        Me.bt상태.TabStop = False
        Me.bt상태.Text = "상태"
        Me.bt상태.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'gb신용현금
        '
        Me.gb신용현금.Controls.Add(Me.cb매입용카드구분)
        Me.gb신용현금.Controls.Add(Me.rd신용카드)
        Me.gb신용현금.Controls.Add(Me.rd현금영수증)
        Me.gb신용현금.Location = New System.Drawing.Point(107, 45)
        Me.gb신용현금.Name = "gb신용현금"
        Me.gb신용현금.Size = New System.Drawing.Size(183, 36)
        Me.gb신용현금.TabIndex = 177
        Me.gb신용현금.TabStop = False
        '
        'cb매입용카드구분
        '
        Me.cb매입용카드구분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb매입용카드구분.Items.AddRange(New Object() {"축산구매자금", "엘리베이터부품구입자금", "보금자리론상환자금", "산피부속", "보금자리론잔금상환전용", "농축수산물구입자금", "임직원전용카드구입자금", "국제선지불카드구입자금", "CJ카드", "KB국민은행", "우리금융그룹", "롯데카드"})
        Me.cb매입용카드구분.Location = New System.Drawing.Point(62, 11)
        Me.cb매입용카드구분.MaxDropDownItems = 20
        Me.cb매입용카드구분.Name = "cb매입용카드구분"
        Me.cb매입용카드구분.Size = New System.Drawing.Size(107, 20)
        Me.cb매입용카드구분.TabIndex = 165
        Me.cb매입용카드구분.Visible = False
        '
        'rd신용카드
        '
        Me.rd신용카드.Checked = True
        Me.rd신용카드.Location = New System.Drawing.Point(6, 12)
        Me.rd신용카드.Name = "rd신용카드"
        Me.rd신용카드.Size = New System.Drawing.Size(73, 18)
        Me.rd신용카드.TabIndex = 0
        Me.rd신용카드.TabStop = True
        Me.rd신용카드.Text = "신용카드"
        '
        'rd현금영수증
        '
        Me.rd현금영수증.Location = New System.Drawing.Point(85, 12)
        Me.rd현금영수증.Name = "rd현금영수증"
        Me.rd현금영수증.Size = New System.Drawing.Size(84, 18)
        Me.rd현금영수증.TabIndex = 1
        Me.rd현금영수증.Text = "현금영수증"
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(296, 250)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(88, 23)
        Me.Button5.TabIndex = 176
        Me.Button5.TabStop = False
        Me.Button5.Text = "단말기번호"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb단말기번호
        '
        Me.tb단말기번호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb단말기번호.Location = New System.Drawing.Point(392, 250)
        Me.tb단말기번호.Name = "tb단말기번호"
        Me.tb단말기번호.Size = New System.Drawing.Size(160, 21)
        Me.tb단말기번호.TabIndex = 9
        '
        'gb승인
        '
        Me.gb승인.Controls.Add(Me.rd환불)
        Me.gb승인.Controls.Add(Me.rd승인)
        Me.gb승인.Controls.Add(Me.rd승인취소)
        Me.gb승인.Location = New System.Drawing.Point(106, 124)
        Me.gb승인.Name = "gb승인"
        Me.gb승인.Size = New System.Drawing.Size(184, 35)
        Me.gb승인.TabIndex = 174
        Me.gb승인.TabStop = False
        '
        'rd환불
        '
        Me.rd환불.Location = New System.Drawing.Point(116, 11)
        Me.rd환불.Name = "rd환불"
        Me.rd환불.Size = New System.Drawing.Size(51, 18)
        Me.rd환불.TabIndex = 2
        Me.rd환불.Text = "환불"
        '
        'rd승인
        '
        Me.rd승인.Checked = True
        Me.rd승인.Location = New System.Drawing.Point(6, 11)
        Me.rd승인.Name = "rd승인"
        Me.rd승인.Size = New System.Drawing.Size(50, 18)
        Me.rd승인.TabIndex = 0
        Me.rd승인.TabStop = True
        Me.rd승인.Text = "승인"
        '
        'rd승인취소
        '
        Me.rd승인취소.Location = New System.Drawing.Point(60, 11)
        Me.rd승인취소.Name = "rd승인취소"
        Me.rd승인취소.Size = New System.Drawing.Size(50, 18)
        Me.rd승인취소.TabIndex = 1
        Me.rd승인취소.Text = "취소"
        '
        'tb사업번호
        '
        Me.tb사업번호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사업번호.Location = New System.Drawing.Point(392, 162)
        Me.tb사업번호.Name = "tb사업번호"
        Me.tb사업번호.Size = New System.Drawing.Size(160, 21)
        Me.tb사업번호.TabIndex = 7
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(296, 162)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(88, 23)
        Me.Button3.TabIndex = 172
        Me.Button3.TabStop = False
        Me.Button3.Text = "사업번호"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb승인취소시각
        '
        Me.tb승인취소시각.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb승인취소시각.Location = New System.Drawing.Point(502, 74)
        Me.tb승인취소시각.Name = "tb승인취소시각"
        Me.tb승인취소시각.Size = New System.Drawing.Size(50, 21)
        Me.tb승인취소시각.TabIndex = 170
        '
        'bt승인취소일시
        '
        Me.bt승인취소일시.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt승인취소일시.Location = New System.Drawing.Point(296, 73)
        Me.bt승인취소일시.Name = "bt승인취소일시"
        Me.bt승인취소일시.Size = New System.Drawing.Size(88, 23)
        Me.bt승인취소일시.TabIndex = 169
        Me.bt승인취소일시.TabStop = False
        Me.bt승인취소일시.Text = "승인취소일시"
        Me.bt승인취소일시.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt승인취소일
        '
        Me.dt승인취소일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt승인취소일.CustomFormat = "yyyy-MM-dd"
        Me.dt승인취소일.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt승인취소일.Location = New System.Drawing.Point(392, 74)
        Me.dt승인취소일.Name = "dt승인취소일"
        Me.dt승인취소일.Size = New System.Drawing.Size(103, 21)
        Me.dt승인취소일.TabIndex = 168
        '
        'tb봉사료
        '
        Me.tb봉사료.Location = New System.Drawing.Point(105, 277)
        Me.tb봉사료.Name = "tb봉사료"
        Me.tb봉사료.Size = New System.Drawing.Size(160, 21)
        Me.tb봉사료.TabIndex = 3
        Me.tb봉사료.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt봉사료
        '
        Me.bt봉사료.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt봉사료.Location = New System.Drawing.Point(9, 277)
        Me.bt봉사료.Name = "bt봉사료"
        Me.bt봉사료.Size = New System.Drawing.Size(88, 23)
        Me.bt봉사료.TabIndex = 167
        Me.bt봉사료.TabStop = False
        Me.bt봉사료.Text = "봉사료"
        Me.bt봉사료.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb승인시각
        '
        Me.tb승인시각.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb승인시각.Location = New System.Drawing.Point(502, 46)
        Me.tb승인시각.Name = "tb승인시각"
        Me.tb승인시각.Size = New System.Drawing.Size(50, 21)
        Me.tb승인시각.TabIndex = 165
        '
        'cb할부개월수
        '
        Me.cb할부개월수.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb할부개월수.Items.AddRange(New Object() {"일시", "01개월", "02개월", "03개월", "04개월", "05개월", "06개월", "07개월", "08개월", "09개월", "10개월", "11개월", "12개월"})
        Me.cb할부개월수.Location = New System.Drawing.Point(9, 98)
        Me.cb할부개월수.MaxDropDownItems = 20
        Me.cb할부개월수.Name = "cb할부개월수"
        Me.cb할부개월수.Size = New System.Drawing.Size(88, 20)
        Me.cb할부개월수.TabIndex = 164
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(296, 277)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(88, 23)
        Me.Button10.TabIndex = 73
        Me.Button10.TabStop = False
        Me.Button10.Text = "비  고"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt부가세
        '
        Me.bt부가세.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt부가세.Location = New System.Drawing.Point(9, 220)
        Me.bt부가세.Name = "bt부가세"
        Me.bt부가세.Size = New System.Drawing.Size(64, 23)
        Me.bt부가세.TabIndex = 84
        Me.bt부가세.TabStop = False
        Me.bt부가세.Text = "부가세"
        Me.bt부가세.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(296, 191)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(88, 23)
        Me.Button9.TabIndex = 71
        Me.Button9.TabStop = False
        Me.Button9.Text = "매출(입)  처"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb카드회사
        '
        Me.tb카드회사.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb카드회사.Location = New System.Drawing.Point(392, 191)
        Me.tb카드회사.Name = "tb카드회사"
        Me.tb카드회사.Size = New System.Drawing.Size(160, 21)
        Me.tb카드회사.TabIndex = 8
        '
        'tb과세금액
        '
        Me.tb과세금액.Location = New System.Drawing.Point(105, 191)
        Me.tb과세금액.Name = "tb과세금액"
        Me.tb과세금액.ReadOnly = True
        Me.tb과세금액.Size = New System.Drawing.Size(160, 21)
        Me.tb과세금액.TabIndex = 1
        Me.tb과세금액.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb비고
        '
        Me.tb비고.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb비고.Location = New System.Drawing.Point(392, 277)
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Size = New System.Drawing.Size(160, 21)
        Me.tb비고.TabIndex = 10
        '
        'bt과세금액
        '
        Me.bt과세금액.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt과세금액.ForeColor = System.Drawing.Color.Blue
        Me.bt과세금액.Location = New System.Drawing.Point(9, 191)
        Me.bt과세금액.Name = "bt과세금액"
        Me.bt과세금액.Size = New System.Drawing.Size(88, 23)
        Me.bt과세금액.TabIndex = 82
        Me.bt과세금액.TabStop = False
        Me.bt과세금액.Text = "과세금액"
        Me.bt과세금액.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'gb매출매입
        '
        Me.gb매출매입.Controls.Add(Me.rb경비기타)
        Me.gb매출매입.Controls.Add(Me.rd매출)
        Me.gb매출매입.Controls.Add(Me.rd매입)
        Me.gb매출매입.Location = New System.Drawing.Point(107, 9)
        Me.gb매출매입.Name = "gb매출매입"
        Me.gb매출매입.Size = New System.Drawing.Size(183, 35)
        Me.gb매출매입.TabIndex = 79
        Me.gb매출매입.TabStop = False
        '
        'rd매출
        '
        Me.rd매출.Checked = True
        Me.rd매출.Location = New System.Drawing.Point(6, 12)
        Me.rd매출.Name = "rd매출"
        Me.rd매출.Size = New System.Drawing.Size(50, 18)
        Me.rd매출.TabIndex = 0
        Me.rd매출.TabStop = True
        Me.rd매출.Text = "매출"
        '
        'rd매입
        '
        Me.rd매입.Location = New System.Drawing.Point(59, 12)
        Me.rd매입.Name = "rd매입"
        Me.rd매입.Size = New System.Drawing.Size(51, 18)
        Me.rd매입.TabIndex = 1
        Me.rd매입.Text = "매입"
        '
        'tb승인번호
        '
        Me.tb승인번호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb승인번호.Location = New System.Drawing.Point(392, 19)
        Me.tb승인번호.Name = "tb승인번호"
        Me.tb승인번호.Size = New System.Drawing.Size(160, 21)
        Me.tb승인번호.TabIndex = 4
        '
        'bt승인번호
        '
        Me.bt승인번호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt승인번호.Location = New System.Drawing.Point(296, 19)
        Me.bt승인번호.Name = "bt승인번호"
        Me.bt승인번호.Size = New System.Drawing.Size(88, 23)
        Me.bt승인번호.TabIndex = 69
        Me.bt승인번호.TabStop = False
        Me.bt승인번호.Text = "승인번호"
        Me.bt승인번호.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb거래처
        '
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(392, 133)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.ReadOnly = True
        Me.tb거래처.Size = New System.Drawing.Size(160, 21)
        Me.tb거래처.TabIndex = 6
        '
        'bt거래처
        '
        Me.bt거래처.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래처.Location = New System.Drawing.Point(296, 133)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(88, 23)
        Me.bt거래처.TabIndex = 64
        Me.bt거래처.TabStop = False
        Me.bt거래처.Text = "거래처"
        Me.bt거래처.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb승인금액
        '
        Me.tb승인금액.Location = New System.Drawing.Point(105, 162)
        Me.tb승인금액.Name = "tb승인금액"
        Me.tb승인금액.Size = New System.Drawing.Size(160, 21)
        Me.tb승인금액.TabIndex = 0
        Me.tb승인금액.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt승인금액
        '
        Me.bt승인금액.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt승인금액.Location = New System.Drawing.Point(9, 162)
        Me.bt승인금액.Name = "bt승인금액"
        Me.bt승인금액.Size = New System.Drawing.Size(88, 23)
        Me.bt승인금액.TabIndex = 62
        Me.bt승인금액.TabStop = False
        Me.bt승인금액.Text = "승인금액"
        Me.bt승인금액.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb카드번호
        '
        Me.tb카드번호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb카드번호.Location = New System.Drawing.Point(392, 100)
        Me.tb카드번호.Name = "tb카드번호"
        Me.tb카드번호.Size = New System.Drawing.Size(160, 21)
        Me.tb카드번호.TabIndex = 5
        '
        'bt카드번호
        '
        Me.bt카드번호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt카드번호.Location = New System.Drawing.Point(296, 100)
        Me.bt카드번호.Name = "bt카드번호"
        Me.bt카드번호.Size = New System.Drawing.Size(88, 23)
        Me.bt카드번호.TabIndex = 60
        Me.bt카드번호.TabStop = False
        Me.bt카드번호.Text = "카드번호"
        Me.bt카드번호.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt승인일시
        '
        Me.bt승인일시.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt승인일시.Location = New System.Drawing.Point(296, 46)
        Me.bt승인일시.Name = "bt승인일시"
        Me.bt승인일시.Size = New System.Drawing.Size(88, 23)
        Me.bt승인일시.TabIndex = 55
        Me.bt승인일시.TabStop = False
        Me.bt승인일시.Text = "승인일시"
        Me.bt승인일시.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt승인일
        '
        Me.dt승인일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt승인일.CustomFormat = "yyyy-MM-dd"
        Me.dt승인일.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt승인일.Location = New System.Drawing.Point(392, 46)
        Me.dt승인일.Name = "dt승인일"
        Me.dt승인일.Size = New System.Drawing.Size(103, 21)
        Me.dt승인일.TabIndex = 2
        '
        'gb과세면세
        '
        Me.gb과세면세.Controls.Add(Me.rd영세)
        Me.gb과세면세.Controls.Add(Me.rd면세)
        Me.gb과세면세.Controls.Add(Me.rd과세)
        Me.gb과세면세.Location = New System.Drawing.Point(599, 85)
        Me.gb과세면세.Name = "gb과세면세"
        Me.gb과세면세.Size = New System.Drawing.Size(183, 35)
        Me.gb과세면세.TabIndex = 80
        Me.gb과세면세.TabStop = False
        Me.gb과세면세.Visible = False
        '
        'rd영세
        '
        Me.rd영세.ForeColor = System.Drawing.Color.Black
        Me.rd영세.Location = New System.Drawing.Point(111, 13)
        Me.rd영세.Name = "rd영세"
        Me.rd영세.Size = New System.Drawing.Size(56, 16)
        Me.rd영세.TabIndex = 173
        Me.rd영세.Text = "영세율"
        '
        'rd면세
        '
        Me.rd면세.ForeColor = System.Drawing.Color.Black
        Me.rd면세.Location = New System.Drawing.Point(60, 13)
        Me.rd면세.Name = "rd면세"
        Me.rd면세.Size = New System.Drawing.Size(56, 16)
        Me.rd면세.TabIndex = 172
        Me.rd면세.Text = "면세"
        '
        'rd과세
        '
        Me.rd과세.Checked = True
        Me.rd과세.ForeColor = System.Drawing.Color.Black
        Me.rd과세.Location = New System.Drawing.Point(7, 13)
        Me.rd과세.Name = "rd과세"
        Me.rd과세.Size = New System.Drawing.Size(56, 16)
        Me.rd과세.TabIndex = 171
        Me.rd과세.TabStop = True
        Me.rd과세.Text = "과세"
        '
        'bt추가
        '
        Me.bt추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt추가.BackColor = System.Drawing.Color.Transparent
        Me.bt추가.Image = CType(resources.GetObject("bt추가.Image"), System.Drawing.Image)
        Me.bt추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt추가.Location = New System.Drawing.Point(585, 134)
        Me.bt추가.Name = "bt추가"
        Me.bt추가.Size = New System.Drawing.Size(80, 32)
        Me.bt추가.TabIndex = 0
        Me.bt추가.Text = "추가"
        Me.bt추가.UseVisualStyleBackColor = False
        '
        'bt수정
        '
        Me.bt수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt수정.BackColor = System.Drawing.Color.Transparent
        Me.bt수정.Image = CType(resources.GetObject("bt수정.Image"), System.Drawing.Image)
        Me.bt수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수정.Location = New System.Drawing.Point(585, 174)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(80, 32)
        Me.bt수정.TabIndex = 1
        Me.bt수정.Text = "수정"
        Me.bt수정.UseVisualStyleBackColor = False
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(585, 214)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(80, 32)
        Me.bt삭제.TabIndex = 2
        Me.bt삭제.Text = "삭제"
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(585, 302)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(80, 41)
        Me.bt저장.TabIndex = 3
        Me.bt저장.Text = "저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt카드대장인쇄
        '
        Me.bt카드대장인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt카드대장인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt카드대장인쇄.Image = CType(resources.GetObject("bt카드대장인쇄.Image"), System.Drawing.Image)
        Me.bt카드대장인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt카드대장인쇄.Location = New System.Drawing.Point(842, 362)
        Me.bt카드대장인쇄.Name = "bt카드대장인쇄"
        Me.bt카드대장인쇄.Size = New System.Drawing.Size(112, 30)
        Me.bt카드대장인쇄.TabIndex = 70
        Me.bt카드대장인쇄.Text = "대장인쇄"
        Me.bt카드대장인쇄.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(669, 301)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 32)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "카드/현금영수증대장관리 프로그램"
        '
        'ck추가시공백으로초기화
        '
        Me.ck추가시공백으로초기화.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck추가시공백으로초기화.Location = New System.Drawing.Point(675, 364)
        Me.ck추가시공백으로초기화.Name = "ck추가시공백으로초기화"
        Me.ck추가시공백으로초기화.Size = New System.Drawing.Size(158, 24)
        Me.ck추가시공백으로초기화.TabIndex = 79
        Me.ck추가시공백으로초기화.Text = "추가시 공백으로 초기화"
        Me.ck추가시공백으로초기화.Visible = False
        '
        'bt로고저장
        '
        Me.bt로고저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt로고저장.BackColor = System.Drawing.Color.Transparent
        Me.bt로고저장.Image = CType(resources.GetObject("bt로고저장.Image"), System.Drawing.Image)
        Me.bt로고저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt로고저장.Location = New System.Drawing.Point(790, 101)
        Me.bt로고저장.Name = "bt로고저장"
        Me.bt로고저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt로고저장.Size = New System.Drawing.Size(60, 31)
        Me.bt로고저장.TabIndex = 162
        Me.bt로고저장.Text = "로고"
        Me.bt로고저장.UseVisualStyleBackColor = False
        '
        'bt미니영수증인쇄
        '
        Me.bt미니영수증인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt미니영수증인쇄.AutoSize = True
        Me.bt미니영수증인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt미니영수증인쇄.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt미니영수증인쇄.Image = CType(resources.GetObject("bt미니영수증인쇄.Image"), System.Drawing.Image)
        Me.bt미니영수증인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt미니영수증인쇄.Location = New System.Drawing.Point(842, 329)
        Me.bt미니영수증인쇄.Name = "bt미니영수증인쇄"
        Me.bt미니영수증인쇄.Size = New System.Drawing.Size(112, 30)
        Me.bt미니영수증인쇄.TabIndex = 183
        Me.bt미니영수증인쇄.TabStop = False
        Me.bt미니영수증인쇄.Text = "미니영수증"
        Me.bt미니영수증인쇄.UseVisualStyleBackColor = False
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm사용사업자변경})
        '
        'ctm사용사업자변경
        '
        Me.ctm사용사업자변경.Index = 0
        Me.ctm사용사업자변경.Text = "사용사업자변경"
        '
        'rb경비기타
        '
        Me.rb경비기타.Location = New System.Drawing.Point(108, 12)
        Me.rb경비기타.Name = "rb경비기타"
        Me.rb경비기타.Size = New System.Drawing.Size(73, 18)
        Me.rb경비기타.TabIndex = 2
        Me.rb경비기타.Text = "경비/기타"
        '
        'XCARD
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(960, 403)
        Me.Controls.Add(Me.bt미니영수증인쇄)
        Me.Controls.Add(Me.bt로고저장)
        Me.Controls.Add(Me.bt양식변경)
        Me.Controls.Add(Me.ck추가시공백으로초기화)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.bt수정)
        Me.Controls.Add(Me.bt추가)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt카드대장인쇄)
        Me.Controls.Add(Me.gb입력)
        Me.Controls.Add(Me.gb검색)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.gb과세면세)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(976, 401)
        Me.Name = "XCARD"
        Me.Text = "XCARD"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb검색.ResumeLayout(False)
        Me.gb검색.PerformLayout()
        Me.gb입력.ResumeLayout(False)
        Me.gb입력.PerformLayout()
        Me.gb현금영수증.ResumeLayout(False)
        CType(Me.UpDown부가세, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb신용현금.ResumeLayout(False)
        Me.gb승인.ResumeLayout(False)
        Me.gb매출매입.ResumeLayout(False)
        Me.gb과세면세.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
