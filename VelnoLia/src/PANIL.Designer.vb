Partial Class PANIL
	Inherits System.Windows.Forms.Form

    '窿體覆寫 Dispose 以清除元件清單
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窿體設計工具所需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下的程序為 Windows 窿體設計工具所需的
    '可以使用 Windows 窿體設計工具來修改。
    '不要使用程式碼編輯器進行修改。
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents lb전체출력 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb출력정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents ck판매없는거래처 As System.Windows.Forms.CheckBox
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents ck이익산출 As System.Windows.Forms.CheckBox
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents cb간이이익법 As System.Windows.Forms.ComboBox
    Friend WithEvents gb선택사항 As System.Windows.Forms.GroupBox
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb정렬 As System.Windows.Forms.GroupBox
    Friend WithEvents gb거래처구분범위 As System.Windows.Forms.GroupBox
    Friend WithEvents kind시작 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents ck품목별매입처집계 As System.Windows.Forms.CheckBox
    Friend WithEvents ck소계만출력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck소계 As System.Windows.Forms.CheckBox
    Friend WithEvents ck한건소계표시 As System.Windows.Forms.CheckBox
    Friend WithEvents tb소계 As System.Windows.Forms.TextBox
    Friend WithEvents lb소계 As System.Windows.Forms.Label
    Friend WithEvents kind끝 As System.Windows.Forms.NumericUpDown

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PANIL))
        Me.gb출력범위 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
        Me.lb전체출력 = New System.Windows.Forms.Label
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.bt전일 = New System.Windows.Forms.Button
        Me.bt전주 = New System.Windows.Forms.Button
        Me.bt전년 = New System.Windows.Forms.Button
        Me.bt금년 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.ck오늘 = New System.Windows.Forms.CheckBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb출력정렬 = New System.Windows.Forms.ComboBox
        Me.gb정렬 = New System.Windows.Forms.GroupBox
        Me.ck판매없는거래처 = New System.Windows.Forms.CheckBox
        Me.bt출력대분류 = New System.Windows.Forms.Button
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.lbPer = New System.Windows.Forms.Label
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.ck이익산출 = New System.Windows.Forms.CheckBox
        Me.lbTIME = New System.Windows.Forms.Label
        Me.cb간이이익법 = New System.Windows.Forms.ComboBox
        Me.gb선택사항 = New System.Windows.Forms.GroupBox
        Me.ck한건소계표시 = New System.Windows.Forms.CheckBox
        Me.tb소계 = New System.Windows.Forms.TextBox
        Me.lb소계 = New System.Windows.Forms.Label
        Me.ck소계만출력 = New System.Windows.Forms.CheckBox
        Me.ck소계 = New System.Windows.Forms.CheckBox
        Me.ck품목별매입처집계 = New System.Windows.Forms.CheckBox
        Me.gb거래처구분범위 = New System.Windows.Forms.GroupBox
        Me.kind시작 = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.kind끝 = New System.Windows.Forms.NumericUpDown
        Me.gb출력범위.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.gb정렬.SuspendLayout()
        Me.gb선택사항.SuspendLayout()
        Me.gb거래처구분범위.SuspendLayout()
        CType(Me.kind시작, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kind끝, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gb출력범위
        '
        Me.gb출력범위.Controls.Add(Me.Label5)
        Me.gb출력범위.Controls.Add(Me.Label4)
        Me.gb출력범위.Controls.Add(Me.Label6)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.lb전체출력)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Location = New System.Drawing.Point(8, 206)
        Me.gb출력범위.Name = "gb출력범위"
        Me.gb출력범위.Size = New System.Drawing.Size(248, 184)
        Me.gb출력범위.TabIndex = 0
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = "출력범위"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "거래처정렬"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(80, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "부터"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(200, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "까지"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처끝범위.Location = New System.Drawing.Point(128, 24)
        Me.tb거래처끝범위.Name = "tb거래처끝범위"
        Me.tb거래처끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처끝범위.TabIndex = 1
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb거래처시작범위.Name = "tb거래처시작범위"
        Me.tb거래처시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처시작범위.TabIndex = 0
        '
        'lb전체출력
        '
        Me.lb전체출력.AutoSize = True
        Me.lb전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb전체출력.Location = New System.Drawing.Point(72, 72)
        Me.lb전체출력.Name = "lb전체출력"
        Me.lb전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb전체출력.TabIndex = 73
        Me.lb전체출력.Text = "Enter blank 거래처 전체 인쇄."
        Me.lb전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb거래처정렬.TabIndex = 71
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
        Me.gb출력기간.Controls.Add(Me.Label1)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 16)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(408, 85)
        Me.gb출력기간.TabIndex = 95
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간"
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(156, 56)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 83
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(108, 56)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 82
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(10, 56)
        Me.bt전년.Name = "bt전년"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 81
        Me.bt전년.Text = "전년"
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(352, 56)
        Me.bt금년.Name = "bt금년"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 80
        Me.bt금년.Text = "금년"
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(254, 56)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 79
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(60, 56)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 78
        Me.bt전월.Text = "전월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(303, 56)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 77
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(205, 56)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 76
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(355, 29)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 74
        Me.ck오늘.Text = "오늘"
        Me.ck오늘.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font("Gulim", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(192, 24)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("Gulim", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(10, 24)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Gulim", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(169, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb출력정렬
        '
        Me.cb출력정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb출력정렬.Location = New System.Drawing.Point(8, 24)
        Me.cb출력정렬.Name = "cb출력정렬"
        Me.cb출력정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb출력정렬.TabIndex = 76
        '
        'gb정렬
        '
        Me.gb정렬.Controls.Add(Me.cb출력정렬)
        Me.gb정렬.Location = New System.Drawing.Point(8, 118)
        Me.gb정렬.Name = "gb정렬"
        Me.gb정렬.Size = New System.Drawing.Size(248, 64)
        Me.gb정렬.TabIndex = 97
        Me.gb정렬.TabStop = False
        Me.gb정렬.Text = "정렬"
        '
        'ck판매없는거래처
        '
        Me.ck판매없는거래처.AutoSize = True
        Me.ck판매없는거래처.Location = New System.Drawing.Point(8, 99)
        Me.ck판매없는거래처.Name = "ck판매없는거래처"
        Me.ck판매없는거래처.Size = New System.Drawing.Size(186, 16)
        Me.ck판매없는거래처.TabIndex = 98
        Me.ck판매없는거래처.Text = "판매(구매)없는 거래처는 출력 안함"
        '
        'bt출력대분류
        '
        Me.bt출력대분류.BackColor = System.Drawing.Color.Transparent
        Me.bt출력대분류.Location = New System.Drawing.Point(128, 24)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(88, 37)
        Me.bt출력대분류.TabIndex = 99
        Me.bt출력대분류.Text = "출력대분류선택"
        Me.bt출력대분류.UseVisualStyleBackColor = False
        '
        'bt양식변경
        '
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Location = New System.Drawing.Point(32, 24)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(88, 37)
        Me.bt양식변경.TabIndex = 100
        Me.bt양식변경.Text = "양식변경"
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'PBar1
        '
        Me.PBar1.BackColor = System.Drawing.Color.DimGray
        Me.PBar1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.PBar1.Location = New System.Drawing.Point(8, 401)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(488, 23)
        Me.PBar1.TabIndex = 101
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(514, 393)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 102
        Me.lbPer.Text = "%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(442, 74)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(120, 48)
        Me.bt종료.TabIndex = 104
        Me.bt종료.Text = "인쇄 취소(&X)"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(442, 18)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 48)
        Me.bt인쇄.TabIndex = 103
        Me.bt인쇄.Text = "인쇄(&P)"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'ck이익산출
        '
        Me.ck이익산출.AutoSize = True
        Me.ck이익산출.ForeColor = System.Drawing.Color.Red
        Me.ck이익산출.Location = New System.Drawing.Point(8, 73)
        Me.ck이익산출.Name = "ck이익산출"
        Me.ck이익산출.Size = New System.Drawing.Size(106, 16)
        Me.ck이익산출.TabIndex = 117
        Me.ck이익산출.Text = "이익금액 산출함"
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(506, 409)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 122
        Me.lbTIME.Text = "00:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'cb간이이익법
        '
        Me.cb간이이익법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb간이이익법.ForeColor = System.Drawing.Color.Blue
        Me.cb간이이익법.Location = New System.Drawing.Point(128, 70)
        Me.cb간이이익법.Name = "cb간이이익법"
        Me.cb간이이익법.Size = New System.Drawing.Size(136, 20)
        Me.cb간이이익법.TabIndex = 123
        '
        'gb선택사항
        '
        Me.gb선택사항.Controls.Add(Me.ck한건소계표시)
        Me.gb선택사항.Controls.Add(Me.tb소계)
        Me.gb선택사항.Controls.Add(Me.lb소계)
        Me.gb선택사항.Controls.Add(Me.ck소계만출력)
        Me.gb선택사항.Controls.Add(Me.ck소계)
        Me.gb선택사항.Controls.Add(Me.ck품목별매입처집계)
        Me.gb선택사항.Controls.Add(Me.bt양식변경)
        Me.gb선택사항.Controls.Add(Me.bt출력대분류)
        Me.gb선택사항.Controls.Add(Me.ck이익산출)
        Me.gb선택사항.Controls.Add(Me.cb간이이익법)
        Me.gb선택사항.Controls.Add(Me.ck판매없는거래처)
        Me.gb선택사항.Location = New System.Drawing.Point(272, 190)
        Me.gb선택사항.Name = "gb선택사항"
        Me.gb선택사항.Size = New System.Drawing.Size(290, 200)
        Me.gb선택사항.TabIndex = 124
        Me.gb선택사항.TabStop = False
        Me.gb선택사항.Text = "선택사항"
        '
        'ck한건소계표시
        '
        Me.ck한건소계표시.AutoSize = True
        Me.ck한건소계표시.BackColor = System.Drawing.Color.Transparent
        Me.ck한건소계표시.Location = New System.Drawing.Point(128, 172)
        Me.ck한건소계표시.Name = "ck한건소계표시"
        Me.ck한건소계표시.Size = New System.Drawing.Size(96, 16)
        Me.ck한건소계표시.TabIndex = 137
        Me.ck한건소계표시.Text = "거래처는 전표"
        Me.ck한건소계표시.UseVisualStyleBackColor = False
        '
        'tb소계
        '
        Me.tb소계.Location = New System.Drawing.Point(94, 144)
        Me.tb소계.Name = "tb소계"
        Me.tb소계.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb소계.Size = New System.Drawing.Size(32, 21)
        Me.tb소계.TabIndex = 136
        Me.tb소계.Text = "0"
        '
        'lb소계
        '
        Me.lb소계.AutoSize = True
        Me.lb소계.Location = New System.Drawing.Point(62, 149)
        Me.lb소계.Name = "lb소계"
        Me.lb소계.Size = New System.Drawing.Size(29, 12)
        Me.lb소계.TabIndex = 135
        Me.lb소계.Text = "개월"
        '
        'ck소계만출력
        '
        Me.ck소계만출력.AutoSize = True
        Me.ck소계만출력.Location = New System.Drawing.Point(8, 172)
        Me.ck소계만출력.Name = "ck소계만출력"
        Me.ck소계만출력.Size = New System.Drawing.Size(88, 16)
        Me.ck소계만출력.TabIndex = 134
        Me.ck소계만출력.Text = "소계만 출력"
        '
        'ck소계
        '
        Me.ck소계.AutoSize = True
        Me.ck소계.Location = New System.Drawing.Point(8, 148)
        Me.ck소계.Name = "ck소계"
        Me.ck소계.Size = New System.Drawing.Size(48, 16)
        Me.ck소계.TabIndex = 131
        Me.ck소계.Text = "소계"
        '
        'ck품목별매입처집계
        '
        Me.ck품목별매입처집계.AutoSize = True
        Me.ck품목별매입처집계.Location = New System.Drawing.Point(8, 124)
        Me.ck품목별매입처집계.Name = "ck품목별매입처집계"
        Me.ck품목별매입처집계.Size = New System.Drawing.Size(120, 16)
        Me.ck품목별매입처집계.TabIndex = 124
        Me.ck품목별매입처집계.Text = "품목별 매입처 집계"
        '
        'gb거래처구분범위
        '
        Me.gb거래처구분범위.BackColor = System.Drawing.Color.Transparent
        Me.gb거래처구분범위.Controls.Add(Me.kind시작)
        Me.gb거래처구분범위.Controls.Add(Me.Label8)
        Me.gb거래처구분범위.Controls.Add(Me.kind끝)
        Me.gb거래처구분범위.Location = New System.Drawing.Point(272, 118)
        Me.gb거래처구분범위.Name = "gb거래처구분범위"
        Me.gb거래처구분범위.Size = New System.Drawing.Size(144, 56)
        Me.gb거래처구분범위.TabIndex = 130
        Me.gb거래처구분범위.TabStop = False
        Me.gb거래처구분범위.Text = "거래처 구분범위"
        '
        'kind시작
        '
        Me.kind시작.Location = New System.Drawing.Point(16, 24)
        Me.kind시작.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.kind시작.Name = "kind시작"
        Me.kind시작.Size = New System.Drawing.Size(48, 21)
        Me.kind시작.TabIndex = 84
        Me.kind시작.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(64, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "~"
        '
        'kind끝
        '
        Me.kind끝.Location = New System.Drawing.Point(80, 24)
        Me.kind끝.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.kind끝.Name = "kind끝"
        Me.kind끝.Size = New System.Drawing.Size(48, 21)
        Me.kind끝.TabIndex = 85
        Me.kind끝.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'PANIL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(575, 433)
        Me.Controls.Add(Me.gb거래처구분범위)
        Me.Controls.Add(Me.gb선택사항)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb정렬)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.gb출력기간)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "PANIL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " 일자별 집계_인쇄"
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb정렬.ResumeLayout(False)
        Me.gb선택사항.ResumeLayout(False)
        Me.gb선택사항.PerformLayout()
        Me.gb거래처구분범위.ResumeLayout(False)
        Me.gb거래처구분범위.PerformLayout()
        CType(Me.kind시작, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kind끝, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
