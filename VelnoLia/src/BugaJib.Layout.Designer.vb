Partial Class BugaJib
    Inherits System.Windows.Forms.Form

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(740) Then Exit Sub
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BugaJib))
        Me.bt파일작성 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.gb출력할기간 = New System.Windows.Forms.GroupBox
        Me.bt전일 = New System.Windows.Forms.Button
        Me.bt전주 = New System.Windows.Forms.Button
        Me.bt전년 = New System.Windows.Forms.Button
        Me.bt금년 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb조건 = New System.Windows.Forms.ComboBox
        Me.rd1_3 = New System.Windows.Forms.RadioButton
        Me.rd1_12 = New System.Windows.Forms.RadioButton
        Me.rd7_12 = New System.Windows.Forms.RadioButton
        Me.rd1_6 = New System.Windows.Forms.RadioButton
        Me.rd10_12 = New System.Windows.Forms.RadioButton
        Me.rd7_9 = New System.Windows.Forms.RadioButton
        Me.rd4_6 = New System.Windows.Forms.RadioButton
        Me.rd임의 = New System.Windows.Forms.RadioButton
        Me.gb기간입력 = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.tbYear1 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog
        Me.gb집계방법 = New System.Windows.Forms.GroupBox
        Me.rd관리코드 = New System.Windows.Forms.RadioButton
        Me.rd거래코드 = New System.Windows.Forms.RadioButton
        Me.rd사업번호 = New System.Windows.Forms.RadioButton
        Me.gb발행분조건 = New System.Windows.Forms.GroupBox
        Me.rd발행분면세 = New System.Windows.Forms.RadioButton
        Me.rd발행분부가세 = New System.Windows.Forms.RadioButton
        Me.rd발행분전체 = New System.Windows.Forms.RadioButton
        Me.bt합계표 = New System.Windows.Forms.Button
        Me.gb구분 = New System.Windows.Forms.GroupBox
        Me.rd매입 = New System.Windows.Forms.RadioButton
        Me.rd매출 = New System.Windows.Forms.RadioButton
        Me.ck전표포함 = New System.Windows.Forms.CheckBox
        Me.gb정렬방법 = New System.Windows.Forms.GroupBox
        Me.rd상호순 = New System.Windows.Forms.RadioButton
        Me.rd사업번호순 = New System.Windows.Forms.RadioButton
        Me.cb복수공급자선택 = New System.Windows.Forms.ComboBox
        Me.ck전체사업자 = New System.Windows.Forms.CheckBox
        Me.ck전자계산서용 = New System.Windows.Forms.CheckBox
        Me.ck카드대장연동 = New System.Windows.Forms.CheckBox
        Me.lbTIME = New System.Windows.Forms.Label
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt종료 = New System.Windows.Forms.Button
        Me.lb상태 = New System.Windows.Forms.Label
        Me.gb출력할기간.SuspendLayout()
        Me.gb기간입력.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.gb집계방법.SuspendLayout()
        Me.gb발행분조건.SuspendLayout()
        Me.gb구분.SuspendLayout()
        Me.gb정렬방법.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt파일작성
        '
        Me.bt파일작성.BackColor = System.Drawing.Color.Transparent
        Me.bt파일작성.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159434)), System.Drawing.Image)
        Me.bt파일작성.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt파일작성.Location = New System.Drawing.Point(506, 110)
        Me.bt파일작성.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159462)
        Me.bt파일작성.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt파일작성.Size = New System.Drawing.Size(96, 40)
        Me.bt파일작성.TabIndex = 20
        Me.bt파일작성.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159478)
        Me.bt파일작성.UseVisualStyleBackColor = False
        Me.bt파일작성.Visible = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159496)), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(505, 16)
        Me.bt인쇄.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159520)
        Me.bt인쇄.Size = New System.Drawing.Size(96, 40)
        Me.bt인쇄.TabIndex = 21
        Me.bt인쇄.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159532)
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'gb출력할기간
        '
        Me.gb출력할기간.Controls.Add(Me.bt전일)
        Me.gb출력할기간.Controls.Add(Me.bt전주)
        Me.gb출력할기간.Controls.Add(Me.bt전년)
        Me.gb출력할기간.Controls.Add(Me.bt금년)
        Me.gb출력할기간.Controls.Add(Me.bt금주)
        Me.gb출력할기간.Controls.Add(Me.bt전월)
        Me.gb출력할기간.Controls.Add(Me.bt금월)
        Me.gb출력할기간.Controls.Add(Me.bt오늘)
        Me.gb출력할기간.Controls.Add(Me.dt2)
        Me.gb출력할기간.Controls.Add(Me.dt1)
        Me.gb출력할기간.Controls.Add(Me.Label1)
        Me.gb출력할기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력할기간.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159560)
        Me.gb출력할기간.Size = New System.Drawing.Size(387, 91)
        Me.gb출력할기간.TabIndex = 81
        Me.gb출력할기간.TabStop = False
        Me.gb출력할기간.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159578)
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(148, 56)
        Me.bt전일.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159594)
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 76
        Me.bt전일.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159606)
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(103, 56)
        Me.bt전주.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159614)
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 75
        Me.bt전주.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159626)
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(12, 56)
        Me.bt전년.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159634)
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 74
        Me.bt전년.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159646)
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(329, 56)
        Me.bt금년.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159654)
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 73
        Me.bt금년.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159666)
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(237, 56)
        Me.bt금주.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159674)
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 72
        Me.bt금주.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159686)
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(57, 56)
        Me.bt전월.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159694)
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 71
        Me.bt전월.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159706)
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(283, 56)
        Me.bt금월.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159714)
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 70
        Me.bt금월.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159726)
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(193, 56)
        Me.bt오늘.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159734)
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 69
        Me.bt오늘.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159746)
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.CustomFormat = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159754)
        Me.dt2.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159788), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(202, 20)
        Me.dt2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159798)
        Me.dt2.Size = New System.Drawing.Size(175, 25)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159808)
        Me.dt1.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159842), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(9, 21)
        Me.dt1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159852)
        Me.dt1.Size = New System.Drawing.Size(175, 25)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159862), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(184, 27)
        Me.Label1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159872)
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159888)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb조건
        '
        Me.cb조건.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb조건.Location = New System.Drawing.Point(16, 24)
        Me.cb조건.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159894)
        Me.cb조건.Size = New System.Drawing.Size(248, 20)
        Me.cb조건.TabIndex = 80
        '
        'rd1_3
        '
        Me.rd1_3.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159906), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd1_3.Location = New System.Drawing.Point(16, 64)
        Me.rd1_3.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159916)
        Me.rd1_3.Size = New System.Drawing.Size(112, 24)
        Me.rd1_3.TabIndex = 82
        Me.rd1_3.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159930)
        '
        'rd1_12
        '
        Me.rd1_12.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159956), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd1_12.Location = New System.Drawing.Point(16, 168)
        Me.rd1_12.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159966)
        Me.rd1_12.Size = New System.Drawing.Size(112, 24)
        Me.rd1_12.TabIndex = 83
        Me.rd1_12.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(159982)
        '
        'rd7_12
        '
        Me.rd7_12.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160006), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd7_12.Location = New System.Drawing.Point(152, 128)
        Me.rd7_12.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160016)
        Me.rd7_12.Size = New System.Drawing.Size(112, 24)
        Me.rd7_12.TabIndex = 85
        Me.rd7_12.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160032)
        '
        'rd1_6
        '
        Me.rd1_6.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160058), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd1_6.Location = New System.Drawing.Point(16, 128)
        Me.rd1_6.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160068)
        Me.rd1_6.Size = New System.Drawing.Size(112, 24)
        Me.rd1_6.TabIndex = 86
        Me.rd1_6.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160082)
        '
        'rd10_12
        '
        Me.rd10_12.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160108), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd10_12.Location = New System.Drawing.Point(152, 88)
        Me.rd10_12.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160118)
        Me.rd10_12.Size = New System.Drawing.Size(112, 24)
        Me.rd10_12.TabIndex = 87
        Me.rd10_12.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160136)
        '
        'rd7_9
        '
        Me.rd7_9.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160162), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd7_9.Location = New System.Drawing.Point(16, 88)
        Me.rd7_9.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160172)
        Me.rd7_9.Size = New System.Drawing.Size(112, 24)
        Me.rd7_9.TabIndex = 88
        Me.rd7_9.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160186)
        '
        'rd4_6
        '
        Me.rd4_6.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160212), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd4_6.Location = New System.Drawing.Point(152, 64)
        Me.rd4_6.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160222)
        Me.rd4_6.Size = New System.Drawing.Size(112, 24)
        Me.rd4_6.TabIndex = 89
        Me.rd4_6.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160236)
        '
        'rd임의
        '
        Me.rd임의.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160262), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd임의.Location = New System.Drawing.Point(16, 23)
        Me.rd임의.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160272)
        Me.rd임의.Size = New System.Drawing.Size(72, 24)
        Me.rd임의.TabIndex = 90
        Me.rd임의.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160284)
        '
        'gb기간입력
        '
        Me.gb기간입력.Controls.Add(Me.rd1_12)
        Me.gb기간입력.Controls.Add(Me.rd임의)
        Me.gb기간입력.Controls.Add(Me.rd1_6)
        Me.gb기간입력.Controls.Add(Me.rd7_12)
        Me.gb기간입력.Controls.Add(Me.rd1_3)
        Me.gb기간입력.Controls.Add(Me.rd10_12)
        Me.gb기간입력.Controls.Add(Me.rd7_9)
        Me.gb기간입력.Controls.Add(Me.rd4_6)
        Me.gb기간입력.Controls.Add(Me.GroupBox6)
        Me.gb기간입력.Controls.Add(Me.GroupBox3)
        Me.gb기간입력.Controls.Add(Me.GroupBox8)
        Me.gb기간입력.Controls.Add(Me.tbYear1)
        Me.gb기간입력.Location = New System.Drawing.Point(8, 105)
        Me.gb기간입력.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160296)
        Me.gb기간입력.Size = New System.Drawing.Size(272, 200)
        Me.gb기간입력.TabIndex = 91
        Me.gb기간입력.TabStop = False
        Me.gb기간입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160312)
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.GroupBox7)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox6.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160326)
        Me.GroupBox6.Size = New System.Drawing.Size(256, 8)
        Me.GroupBox6.TabIndex = 84
        Me.GroupBox6.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(0, -16)
        Me.GroupBox7.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160348)
        Me.GroupBox7.Size = New System.Drawing.Size(136, 16)
        Me.GroupBox7.TabIndex = 83
        Me.GroupBox7.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox3.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160370)
        Me.GroupBox3.Size = New System.Drawing.Size(256, 8)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(0, -16)
        Me.GroupBox5.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160392)
        Me.GroupBox5.Size = New System.Drawing.Size(136, 16)
        Me.GroupBox5.TabIndex = 83
        Me.GroupBox5.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.GroupBox9)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 152)
        Me.GroupBox8.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160414)
        Me.GroupBox8.Size = New System.Drawing.Size(256, 8)
        Me.GroupBox8.TabIndex = 85
        Me.GroupBox8.TabStop = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Location = New System.Drawing.Point(0, -16)
        Me.GroupBox9.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160436)
        Me.GroupBox9.Size = New System.Drawing.Size(136, 16)
        Me.GroupBox9.TabIndex = 83
        Me.GroupBox9.TabStop = False
        '
        'tbYear1
        '
        Me.tbYear1.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160458), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear1.Location = New System.Drawing.Point(192, 20)
        Me.tbYear1.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.tbYear1.Minimum = New Decimal(New Integer() {1991, 0, 0, 0})
        Me.tbYear1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160466)
        Me.tbYear1.ReadOnly = True
        Me.tbYear1.Size = New System.Drawing.Size(56, 26)
        Me.tbYear1.TabIndex = 93
        Me.tbYear1.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cb조건)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 321)
        Me.GroupBox4.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160484)
        Me.GroupBox4.Size = New System.Drawing.Size(272, 56)
        Me.GroupBox4.TabIndex = 92
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160506)
        '
        'gb집계방법
        '
        Me.gb집계방법.Controls.Add(Me.rd관리코드)
        Me.gb집계방법.Controls.Add(Me.rd거래코드)
        Me.gb집계방법.Controls.Add(Me.rd사업번호)
        Me.gb집계방법.Location = New System.Drawing.Point(297, 127)
        Me.gb집계방법.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160534)
        Me.gb집계방법.Size = New System.Drawing.Size(96, 96)
        Me.gb집계방법.TabIndex = 93
        Me.gb집계방법.TabStop = False
        Me.gb집계방법.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160550)
        '
        'rd관리코드
        '
        Me.rd관리코드.AutoSize = True
        Me.rd관리코드.Location = New System.Drawing.Point(8, 69)
        Me.rd관리코드.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160562)
        Me.rd관리코드.Size = New System.Drawing.Size(71, 16)
        Me.rd관리코드.TabIndex = 3
        Me.rd관리코드.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160578)
        '
        'rd거래코드
        '
        Me.rd거래코드.AutoSize = True
        Me.rd거래코드.Location = New System.Drawing.Point(8, 45)
        Me.rd거래코드.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160590)
        Me.rd거래코드.Size = New System.Drawing.Size(71, 16)
        Me.rd거래코드.TabIndex = 1
        Me.rd거래코드.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160606)
        '
        'rd사업번호
        '
        Me.rd사업번호.AutoSize = True
        Me.rd사업번호.Checked = True
        Me.rd사업번호.Location = New System.Drawing.Point(8, 20)
        Me.rd사업번호.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160618)
        Me.rd사업번호.Size = New System.Drawing.Size(71, 16)
        Me.rd사업번호.TabIndex = 0
        Me.rd사업번호.TabStop = True
        Me.rd사업번호.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160634)
        '
        'gb발행분조건
        '
        Me.gb발행분조건.Controls.Add(Me.rd발행분면세)
        Me.gb발행분조건.Controls.Add(Me.rd발행분부가세)
        Me.gb발행분조건.Controls.Add(Me.rd발행분전체)
        Me.gb발행분조건.Location = New System.Drawing.Point(403, 127)
        Me.gb발행분조건.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160646)
        Me.gb발행분조건.Size = New System.Drawing.Size(96, 96)
        Me.gb발행분조건.TabIndex = 95
        Me.gb발행분조건.TabStop = False
        Me.gb발행분조건.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160664)
        '
        'rd발행분면세
        '
        Me.rd발행분면세.Location = New System.Drawing.Point(8, 64)
        Me.rd발행분면세.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160678)
        Me.rd발행분면세.Size = New System.Drawing.Size(80, 24)
        Me.rd발행분면세.TabIndex = 8
        Me.rd발행분면세.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160696)
        '
        'rd발행분부가세
        '
        Me.rd발행분부가세.Location = New System.Drawing.Point(8, 40)
        Me.rd발행분부가세.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160704)
        Me.rd발행분부가세.Size = New System.Drawing.Size(80, 24)
        Me.rd발행분부가세.TabIndex = 7
        Me.rd발행분부가세.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160724)
        '
        'rd발행분전체
        '
        Me.rd발행분전체.Checked = True
        Me.rd발행분전체.Location = New System.Drawing.Point(8, 16)
        Me.rd발행분전체.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160734)
        Me.rd발행분전체.Size = New System.Drawing.Size(72, 24)
        Me.rd발행분전체.TabIndex = 6
        Me.rd발행분전체.TabStop = True
        Me.rd발행분전체.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160752)
        '
        'bt합계표
        '
        Me.bt합계표.BackColor = System.Drawing.Color.Transparent
        Me.bt합계표.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160760)), System.Drawing.Image)
        Me.bt합계표.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt합계표.Location = New System.Drawing.Point(505, 64)
        Me.bt합계표.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160786)
        Me.bt합계표.Size = New System.Drawing.Size(96, 40)
        Me.bt합계표.TabIndex = 96
        Me.bt합계표.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160800)
        Me.bt합계표.UseVisualStyleBackColor = False
        '
        'gb구분
        '
        Me.gb구분.Controls.Add(Me.rd매입)
        Me.gb구분.Controls.Add(Me.rd매출)
        Me.gb구분.Controls.Add(Me.ck전표포함)
        Me.gb구분.Location = New System.Drawing.Point(403, 8)
        Me.gb구분.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160822)
        Me.gb구분.Size = New System.Drawing.Size(96, 112)
        Me.gb구분.TabIndex = 94
        Me.gb구분.TabStop = False
        Me.gb구분.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160834)
        '
        'rd매입
        '
        Me.rd매입.Location = New System.Drawing.Point(8, 40)
        Me.rd매입.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160842)
        Me.rd매입.Size = New System.Drawing.Size(72, 24)
        Me.rd매입.TabIndex = 1
        Me.rd매입.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160854)
        '
        'rd매출
        '
        Me.rd매출.Checked = True
        Me.rd매출.Location = New System.Drawing.Point(8, 16)
        Me.rd매출.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160862)
        Me.rd매출.Size = New System.Drawing.Size(72, 24)
        Me.rd매출.TabIndex = 0
        Me.rd매출.TabStop = True
        Me.rd매출.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160874)
        '
        'ck전표포함
        '
        Me.ck전표포함.ForeColor = System.Drawing.Color.Red
        Me.ck전표포함.Location = New System.Drawing.Point(24, 64)
        Me.ck전표포함.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160882)
        Me.ck전표포함.Size = New System.Drawing.Size(64, 40)
        Me.ck전표포함.TabIndex = 0
        Me.ck전표포함.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160898)
        '
        'gb정렬방법
        '
        Me.gb정렬방법.Controls.Add(Me.rd상호순)
        Me.gb정렬방법.Controls.Add(Me.rd사업번호순)
        Me.gb정렬방법.Location = New System.Drawing.Point(298, 234)
        Me.gb정렬방법.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160914)
        Me.gb정렬방법.Size = New System.Drawing.Size(96, 67)
        Me.gb정렬방법.TabIndex = 94
        Me.gb정렬방법.TabStop = False
        Me.gb정렬방법.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160930)
        '
        'rd상호순
        '
        Me.rd상호순.Location = New System.Drawing.Point(8, 40)
        Me.rd상호순.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160942)
        Me.rd상호순.Size = New System.Drawing.Size(72, 24)
        Me.rd상호순.TabIndex = 1
        Me.rd상호순.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160956)
        '
        'rd사업번호순
        '
        Me.rd사업번호순.Checked = True
        Me.rd사업번호순.Location = New System.Drawing.Point(8, 16)
        Me.rd사업번호순.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160966)
        Me.rd사업번호순.Size = New System.Drawing.Size(72, 24)
        Me.rd사업번호순.TabIndex = 0
        Me.rd사업번호순.TabStop = True
        Me.rd사업번호순.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160984)
        '
        'cb복수공급자선택
        '
        Me.cb복수공급자선택.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb복수공급자선택.Location = New System.Drawing.Point(297, 355)
        Me.cb복수공급자선택.MaxDropDownItems = 20
        Me.cb복수공급자선택.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(160996)
        Me.cb복수공급자선택.Size = New System.Drawing.Size(208, 20)
        Me.cb복수공급자선택.TabIndex = 115
        '
        'ck전체사업자
        '
        Me.ck전체사업자.BackColor = System.Drawing.Color.Transparent
        Me.ck전체사업자.Location = New System.Drawing.Point(402, 233)
        Me.ck전체사업자.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161018)
        Me.ck전체사업자.Size = New System.Drawing.Size(88, 21)
        Me.ck전체사업자.TabIndex = 116
        Me.ck전체사업자.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161036)
        Me.ck전체사업자.UseVisualStyleBackColor = False
        '
        'ck전자계산서용
        '
        Me.ck전자계산서용.BackColor = System.Drawing.Color.Transparent
        Me.ck전자계산서용.ForeColor = System.Drawing.Color.Red
        Me.ck전자계산서용.Location = New System.Drawing.Point(402, 254)
        Me.ck전자계산서용.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161050)
        Me.ck전자계산서용.Size = New System.Drawing.Size(96, 21)
        Me.ck전자계산서용.TabIndex = 117
        Me.ck전자계산서용.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161070)
        Me.ck전자계산서용.UseVisualStyleBackColor = False
        '
        'ck카드대장연동
        '
        Me.ck카드대장연동.BackColor = System.Drawing.Color.Transparent
        Me.ck카드대장연동.ForeColor = System.Drawing.Color.Red
        Me.ck카드대장연동.Location = New System.Drawing.Point(402, 284)
        Me.ck카드대장연동.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161086)
        Me.ck카드대장연동.Size = New System.Drawing.Size(96, 21)
        Me.ck카드대장연동.TabIndex = 118
        Me.ck카드대장연동.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161106)
        Me.ck카드대장연동.UseVisualStyleBackColor = False
        '
        'lbTIME
        '
        Me.lbTIME.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTIME.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161122), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(546, 401)
        Me.lbTIME.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161132)
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 127
        Me.lbTIME.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161148)
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lbPer
        '
        Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(554, 385)
        Me.lbPer.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161166)
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 126
        Me.lbPer.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161180)
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBar1.Location = New System.Drawing.Point(8, 404)
        Me.PBar1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161188)
        Me.PBar1.Size = New System.Drawing.Size(540, 15)
        Me.PBar1.TabIndex = 125
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161202)), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(505, 156)
        Me.bt종료.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161226)
        Me.bt종료.Size = New System.Drawing.Size(96, 40)
        Me.bt종료.TabIndex = 128
        Me.bt종료.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161238)
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'lb상태
        '
        Me.lb상태.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb상태.AutoSize = True
        Me.lb상태.BackColor = System.Drawing.Color.Transparent
        Me.lb상태.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb상태.Location = New System.Drawing.Point(9, 389)
        Me.lb상태.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161262)
        Me.lb상태.Size = New System.Drawing.Size(29, 12)
        Me.lb상태.TabIndex = 129
        Me.lb상태.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161274)
        Me.lb상태.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'BugaJib
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(607, 428)
        Me.Controls.Add(Me.lb상태)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.ck카드대장연동)
        Me.Controls.Add(Me.ck전자계산서용)
        Me.Controls.Add(Me.ck전체사업자)
        Me.Controls.Add(Me.cb복수공급자선택)
        Me.Controls.Add(Me.bt합계표)
        Me.Controls.Add(Me.gb발행분조건)
        Me.Controls.Add(Me.gb집계방법)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.gb기간입력)
        Me.Controls.Add(Me.gb출력할기간)
        Me.Controls.Add(Me.bt파일작성)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb구분)
        Me.Controls.Add(Me.gb정렬방법)
        Me.Controls.Add(Me.lbTIME)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161282)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161306)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(161324)
        Me.gb출력할기간.ResumeLayout(False)
        Me.gb출력할기간.PerformLayout()
        Me.gb기간입력.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.gb집계방법.ResumeLayout(False)
        Me.gb집계방법.PerformLayout()
        Me.gb발행분조건.ResumeLayout(False)
        Me.gb구분.ResumeLayout(False)
        Me.gb정렬방법.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
