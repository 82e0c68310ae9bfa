Partial Class Desk교육관리
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim tipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Desk교육관리))
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.gb검색 = New System.Windows.Forms.GroupBox
        Me.bt읽기 = New System.Windows.Forms.Button
        Me.dt검색 = New System.Windows.Forms.DateTimePicker
        Me.bt검색 = New System.Windows.Forms.Button
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.bt종료 = New System.Windows.Forms.Button
        Me.gb입력 = New System.Windows.Forms.GroupBox
        Me.tb교통편 = New System.Windows.Forms.TextBox
        Me.Button16 = New System.Windows.Forms.Button
        Me.cb교육신청일 = New System.Windows.Forms.ComboBox
        Me.tb생년월2 = New System.Windows.Forms.TextBox
        Me.tb생년월1 = New System.Windows.Forms.TextBox
        Me.tb이메일2 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.tb이메일1 = New System.Windows.Forms.TextBox
        Me.Button15 = New System.Windows.Forms.Button
        Me.ck계산서완료 = New System.Windows.Forms.CheckBox
        Me.lb거래처 = New System.Windows.Forms.Label
        Me.ck교육이수증 = New System.Windows.Forms.CheckBox
        Me.ck입금완료 = New System.Windows.Forms.CheckBox
        Me.bt입금확인창 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.tb상태 = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.tb입금자 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.tb사업자번호 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.tb입금액 = New System.Windows.Forms.TextBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.tb비고 = New System.Windows.Forms.TextBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.tb휴대폰2 = New System.Windows.Forms.TextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.tb휴대폰1 = New System.Windows.Forms.TextBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.tb성명2 = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.tb성명1 = New System.Windows.Forms.TextBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.dt접수 = New System.Windows.Forms.DateTimePicker
        Me.bt이수증전체이메일발송 = New System.Windows.Forms.Button
        Me.lb등록수 = New System.Windows.Forms.Label
        Me.cb교육일정 = New System.Windows.Forms.ComboBox
        Me.bt교육일 = New System.Windows.Forms.Button
        Me.bt추가 = New System.Windows.Forms.Button
        Me.bt수정 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt저장 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cb기초회계 = New System.Windows.Forms.ComboBox
        Me.dt교육일정 = New System.Windows.Forms.DateTimePicker
        Me.bt교육일삭제 = New System.Windows.Forms.Button
        Me.bt교육일추가 = New System.Windows.Forms.Button
        Me.bt신청인원 = New System.Windows.Forms.Button
        Me.tb문자발송 = New System.Windows.Forms.TextBox
        Me.btSMS문자발송 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.lb잔여석 = New System.Windows.Forms.Label
        Me.Button14 = New System.Windows.Forms.Button
        Me.lb미입금 = New System.Windows.Forms.Label
        Me.bt출석부 = New System.Windows.Forms.Button
        Me.bt강사용교육리스트 = New System.Windows.Forms.Button
        Me.rd1 = New System.Windows.Forms.RadioButton
        Me.rd2 = New System.Windows.Forms.RadioButton
        Me.rd3 = New System.Windows.Forms.RadioButton
        Me.ck참가확인URL = New System.Windows.Forms.CheckBox
        Me.tb강사 = New System.Windows.Forms.TextBox
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb검색.SuspendLayout()
        Me.gb입력.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, "
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 0)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(977, 164)
        Me.fp.TabIndex = 36
        tipAppearance1.BackColor = System.Drawing.SystemColors.Info
        tipAppearance1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        tipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = tipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '행과 열, 축 및 셀의 수를 설정한다.
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'gb검색
        '
        Me.gb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb검색.Controls.Add(Me.bt읽기)
        Me.gb검색.Controls.Add(Me.dt검색)
        Me.gb검색.Controls.Add(Me.bt검색)
        Me.gb검색.Controls.Add(Me.tb검색)
        Me.gb검색.Location = New System.Drawing.Point(662, 302)
        Me.gb검색.Name = "gb검색"
        Me.gb검색.Size = New System.Drawing.Size(306, 52)
        Me.gb검색.TabIndex = 38
        Me.gb검색.TabStop = False
        Me.gb검색.Text = "신청리스트 검색"
        '
        'bt읽기
        '
        Me.bt읽기.BackColor = System.Drawing.Color.Transparent
        Me.bt읽기.Image = CType(resources.GetObject("bt읽기.Image"), System.Drawing.Image)
        Me.bt읽기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt읽기.Location = New System.Drawing.Point(111, 16)
        Me.bt읽기.Name = "bt읽기"
        Me.bt읽기.Size = New System.Drawing.Size(54, 32)
        Me.bt읽기.TabIndex = 81
        Me.bt읽기.Text = "읽기"
        Me.bt읽기.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt읽기.UseVisualStyleBackColor = False
        '
        'dt검색
        '
        Me.dt검색.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt검색.CustomFormat = "yyyy.M.d(ddd)"
        Me.dt검색.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt검색.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt검색.Location = New System.Drawing.Point(9, 20)
        Me.dt검색.Name = "dt검색"
        Me.dt검색.Size = New System.Drawing.Size(96, 21)
        Me.dt검색.TabIndex = 79
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(245, 17)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(54, 30)
        Me.bt검색.TabIndex = 0
        Me.bt검색.Text = "검색"
        Me.bt검색.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(171, 23)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(68, 21)
        Me.tb검색.TabIndex = 1
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(576, 435)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(80, 40)
        Me.bt종료.TabIndex = 4
        Me.bt종료.Text = "종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'gb입력
        '
        Me.gb입력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb입력.Controls.Add(Me.tb교통편)
        Me.gb입력.Controls.Add(Me.Button16)
        Me.gb입력.Controls.Add(Me.cb교육신청일)
        Me.gb입력.Controls.Add(Me.tb생년월2)
        Me.gb입력.Controls.Add(Me.tb생년월1)
        Me.gb입력.Controls.Add(Me.tb이메일2)
        Me.gb입력.Controls.Add(Me.Button1)
        Me.gb입력.Controls.Add(Me.tb이메일1)
        Me.gb입력.Controls.Add(Me.Button15)
        Me.gb입력.Controls.Add(Me.ck계산서완료)
        Me.gb입력.Controls.Add(Me.lb거래처)
        Me.gb입력.Controls.Add(Me.ck교육이수증)
        Me.gb입력.Controls.Add(Me.ck입금완료)
        Me.gb입력.Controls.Add(Me.bt입금확인창)
        Me.gb입력.Controls.Add(Me.Button13)
        Me.gb입력.Controls.Add(Me.tb상태)
        Me.gb입력.Controls.Add(Me.Button7)
        Me.gb입력.Controls.Add(Me.tb입금자)
        Me.gb입력.Controls.Add(Me.Button2)
        Me.gb입력.Controls.Add(Me.tb사업자번호)
        Me.gb입력.Controls.Add(Me.Button4)
        Me.gb입력.Controls.Add(Me.tb입금액)
        Me.gb입력.Controls.Add(Me.Button11)
        Me.gb입력.Controls.Add(Me.tb비고)
        Me.gb입력.Controls.Add(Me.Button10)
        Me.gb입력.Controls.Add(Me.tb휴대폰2)
        Me.gb입력.Controls.Add(Me.Button9)
        Me.gb입력.Controls.Add(Me.tb휴대폰1)
        Me.gb입력.Controls.Add(Me.Button8)
        Me.gb입력.Controls.Add(Me.tb거래처)
        Me.gb입력.Controls.Add(Me.bt거래처)
        Me.gb입력.Controls.Add(Me.tb성명2)
        Me.gb입력.Controls.Add(Me.Button6)
        Me.gb입력.Controls.Add(Me.tb성명1)
        Me.gb입력.Controls.Add(Me.Button5)
        Me.gb입력.Controls.Add(Me.Button3)
        Me.gb입력.Controls.Add(Me.dt접수)
        Me.gb입력.Location = New System.Drawing.Point(8, 207)
        Me.gb입력.Name = "gb입력"
        Me.gb입력.Size = New System.Drawing.Size(560, 268)
        Me.gb입력.TabIndex = 0
        Me.gb입력.TabStop = False
        Me.gb입력.Text = "학습자 등록"
        '
        'tb교통편
        '
        Me.tb교통편.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb교통편.Location = New System.Drawing.Point(385, 50)
        Me.tb교통편.Name = "tb교통편"
        Me.tb교통편.Size = New System.Drawing.Size(160, 21)
        Me.tb교통편.TabIndex = 121
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Location = New System.Drawing.Point(289, 50)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(88, 23)
        Me.Button16.TabIndex = 122
        Me.Button16.TabStop = False
        Me.Button16.Text = "교통편"
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cb교육신청일
        '
        Me.cb교육신청일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb교육신청일.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb교육신청일.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb교육신청일.Location = New System.Drawing.Point(113, 17)
        Me.cb교육신청일.Name = "cb교육신청일"
        Me.cb교육신청일.Size = New System.Drawing.Size(160, 20)
        Me.cb교육신청일.TabIndex = 118
        '
        'tb생년월2
        '
        Me.tb생년월2.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb생년월2.Location = New System.Drawing.Point(494, 79)
        Me.tb생년월2.Name = "tb생년월2"
        Me.tb생년월2.Size = New System.Drawing.Size(52, 21)
        Me.tb생년월2.TabIndex = 120
        '
        'tb생년월1
        '
        Me.tb생년월1.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb생년월1.Location = New System.Drawing.Point(221, 79)
        Me.tb생년월1.Name = "tb생년월1"
        Me.tb생년월1.Size = New System.Drawing.Size(52, 21)
        Me.tb생년월1.TabIndex = 119
        '
        'tb이메일2
        '
        Me.tb이메일2.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb이메일2.Location = New System.Drawing.Point(384, 142)
        Me.tb이메일2.Name = "tb이메일2"
        Me.tb이메일2.Size = New System.Drawing.Size(160, 21)
        Me.tb이메일2.TabIndex = 116
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(289, 142)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 23)
        Me.Button1.TabIndex = 118
        Me.Button1.TabStop = False
        Me.Button1.Text = "이메일 주소"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb이메일1
        '
        Me.tb이메일1.Location = New System.Drawing.Point(113, 142)
        Me.tb이메일1.Name = "tb이메일1"
        Me.tb이메일1.Size = New System.Drawing.Size(160, 21)
        Me.tb이메일1.TabIndex = 115
        '
        'Button15
        '
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Location = New System.Drawing.Point(17, 142)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(88, 23)
        Me.Button15.TabIndex = 117
        Me.Button15.TabStop = False
        Me.Button15.Text = "이메일 주소"
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ck계산서완료
        '
        Me.ck계산서완료.AutoSize = True
        Me.ck계산서완료.Location = New System.Drawing.Point(189, 241)
        Me.ck계산서완료.Name = "ck계산서완료"
        Me.ck계산서완료.Size = New System.Drawing.Size(84, 16)
        Me.ck계산서완료.TabIndex = 114
        Me.ck계산서완료.Text = "계산서완료"
        Me.ck계산서완료.UseVisualStyleBackColor = True
        '
        'lb거래처
        '
        Me.lb거래처.AutoSize = True
        Me.lb거래처.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb거래처.Location = New System.Drawing.Point(286, 181)
        Me.lb거래처.Name = "lb거래처"
        Me.lb거래처.Size = New System.Drawing.Size(13, 15)
        Me.lb거래처.TabIndex = 113
        Me.lb거래처.Text = "("
        '
        'ck교육이수증
        '
        Me.ck교육이수증.AutoSize = True
        Me.ck교육이수증.Location = New System.Drawing.Point(17, 241)
        Me.ck교육이수증.Name = "ck교육이수증"
        Me.ck교육이수증.Size = New System.Drawing.Size(84, 16)
        Me.ck교육이수증.TabIndex = 111
        Me.ck교육이수증.Text = "교육이수증"
        Me.ck교육이수증.UseVisualStyleBackColor = True
        '
        'ck입금완료
        '
        Me.ck입금완료.AutoSize = True
        Me.ck입금완료.Location = New System.Drawing.Point(201, 212)
        Me.ck입금완료.Name = "ck입금완료"
        Me.ck입금완료.Size = New System.Drawing.Size(72, 16)
        Me.ck입금완료.TabIndex = 110
        Me.ck입금완료.Text = "입금완료"
        Me.ck입금완료.UseVisualStyleBackColor = True
        '
        'bt입금확인창
        '
        Me.bt입금확인창.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt입금확인창.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt입금확인창.Location = New System.Drawing.Point(476, 208)
        Me.bt입금확인창.Name = "bt입금확인창"
        Me.bt입금확인창.Size = New System.Drawing.Size(68, 23)
        Me.bt입금확인창.TabIndex = 109
        Me.bt입금확인창.Text = "입금확인창"
        '
        'Button13
        '
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button13.Location = New System.Drawing.Point(17, 17)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(88, 23)
        Me.Button13.TabIndex = 88
        Me.Button13.TabStop = False
        Me.Button13.Text = "컴포넌트 등록"
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb상태
        '
        Me.tb상태.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb상태.Location = New System.Drawing.Point(385, 17)
        Me.tb상태.Name = "tb상태"
        Me.tb상태.Size = New System.Drawing.Size(160, 21)
        Me.tb상태.TabIndex = 84
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Location = New System.Drawing.Point(289, 17)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(88, 23)
        Me.Button7.TabIndex = 85
        Me.Button7.TabStop = False
        Me.Button7.Text = "상태"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb입금자
        '
        Me.tb입금자.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb입금자.Location = New System.Drawing.Point(385, 209)
        Me.tb입금자.Name = "tb입금자"
        Me.tb입금자.Size = New System.Drawing.Size(85, 21)
        Me.tb입금자.TabIndex = 81
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(289, 209)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 23)
        Me.Button2.TabIndex = 82
        Me.Button2.TabStop = False
        Me.Button2.Text = "입금자"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb사업자번호
        '
        Me.tb사업자번호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사업자번호.Location = New System.Drawing.Point(457, 178)
        Me.tb사업자번호.Name = "tb사업자번호"
        Me.tb사업자번호.Size = New System.Drawing.Size(88, 21)
        Me.tb사업자번호.TabIndex = 79
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(288, 237)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(88, 23)
        Me.Button4.TabIndex = 80
        Me.Button4.TabStop = False
        Me.Button4.Text = "비고"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb입금액
        '
        Me.tb입금액.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb입금액.Location = New System.Drawing.Point(113, 209)
        Me.tb입금액.Name = "tb입금액"
        Me.tb입금액.Size = New System.Drawing.Size(77, 21)
        Me.tb입금액.TabIndex = 13
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Location = New System.Drawing.Point(17, 208)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(88, 23)
        Me.Button11.TabIndex = 75
        Me.Button11.TabStop = False
        Me.Button11.Text = "입금액"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb비고
        '
        Me.tb비고.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb비고.Location = New System.Drawing.Point(384, 237)
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Size = New System.Drawing.Size(160, 21)
        Me.tb비고.TabIndex = 12
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(385, 178)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(66, 23)
        Me.Button10.TabIndex = 73
        Me.Button10.TabStop = False
        Me.Button10.Text = "사업자번호"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb휴대폰2
        '
        Me.tb휴대폰2.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb휴대폰2.Location = New System.Drawing.Point(385, 112)
        Me.tb휴대폰2.Name = "tb휴대폰2"
        Me.tb휴대폰2.Size = New System.Drawing.Size(160, 21)
        Me.tb휴대폰2.TabIndex = 10
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(289, 111)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(88, 23)
        Me.Button9.TabIndex = 71
        Me.Button9.TabStop = False
        Me.Button9.Text = "휴대폰번호"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb휴대폰1
        '
        Me.tb휴대폰1.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb휴대폰1.Location = New System.Drawing.Point(113, 111)
        Me.tb휴대폰1.Name = "tb휴대폰1"
        Me.tb휴대폰1.Size = New System.Drawing.Size(160, 21)
        Me.tb휴대폰1.TabIndex = 8
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Location = New System.Drawing.Point(17, 111)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(88, 23)
        Me.Button8.TabIndex = 69
        Me.Button8.TabStop = False
        Me.Button8.Text = "휴대폰번호"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb거래처
        '
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(113, 178)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(160, 21)
        Me.tb거래처.TabIndex = 11
        '
        'bt거래처
        '
        Me.bt거래처.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래처.Location = New System.Drawing.Point(17, 178)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(88, 23)
        Me.bt거래처.TabIndex = 64
        Me.bt거래처.TabStop = False
        Me.bt거래처.Text = "소속/단체명"
        Me.bt거래처.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb성명2
        '
        Me.tb성명2.Location = New System.Drawing.Point(384, 80)
        Me.tb성명2.Name = "tb성명2"
        Me.tb성명2.Size = New System.Drawing.Size(102, 21)
        Me.tb성명2.TabIndex = 9
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(288, 80)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(88, 23)
        Me.Button6.TabIndex = 62
        Me.Button6.TabStop = False
        Me.Button6.Text = "성명ㆍ생년월일"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb성명1
        '
        Me.tb성명1.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb성명1.Location = New System.Drawing.Point(113, 80)
        Me.tb성명1.Name = "tb성명1"
        Me.tb성명1.Size = New System.Drawing.Size(102, 21)
        Me.tb성명1.TabIndex = 7
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(17, 80)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(88, 23)
        Me.Button5.TabIndex = 60
        Me.Button5.TabStop = False
        Me.Button5.Text = "성명ㆍ생년월일"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(17, 51)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(88, 23)
        Me.Button3.TabIndex = 57
        Me.Button3.TabStop = False
        Me.Button3.Text = "등록일자"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt접수
        '
        Me.dt접수.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt접수.CustomFormat = "yyyy.M.d"
        Me.dt접수.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt접수.Location = New System.Drawing.Point(113, 52)
        Me.dt접수.Name = "dt접수"
        Me.dt접수.Size = New System.Drawing.Size(160, 21)
        Me.dt접수.TabIndex = 4
        '
        'bt이수증전체이메일발송
        '
        Me.bt이수증전체이메일발송.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt이수증전체이메일발송.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt이수증전체이메일발송.Location = New System.Drawing.Point(805, 173)
        Me.bt이수증전체이메일발송.Name = "bt이수증전체이메일발송"
        Me.bt이수증전체이메일발송.Size = New System.Drawing.Size(156, 23)
        Me.bt이수증전체이메일발송.TabIndex = 112
        Me.bt이수증전체이메일발송.TabStop = False
        Me.bt이수증전체이메일발송.Text = "이메일로 이수증 전체발송"
        Me.bt이수증전체이메일발송.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lb등록수
        '
        Me.lb등록수.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb등록수.AutoSize = True
        Me.lb등록수.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb등록수.Location = New System.Drawing.Point(366, 181)
        Me.lb등록수.Name = "lb등록수"
        Me.lb등록수.Size = New System.Drawing.Size(16, 15)
        Me.lb등록수.TabIndex = 86
        Me.lb등록수.Text = "명"
        '
        'cb교육일정
        '
        Me.cb교육일정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb교육일정.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb교육일정.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb교육일정.Location = New System.Drawing.Point(121, 178)
        Me.cb교육일정.Name = "cb교육일정"
        Me.cb교육일정.Size = New System.Drawing.Size(160, 20)
        Me.cb교육일정.TabIndex = 83
        '
        'bt교육일
        '
        Me.bt교육일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt교육일.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt교육일.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt교육일.Location = New System.Drawing.Point(25, 177)
        Me.bt교육일.Name = "bt교육일"
        Me.bt교육일.Size = New System.Drawing.Size(88, 23)
        Me.bt교육일.TabIndex = 53
        Me.bt교육일.TabStop = False
        Me.bt교육일.Text = "교육일정"
        Me.bt교육일.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt추가
        '
        Me.bt추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt추가.BackColor = System.Drawing.Color.Transparent
        Me.bt추가.ForeColor = System.Drawing.Color.Blue
        Me.bt추가.Image = CType(resources.GetObject("bt추가.Image"), System.Drawing.Image)
        Me.bt추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt추가.Location = New System.Drawing.Point(576, 244)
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
        Me.bt수정.Location = New System.Drawing.Point(576, 281)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(80, 32)
        Me.bt수정.TabIndex = 1
        Me.bt수정.Text = " 수정"
        Me.bt수정.UseVisualStyleBackColor = False
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(576, 317)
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
        Me.bt저장.Location = New System.Drawing.Point(576, 387)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(80, 41)
        Me.bt저장.TabIndex = 3
        Me.bt저장.Text = "저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tb강사)
        Me.GroupBox1.Controls.Add(Me.cb기초회계)
        Me.GroupBox1.Controls.Add(Me.dt교육일정)
        Me.GroupBox1.Controls.Add(Me.bt교육일삭제)
        Me.GroupBox1.Controls.Add(Me.bt교육일추가)
        Me.GroupBox1.Location = New System.Drawing.Point(662, 202)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(306, 94)
        Me.GroupBox1.TabIndex = 82
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "교육일정 관리"
        '
        'cb기초회계
        '
        Me.cb기초회계.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb기초회계.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb기초회계.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb기초회계.Items.AddRange(New Object() {"기초회계", "중급회계(초급과정)"})
        Me.cb기초회계.Location = New System.Drawing.Point(6, 45)
        Me.cb기초회계.Name = "cb기초회계"
        Me.cb기초회계.Size = New System.Drawing.Size(220, 20)
        Me.cb기초회계.TabIndex = 119
        '
        'dt교육일정
        '
        Me.dt교육일정.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt교육일정.CustomFormat = "yyyy.M.d(ddd)"
        Me.dt교육일정.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt교육일정.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt교육일정.Location = New System.Drawing.Point(6, 19)
        Me.dt교육일정.Name = "dt교육일정"
        Me.dt교육일정.Size = New System.Drawing.Size(221, 21)
        Me.dt교육일정.TabIndex = 82
        '
        'bt교육일삭제
        '
        Me.bt교육일삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt교육일삭제.Image = CType(resources.GetObject("bt교육일삭제.Image"), System.Drawing.Image)
        Me.bt교육일삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt교육일삭제.Location = New System.Drawing.Point(232, 57)
        Me.bt교육일삭제.Name = "bt교육일삭제"
        Me.bt교육일삭제.Size = New System.Drawing.Size(66, 32)
        Me.bt교육일삭제.TabIndex = 81
        Me.bt교육일삭제.Text = "삭제"
        Me.bt교육일삭제.UseVisualStyleBackColor = False
        '
        'bt교육일추가
        '
        Me.bt교육일추가.BackColor = System.Drawing.Color.Transparent
        Me.bt교육일추가.Image = CType(resources.GetObject("bt교육일추가.Image"), System.Drawing.Image)
        Me.bt교육일추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt교육일추가.Location = New System.Drawing.Point(233, 21)
        Me.bt교육일추가.Name = "bt교육일추가"
        Me.bt교육일추가.Size = New System.Drawing.Size(66, 32)
        Me.bt교육일추가.TabIndex = 80
        Me.bt교육일추가.Text = "추가"
        Me.bt교육일추가.UseVisualStyleBackColor = False
        '
        'bt신청인원
        '
        Me.bt신청인원.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt신청인원.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt신청인원.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt신청인원.Location = New System.Drawing.Point(299, 177)
        Me.bt신청인원.Name = "bt신청인원"
        Me.bt신청인원.Size = New System.Drawing.Size(64, 23)
        Me.bt신청인원.TabIndex = 87
        Me.bt신청인원.TabStop = False
        Me.bt신청인원.Text = "신청인원"
        Me.bt신청인원.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb문자발송
        '
        Me.tb문자발송.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb문자발송.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb문자발송.Location = New System.Drawing.Point(662, 359)
        Me.tb문자발송.Multiline = True
        Me.tb문자발송.Name = "tb문자발송"
        Me.tb문자발송.Size = New System.Drawing.Size(306, 67)
        Me.tb문자발송.TabIndex = 110
        '
        'btSMS문자발송
        '
        Me.btSMS문자발송.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btSMS문자발송.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSMS문자발송.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSMS문자발송.Location = New System.Drawing.Point(863, 448)
        Me.btSMS문자발송.Name = "btSMS문자발송"
        Me.btSMS문자발송.Size = New System.Drawing.Size(105, 35)
        Me.btSMS문자발송.TabIndex = 111
        Me.btSMS문자발송.TabStop = False
        Me.btSMS문자발송.Text = "문자발송"
        '
        'Button12
        '
        Me.Button12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button12.Location = New System.Drawing.Point(395, 177)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(64, 23)
        Me.Button12.TabIndex = 114
        Me.Button12.TabStop = False
        Me.Button12.Text = "잔여석"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lb잔여석
        '
        Me.lb잔여석.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb잔여석.AutoSize = True
        Me.lb잔여석.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb잔여석.Location = New System.Drawing.Point(462, 181)
        Me.lb잔여석.Name = "lb잔여석"
        Me.lb잔여석.Size = New System.Drawing.Size(16, 15)
        Me.lb잔여석.TabIndex = 113
        Me.lb잔여석.Text = "명"
        '
        'Button14
        '
        Me.Button14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button14.Location = New System.Drawing.Point(490, 177)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(64, 23)
        Me.Button14.TabIndex = 116
        Me.Button14.TabStop = False
        Me.Button14.Text = "미입금"
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lb미입금
        '
        Me.lb미입금.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb미입금.AutoSize = True
        Me.lb미입금.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb미입금.Location = New System.Drawing.Point(557, 181)
        Me.lb미입금.Name = "lb미입금"
        Me.lb미입금.Size = New System.Drawing.Size(16, 15)
        Me.lb미입금.TabIndex = 115
        Me.lb미입금.Text = "명"
        '
        'bt출석부
        '
        Me.bt출석부.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt출석부.BackColor = System.Drawing.Color.Transparent
        Me.bt출석부.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt출석부.Image = CType(resources.GetObject("bt출석부.Image"), System.Drawing.Image)
        Me.bt출석부.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt출석부.Location = New System.Drawing.Point(576, 209)
        Me.bt출석부.Name = "bt출석부"
        Me.bt출석부.Size = New System.Drawing.Size(80, 23)
        Me.bt출석부.TabIndex = 117
        Me.bt출석부.Text = "출석부 전송"
        Me.bt출석부.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt출석부.UseVisualStyleBackColor = False
        '
        'bt강사용교육리스트
        '
        Me.bt강사용교육리스트.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt강사용교육리스트.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt강사용교육리스트.Location = New System.Drawing.Point(671, 173)
        Me.bt강사용교육리스트.Name = "bt강사용교육리스트"
        Me.bt강사용교육리스트.Size = New System.Drawing.Size(117, 23)
        Me.bt강사용교육리스트.TabIndex = 118
        Me.bt강사용교육리스트.TabStop = False
        Me.bt강사용교육리스트.Text = "강사용 교육리스트"
        Me.bt강사용교육리스트.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rd1
        '
        Me.rd1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rd1.AutoSize = True
        Me.rd1.Checked = True
        Me.rd1.Location = New System.Drawing.Point(678, 430)
        Me.rd1.Name = "rd1"
        Me.rd1.Size = New System.Drawing.Size(89, 16)
        Me.rd1.TabIndex = 119
        Me.rd1.TabStop = True
        Me.rd1.Text = "메뉴선택없음"
        Me.rd1.UseVisualStyleBackColor = True
        '
        'rd2
        '
        Me.rd2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rd2.AutoSize = True
        Me.rd2.Location = New System.Drawing.Point(678, 450)
        Me.rd2.Name = "rd2"
        Me.rd2.Size = New System.Drawing.Size(89, 16)
        Me.rd2.TabIndex = 120
        Me.rd2.TabStop = True
        Me.rd2.Text = "교육이수증"
        Me.rd2.UseVisualStyleBackColor = True
        '
        'rd3
        '
        Me.rd3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rd3.AutoSize = True
        Me.rd3.Location = New System.Drawing.Point(678, 469)
        Me.rd3.Name = "rd3"
        Me.rd3.Size = New System.Drawing.Size(101, 16)
        Me.rd3.TabIndex = 121
        Me.rd3.TabStop = True
        Me.rd3.Text = "교육신청 동의"
        Me.rd3.UseVisualStyleBackColor = True
        '
        'ck참가확인URL
        '
        Me.ck참가확인URL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck참가확인URL.AutoSize = True
        Me.ck참가확인URL.Location = New System.Drawing.Point(865, 429)
        Me.ck참가확인URL.Name = "ck참가확인URL"
        Me.ck참가확인URL.Size = New System.Drawing.Size(95, 16)
        Me.ck참가확인URL.TabIndex = 122
        Me.ck참가확인URL.Text = "참가확인URL"
        Me.ck참가확인URL.UseVisualStyleBackColor = True
        '
        'tb강사
        '
        Me.tb강사.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb강사.Location = New System.Drawing.Point(6, 69)
        Me.tb강사.Name = "tb강사"
        Me.tb강사.Size = New System.Drawing.Size(220, 21)
        Me.tb강사.TabIndex = 120
        '
        'Desk교육관리
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(976, 485)
        Me.Controls.Add(Me.ck참가확인URL)
        Me.Controls.Add(Me.rd3)
        Me.Controls.Add(Me.rd2)
        Me.Controls.Add(Me.rd1)
        Me.Controls.Add(Me.bt강사용교육리스트)
        Me.Controls.Add(Me.bt출석부)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.lb미입금)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.lb잔여석)
        Me.Controls.Add(Me.btSMS문자발송)
        Me.Controls.Add(Me.tb문자발송)
        Me.Controls.Add(Me.bt이수증전체이메일발송)
        Me.Controls.Add(Me.bt신청인원)
        Me.Controls.Add(Me.lb등록수)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.cb교육일정)
        Me.Controls.Add(Me.bt수정)
        Me.Controls.Add(Me.bt추가)
        Me.Controls.Add(Me.gb입력)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.gb검색)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.bt교육일)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(992, 500)
        Me.Name = "Desk교육관리"
        Me.Text = "DR통합관리 : 교육관리"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb검색.ResumeLayout(False)
        Me.gb검색.PerformLayout()
        Me.gb입력.ResumeLayout(False)
        Me.gb입력.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
