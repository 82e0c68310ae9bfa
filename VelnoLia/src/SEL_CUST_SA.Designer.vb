<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SEL_CUST_SA
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt선택완료 = New System.Windows.Forms.Button
        Me.gb추가거래처조건 = New System.Windows.Forms.GroupBox
        Me.dtVAT2 = New System.Windows.Forms.DateTimePicker
        Me.rdVAT강제발행처 = New System.Windows.Forms.RadioButton
        Me.rd미지급금있는곳 = New System.Windows.Forms.RadioButton
        Me.rd미수잔액있는곳 = New System.Windows.Forms.RadioButton
        Me.rd전체거래처 = New System.Windows.Forms.RadioButton
        Me.dtVAT1 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbKINDST = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbKINDEN = New System.Windows.Forms.TextBox
        Me.bt검색 = New System.Windows.Forms.Button
        Me.bt개별거래처 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.ck전체선택 = New System.Windows.Forms.CheckBox
        Me.bt다시 = New System.Windows.Forms.Button
        Me.bt제외 = New System.Windows.Forms.Button
        Me.gb출력범위 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
        Me.lb전체출력 = New System.Windows.Forms.Label
        Me.rd거래처 = New System.Windows.Forms.RadioButton
        Me.gb사원출력범위 = New System.Windows.Forms.GroupBox
        Me.tb사원 = New System.Windows.Forms.TextBox
        Me.bt개별사원 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lb사원전체출력 = New System.Windows.Forms.Label
        Me.tb사원끝범위 = New System.Windows.Forms.TextBox
        Me.tb사원시작범위 = New System.Windows.Forms.TextBox
        Me.cb사원정렬 = New System.Windows.Forms.ComboBox
        Me.rd사원 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.tb명함 = New System.Windows.Forms.TextBox
        Me.bt개별명함 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tb명함끝범위 = New System.Windows.Forms.TextBox
        Me.tb명함시작범위 = New System.Windows.Forms.TextBox
        Me.cb명함정렬 = New System.Windows.Forms.ComboBox
        Me.rd명함 = New System.Windows.Forms.RadioButton
        Me.bt검색2 = New System.Windows.Forms.Button
        Me.gb추가거래처조건.SuspendLayout()
        Me.gb출력범위.SuspendLayout()
        Me.gb사원출력범위.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Location = New System.Drawing.Point(672, 88)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(144, 48)
        Me.bt취소.TabIndex = 3
        Me.bt취소.Text = ""
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt선택완료
        '
        Me.bt선택완료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt선택완료.BackColor = System.Drawing.Color.Transparent
        Me.bt선택완료.Location = New System.Drawing.Point(672, 32)
        Me.bt선택완료.Name = "bt선택완료"
        Me.bt선택완료.Size = New System.Drawing.Size(144, 48)
        Me.bt선택완료.TabIndex = 2
        Me.bt선택완료.Text = ""
        Me.bt선택완료.UseVisualStyleBackColor = False
        '
        'gb추가거래처조건
        '
        Me.gb추가거래처조건.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb추가거래처조건.BackColor = System.Drawing.Color.Transparent
        Me.gb추가거래처조건.Controls.Add(Me.dtVAT2)
        Me.gb추가거래처조건.Controls.Add(Me.rdVAT강제발행처)
        Me.gb추가거래처조건.Controls.Add(Me.rd미지급금있는곳)
        Me.gb추가거래처조건.Controls.Add(Me.rd미수잔액있는곳)
        Me.gb추가거래처조건.Controls.Add(Me.rd전체거래처)
        Me.gb추가거래처조건.Controls.Add(Me.dtVAT1)
        Me.gb추가거래처조건.Controls.Add(Me.Label3)
        Me.gb추가거래처조건.Location = New System.Drawing.Point(672, 266)
        Me.gb추가거래처조건.Name = "gb추가거래처조건"
        Me.gb추가거래처조건.Size = New System.Drawing.Size(144, 168)
        Me.gb추가거래처조건.TabIndex = 28
        Me.gb추가거래처조건.TabStop = False
        Me.gb추가거래처조건.Text = ""
        '
        'dtVAT2
        '
        Me.dtVAT2.Location = New System.Drawing.Point(32, 136)
        Me.dtVAT2.Name = "dtVAT2"
        Me.dtVAT2.Size = New System.Drawing.Size(104, 21)
        Me.dtVAT2.TabIndex = 30
        '
        'rdVAT강제발행처
        '
        Me.rdVAT강제발행처.Location = New System.Drawing.Point(16, 88)
        Me.rdVAT강제발행처.Name = "rdVAT강제발행처"
        Me.rdVAT강제발행처.Size = New System.Drawing.Size(120, 24)
        Me.rdVAT강제발행처.TabIndex = 3
        Me.rdVAT강제발행처.Text = ""
        '
        'rd미지급금있는곳
        '
        Me.rd미지급금있는곳.Location = New System.Drawing.Point(16, 64)
        Me.rd미지급금있는곳.Name = "rd미지급금있는곳"
        Me.rd미지급금있는곳.Size = New System.Drawing.Size(120, 24)
        Me.rd미지급금있는곳.TabIndex = 2
        Me.rd미지급금있는곳.Text = ""
        '
        'rd미수잔액있는곳
        '
        Me.rd미수잔액있는곳.Location = New System.Drawing.Point(16, 40)
        Me.rd미수잔액있는곳.Name = "rd미수잔액있는곳"
        Me.rd미수잔액있는곳.Size = New System.Drawing.Size(120, 24)
        Me.rd미수잔액있는곳.TabIndex = 1
        Me.rd미수잔액있는곳.Text = ""
        '
        'rd전체거래처
        '
        Me.rd전체거래처.Checked = True
        Me.rd전체거래처.Location = New System.Drawing.Point(16, 16)
        Me.rd전체거래처.Name = "rd전체거래처"
        Me.rd전체거래처.Size = New System.Drawing.Size(104, 24)
        Me.rd전체거래처.TabIndex = 0
        Me.rd전체거래처.TabStop = True
        Me.rd전체거래처.Text = ""
        '
        'dtVAT1
        '
        Me.dtVAT1.Location = New System.Drawing.Point(32, 112)
        Me.dtVAT1.Name = "dtVAT1"
        Me.dtVAT1.Size = New System.Drawing.Size(104, 21)
        Me.dtVAT1.TabIndex = 29
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = ""
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView1.Location = New System.Drawing.Point(264, 32)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(400, 456)
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView1.TabIndex = 29
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(6, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 12)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = ""
        '
        'tbKINDST
        '
        Me.tbKINDST.Location = New System.Drawing.Point(134, 93)
        Me.tbKINDST.Name = "tbKINDST"
        Me.tbKINDST.Size = New System.Drawing.Size(40, 21)
        Me.tbKINDST.TabIndex = 31
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.Location = New System.Drawing.Point(178, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(14, 13)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = ""
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tbKINDEN
        '
        Me.tbKINDEN.Location = New System.Drawing.Point(194, 93)
        Me.tbKINDEN.Name = "tbKINDEN"
        Me.tbKINDEN.Size = New System.Drawing.Size(40, 21)
        Me.tbKINDEN.TabIndex = 34
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Location = New System.Drawing.Point(8, 447)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(75, 40)
        Me.bt검색.TabIndex = 1
        Me.bt검색.Text = ""
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'bt개별거래처
        '
        Me.bt개별거래처.BackColor = System.Drawing.Color.Transparent
        Me.bt개별거래처.Location = New System.Drawing.Point(155, 123)
        Me.bt개별거래처.Name = "bt개별거래처"
        Me.bt개별거래처.Size = New System.Drawing.Size(79, 23)
        Me.bt개별거래처.TabIndex = 36
        Me.bt개별거래처.Text = ""
        Me.bt개별거래처.UseVisualStyleBackColor = False
        '
        'tb거래처
        '
        Me.tb거래처.Location = New System.Drawing.Point(8, 124)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(127, 21)
        Me.tb거래처.TabIndex = 37
        '
        'ck전체선택
        '
        Me.ck전체선택.BackColor = System.Drawing.Color.Transparent
        Me.ck전체선택.Location = New System.Drawing.Point(264, 8)
        Me.ck전체선택.Name = "ck전체선택"
        Me.ck전체선택.Size = New System.Drawing.Size(88, 24)
        Me.ck전체선택.TabIndex = 39
        Me.ck전체선택.Text = ""
        Me.ck전체선택.UseVisualStyleBackColor = False
        '
        'bt다시
        '
        Me.bt다시.BackColor = System.Drawing.Color.Transparent
        Me.bt다시.Location = New System.Drawing.Point(95, 447)
        Me.bt다시.Name = "bt다시"
        Me.bt다시.Size = New System.Drawing.Size(75, 40)
        Me.bt다시.TabIndex = 42
        Me.bt다시.Text = ""
        Me.bt다시.UseVisualStyleBackColor = False
        '
        'bt제외
        '
        Me.bt제외.BackColor = System.Drawing.Color.Transparent
        Me.bt제외.Location = New System.Drawing.Point(181, 447)
        Me.bt제외.Name = "bt제외"
        Me.bt제외.Size = New System.Drawing.Size(75, 40)
        Me.bt제외.TabIndex = 43
        Me.bt제외.Text = ""
        Me.bt제외.UseVisualStyleBackColor = False
        '
        'gb출력범위
        '
        Me.gb출력범위.BackColor = System.Drawing.Color.FromArgb(255, 201, 14)
        Me.gb출력범위.Controls.Add(Me.Label10)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처)
        Me.gb출력범위.Controls.Add(Me.Label5)
        Me.gb출력범위.Controls.Add(Me.tbKINDEN)
        Me.gb출력범위.Controls.Add(Me.bt개별거래처)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Controls.Add(Me.Label6)
        Me.gb출력범위.Controls.Add(Me.lb전체출력)
        Me.gb출력범위.Controls.Add(Me.tbKINDST)
        Me.gb출력범위.Controls.Add(Me.Label4)
        Me.gb출력범위.Location = New System.Drawing.Point(8, 16)
        Me.gb출력범위.Name = "gb출력범위"
        Me.gb출력범위.Size = New System.Drawing.Size(248, 152)
        Me.gb출력범위.TabIndex = 0
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.Location = New System.Drawing.Point(113, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 13)
        Me.Label10.TabIndex = 74
        Me.Label10.Text = ""
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.Location = New System.Drawing.Point(134, 24)
        Me.tb거래처끝범위.Name = "tb거래처끝범위"
        Me.tb거래처끝범위.Size = New System.Drawing.Size(100, 21)
        Me.tb거래처끝범위.TabIndex = 1
        Me.tb거래처끝범위.Text = ""
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb거래처시작범위.Name = "tb거래처시작범위"
        Me.tb거래처시작범위.Size = New System.Drawing.Size(100, 21)
        Me.tb거래처시작범위.TabIndex = 0
        Me.tb거래처시작범위.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = ""
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 67)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb거래처정렬.TabIndex = 71
        '
        'lb전체출력
        '
        Me.lb전체출력.AutoSize = True
        Me.lb전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb전체출력.Location = New System.Drawing.Point(85, 50)
        Me.lb전체출력.Name = "lb전체출력"
        Me.lb전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb전체출력.TabIndex = 73
        Me.lb전체출력.Text = ""
        Me.lb전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'rd거래처
        '
        Me.rd거래처.AutoSize = True
        Me.rd거래처.BackColor = System.Drawing.Color.FromArgb(255, 201, 14)
        Me.rd거래처.Checked = True
        Me.rd거래처.Location = New System.Drawing.Point(15, 16)
        Me.rd거래처.Name = "rd거래처"
        Me.rd거래처.Size = New System.Drawing.Size(111, 16)
        Me.rd거래처.TabIndex = 83
        Me.rd거래처.TabStop = True
        Me.rd거래처.Text = ""
        Me.rd거래처.UseVisualStyleBackColor = False
        '
        'gb사원출력범위
        '
        Me.gb사원출력범위.BackColor = System.Drawing.Color.FromArgb(181, 230, 29)
        Me.gb사원출력범위.Controls.Add(Me.tb사원)
        Me.gb사원출력범위.Controls.Add(Me.bt개별사원)
        Me.gb사원출력범위.Controls.Add(Me.Label2)
        Me.gb사원출력범위.Controls.Add(Me.Label1)
        Me.gb사원출력범위.Controls.Add(Me.lb사원전체출력)
        Me.gb사원출력범위.Controls.Add(Me.tb사원끝범위)
        Me.gb사원출력범위.Controls.Add(Me.tb사원시작범위)
        Me.gb사원출력범위.Controls.Add(Me.cb사원정렬)
        Me.gb사원출력범위.Location = New System.Drawing.Point(8, 176)
        Me.gb사원출력범위.Name = "gb사원출력범위"
        Me.gb사원출력범위.Size = New System.Drawing.Size(248, 127)
        Me.gb사원출력범위.TabIndex = 101
        Me.gb사원출력범위.TabStop = False
        Me.gb사원출력범위.Text = ""
        '
        'tb사원
        '
        Me.tb사원.Location = New System.Drawing.Point(8, 92)
        Me.tb사원.Name = "tb사원"
        Me.tb사원.Size = New System.Drawing.Size(127, 21)
        Me.tb사원.TabIndex = 80
        '
        'bt개별사원
        '
        Me.bt개별사원.BackColor = System.Drawing.Color.Transparent
        Me.bt개별사원.Location = New System.Drawing.Point(155, 91)
        Me.bt개별사원.Name = "bt개별사원"
        Me.bt개별사원.Size = New System.Drawing.Size(79, 23)
        Me.bt개별사원.TabIndex = 79
        Me.bt개별사원.Text = ""
        Me.bt개별사원.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(110, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb사원전체출력
        '
        Me.lb사원전체출력.AutoSize = True
        Me.lb사원전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb사원전체출력.Location = New System.Drawing.Point(90, 50)
        Me.lb사원전체출력.Name = "lb사원전체출력"
        Me.lb사원전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb사원전체출력.TabIndex = 76
        Me.lb사원전체출력.Text = ""
        Me.lb사원전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb사원끝범위
        '
        Me.tb사원끝범위.Location = New System.Drawing.Point(134, 24)
        Me.tb사원끝범위.Name = "tb사원끝범위"
        Me.tb사원끝범위.Size = New System.Drawing.Size(100, 21)
        Me.tb사원끝범위.TabIndex = 1
        '
        'tb사원시작범위
        '
        Me.tb사원시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb사원시작범위.Name = "tb사원시작범위"
        Me.tb사원시작범위.Size = New System.Drawing.Size(100, 21)
        Me.tb사원시작범위.TabIndex = 0
        '
        'cb사원정렬
        '
        Me.cb사원정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사원정렬.Location = New System.Drawing.Point(6, 65)
        Me.cb사원정렬.Name = "cb사원정렬"
        Me.cb사원정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb사원정렬.TabIndex = 71
        '
        'rd사원
        '
        Me.rd사원.AutoSize = True
        Me.rd사원.BackColor = System.Drawing.Color.FromArgb(181, 230, 29)
        Me.rd사원.Location = New System.Drawing.Point(16, 176)
        Me.rd사원.Name = "rd사원"
        Me.rd사원.Size = New System.Drawing.Size(99, 16)
        Me.rd사원.TabIndex = 81
        Me.rd사원.TabStop = True
        Me.rd사원.Text = ""
        Me.rd사원.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(0, 162, 232)
        Me.GroupBox2.Controls.Add(Me.tb명함)
        Me.GroupBox2.Controls.Add(Me.bt개별명함)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.tb명함끝범위)
        Me.GroupBox2.Controls.Add(Me.tb명함시작범위)
        Me.GroupBox2.Controls.Add(Me.cb명함정렬)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 309)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(248, 127)
        Me.GroupBox2.TabIndex = 102
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ""
        '
        'tb명함
        '
        Me.tb명함.Location = New System.Drawing.Point(8, 92)
        Me.tb명함.Name = "tb명함"
        Me.tb명함.Size = New System.Drawing.Size(127, 21)
        Me.tb명함.TabIndex = 80
        '
        'bt개별명함
        '
        Me.bt개별명함.BackColor = System.Drawing.Color.Transparent
        Me.bt개별명함.Location = New System.Drawing.Point(155, 91)
        Me.bt개별명함.Name = "bt개별명함"
        Me.bt개별명함.Size = New System.Drawing.Size(79, 23)
        Me.bt개별명함.TabIndex = 79
        Me.bt개별명함.Text = ""
        Me.bt개별명함.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 78
        Me.Label7.Text = ""
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label8.Location = New System.Drawing.Point(110, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 13)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = ""
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(90, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(149, 12)
        Me.Label9.TabIndex = 76
        Me.Label9.Text = ""
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb명함끝범위
        '
        Me.tb명함끝범위.Location = New System.Drawing.Point(134, 24)
        Me.tb명함끝범위.Name = "tb명함끝범위"
        Me.tb명함끝범위.Size = New System.Drawing.Size(100, 21)
        Me.tb명함끝범위.TabIndex = 1
        '
        'tb명함시작범위
        '
        Me.tb명함시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb명함시작범위.Name = "tb명함시작범위"
        Me.tb명함시작범위.Size = New System.Drawing.Size(100, 21)
        Me.tb명함시작범위.TabIndex = 0
        '
        'cb명함정렬
        '
        Me.cb명함정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb명함정렬.Location = New System.Drawing.Point(6, 65)
        Me.cb명함정렬.Name = "cb명함정렬"
        Me.cb명함정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb명함정렬.TabIndex = 71
        '
        'rd명함
        '
        Me.rd명함.AutoSize = True
        Me.rd명함.BackColor = System.Drawing.Color.FromArgb(0, 162, 232)
        Me.rd명함.Location = New System.Drawing.Point(14, 309)
        Me.rd명함.Name = "rd명함"
        Me.rd명함.Size = New System.Drawing.Size(99, 16)
        Me.rd명함.TabIndex = 82
        Me.rd명함.TabStop = True
        Me.rd명함.Text = ""
        Me.rd명함.UseVisualStyleBackColor = False
        '
        'bt검색2
        '
        Me.bt검색2.BackColor = System.Drawing.Color.Transparent
        Me.bt검색2.Location = New System.Drawing.Point(672, 447)
        Me.bt검색2.Name = "bt검색2"
        Me.bt검색2.Size = New System.Drawing.Size(75, 40)
        Me.bt검색2.TabIndex = 103
        Me.bt검색2.Text = ""
        Me.bt검색2.UseVisualStyleBackColor = False
        '
        'SEL_CUST_SA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(826, 496)
        Me.Controls.Add(Me.bt검색2)
        Me.Controls.Add(Me.rd명함)
        Me.Controls.Add(Me.rd사원)
        Me.Controls.Add(Me.rd거래처)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gb사원출력범위)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.bt제외)
        Me.Controls.Add(Me.bt다시)
        Me.Controls.Add(Me.ck전체선택)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.gb추가거래처조건)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt선택완료)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(768, 448)
        Me.Name = "SEL_CUST_SA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.gb추가거래처조건.ResumeLayout(False)
        Me.gb추가거래처조건.PerformLayout()
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.gb사원출력범위.ResumeLayout(False)
        Me.gb사원출력범위.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt선택완료 As System.Windows.Forms.Button
    Friend WithEvents gb추가거래처조건 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents ck전체선택 As System.Windows.Forms.CheckBox
    Friend WithEvents rd전체거래처 As System.Windows.Forms.RadioButton
    Friend WithEvents rd미수잔액있는곳 As System.Windows.Forms.RadioButton
    Friend WithEvents rd미지급금있는곳 As System.Windows.Forms.RadioButton
    Friend WithEvents rdVAT강제발행처 As System.Windows.Forms.RadioButton
    Friend WithEvents dtVAT1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtVAT2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents bt개별거래처 As System.Windows.Forms.Button
    Friend WithEvents tbKINDST As System.Windows.Forms.TextBox
    Friend WithEvents tbKINDEN As System.Windows.Forms.TextBox
    Friend WithEvents bt다시 As System.Windows.Forms.Button
    Friend WithEvents bt제외 As System.Windows.Forms.Button
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents gb사원출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lb사원전체출력 As System.Windows.Forms.Label
    Friend WithEvents tb사원끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb사원시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents cb사원정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents tb사원 As System.Windows.Forms.TextBox
    Friend WithEvents bt개별사원 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tb명함 As System.Windows.Forms.TextBox
    Friend WithEvents bt개별명함 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tb명함끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb명함시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents cb명함정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents rd사원 As System.Windows.Forms.RadioButton
    Friend WithEvents rd거래처 As System.Windows.Forms.RadioButton
    Friend WithEvents rd명함 As System.Windows.Forms.RadioButton
    Friend WithEvents bt검색2 As System.Windows.Forms.Button
    Friend WithEvents lb전체출력 As System.Windows.Forms.Label
End Class
