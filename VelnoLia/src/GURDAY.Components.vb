Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class GURDAY
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

    'Windows Form 디자이너에 필요합니다.
    'Windows Form 디자이너를 사용하여 수정할 수 있습니다. 
    'Code Editor를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GURDAY))
        Dim resources4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim resources5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.bt양식변경 = New System.Windows.Forms.Button()
        Me.gb거래처 = New System.Windows.Forms.GroupBox()
        Me.bt거래처 = New System.Windows.Forms.Button()
        Me.tb거래처 = New System.Windows.Forms.TextBox()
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gb품목범위 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cb품목정렬 = New System.Windows.Forms.ComboBox()
        Me.tb품목시작범위 = New System.Windows.Forms.TextBox()
        Me.tb품목끝범위 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bt출력대분류 = New System.Windows.Forms.Button()
        Me.ck입출고없는상품포함 = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PBar1 = New System.Windows.Forms.ProgressBar()
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.lbTIME = New System.Windows.Forms.Label()
        Me.lbPer = New System.Windows.Forms.Label()
        Me.rd매입 = New System.Windows.Forms.RadioButton()
        Me.rd매출 = New System.Windows.Forms.RadioButton()
        Me.ck개별거래처 = New System.Windows.Forms.CheckBox()
        Me.gb출력범위 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox()
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox()
        Me.lb거래처전체출력 = New System.Windows.Forms.Label()
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox()
        Me.gb출력조건 = New System.Windows.Forms.GroupBox()
        Me.ck매출매입비교 = New System.Windows.Forms.CheckBox()
        Me.ck소계만출력 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ck소계 = New System.Windows.Forms.CheckBox()
        Me.tb소계 = New System.Windows.Forms.TextBox()
        Me.myfp매입매출 = New FarPoint.Win.Spread.FpSpread()
        Me.myfp매입매출_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.myfp매출 = New FarPoint.Win.Spread.FpSpread()
        Me.myfp매출_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.gb거래처.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.gb품목범위.SuspendLayout()
        Me.gb출력범위.SuspendLayout()
        Me.gb출력조건.SuspendLayout()
        CType(Me.myfp매입매출, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfp매입매출_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfp매출, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfp매출_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt양식변경
        '
        Me.bt양식변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Location = New System.Drawing.Point(84, 24)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(71, 37)
        Me.bt양식변경.TabIndex = 71
        Me.bt양식변경.Text = "서식변경"
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'gb거래처
        '
        Me.gb거래처.Controls.Add(Me.bt거래처)
        Me.gb거래처.Controls.Add(Me.tb거래처)
        Me.gb거래처.Location = New System.Drawing.Point(8, 104)
        Me.gb거래처.Name = "gb거래처"
        Me.gb거래처.Size = New System.Drawing.Size(408, 63)
        Me.gb거래처.TabIndex = 0
        Me.gb거래처.TabStop = False
        Me.gb거래처.Text = "거래처"
        '
        'bt거래처
        '
        Me.bt거래처.BackColor = System.Drawing.Color.Transparent
        Me.bt거래처.Location = New System.Drawing.Point(16, 20)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(128, 32)
        Me.bt거래처.TabIndex = 54
        Me.bt거래처.Text = "거래처"
        Me.bt거래처.UseVisualStyleBackColor = False
        '
        'tb거래처
        '
        Me.tb거래처.Location = New System.Drawing.Point(150, 27)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(128, 21)
        Me.tb거래처.TabIndex = 0
        '
        'gb출력기간
        '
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
        Me.gb출력기간.Controls.Add(Me.Label2)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(408, 90)
        Me.gb출력기간.TabIndex = 2
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "기간"
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(153, 54)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 76
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(105, 54)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 75
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(8, 54)
        Me.bt전년.Name = "bt전년"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 74
        Me.bt전년.Text = "전년"
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(352, 54)
        Me.bt금년.Name = "bt금년"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 73
        Me.bt금년.Text = "금년"
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(254, 54)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 72
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(56, 54)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 71
        Me.bt전월.Text = "전월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(303, 54)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 70
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(204, 54)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 69
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(347, 26)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 59
        Me.ck오늘.Text = "오늘"
        '
        'dt2
        '
        Me.dt2.CalendarFont = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.CustomFormat = "yyyy/MM/dd"
        Me.dt2.Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(180, 20)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(152, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarFont = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy/MM/dd"
        Me.dt1.Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(8, 20)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(152, 26)
        Me.dt1.TabIndex = 51
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(159, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 13)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb품목범위
        '
        Me.gb품목범위.Controls.Add(Me.Label4)
        Me.gb품목범위.Controls.Add(Me.cb품목정렬)
        Me.gb품목범위.Controls.Add(Me.tb품목시작범위)
        Me.gb품목범위.Controls.Add(Me.tb품목끝범위)
        Me.gb품목범위.Controls.Add(Me.Label3)
        Me.gb품목범위.Controls.Add(Me.Label5)
        Me.gb품목범위.Controls.Add(Me.bt출력대분류)
        Me.gb품목범위.Location = New System.Drawing.Point(249, 176)
        Me.gb품목범위.Name = "gb품목범위"
        Me.gb품목범위.Size = New System.Drawing.Size(280, 153)
        Me.gb품목범위.TabIndex = 3
        Me.gb품목범위.TabStop = False
        Me.gb품목범위.Text = "품목범위"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "정렬방식"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb품목정렬
        '
        Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목정렬.Location = New System.Drawing.Point(16, 120)
        Me.cb품목정렬.Name = "cb품목정렬"
        Me.cb품목정렬.Size = New System.Drawing.Size(248, 20)
        Me.cb품목정렬.TabIndex = 73
        '
        'tb품목시작범위
        '
        Me.tb품목시작범위.Location = New System.Drawing.Point(16, 24)
        Me.tb품목시작범위.Name = "tb품목시작범위"
        Me.tb품목시작범위.Size = New System.Drawing.Size(120, 21)
        Me.tb품목시작범위.TabIndex = 7
        '
        'tb품목끝범위
        '
        Me.tb품목끝범위.Location = New System.Drawing.Point(144, 24)
        Me.tb품목끝범위.Name = "tb품목끝범위"
        Me.tb품목끝범위.Size = New System.Drawing.Size(120, 21)
        Me.tb품목끝범위.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(224, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "끝"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(96, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "시작"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt출력대분류
        '
        Me.bt출력대분류.BackColor = System.Drawing.Color.Transparent
        Me.bt출력대분류.Location = New System.Drawing.Point(120, 72)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(144, 32)
        Me.bt출력대분류.TabIndex = 59
        Me.bt출력대분류.Text = "출력대분류조회"
        Me.bt출력대분류.UseVisualStyleBackColor = False
        '
        'ck입출고없는상품포함
        '
        Me.ck입출고없는상품포함.AutoSize = True
        Me.ck입출고없는상품포함.Location = New System.Drawing.Point(14, 149)
        Me.ck입출고없는상품포함.Name = "ck입출고없는상품포함"
        Me.ck입출고없는상품포함.Size = New System.Drawing.Size(140, 16)
        Me.ck입출고없는상품포함.TabIndex = 74
        Me.ck입출고없는상품포함.Text = "입출고없는 상품 포함"
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'PBar1
        '
        Me.PBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBar1.Location = New System.Drawing.Point(8, 347)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(633, 23)
        Me.PBar1.TabIndex = 2
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(577, 50)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(120, 40)
        Me.bt종료.TabIndex = 4
        Me.bt종료.Text = "종 료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(577, 9)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 40)
        Me.bt인쇄.TabIndex = 1
        Me.bt인쇄.Text = " 인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'lbTIME
        '
        Me.lbTIME.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTIME.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(641, 355)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 124
        Me.lbTIME.Text = "Label12"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lbPer
        '
        Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(649, 339)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 123
        Me.lbPer.Text = "Label11"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'rd매입
        '
        Me.rd매입.Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd매입.ForeColor = System.Drawing.Color.Blue
        Me.rd매입.Location = New System.Drawing.Point(14, 45)
        Me.rd매입.Name = "rd매입"
        Me.rd매입.Size = New System.Drawing.Size(64, 24)
        Me.rd매입.TabIndex = 127
        Me.rd매입.Text = "매입"
        '
        'rd매출
        '
        Me.rd매출.Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd매출.ForeColor = System.Drawing.Color.Red
        Me.rd매출.Location = New System.Drawing.Point(14, 19)
        Me.rd매출.Name = "rd매출"
        Me.rd매출.Size = New System.Drawing.Size(64, 24)
        Me.rd매출.TabIndex = 126
        Me.rd매출.Text = "매출"
        '
        'ck개별거래처
        '
        Me.ck개별거래처.AutoSize = True
        Me.ck개별거래처.BackColor = System.Drawing.Color.Transparent
        Me.ck개별거래처.ForeColor = System.Drawing.Color.Red
        Me.ck개별거래처.Location = New System.Drawing.Point(14, 127)
        Me.ck개별거래처.Name = "ck개별거래처"
        Me.ck개별거래처.Size = New System.Drawing.Size(88, 16)
        Me.ck개별거래처.TabIndex = 128
        Me.ck개별거래처.Text = "개별거래처"
        Me.ck개별거래처.UseVisualStyleBackColor = False
        '
        'gb출력범위
        '
        Me.gb출력범위.BackColor = System.Drawing.Color.Transparent
        Me.gb출력범위.Controls.Add(Me.Label7)
        Me.gb출력범위.Controls.Add(Me.Label8)
        Me.gb출력범위.Controls.Add(Me.Label9)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.lb거래처전체출력)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Location = New System.Drawing.Point(8, 176)
        Me.gb출력범위.Name = "gb출력범위"
        Me.gb출력범위.Size = New System.Drawing.Size(232, 153)
        Me.gb출력범위.TabIndex = 128
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = "출력 범위"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "정렬방식"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(80, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "시작"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(192, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "끝"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처끝범위.Location = New System.Drawing.Point(120, 24)
        Me.tb거래처끝범위.Name = "tb거래처끝범위"
        Me.tb거래처끝범위.Size = New System.Drawing.Size(104, 21)
        Me.tb거래처끝범위.TabIndex = 1
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb거래처시작범위.Name = "tb거래처시작범위"
        Me.tb거래처시작범위.Size = New System.Drawing.Size(104, 21)
        Me.tb거래처시작범위.TabIndex = 0
        '
        'lb거래처전체출력
        '
        Me.lb거래처전체출력.AutoSize = True
        Me.lb거래처전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처전체출력.Location = New System.Drawing.Point(72, 96)
        Me.lb거래처전체출력.Name = "lb거래처전체출력"
        Me.lb거래처전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb거래처전체출력.TabIndex = 73
        Me.lb거래처전체출력.Text = "거래처분류 전체출력가능"
        Me.lb거래처전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(216, 20)
        Me.cb거래처정렬.TabIndex = 71
        '
        'gb출력조건
        '
        Me.gb출력조건.Controls.Add(Me.ck매출매입비교)
        Me.gb출력조건.Controls.Add(Me.ck소계만출력)
        Me.gb출력조건.Controls.Add(Me.Label1)
        Me.gb출력조건.Controls.Add(Me.ck소계)
        Me.gb출력조건.Controls.Add(Me.tb소계)
        Me.gb출력조건.Controls.Add(Me.rd매입)
        Me.gb출력조건.Controls.Add(Me.ck개별거래처)
        Me.gb출력조건.Controls.Add(Me.rd매출)
        Me.gb출력조건.Controls.Add(Me.ck입출고없는상품포함)
        Me.gb출력조건.Controls.Add(Me.bt양식변경)
        Me.gb출력조건.Location = New System.Drawing.Point(535, 121)
        Me.gb출력조건.Name = "gb출력조건"
        Me.gb출력조건.Size = New System.Drawing.Size(161, 209)
        Me.gb출력조건.TabIndex = 129
        Me.gb출력조건.TabStop = False
        Me.gb출력조건.Text = "출력조건"
        '
        'ck매출매입비교
        '
        Me.ck매출매입비교.AutoSize = True
        Me.ck매출매입비교.Location = New System.Drawing.Point(14, 170)
        Me.ck매출매입비교.Name = "ck매출매입비교"
        Me.ck매출매입비교.Size = New System.Drawing.Size(131, 16)
        Me.ck매출매입비교.TabIndex = 133
        Me.ck매출매입비교.Text = "매입/매출 비교출력"
        '
        'ck소계만출력
        '
        Me.ck소계만출력.AutoSize = True
        Me.ck소계만출력.Location = New System.Drawing.Point(14, 106)
        Me.ck소계만출력.Name = "ck소계만출력"
        Me.ck소계만출력.Size = New System.Drawing.Size(88, 16)
        Me.ck소계만출력.TabIndex = 132
        Me.ck소계만출력.Text = "소계만출력"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(86, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 130
        Me.Label1.Text = "이상"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ck소계
        '
        Me.ck소계.Location = New System.Drawing.Point(14, 80)
        Me.ck소계.Name = "ck소계"
        Me.ck소계.Size = New System.Drawing.Size(72, 24)
        Me.ck소계.TabIndex = 129
        Me.ck소계.Text = "소계계산"
        '
        'tb소계
        '
        Me.tb소계.Location = New System.Drawing.Point(118, 81)
        Me.tb소계.Name = "tb소계"
        Me.tb소계.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb소계.Size = New System.Drawing.Size(32, 21)
        Me.tb소계.TabIndex = 131
        Me.tb소계.Text = "1"
        '
        'myfp매입매출
        '
        Me.myfp매입매출.AccessibleDescription = "myfp매입매출"
        Me.myfp매입매출.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myfp매입매출.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myfp매입매출.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myfp매입매출.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myfp매입매출.Location = New System.Drawing.Point(411, 12)
        Me.myfp매입매출.Name = "myfp매입매출"
        Me.myfp매입매출.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myfp매입매출.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myfp매입매출_Sheet1})
        Me.myfp매입매출.Size = New System.Drawing.Size(160, 56)
        Me.myfp매입매출.TabIndex = 130
        resources4.BackColor = System.Drawing.SystemColors.Info
        resources4.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        resources4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myfp매입매출.TextTipAppearance = resources4
        Me.myfp매입매출.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myfp매입매출.Visible = False
        '
        'myfp매입매출_Sheet1
        '
        Me.myfp매입매출_Sheet1.Reset()
        Me.myfp매입매출_Sheet1.SheetName = "Sheet1"
        Me.myfp매입매출_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myfp매입매출_Sheet1.ColumnCount = 11
        Me.myfp매입매출_Sheet1.ColumnHeader.RowCount = 2
        Me.myfp매입매출_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("FarPoint.Classic", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myfp매입매출_Sheet1.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.myfp매입매출_Sheet1.AutoUpdateNotes = True
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "거래명"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 4
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "매입처명"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "상품코드"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "상품명 / 자사품번"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "메이커"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 4
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "매입 매출"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "수량"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "공급가합계"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "부가세"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "견적"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "합계"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "거래처명"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "년,월,일"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "일련번호"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "수량 단가 금액"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "년,월,일"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "거래처명"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "일경비"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "운송비"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "이익금액"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "수정일시"
        Me.myfp매입매출_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "납품내역"
        Me.myfp매입매출_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.myfp매입매출_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'myfp매출
        '
        Me.myfp매출.AccessibleDescription = "myfp매입매출"
        Me.myfp매출.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myfp매출.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myfp매출.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myfp매출.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myfp매출.Location = New System.Drawing.Point(411, 78)
        Me.myfp매출.Name = "myfp매출"
        Me.myfp매출.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myfp매출.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myfp매출_Sheet1})
        Me.myfp매출.Size = New System.Drawing.Size(160, 56)
        Me.myfp매출.TabIndex = 131
        resources5.BackColor = System.Drawing.SystemColors.Info
        resources5.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        resources5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myfp매출.TextTipAppearance = resources5
        Me.myfp매출.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myfp매출.Visible = False
        '
        'myfp매출_Sheet1
        '
        Me.myfp매출_Sheet1.Reset()
        Me.myfp매출_Sheet1.SheetName = "Sheet1"
        Me.myfp매출_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myfp매출_Sheet1.ColumnCount = 6
        Me.myfp매출_Sheet1.ColumnHeader.RowCount = 2
        Me.myfp매출_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("FarPoint.Classic", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myfp매출_Sheet1.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.myfp매출_Sheet1.AutoUpdateNotes = True
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "거래명"
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 4
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "매입처명"
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "상품코드"
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "상품명 / 자사품번"
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "메이커"
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "매입가"
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "거래처명"
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "년,월,일"
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "일련번호"
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "수량 단가 금액"
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "년,월,일"
        Me.myfp매출_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "거래처명"
        Me.myfp매출_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.myfp매출_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'GURDAY
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(708, 380)
        Me.Controls.Add(Me.myfp매출)
        Me.Controls.Add(Me.myfp매입매출)
        Me.Controls.Add(Me.gb출력조건)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb거래처)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.gb품목범위)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "GURDAY"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "일별 매입매출 장부"
        Me.gb거래처.ResumeLayout(False)
        Me.gb거래처.PerformLayout()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb품목범위.ResumeLayout(False)
        Me.gb품목범위.PerformLayout()
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.gb출력조건.ResumeLayout(False)
        Me.gb출력조건.PerformLayout()
        CType(Me.myfp매입매출, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfp매입매출_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfp매출, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfp매출_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
