Partial Class MISULIST
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MISULIST))
        Me.gb출력범위 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox()
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox()
        Me.lb전체출력 = New System.Windows.Forms.Label()
        Me.bt양식변경 = New System.Windows.Forms.Button()
        Me.gb출력기간 = New System.Windows.Forms.GroupBox()
        Me.bt전일 = New System.Windows.Forms.Button()
        Me.bt전주 = New System.Windows.Forms.Button()
        Me.bt전년 = New System.Windows.Forms.Button()
        Me.bt금년 = New System.Windows.Forms.Button()
        Me.bt금주 = New System.Windows.Forms.Button()
        Me.bt전월 = New System.Windows.Forms.Button()
        Me.bt금월 = New System.Windows.Forms.Button()
        Me.bt오늘 = New System.Windows.Forms.Button()
        Me.ck오늘 = New System.Windows.Forms.CheckBox()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gb양식선택 = New System.Windows.Forms.GroupBox()
        Me.cb양식 = New System.Windows.Forms.ComboBox()
        Me.gb거래처구분범위 = New System.Windows.Forms.GroupBox()
        Me.tb자유범위 = New System.Windows.Forms.TextBox()
        Me.kind시작 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.kind끝 = New System.Windows.Forms.NumericUpDown()
        Me.gb잔액출력조건 = New System.Windows.Forms.GroupBox()
        Me.rd미지급 = New System.Windows.Forms.RadioButton()
        Me.rd미수 = New System.Windows.Forms.RadioButton()
        Me.rd미수미지급 = New System.Windows.Forms.RadioButton()
        Me.gb포함조건 = New System.Windows.Forms.GroupBox()
        Me.ck월별미수당월제외 = New System.Windows.Forms.CheckBox()
        Me.ck제외거래처포함 = New System.Windows.Forms.CheckBox()
        Me.ck공란거래처제외 = New System.Windows.Forms.CheckBox()
        Me.ck가거래처제외 = New System.Windows.Forms.CheckBox()
        Me.ck당월잔액 = New System.Windows.Forms.CheckBox()
        Me.ck당월발생 = New System.Windows.Forms.CheckBox()
        Me.ck당월입금 = New System.Windows.Forms.CheckBox()
        Me.ck전월잔액 = New System.Windows.Forms.CheckBox()
        Me.ck당월매입 = New System.Windows.Forms.CheckBox()
        Me.ck당월출금 = New System.Windows.Forms.CheckBox()
        Me.ck당월매출 = New System.Windows.Forms.CheckBox()
        Me.ck전체출력 = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ck소계만출력 = New System.Windows.Forms.CheckBox()
        Me.bt도움말 = New System.Windows.Forms.Button()
        Me.lbPer = New System.Windows.Forms.Label()
        Me.PBar1 = New System.Windows.Forms.ProgressBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.lbTIME = New System.Windows.Forms.Label()
        Me.gb기타옵션 = New System.Windows.Forms.GroupBox()
        Me.ck한건소계표시 = New System.Windows.Forms.CheckBox()
        Me.ck간이자산평가검증용 = New System.Windows.Forms.CheckBox()
        Me.ck휴대폰문자메시지 = New System.Windows.Forms.CheckBox()
        Me.ck일평균미수인쇄 = New System.Windows.Forms.CheckBox()
        Me.ck소계 = New System.Windows.Forms.CheckBox()
        Me.tb소계 = New System.Windows.Forms.TextBox()
        Me.lb소계 = New System.Windows.Forms.Label()
        Me.bt디엠라벨로 = New System.Windows.Forms.Button()
        Me.bt휴대폰문자메시지 = New System.Windows.Forms.Button()
        Me.lb안내 = New System.Windows.Forms.Label()
        Me.gb출력범위.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.gb양식선택.SuspendLayout()
        Me.gb거래처구분범위.SuspendLayout()
        CType(Me.kind시작, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kind끝, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb잔액출력조건.SuspendLayout()
        Me.gb포함조건.SuspendLayout()
        Me.gb기타옵션.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb출력범위
        '
        Me.gb출력범위.BackColor = System.Drawing.Color.Transparent
        Me.gb출력범위.Controls.Add(Me.Label3)
        Me.gb출력범위.Controls.Add(Me.Label2)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.Label4)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Controls.Add(Me.lb전체출력)
        Me.gb출력범위.Location = New System.Drawing.Point(8, 114)
        Me.gb출력범위.Name = "gb출력범위"
        Me.gb출력범위.Size = New System.Drawing.Size(248, 152)
        Me.gb출력범위.TabIndex = 0
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = " 거래처 대상범위 "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(80, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "끝 : "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(200, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "범위"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처끝범위.Location = New System.Drawing.Point(128, 24)
        Me.tb거래처끝범위.Name = "tb거래처끝범위"
        Me.tb거래처끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처끝범위.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tb거래처끝범위, "거래처순위가 목록에서 위에 출력되는 거래처")
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb거래처시작범위.Name = "tb거래처시작범위"
        Me.tb거래처시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처시작범위.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tb거래처시작범위, "거래처순위가 목록에서 위에 출력되는 거래처")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 72
        Me.Label4.Text = "정렬순서"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb거래처정렬.TabIndex = 71
        '
        'lb전체출력
        '
        Me.lb전체출력.AutoSize = True
        Me.lb전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb전체출력.Location = New System.Drawing.Point(72, 72)
        Me.lb전체출력.Name = "lb전체출력"
        Me.lb전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb전체출력.TabIndex = 73
        Me.lb전체출력.Text = "* 전체출력시 두칸을 비우면"
        Me.lb전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt양식변경
        '
        Me.bt양식변경.Image = CType(resources.GetObject("bt양식변경.Image"), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(16, 41)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(112, 32)
        Me.bt양식변경.TabIndex = 30
        Me.bt양식변경.Text = "양 식 변 경"
        Me.ToolTip1.SetToolTip(Me.bt양식변경, "Microsoft Excel에서 양식변경후 인쇄")
        '
        'gb출력기간
        '
        Me.gb출력기간.BackColor = System.Drawing.Color.Transparent
        Me.gb출력기간.Controls.Add(Me.bt전일)
        Me.gb출력기간.Controls.Add(Me.bt전주)
        Me.gb출력기간.Controls.Add(Me.bt전년)
        Me.gb출력기간.Controls.Add(Me.bt금년)
        Me.gb출력기간.Controls.Add(Me.bt금주)
        Me.gb출력기간.Controls.Add(Me.bt전월)
        Me.gb출력기간.Controls.Add(Me.bt금월)
        Me.gb출력기간.Controls.Add(Me.bt오늘)
        Me.gb출력기간.Controls.Add(Me.ck오늘)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label1)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(408, 84)
        Me.gb출력기간.TabIndex = 78
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = " 검색기간 선택 "
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(154, 52)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 73
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(105, 52)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 72
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(6, 52)
        Me.bt전년.Name = "bt전년"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 71
        Me.bt전년.Text = "전년"
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(350, 52)
        Me.bt금년.Name = "bt금년"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 70
        Me.bt금년.Text = "금년"
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(254, 52)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 69
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(55, 52)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 68
        Me.bt전월.Text = "전월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(302, 52)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 67
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(204, 52)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 66
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(350, 24)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 59
        Me.ck오늘.Text = "오늘"
        Me.ToolTip1.SetToolTip(Me.ck오늘, "우측날짜 목록중 오늘 날짜를 선택함")
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy 년 MM 월 dd 일"
        Me.dt2.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(186, 18)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy 년 MM 월 dd 일"
        Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(8, 18)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(164, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb양식선택
        '
        Me.gb양식선택.BackColor = System.Drawing.Color.Transparent
        Me.gb양식선택.Controls.Add(Me.cb양식)
        Me.gb양식선택.Controls.Add(Me.bt양식변경)
        Me.gb양식선택.Location = New System.Drawing.Point(272, 179)
        Me.gb양식선택.Name = "gb양식선택"
        Me.gb양식선택.Size = New System.Drawing.Size(144, 77)
        Me.gb양식선택.TabIndex = 79
        Me.gb양식선택.TabStop = False
        Me.gb양식선택.Text = " 양 식  선 택 "
        '
        'cb양식
        '
        Me.cb양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb양식.Location = New System.Drawing.Point(16, 17)
        Me.cb양식.Name = "cb양식"
        Me.cb양식.Size = New System.Drawing.Size(112, 20)
        Me.cb양식.TabIndex = 74
        Me.ToolTip1.SetToolTip(Me.cb양식, "실제인쇄할 양식을 선택함")
        '
        'gb거래처구분범위
        '
        Me.gb거래처구분범위.BackColor = System.Drawing.Color.Transparent
        Me.gb거래처구분범위.Controls.Add(Me.tb자유범위)
        Me.gb거래처구분범위.Controls.Add(Me.kind시작)
        Me.gb거래처구분범위.Controls.Add(Me.Label6)
        Me.gb거래처구분범위.Controls.Add(Me.kind끝)
        Me.gb거래처구분범위.Location = New System.Drawing.Point(272, 105)
        Me.gb거래처구분범위.Name = "gb거래처구분범위"
        Me.gb거래처구분범위.Size = New System.Drawing.Size(144, 68)
        Me.gb거래처구분범위.TabIndex = 80
        Me.gb거래처구분범위.TabStop = False
        Me.gb거래처구분범위.Text = " 거래처 구분 범위 "
        '
        'tb자유범위
        '
        Me.tb자유범위.Location = New System.Drawing.Point(16, 41)
        Me.tb자유범위.Name = "tb자유범위"
        Me.tb자유범위.Size = New System.Drawing.Size(112, 21)
        Me.tb자유범위.TabIndex = 86
        Me.ToolTip1.SetToolTip(Me.tb자유범위, "숫자를 입력하면 첫글자에서 일치되는 거래처만 인쇄됩니다.")
        '
        'kind시작
        '
        Me.kind시작.Location = New System.Drawing.Point(16, 17)
        Me.kind시작.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.kind시작.Name = "kind시작"
        Me.kind시작.Size = New System.Drawing.Size(48, 21)
        Me.kind시작.TabIndex = 84
        Me.ToolTip1.SetToolTip(Me.kind시작, "업무구분 시작번호")
        Me.kind시작.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(64, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 83
        Me.Label6.Text = "~"
        '
        'kind끝
        '
        Me.kind끝.Location = New System.Drawing.Point(80, 17)
        Me.kind끝.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.kind끝.Name = "kind끝"
        Me.kind끝.Size = New System.Drawing.Size(48, 21)
        Me.kind끝.TabIndex = 85
        Me.ToolTip1.SetToolTip(Me.kind끝, "업무구분 끝번호")
        Me.kind끝.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'gb잔액출력조건
        '
        Me.gb잔액출력조건.BackColor = System.Drawing.Color.Transparent
        Me.gb잔액출력조건.Controls.Add(Me.rd미지급)
        Me.gb잔액출력조건.Controls.Add(Me.rd미수)
        Me.gb잔액출력조건.Controls.Add(Me.rd미수미지급)
        Me.gb잔액출력조건.Location = New System.Drawing.Point(8, 282)
        Me.gb잔액출력조건.Name = "gb잔액출력조건"
        Me.gb잔액출력조건.Size = New System.Drawing.Size(155, 146)
        Me.gb잔액출력조건.TabIndex = 81
        Me.gb잔액출력조건.TabStop = False
        Me.gb잔액출력조건.Text = " 잔액 출력 조건 "
        '
        'rd미지급
        '
        Me.rd미지급.Location = New System.Drawing.Point(10, 102)
        Me.rd미지급.Name = "rd미지급"
        Me.rd미지급.Size = New System.Drawing.Size(135, 24)
        Me.rd미지급.TabIndex = 2
        Me.rd미지급.Text = "미지급액(매입-출금)"
        Me.ToolTip1.SetToolTip(Me.rd미지급, "거래처간의 민원알림을 위해 사용합니다.")
        '
        'rd미수
        '
        Me.rd미수.Location = New System.Drawing.Point(10, 62)
        Me.rd미수.Name = "rd미수"
        Me.rd미수.Size = New System.Drawing.Size(135, 24)
        Me.rd미수.TabIndex = 1
        Me.rd미수.Text = "미수금액(매출-입금)"
        Me.ToolTip1.SetToolTip(Me.rd미수, "거래처간의 민원알림을 위해 사용합니다.")
        '
        'rd미수미지급
        '
        Me.rd미수미지급.Location = New System.Drawing.Point(10, 24)
        Me.rd미수미지급.Name = "rd미수미지급"
        Me.rd미수미지급.Size = New System.Drawing.Size(135, 24)
        Me.rd미수미지급.TabIndex = 0
        Me.rd미수미지급.Text = "미수미지급금액(실제시재)"
        '
        'gb포함조건
        '
        Me.gb포함조건.BackColor = System.Drawing.Color.Transparent
        Me.gb포함조건.Controls.Add(Me.ck월별미수당월제외)
        Me.gb포함조건.Controls.Add(Me.ck제외거래처포함)
        Me.gb포함조건.Controls.Add(Me.ck공란거래처제외)
        Me.gb포함조건.Controls.Add(Me.ck가거래처제외)
        Me.gb포함조건.Controls.Add(Me.ck당월잔액)
        Me.gb포함조건.Controls.Add(Me.ck당월발생)
        Me.gb포함조건.Controls.Add(Me.ck당월입금)
        Me.gb포함조건.Controls.Add(Me.ck전월잔액)
        Me.gb포함조건.Controls.Add(Me.ck당월매입)
        Me.gb포함조건.Controls.Add(Me.ck당월출금)
        Me.gb포함조건.Controls.Add(Me.ck당월매출)
        Me.gb포함조건.Controls.Add(Me.ck전체출력)
        Me.gb포함조건.Location = New System.Drawing.Point(432, 125)
        Me.gb포함조건.Name = "gb포함조건"
        Me.gb포함조건.Size = New System.Drawing.Size(136, 303)
        Me.gb포함조건.TabIndex = 82
        Me.gb포함조건.TabStop = False
        Me.gb포함조건.Text = " 포함 조건 "
        '
        'ck월별미수당월제외
        '
        Me.ck월별미수당월제외.Location = New System.Drawing.Point(10, 245)
        Me.ck월별미수당월제외.Name = "ck월별미수당월제외"
        Me.ck월별미수당월제외.Size = New System.Drawing.Size(126, 24)
        Me.ck월별미수당월제외.TabIndex = 11
        Me.ck월별미수당월제외.Text = "월별미수당월포함취소"
        '
        'ck제외거래처포함
        '
        Me.ck제외거래처포함.Location = New System.Drawing.Point(10, 276)
        Me.ck제외거래처포함.Name = "ck제외거래처포함"
        Me.ck제외거래처포함.Size = New System.Drawing.Size(120, 24)
        Me.ck제외거래처포함.TabIndex = 10
        Me.ck제외거래처포함.Text = "제외거래처 포함출력"
        '
        'ck공란거래처제외
        '
        Me.ck공란거래처제외.Location = New System.Drawing.Point(10, 225)
        Me.ck공란거래처제외.Name = "ck공란거래처제외"
        Me.ck공란거래처제외.Size = New System.Drawing.Size(120, 24)
        Me.ck공란거래처제외.TabIndex = 9
        Me.ck공란거래처제외.Text = "공란거래처 제외출력"
        '
        'ck가거래처제외
        '
        Me.ck가거래처제외.Location = New System.Drawing.Point(10, 205)
        Me.ck가거래처제외.Name = "ck가거래처제외"
        Me.ck가거래처제외.Size = New System.Drawing.Size(120, 24)
        Me.ck가거래처제외.TabIndex = 8
        Me.ck가거래처제외.Text = "'가'거래처 제외출력"
        '
        'ck당월잔액
        '
        Me.ck당월잔액.Location = New System.Drawing.Point(10, 175)
        Me.ck당월잔액.Name = "ck당월잔액"
        Me.ck당월잔액.Size = New System.Drawing.Size(120, 24)
        Me.ck당월잔액.TabIndex = 7
        Me.ck당월잔액.Text = "당월잔액 포함출력"
        '
        'ck당월발생
        '
        Me.ck당월발생.Location = New System.Drawing.Point(10, 154)
        Me.ck당월발생.Name = "ck당월발생"
        Me.ck당월발생.Size = New System.Drawing.Size(120, 24)
        Me.ck당월발생.TabIndex = 6
        Me.ck당월발생.Text = "당월발생 포함출력"
        '
        'ck당월입금
        '
        Me.ck당월입금.Location = New System.Drawing.Point(10, 70)
        Me.ck당월입금.Name = "ck당월입금"
        Me.ck당월입금.Size = New System.Drawing.Size(120, 24)
        Me.ck당월입금.TabIndex = 5
        Me.ck당월입금.Text = "당월입금 포함출력"
        '
        'ck전월잔액
        '
        Me.ck전월잔액.Location = New System.Drawing.Point(10, 133)
        Me.ck전월잔액.Name = "ck전월잔액"
        Me.ck전월잔액.Size = New System.Drawing.Size(120, 24)
        Me.ck전월잔액.TabIndex = 4
        Me.ck전월잔액.Text = "전월잔액 포함출력"
        '
        'ck당월매입
        '
        Me.ck당월매입.Location = New System.Drawing.Point(10, 91)
        Me.ck당월매입.Name = "ck당월매입"
        Me.ck당월매입.Size = New System.Drawing.Size(120, 24)
        Me.ck당월매입.TabIndex = 3
        Me.ck당월매입.Text = "당월매입 포함출력"
        '
        'ck당월출금
        '
        Me.ck당월출금.Location = New System.Drawing.Point(10, 112)
        Me.ck당월출금.Name = "ck당월출금"
        Me.ck당월출금.Size = New System.Drawing.Size(120, 24)
        Me.ck당월출금.TabIndex = 2
        Me.ck당월출금.Text = "당월출금 포함출력"
        '
        'ck당월매출
        '
        Me.ck당월매출.Location = New System.Drawing.Point(10, 49)
        Me.ck당월매출.Name = "ck당월매출"
        Me.ck당월매출.Size = New System.Drawing.Size(120, 24)
        Me.ck당월매출.TabIndex = 1
        Me.ck당월매출.Text = "당월매출 포함출력"
        '
        'ck전체출력
        '
        Me.ck전체출력.Location = New System.Drawing.Point(10, 18)
        Me.ck전체출력.Name = "ck전체출력"
        Me.ck전체출력.Size = New System.Drawing.Size(104, 24)
        Me.ck전체출력.TabIndex = 0
        Me.ck전체출력.Text = "잔액 없는 거래처 제외"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.ReshowDelay = 50
        '
        'ck소계만출력
        '
        Me.ck소계만출력.Location = New System.Drawing.Point(8, 41)
        Me.ck소계만출력.Name = "ck소계만출력"
        Me.ck소계만출력.Size = New System.Drawing.Size(109, 19)
        Me.ck소계만출력.TabIndex = 130
        Me.ck소계만출력.Text = "소계계산 하지않음"
        Me.ToolTip1.SetToolTip(Me.ck소계만출력, "대통령실 연습장의 큰사각에서 설정된 셀사이즈")
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt도움말.Location = New System.Drawing.Point(540, 102)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(24, 24)
        Me.bt도움말.TabIndex = 160
        Me.bt도움말.TabStop = False
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.bt도움말, "$$$인쇄출력을 새롭게 가공하고 싶으시면" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "해당 그룹박스를 클릭합니다.")
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(520, 428)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 85
        Me.lbPer.Text = "0 %"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 434)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(504, 23)
        Me.PBar1.TabIndex = 84
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(432, 56)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(136, 40)
        Me.bt종료.TabIndex = 87
        Me.bt종료.Text = "        종     료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(432, 16)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(136, 40)
        Me.bt인쇄.TabIndex = 86
        Me.bt인쇄.Text = "     전체 인 쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(512, 446)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 14)
        Me.lbTIME.TabIndex = 123
        Me.lbTIME.Text = "00:00:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'gb기타옵션
        '
        Me.gb기타옵션.BackColor = System.Drawing.Color.Transparent
        Me.gb기타옵션.Controls.Add(Me.ck한건소계표시)
        Me.gb기타옵션.Controls.Add(Me.ck소계만출력)
        Me.gb기타옵션.Controls.Add(Me.ck간이자산평가검증용)
        Me.gb기타옵션.Controls.Add(Me.ck휴대폰문자메시지)
        Me.gb기타옵션.Controls.Add(Me.ck일평균미수인쇄)
        Me.gb기타옵션.Controls.Add(Me.ck소계)
        Me.gb기타옵션.Controls.Add(Me.tb소계)
        Me.gb기타옵션.Controls.Add(Me.lb소계)
        Me.gb기타옵션.Location = New System.Drawing.Point(272, 263)
        Me.gb기타옵션.Name = "gb기타옵션"
        Me.gb기타옵션.Size = New System.Drawing.Size(144, 165)
        Me.gb기타옵션.TabIndex = 83
        Me.gb기타옵션.TabStop = False
        Me.gb기타옵션.Text = " 기타옵션 "
        '
        'ck한건소계표시
        '
        Me.ck한건소계표시.BackColor = System.Drawing.Color.Transparent
        Me.ck한건소계표시.Location = New System.Drawing.Point(8, 63)
        Me.ck한건소계표시.Name = "ck한건소계표시"
        Me.ck한건소계표시.Size = New System.Drawing.Size(112, 21)
        Me.ck한건소계표시.TabIndex = 131
        Me.ck한건소계표시.Text = "한건시 소계표시"
        Me.ck한건소계표시.UseVisualStyleBackColor = False
        '
        'ck간이자산평가검증용
        '
        Me.ck간이자산평가검증용.Location = New System.Drawing.Point(8, 137)
        Me.ck간이자산평가검증용.Name = "ck간이자산평가검증용"
        Me.ck간이자산평가검증용.Size = New System.Drawing.Size(136, 20)
        Me.ck간이자산평가검증용.TabIndex = 86
        Me.ck간이자산평가검증용.Text = "간이자산평가 검증용"
        '
        'ck휴대폰문자메시지
        '
        Me.ck휴대폰문자메시지.ForeColor = System.Drawing.Color.Blue
        Me.ck휴대폰문자메시지.Location = New System.Drawing.Point(8, 115)
        Me.ck휴대폰문자메시지.Name = "ck휴대폰문자메시지"
        Me.ck휴대폰문자메시지.Size = New System.Drawing.Size(128, 21)
        Me.ck휴대폰문자메시지.TabIndex = 85
        Me.ck휴대폰문자메시지.Text = "휴대폰문자메시지"
        Me.ck휴대폰문자메시지.Visible = False
        '
        'ck일평균미수인쇄
        '
        Me.ck일평균미수인쇄.Location = New System.Drawing.Point(8, 94)
        Me.ck일평균미수인쇄.Name = "ck일평균미수인쇄"
        Me.ck일평균미수인쇄.Size = New System.Drawing.Size(130, 18)
        Me.ck일평균미수인쇄.TabIndex = 1
        Me.ck일평균미수인쇄.Text = "일평균미수"
        Me.ck일평균미수인쇄.Visible = False
        '
        'ck소계
        '
        Me.ck소계.Location = New System.Drawing.Point(8, 18)
        Me.ck소계.Name = "ck소계"
        Me.ck소계.Size = New System.Drawing.Size(64, 20)
        Me.ck소계.TabIndex = 0
        Me.ck소계.Text = "소계"
        '
        'tb소계
        '
        Me.tb소계.Location = New System.Drawing.Point(104, 17)
        Me.tb소계.Name = "tb소계"
        Me.tb소계.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb소계.Size = New System.Drawing.Size(32, 21)
        Me.tb소계.TabIndex = 84
        Me.tb소계.Text = "10"
        '
        'lb소계
        '
        Me.lb소계.AutoSize = True
        Me.lb소계.Location = New System.Drawing.Point(72, 22)
        Me.lb소계.Name = "lb소계"
        Me.lb소계.Size = New System.Drawing.Size(29, 12)
        Me.lb소계.TabIndex = 84
        Me.lb소계.Text = "마다"
        '
        'bt디엠라벨로
        '
        Me.bt디엠라벨로.BackColor = System.Drawing.Color.Transparent
        Me.bt디엠라벨로.Image = CType(resources.GetObject("bt디엠라벨로.Image"), System.Drawing.Image)
        Me.bt디엠라벨로.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt디엠라벨로.Location = New System.Drawing.Point(168, 384)
        Me.bt디엠라벨로.Name = "bt디엠라벨로"
        Me.bt디엠라벨로.Size = New System.Drawing.Size(98, 42)
        Me.bt디엠라벨로.TabIndex = 124
        Me.bt디엠라벨로.Text = "라벨로"
        Me.bt디엠라벨로.UseVisualStyleBackColor = False
        '
        'bt휴대폰문자메시지
        '
        Me.bt휴대폰문자메시지.BackColor = System.Drawing.Color.Transparent
        Me.bt휴대폰문자메시지.Image = CType(resources.GetObject("bt휴대폰문자메시지.Image"), System.Drawing.Image)
        Me.bt휴대폰문자메시지.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt휴대폰문자메시지.Location = New System.Drawing.Point(169, 335)
        Me.bt휴대폰문자메시지.Name = "bt휴대폰문자메시지"
        Me.bt휴대폰문자메시지.Size = New System.Drawing.Size(98, 42)
        Me.bt휴대폰문자메시지.TabIndex = 125
        Me.bt휴대폰문자메시지.Text = "문자메시지"
        Me.bt휴대폰문자메시지.UseVisualStyleBackColor = False
        '
        'lb안내
        '
        Me.lb안내.AutoSize = True
        Me.lb안내.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb안내.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb안내.Location = New System.Drawing.Point(9, 462)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(53, 12)
        Me.lb안내.TabIndex = 161
        Me.lb안내.Text = "안 내    :"
        Me.lb안내.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'MISULIST
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(576, 477)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.bt휴대폰문자메시지)
        Me.Controls.Add(Me.bt디엠라벨로)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb포함조건)
        Me.Controls.Add(Me.gb잔액출력조건)
        Me.Controls.Add(Me.gb거래처구분범위)
        Me.Controls.Add(Me.gb양식선택)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.gb기타옵션)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MISULIST"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MISULIST"
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb양식선택.ResumeLayout(False)
        Me.gb거래처구분범위.ResumeLayout(False)
        Me.gb거래처구분범위.PerformLayout()
        CType(Me.kind시작, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kind끝, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb잔액출력조건.ResumeLayout(False)
        Me.gb포함조건.ResumeLayout(False)
        Me.gb기타옵션.ResumeLayout(False)
        Me.gb기타옵션.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
