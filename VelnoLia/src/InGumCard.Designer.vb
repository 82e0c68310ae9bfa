Partial Class InGumCard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InGumCard))
        Me.UpDown부가세 = New System.Windows.Forms.NumericUpDown()
        Me.tb부가세 = New System.Windows.Forms.TextBox()
        Me.tb면세금액 = New System.Windows.Forms.TextBox()
        Me.bt면세금액 = New System.Windows.Forms.Button()
        Me.bt승인및취소요청 = New System.Windows.Forms.Button()
        Me.bt상태 = New System.Windows.Forms.Button()
        Me.gb신용현금 = New System.Windows.Forms.GroupBox()
        Me.rd신용카드 = New System.Windows.Forms.RadioButton()
        Me.rd현금영수증 = New System.Windows.Forms.RadioButton()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.tb단말기번호 = New System.Windows.Forms.TextBox()
        Me.gb승인 = New System.Windows.Forms.GroupBox()
        Me.rd승인 = New System.Windows.Forms.RadioButton()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.rd승인취소 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.rd환불 = New System.Windows.Forms.RadioButton()
        Me.tb사업번호 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.tb승인취소시각 = New System.Windows.Forms.TextBox()
        Me.bt승인취소일시 = New System.Windows.Forms.Button()
        Me.dt승인취소일 = New System.Windows.Forms.DateTimePicker()
        Me.tb봉사료 = New System.Windows.Forms.TextBox()
        Me.bt봉사료 = New System.Windows.Forms.Button()
        Me.tb승인시각 = New System.Windows.Forms.TextBox()
        Me.cb할부개월수 = New System.Windows.Forms.ComboBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.bt부가세 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.tb카드회사 = New System.Windows.Forms.TextBox()
        Me.tb과세금액 = New System.Windows.Forms.TextBox()
        Me.tb비고 = New System.Windows.Forms.TextBox()
        Me.bt과세금액 = New System.Windows.Forms.Button()
        Me.tb승인번호 = New System.Windows.Forms.TextBox()
        Me.bt승인번호 = New System.Windows.Forms.Button()
        Me.tb거래처 = New System.Windows.Forms.TextBox()
        Me.bt거래처 = New System.Windows.Forms.Button()
        Me.tb승인금액 = New System.Windows.Forms.TextBox()
        Me.bt승인금액 = New System.Windows.Forms.Button()
        Me.tb카드번호 = New System.Windows.Forms.TextBox()
        Me.bt카드번호 = New System.Windows.Forms.Button()
        Me.bt승인일시 = New System.Windows.Forms.Button()
        Me.dt승인일 = New System.Windows.Forms.DateTimePicker()
        Me.ck공급자용인쇄 = New System.Windows.Forms.CheckBox()
        Me.gb현금영수증 = New System.Windows.Forms.GroupBox()
        Me.ck국세청자진발급 = New System.Windows.Forms.CheckBox()
        Me.rd소득공제 = New System.Windows.Forms.RadioButton()
        Me.rd지출증빙 = New System.Windows.Forms.RadioButton()
        Me.ck품목외발행 = New System.Windows.Forms.CheckBox()
        Me.ck품목관리코드인쇄 = New System.Windows.Forms.CheckBox()
        Me.bt영세 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tb매입사 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ck승인내역만인쇄 = New System.Windows.Forms.CheckBox()
        Me.tm승인 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.ck면세전용 = New System.Windows.Forms.CheckBox()
        CType(Me.UpDown부가세, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb신용현금.SuspendLayout()
        Me.gb승인.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gb현금영수증.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'UpDown부가세
        '
        Me.UpDown부가세.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UpDown부가세.Font = New System.Drawing.Font("굴림체", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UpDown부가세.Location = New System.Drawing.Point(591, 92)
        Me.UpDown부가세.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.UpDown부가세.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.UpDown부가세.Name = "UpDown부가세"
        Me.UpDown부가세.Size = New System.Drawing.Size(18, 35)
        Me.UpDown부가세.TabIndex = 182
        '
        'tb부가세
        '
        Me.tb부가세.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb부가세.Location = New System.Drawing.Point(429, 99)
        Me.tb부가세.Name = "tb부가세"
        Me.tb부가세.ReadOnly = True
        Me.tb부가세.Size = New System.Drawing.Size(160, 22)
        Me.tb부가세.TabIndex = 181
        Me.tb부가세.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb면세금액
        '
        Me.tb면세금액.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb면세금액.Location = New System.Drawing.Point(429, 125)
        Me.tb면세금액.Name = "tb면세금액"
        Me.tb면세금액.Size = New System.Drawing.Size(160, 22)
        Me.tb면세금액.TabIndex = 179
        Me.tb면세금액.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt면세금액
        '
        Me.bt면세금액.AutoSize = True
        Me.bt면세금액.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt면세금액.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt면세금액.ForeColor = System.Drawing.Color.Blue
        Me.bt면세금액.Location = New System.Drawing.Point(333, 125)
        Me.bt면세금액.Name = "bt면세금액"
        Me.bt면세금액.Size = New System.Drawing.Size(88, 25)
        Me.bt면세금액.TabIndex = 180
        Me.bt면세금액.TabStop = False
        Me.bt면세금액.Text = "면세금액"
        Me.bt면세금액.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt승인및취소요청
        '
        Me.bt승인및취소요청.BackColor = System.Drawing.Color.RoyalBlue
        Me.bt승인및취소요청.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt승인및취소요청.ForeColor = System.Drawing.Color.White
        Me.bt승인및취소요청.Location = New System.Drawing.Point(429, 353)
        Me.bt승인및취소요청.Name = "bt승인및취소요청"
        Me.bt승인및취소요청.Size = New System.Drawing.Size(161, 59)
        Me.bt승인및취소요청.TabIndex = 0
        Me.bt승인및취소요청.Text = "승인 및 취소 요청"
        Me.bt승인및취소요청.UseVisualStyleBackColor = False
        '
        'bt상태
        '
        Me.bt상태.AutoSize = True
        Me.bt상태.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt상태.Location = New System.Drawing.Point(9, 350)
        Me.bt상태.Name = "bt상태"
        Me.bt상태.Size = New System.Drawing.Size(88, 24)
        Me.bt상태.TabIndex = 178
        Me.bt상태.TabStop = False
        Me.bt상태.Text = "상태"
        Me.bt상태.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt상태.Visible = False
        '
        'gb신용현금
        '
        Me.gb신용현금.Controls.Add(Me.rd신용카드)
        Me.gb신용현금.Controls.Add(Me.rd현금영수증)
        Me.gb신용현금.Location = New System.Drawing.Point(9, 12)
        Me.gb신용현금.Name = "gb신용현금"
        Me.gb신용현금.Size = New System.Drawing.Size(207, 42)
        Me.gb신용현금.TabIndex = 177
        Me.gb신용현금.TabStop = False
        '
        'rd신용카드
        '
        Me.rd신용카드.AutoSize = True
        Me.rd신용카드.Checked = True
        Me.rd신용카드.Location = New System.Drawing.Point(11, 16)
        Me.rd신용카드.Name = "rd신용카드"
        Me.rd신용카드.Size = New System.Drawing.Size(71, 16)
        Me.rd신용카드.TabIndex = 0
        Me.rd신용카드.TabStop = True
        Me.rd신용카드.Text = "신용카드"
        '
        'rd현금영수증
        '
        Me.rd현금영수증.AutoSize = True
        Me.rd현금영수증.Location = New System.Drawing.Point(108, 17)
        Me.rd현금영수증.Name = "rd현금영수증"
        Me.rd현금영수증.Size = New System.Drawing.Size(83, 16)
        Me.rd현금영수증.TabIndex = 1
        Me.rd현금영수증.Text = "현금영수증"
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(9, 299)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(88, 24)
        Me.Button5.TabIndex = 176
        Me.Button5.TabStop = False
        Me.Button5.Text = "단말기번호"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb단말기번호
        '
        Me.tb단말기번호.Enabled = False
        Me.tb단말기번호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb단말기번호.Location = New System.Drawing.Point(105, 299)
        Me.tb단말기번호.Name = "tb단말기번호"
        Me.tb단말기번호.Size = New System.Drawing.Size(160, 21)
        Me.tb단말기번호.TabIndex = 10
        '
        'gb승인
        '
        Me.gb승인.Controls.Add(Me.rd승인)
        Me.gb승인.Controls.Add(Me.TextBox18)
        Me.gb승인.Controls.Add(Me.rd승인취소)
        Me.gb승인.Controls.Add(Me.GroupBox2)
        Me.gb승인.Controls.Add(Me.TextBox10)
        Me.gb승인.Controls.Add(Me.TextBox11)
        Me.gb승인.Controls.Add(Me.TextBox12)
        Me.gb승인.Controls.Add(Me.TextBox13)
        Me.gb승인.Controls.Add(Me.TextBox14)
        Me.gb승인.Controls.Add(Me.TextBox15)
        Me.gb승인.Controls.Add(Me.TextBox16)
        Me.gb승인.Controls.Add(Me.TextBox17)
        Me.gb승인.Location = New System.Drawing.Point(106, 341)
        Me.gb승인.Name = "gb승인"
        Me.gb승인.Size = New System.Drawing.Size(159, 35)
        Me.gb승인.TabIndex = 174
        Me.gb승인.TabStop = False
        Me.gb승인.Visible = False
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
        'TextBox18
        '
        Me.TextBox18.Enabled = False
        Me.TextBox18.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox18.Location = New System.Drawing.Point(-1, -70)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(160, 21)
        Me.TextBox18.TabIndex = 188
        '
        'rd승인취소
        '
        Me.rd승인취소.Location = New System.Drawing.Point(89, 11)
        Me.rd승인취소.Name = "rd승인취소"
        Me.rd승인취소.Size = New System.Drawing.Size(50, 18)
        Me.rd승인취소.TabIndex = 1
        Me.rd승인취소.Text = "취소"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(159, 35)
        Me.GroupBox2.TabIndex = 174
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'RadioButton3
        '
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(6, 11)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(50, 18)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "승인"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(89, 11)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(50, 18)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.Text = "취소"
        '
        'TextBox10
        '
        Me.TextBox10.Enabled = False
        Me.TextBox10.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox10.Location = New System.Drawing.Point(109, -247)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(50, 21)
        Me.TextBox10.TabIndex = 165
        '
        'TextBox11
        '
        Me.TextBox11.Enabled = False
        Me.TextBox11.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox11.Location = New System.Drawing.Point(-1, -98)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(160, 21)
        Me.TextBox11.TabIndex = 9
        '
        'TextBox12
        '
        Me.TextBox12.Enabled = False
        Me.TextBox12.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox12.Location = New System.Drawing.Point(109, -219)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(50, 21)
        Me.TextBox12.TabIndex = 170
        '
        'TextBox13
        '
        Me.TextBox13.Enabled = False
        Me.TextBox13.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox13.Location = New System.Drawing.Point(-1, -274)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(160, 21)
        Me.TextBox13.TabIndex = 4
        '
        'TextBox14
        '
        Me.TextBox14.Enabled = False
        Me.TextBox14.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox14.Location = New System.Drawing.Point(-1, -127)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(160, 21)
        Me.TextBox14.TabIndex = 8
        '
        'TextBox15
        '
        Me.TextBox15.Enabled = False
        Me.TextBox15.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox15.Location = New System.Drawing.Point(-1, -156)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(160, 21)
        Me.TextBox15.TabIndex = 7
        '
        'TextBox16
        '
        Me.TextBox16.Enabled = False
        Me.TextBox16.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox16.Location = New System.Drawing.Point(-1, -42)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(160, 21)
        Me.TextBox16.TabIndex = 10
        '
        'TextBox17
        '
        Me.TextBox17.Enabled = False
        Me.TextBox17.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox17.Location = New System.Drawing.Point(-1, -193)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(160, 21)
        Me.TextBox17.TabIndex = 6
        '
        'rd환불
        '
        Me.rd환불.AutoSize = True
        Me.rd환불.Checked = True
        Me.rd환불.Location = New System.Drawing.Point(32, 326)
        Me.rd환불.Name = "rd환불"
        Me.rd환불.Size = New System.Drawing.Size(47, 16)
        Me.rd환불.TabIndex = 2
        Me.rd환불.TabStop = True
        Me.rd환불.Text = "환불"
        Me.rd환불.Visible = False
        '
        'tb사업번호
        '
        Me.tb사업번호.Enabled = False
        Me.tb사업번호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사업번호.Location = New System.Drawing.Point(105, 214)
        Me.tb사업번호.Name = "tb사업번호"
        Me.tb사업번호.Size = New System.Drawing.Size(160, 21)
        Me.tb사업번호.TabIndex = 8
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(9, 214)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(88, 24)
        Me.Button3.TabIndex = 172
        Me.Button3.TabStop = False
        Me.Button3.Text = "사업번호"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb승인취소시각
        '
        Me.tb승인취소시각.Enabled = False
        Me.tb승인취소시각.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb승인취소시각.Location = New System.Drawing.Point(215, 122)
        Me.tb승인취소시각.Name = "tb승인취소시각"
        Me.tb승인취소시각.Size = New System.Drawing.Size(50, 21)
        Me.tb승인취소시각.TabIndex = 170
        '
        'bt승인취소일시
        '
        Me.bt승인취소일시.AutoSize = True
        Me.bt승인취소일시.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt승인취소일시.Location = New System.Drawing.Point(9, 121)
        Me.bt승인취소일시.Name = "bt승인취소일시"
        Me.bt승인취소일시.Size = New System.Drawing.Size(89, 24)
        Me.bt승인취소일시.TabIndex = 169
        Me.bt승인취소일시.TabStop = False
        Me.bt승인취소일시.Text = "승인취소일시"
        Me.bt승인취소일시.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt승인취소일
        '
        Me.dt승인취소일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt승인취소일.CustomFormat = "yyyy-MM-dd"
        Me.dt승인취소일.Enabled = False
        Me.dt승인취소일.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt승인취소일.Location = New System.Drawing.Point(105, 122)
        Me.dt승인취소일.Name = "dt승인취소일"
        Me.dt승인취소일.Size = New System.Drawing.Size(103, 21)
        Me.dt승인취소일.TabIndex = 168
        '
        'tb봉사료
        '
        Me.tb봉사료.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb봉사료.Location = New System.Drawing.Point(429, 154)
        Me.tb봉사료.Name = "tb봉사료"
        Me.tb봉사료.ReadOnly = True
        Me.tb봉사료.Size = New System.Drawing.Size(160, 22)
        Me.tb봉사료.TabIndex = 3
        Me.tb봉사료.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt봉사료
        '
        Me.bt봉사료.AutoSize = True
        Me.bt봉사료.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt봉사료.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt봉사료.Location = New System.Drawing.Point(333, 154)
        Me.bt봉사료.Name = "bt봉사료"
        Me.bt봉사료.Size = New System.Drawing.Size(88, 25)
        Me.bt봉사료.TabIndex = 167
        Me.bt봉사료.TabStop = False
        Me.bt봉사료.Text = "봉사료"
        Me.bt봉사료.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb승인시각
        '
        Me.tb승인시각.Enabled = False
        Me.tb승인시각.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb승인시각.Location = New System.Drawing.Point(215, 94)
        Me.tb승인시각.Name = "tb승인시각"
        Me.tb승인시각.Size = New System.Drawing.Size(50, 21)
        Me.tb승인시각.TabIndex = 165
        '
        'cb할부개월수
        '
        Me.cb할부개월수.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb할부개월수.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb할부개월수.Items.AddRange(New Object() {"일시불", "2개월", "3개월", "4개월", "5개월", "6개월", "7개월", "8개월", "9개월", "10개월", "11개월", "12개월", "13개월", "14개월", "15개월", "16개월", "17개월", "18개월", "19개월", "20개월", "21개월", "22개월", "23개월", "24개월"})
        Me.cb할부개월수.Location = New System.Drawing.Point(486, 231)
        Me.cb할부개월수.MaxDropDownItems = 20
        Me.cb할부개월수.Name = "cb할부개월수"
        Me.cb할부개월수.Size = New System.Drawing.Size(103, 31)
        Me.cb할부개월수.TabIndex = 164
        '
        'Button10
        '
        Me.Button10.AutoSize = True
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button10.Location = New System.Drawing.Point(333, 186)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(88, 25)
        Me.Button10.TabIndex = 73
        Me.Button10.TabStop = False
        Me.Button10.Text = "할부개월수"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt부가세
        '
        Me.bt부가세.AutoSize = True
        Me.bt부가세.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt부가세.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt부가세.Location = New System.Drawing.Point(333, 97)
        Me.bt부가세.Name = "bt부가세"
        Me.bt부가세.Size = New System.Drawing.Size(64, 25)
        Me.bt부가세.TabIndex = 84
        Me.bt부가세.TabStop = False
        Me.bt부가세.Text = "부가세"
        Me.bt부가세.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button9
        '
        Me.Button9.AutoSize = True
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(9, 243)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(88, 24)
        Me.Button9.TabIndex = 71
        Me.Button9.TabStop = False
        Me.Button9.Text = "카드회사"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb카드회사
        '
        Me.tb카드회사.Enabled = False
        Me.tb카드회사.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb카드회사.Location = New System.Drawing.Point(105, 243)
        Me.tb카드회사.Name = "tb카드회사"
        Me.tb카드회사.Size = New System.Drawing.Size(160, 21)
        Me.tb카드회사.TabIndex = 9
        '
        'tb과세금액
        '
        Me.tb과세금액.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb과세금액.Location = New System.Drawing.Point(429, 68)
        Me.tb과세금액.Name = "tb과세금액"
        Me.tb과세금액.ReadOnly = True
        Me.tb과세금액.Size = New System.Drawing.Size(160, 22)
        Me.tb과세금액.TabIndex = 2
        Me.tb과세금액.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb비고
        '
        Me.tb비고.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb비고.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb비고.Location = New System.Drawing.Point(429, 186)
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Size = New System.Drawing.Size(160, 22)
        Me.tb비고.TabIndex = 11
        '
        'bt과세금액
        '
        Me.bt과세금액.AutoSize = True
        Me.bt과세금액.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt과세금액.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt과세금액.ForeColor = System.Drawing.Color.Blue
        Me.bt과세금액.Location = New System.Drawing.Point(333, 68)
        Me.bt과세금액.Name = "bt과세금액"
        Me.bt과세금액.Size = New System.Drawing.Size(88, 25)
        Me.bt과세금액.TabIndex = 82
        Me.bt과세금액.TabStop = False
        Me.bt과세금액.Text = "과세금액"
        Me.bt과세금액.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb승인번호
        '
        Me.tb승인번호.Enabled = False
        Me.tb승인번호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb승인번호.Location = New System.Drawing.Point(105, 67)
        Me.tb승인번호.Name = "tb승인번호"
        Me.tb승인번호.Size = New System.Drawing.Size(160, 21)
        Me.tb승인번호.TabIndex = 4
        '
        'bt승인번호
        '
        Me.bt승인번호.AutoSize = True
        Me.bt승인번호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt승인번호.Location = New System.Drawing.Point(9, 67)
        Me.bt승인번호.Name = "bt승인번호"
        Me.bt승인번호.Size = New System.Drawing.Size(88, 24)
        Me.bt승인번호.TabIndex = 69
        Me.bt승인번호.TabStop = False
        Me.bt승인번호.Text = "승인번호"
        Me.bt승인번호.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb거래처
        '
        Me.tb거래처.Enabled = False
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(105, 185)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(160, 21)
        Me.tb거래처.TabIndex = 7
        '
        'bt거래처
        '
        Me.bt거래처.AutoSize = True
        Me.bt거래처.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래처.Location = New System.Drawing.Point(9, 185)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(88, 24)
        Me.bt거래처.TabIndex = 64
        Me.bt거래처.TabStop = False
        Me.bt거래처.Text = "거래처"
        Me.bt거래처.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb승인금액
        '
        Me.tb승인금액.Font = New System.Drawing.Font("굴림", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb승인금액.Location = New System.Drawing.Point(429, 18)
        Me.tb승인금액.Name = "tb승인금액"
        Me.tb승인금액.ReadOnly = True
        Me.tb승인금액.Size = New System.Drawing.Size(160, 28)
        Me.tb승인금액.TabIndex = 1
        Me.tb승인금액.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt승인금액
        '
        Me.bt승인금액.AutoSize = True
        Me.bt승인금액.BackColor = System.Drawing.Color.Blue
        Me.bt승인금액.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt승인금액.Font = New System.Drawing.Font("굴림", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt승인금액.ForeColor = System.Drawing.Color.White
        Me.bt승인금액.Location = New System.Drawing.Point(333, 18)
        Me.bt승인금액.Name = "bt승인금액"
        Me.bt승인금액.Size = New System.Drawing.Size(92, 29)
        Me.bt승인금액.TabIndex = 62
        Me.bt승인금액.TabStop = False
        Me.bt승인금액.Text = "승인금액"
        Me.bt승인금액.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt승인금액.UseVisualStyleBackColor = False
        '
        'tb카드번호
        '
        Me.tb카드번호.Enabled = False
        Me.tb카드번호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb카드번호.Location = New System.Drawing.Point(105, 148)
        Me.tb카드번호.Name = "tb카드번호"
        Me.tb카드번호.Size = New System.Drawing.Size(160, 21)
        Me.tb카드번호.TabIndex = 6
        '
        'bt카드번호
        '
        Me.bt카드번호.AutoSize = True
        Me.bt카드번호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt카드번호.Location = New System.Drawing.Point(9, 148)
        Me.bt카드번호.Name = "bt카드번호"
        Me.bt카드번호.Size = New System.Drawing.Size(88, 24)
        Me.bt카드번호.TabIndex = 60
        Me.bt카드번호.TabStop = False
        Me.bt카드번호.Text = "카드번호"
        Me.bt카드번호.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt승인일시
        '
        Me.bt승인일시.AutoSize = True
        Me.bt승인일시.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt승인일시.Location = New System.Drawing.Point(9, 94)
        Me.bt승인일시.Name = "bt승인일시"
        Me.bt승인일시.Size = New System.Drawing.Size(88, 24)
        Me.bt승인일시.TabIndex = 55
        Me.bt승인일시.TabStop = False
        Me.bt승인일시.Text = "승인일시"
        Me.bt승인일시.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt승인일
        '
        Me.dt승인일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt승인일.CustomFormat = "yyyy-MM-dd"
        Me.dt승인일.Enabled = False
        Me.dt승인일.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt승인일.Location = New System.Drawing.Point(105, 94)
        Me.dt승인일.Name = "dt승인일"
        Me.dt승인일.Size = New System.Drawing.Size(103, 21)
        Me.dt승인일.TabIndex = 5
        '
        'ck공급자용인쇄
        '
        Me.ck공급자용인쇄.AutoSize = True
        Me.ck공급자용인쇄.Location = New System.Drawing.Point(12, 410)
        Me.ck공급자용인쇄.Name = "ck공급자용인쇄"
        Me.ck공급자용인쇄.Size = New System.Drawing.Size(116, 16)
        Me.ck공급자용인쇄.TabIndex = 183
        Me.ck공급자용인쇄.Text = "공급자용 즉시인쇄"
        '
        'gb현금영수증
        '
        Me.gb현금영수증.Controls.Add(Me.ck국세청자진발급)
        Me.gb현금영수증.Controls.Add(Me.rd소득공제)
        Me.gb현금영수증.Controls.Add(Me.rd지출증빙)
        Me.gb현금영수증.Location = New System.Drawing.Point(333, 268)
        Me.gb현금영수증.Name = "gb현금영수증"
        Me.gb현금영수증.Size = New System.Drawing.Size(257, 74)
        Me.gb현금영수증.TabIndex = 184
        Me.gb현금영수증.TabStop = False
        '
        'ck국세청자진발급
        '
        Me.ck국세청자진발급.AutoSize = True
        Me.ck국세청자진발급.Location = New System.Drawing.Point(127, 51)
        Me.ck국세청자진발급.Name = "ck국세청자진발급"
        Me.ck국세청자진발급.Size = New System.Drawing.Size(112, 16)
        Me.ck국세청자진발급.TabIndex = 191
        Me.ck국세청자진발급.Text = "국세청 자진발급"
        '
        'rd소득공제
        '
        Me.rd소득공제.AutoSize = True
        Me.rd소득공제.Checked = True
        Me.rd소득공제.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd소득공제.Location = New System.Drawing.Point(6, 19)
        Me.rd소득공제.Name = "rd소득공제"
        Me.rd소득공제.Size = New System.Drawing.Size(113, 17)
        Me.rd소득공제.TabIndex = 0
        Me.rd소득공제.TabStop = True
        Me.rd소득공제.Text = "소득공제 신청"
        '
        'rd지출증빙
        '
        Me.rd지출증빙.AutoSize = True
        Me.rd지출증빙.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd지출증빙.Location = New System.Drawing.Point(127, 19)
        Me.rd지출증빙.Name = "rd지출증빙"
        Me.rd지출증빙.Size = New System.Drawing.Size(126, 17)
        Me.rd지출증빙.TabIndex = 1
        Me.rd지출증빙.Text = "지출증빙 형태로"
        '
        'ck품목외발행
        '
        Me.ck품목외발행.AutoSize = True
        Me.ck품목외발행.Location = New System.Drawing.Point(12, 390)
        Me.ck품목외발행.Name = "ck품목외발행"
        Me.ck품목외발행.Size = New System.Drawing.Size(101, 16)
        Me.ck품목외발행.TabIndex = 185
        Me.ck품목외발행.Text = "품목외발행"
        '
        'ck품목관리코드인쇄
        '
        Me.ck품목관리코드인쇄.AutoSize = True
        Me.ck품목관리코드인쇄.Location = New System.Drawing.Point(125, 390)
        Me.ck품목관리코드인쇄.Name = "ck품목관리코드인쇄"
        Me.ck품목관리코드인쇄.Size = New System.Drawing.Size(124, 16)
        Me.ck품목관리코드인쇄.TabIndex = 186
        Me.ck품목관리코드인쇄.Text = "품목관리코드 인쇄"
        '
        'bt영세
        '
        Me.bt영세.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt영세.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt영세.Location = New System.Drawing.Point(402, 97)
        Me.bt영세.Name = "bt영세"
        Me.bt영세.Size = New System.Drawing.Size(19, 23)
        Me.bt영세.TabIndex = 187
        Me.bt영세.TabStop = False
        Me.bt영세.Text = "영"
        Me.bt영세.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.bt영세, "클릭하면 부가세가 0으로 맞춰집니다.")
        '
        'tb매입사
        '
        Me.tb매입사.Enabled = False
        Me.tb매입사.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb매입사.Location = New System.Drawing.Point(105, 271)
        Me.tb매입사.Name = "tb매입사"
        Me.tb매입사.Size = New System.Drawing.Size(160, 21)
        Me.tb매입사.TabIndex = 188
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(9, 271)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 24)
        Me.Button1.TabIndex = 189
        Me.Button1.TabStop = False
        Me.Button1.Text = "매입사"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ck승인내역만인쇄
        '
        Me.ck승인내역만인쇄.AutoSize = True
        Me.ck승인내역만인쇄.Location = New System.Drawing.Point(125, 410)
        Me.ck승인내역만인쇄.Name = "ck승인내역만인쇄"
        Me.ck승인내역만인쇄.Size = New System.Drawing.Size(112, 16)
        Me.ck승인내역만인쇄.TabIndex = 190
        Me.ck승인내역만인쇄.Text = "승인내역만 인쇄"
        '
        'tm승인
        '
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox1.Location = New System.Drawing.Point(215, 94)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(50, 21)
        Me.TextBox1.TabIndex = 165
        '
        'TextBox2
        '
        Me.TextBox2.Enabled = False
        Me.TextBox2.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox2.Location = New System.Drawing.Point(105, 243)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(160, 21)
        Me.TextBox2.TabIndex = 9
        '
        'TextBox3
        '
        Me.TextBox3.Enabled = False
        Me.TextBox3.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox3.Location = New System.Drawing.Point(215, 122)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(50, 21)
        Me.TextBox3.TabIndex = 170
        '
        'TextBox4
        '
        Me.TextBox4.Enabled = False
        Me.TextBox4.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox4.Location = New System.Drawing.Point(105, 67)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(160, 21)
        Me.TextBox4.TabIndex = 4
        '
        'TextBox5
        '
        Me.TextBox5.Enabled = False
        Me.TextBox5.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox5.Location = New System.Drawing.Point(105, 214)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(160, 21)
        Me.TextBox5.TabIndex = 8
        '
        'TextBox6
        '
        Me.TextBox6.Enabled = False
        Me.TextBox6.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox6.Location = New System.Drawing.Point(105, 185)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(160, 21)
        Me.TextBox6.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.TextBox27)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox19)
        Me.GroupBox1.Controls.Add(Me.TextBox26)
        Me.GroupBox1.Controls.Add(Me.TextBox20)
        Me.GroupBox1.Controls.Add(Me.TextBox25)
        Me.GroupBox1.Controls.Add(Me.TextBox21)
        Me.GroupBox1.Controls.Add(Me.TextBox24)
        Me.GroupBox1.Controls.Add(Me.TextBox22)
        Me.GroupBox1.Controls.Add(Me.TextBox23)
        Me.GroupBox1.Location = New System.Drawing.Point(106, 341)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(159, 35)
        Me.GroupBox1.TabIndex = 174
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 13)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "환불"
        '
        'TextBox27
        '
        Me.TextBox27.Enabled = False
        Me.TextBox27.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox27.Location = New System.Drawing.Point(-1, -70)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(160, 21)
        Me.TextBox27.TabIndex = 188
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(89, 13)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "취소"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton5)
        Me.GroupBox3.Controls.Add(Me.RadioButton6)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(159, 35)
        Me.GroupBox3.TabIndex = 174
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'RadioButton5
        '
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Location = New System.Drawing.Point(6, 11)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(50, 18)
        Me.RadioButton5.TabIndex = 0
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "승인"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(89, 11)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(50, 18)
        Me.RadioButton6.TabIndex = 1
        Me.RadioButton6.Text = "취소"
        '
        'TextBox19
        '
        Me.TextBox19.Enabled = False
        Me.TextBox19.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox19.Location = New System.Drawing.Point(-1, -193)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(160, 21)
        Me.TextBox19.TabIndex = 6
        '
        'TextBox26
        '
        Me.TextBox26.Enabled = False
        Me.TextBox26.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox26.Location = New System.Drawing.Point(109, -247)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(50, 21)
        Me.TextBox26.TabIndex = 165
        '
        'TextBox20
        '
        Me.TextBox20.Enabled = False
        Me.TextBox20.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox20.Location = New System.Drawing.Point(-1, -42)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(160, 21)
        Me.TextBox20.TabIndex = 10
        '
        'TextBox25
        '
        Me.TextBox25.Enabled = False
        Me.TextBox25.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox25.Location = New System.Drawing.Point(-1, -98)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(160, 21)
        Me.TextBox25.TabIndex = 9
        '
        'TextBox21
        '
        Me.TextBox21.Enabled = False
        Me.TextBox21.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox21.Location = New System.Drawing.Point(-1, -156)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(160, 21)
        Me.TextBox21.TabIndex = 7
        '
        'TextBox24
        '
        Me.TextBox24.Enabled = False
        Me.TextBox24.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox24.Location = New System.Drawing.Point(109, -219)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(50, 21)
        Me.TextBox24.TabIndex = 170
        '
        'TextBox22
        '
        Me.TextBox22.Enabled = False
        Me.TextBox22.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox22.Location = New System.Drawing.Point(-1, -127)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(160, 21)
        Me.TextBox22.TabIndex = 8
        '
        'TextBox23
        '
        Me.TextBox23.Enabled = False
        Me.TextBox23.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox23.Location = New System.Drawing.Point(-1, -274)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(160, 21)
        Me.TextBox23.TabIndex = 4
        '
        'TextBox7
        '
        Me.TextBox7.Enabled = False
        Me.TextBox7.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox7.Location = New System.Drawing.Point(105, 299)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(160, 21)
        Me.TextBox7.TabIndex = 10
        '
        'TextBox8
        '
        Me.TextBox8.Enabled = False
        Me.TextBox8.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox8.Location = New System.Drawing.Point(105, 148)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(160, 21)
        Me.TextBox8.TabIndex = 6
        '
        'TextBox9
        '
        Me.TextBox9.Enabled = False
        Me.TextBox9.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TextBox9.Location = New System.Drawing.Point(105, 271)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(160, 21)
        Me.TextBox9.TabIndex = 188
        '
        'ck면세전용
        '
        Me.ck면세전용.AutoSize = True
        Me.ck면세전용.Location = New System.Drawing.Point(12, 430)
        Me.ck면세전용.Name = "ck면세전용"
        Me.ck면세전용.Size = New System.Drawing.Size(72, 16)
        Me.ck면세전용.TabIndex = 191
        Me.ck면세전용.Text = "면세 전용"
        '
        'InGumCard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(615, 454)
        Me.Controls.Add(Me.ck면세전용)
        Me.Controls.Add(Me.ck승인내역만인쇄)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.tb매입사)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bt영세)
        Me.Controls.Add(Me.ck품목관리코드인쇄)
        Me.Controls.Add(Me.ck품목외발행)
        Me.Controls.Add(Me.gb현금영수증)
        Me.Controls.Add(Me.ck공급자용인쇄)
        Me.Controls.Add(Me.rd환불)
        Me.Controls.Add(Me.UpDown부가세)
        Me.Controls.Add(Me.tb부가세)
        Me.Controls.Add(Me.tb비고)
        Me.Controls.Add(Me.tb면세금액)
        Me.Controls.Add(Me.dt승인일)
        Me.Controls.Add(Me.bt면세금액)
        Me.Controls.Add(Me.bt승인일시)
        Me.Controls.Add(Me.bt승인및취소요청)
        Me.Controls.Add(Me.bt카드번호)
        Me.Controls.Add(Me.bt상태)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.tb카드번호)
        Me.Controls.Add(Me.gb신용현금)
        Me.Controls.Add(Me.bt승인금액)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.tb승인금액)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.tb단말기번호)
        Me.Controls.Add(Me.bt거래처)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.gb승인)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.tb거래처)
        Me.Controls.Add(Me.tb사업번호)
        Me.Controls.Add(Me.bt승인번호)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.tb승인번호)
        Me.Controls.Add(Me.tb승인취소시각)
        Me.Controls.Add(Me.bt과세금액)
        Me.Controls.Add(Me.bt승인취소일시)
        Me.Controls.Add(Me.tb과세금액)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.dt승인취소일)
        Me.Controls.Add(Me.tb카드회사)
        Me.Controls.Add(Me.tb봉사료)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.bt봉사료)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.bt부가세)
        Me.Controls.Add(Me.tb승인시각)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.cb할부개월수)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InGumCard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "신용카드환급전표"
        CType(Me.UpDown부가세, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb신용현금.ResumeLayout(False)
        Me.gb신용현금.PerformLayout()
        Me.gb승인.ResumeLayout(False)
        Me.gb승인.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.gb현금영수증.ResumeLayout(False)
        Me.gb현금영수증.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
