Partial Class BALJU
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BALJU))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ck납품예정 = New System.Windows.Forms.CheckBox
        Me.dt납품예정2 = New System.Windows.Forms.DateTimePicker
        Me.dt납품예정1 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.ck입고일자 = New System.Windows.Forms.CheckBox
        Me.dt입고2 = New System.Windows.Forms.DateTimePicker
        Me.dt입고1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.dt발주2 = New System.Windows.Forms.DateTimePicker
        Me.dt발주1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.ck발주일자 = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.ck개별거래처 = New System.Windows.Forms.CheckBox
        Me.lb거래처전체출력 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ck개별품목 = New System.Windows.Forms.CheckBox
        Me.bt품명 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cb품목정렬 = New System.Windows.Forms.ComboBox
        Me.tb품목시작범위 = New System.Windows.Forms.TextBox
        Me.tb품목끝범위 = New System.Windows.Forms.TextBox
        Me.bt출력대분류 = New System.Windows.Forms.Button
        Me.lb품목전체출력 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.tb소계 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cb정렬 = New System.Windows.Forms.ComboBox
        Me.gb발주번호 = New System.Windows.Forms.GroupBox
        Me.tb발주번호1 = New System.Windows.Forms.TextBox
        Me.tb발주번호2 = New System.Windows.Forms.TextBox
        Me.lb전체발주번호 = New System.Windows.Forms.Label
        Me.ck입출고완료 = New System.Windows.Forms.CheckBox
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.ck입출고완료만 = New System.Windows.Forms.CheckBox
        Me.ck마이너스포함 = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.gb발주번호.SuspendLayout()
        Me.SuspendLayout()
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.ck납품예정)
        Me.GroupBox1.Controls.Add(Me.dt납품예정2)
        Me.GroupBox1.Controls.Add(Me.dt납품예정1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ck입고일자)
        Me.GroupBox1.Controls.Add(Me.dt입고2)
        Me.GroupBox1.Controls.Add(Me.dt입고1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dt발주2)
        Me.GroupBox1.Controls.Add(Me.dt발주1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ck발주일자)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(504, 117)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "일자선택"
        'ck납품예정
        Me.ck납품예정.Location = New System.Drawing.Point(8, 53)
        Me.ck납품예정.Name = "ck납품예정"
        Me.ck납품예정.Size = New System.Drawing.Size(80, 24)
        Me.ck납품예정.TabIndex = 75
        Me.ck납품예정.Text = "납품예정:"
        'dt납품예정2
        Me.dt납품예정2.Enabled = False
        Me.dt납품예정2.Location = New System.Drawing.Point(304, 54)
        Me.dt납품예정2.Name = "dt납품예정2"
        Me.dt납품예정2.Size = New System.Drawing.Size(184, 21)
        Me.dt납품예정2.TabIndex = 73
        'dt납품예정1
        Me.dt납품예정1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt납품예정1.Enabled = False
        Me.dt납품예정1.Location = New System.Drawing.Point(96, 54)
        Me.dt납품예정1.Name = "dt납품예정1"
        Me.dt납품예정1.Size = New System.Drawing.Size(184, 21)
        Me.dt납품예정1.TabIndex = 72
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(281, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 74
        Me.Label3.Text = "∼"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ck입고일자
        Me.ck입고일자.Location = New System.Drawing.Point(8, 83)
        Me.ck입고일자.Name = "ck입고일자"
        Me.ck입고일자.Size = New System.Drawing.Size(80, 24)
        Me.ck입고일자.TabIndex = 71
        Me.ck입고일자.Text = "입고일자:"
        'dt입고2
        Me.dt입고2.Enabled = False
        Me.dt입고2.Location = New System.Drawing.Point(304, 84)
        Me.dt입고2.Name = "dt입고2"
        Me.dt입고2.Size = New System.Drawing.Size(184, 21)
        Me.dt입고2.TabIndex = 59
        'dt입고1
        Me.dt입고1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt입고1.Enabled = False
        Me.dt입고1.Location = New System.Drawing.Point(96, 84)
        Me.dt입고1.Name = "dt입고1"
        Me.dt입고1.Size = New System.Drawing.Size(184, 21)
        Me.dt입고1.TabIndex = 58
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(281, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "∼"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'dt발주2
        Me.dt발주2.Location = New System.Drawing.Point(304, 24)
        Me.dt발주2.Name = "dt발주2"
        Me.dt발주2.Size = New System.Drawing.Size(184, 21)
        Me.dt발주2.TabIndex = 52
        'dt발주1
        Me.dt발주1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt발주1.Location = New System.Drawing.Point(96, 24)
        Me.dt발주1.Name = "dt발주1"
        Me.dt발주1.Size = New System.Drawing.Size(184, 21)
        Me.dt발주1.TabIndex = 51
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(281, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "∼"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ck발주일자
        Me.ck발주일자.Checked = True
        Me.ck발주일자.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck발주일자.ForeColor = System.Drawing.Color.Blue
        Me.ck발주일자.Location = New System.Drawing.Point(8, 24)
        Me.ck발주일자.Name = "ck발주일자"
        Me.ck발주일자.Size = New System.Drawing.Size(80, 24)
        Me.ck발주일자.TabIndex = 70
        Me.ck발주일자.Text = "발주일자:"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.bt거래처)
        Me.GroupBox2.Controls.Add(Me.ck개별거래처)
        Me.GroupBox2.Controls.Add(Me.lb거래처전체출력)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cb거래처정렬)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.tb거래처끝범위)
        Me.GroupBox2.Controls.Add(Me.tb거래처시작범위)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 216)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(248, 144)
        Me.GroupBox2.TabIndex = 83
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "거래처선택"
        'bt거래처
        Me.bt거래처.Location = New System.Drawing.Point(8, 48)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(60, 40)
        Me.bt거래처.TabIndex = 106
        Me.bt거래처.Text = "전체"
        'ck개별거래처
        Me.ck개별거래처.BackColor = System.Drawing.Color.Transparent
        Me.ck개별거래처.Location = New System.Drawing.Point(71, 70)
        Me.ck개별거래처.Name = "ck개별거래처"
        Me.ck개별거래처.Size = New System.Drawing.Size(104, 18)
        Me.ck개별거래처.TabIndex = 107
        Me.ck개별거래처.Text = "개별거래처"
        Me.ck개별거래처.UseVisualStyleBackColor = False
        'lb거래처전체출력
        Me.lb거래처전체출력.AutoSize = True
        Me.lb거래처전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처전체출력.Location = New System.Drawing.Point(80, 96)
        Me.lb거래처전체출력.Name = "lb거래처전체출력"
        Me.lb거래처전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb거래처전체출력.TabIndex = 81
        Me.lb거래처전체출력.Text = "- 전체출력- 확인버튼클릭"
        Me.lb거래처전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "출력정렬"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        'cb거래처정렬
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 116)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb거래처정렬.TabIndex = 79
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(88, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "범위"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(208, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "범위"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        'tb거래처끝범위
        Me.tb거래처끝범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처끝범위.Location = New System.Drawing.Point(128, 20)
        Me.tb거래처끝범위.Name = "tb거래처끝범위"
        Me.tb거래처끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처끝범위.TabIndex = 75
        'tb거래처시작범위
        Me.tb거래처시작범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 20)
        Me.tb거래처시작범위.Name = "tb거래처시작범위"
        Me.tb거래처시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처시작범위.TabIndex = 74
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.ck개별품목)
        Me.GroupBox3.Controls.Add(Me.bt품명)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.cb품목정렬)
        Me.GroupBox3.Controls.Add(Me.tb품목시작범위)
        Me.GroupBox3.Controls.Add(Me.tb품목끝범위)
        Me.GroupBox3.Controls.Add(Me.bt출력대분류)
        Me.GroupBox3.Controls.Add(Me.lb품목전체출력)
        Me.GroupBox3.Location = New System.Drawing.Point(264, 216)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(248, 144)
        Me.GroupBox3.TabIndex = 84
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "품목/중분류 선택"
        'ck개별품목
        Me.ck개별품목.BackColor = System.Drawing.Color.Transparent
        Me.ck개별품목.Location = New System.Drawing.Point(70, 70)
        Me.ck개별품목.Name = "ck개별품목"
        Me.ck개별품목.Size = New System.Drawing.Size(76, 18)
        Me.ck개별품목.TabIndex = 108
        Me.ck개별품목.Text = "개별품목"
        Me.ck개별품목.UseVisualStyleBackColor = False
        'bt품명
        Me.bt품명.Location = New System.Drawing.Point(8, 48)
        Me.bt품명.Name = "bt품명"
        Me.bt품명.Size = New System.Drawing.Size(60, 40)
        Me.bt품명.TabIndex = 106
        Me.bt품명.Text = "전체"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "출력정렬"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        'cb품목정렬
        Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목정렬.Location = New System.Drawing.Point(8, 116)
        Me.cb품목정렬.Name = "cb품목정렬"
        Me.cb품목정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb품목정렬.TabIndex = 73
        'tb품목시작범위
        Me.tb품목시작범위.Location = New System.Drawing.Point(8, 20)
        Me.tb품목시작범위.Name = "tb품목시작범위"
        Me.tb품목시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb품목시작범위.TabIndex = 7
        'tb품목끝범위
        Me.tb품목끝범위.Location = New System.Drawing.Point(128, 20)
        Me.tb품목끝범위.Name = "tb품목끝범위"
        Me.tb품목끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb품목끝범위.TabIndex = 8
        'bt출력대분류
        Me.bt출력대분류.Location = New System.Drawing.Point(152, 52)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(88, 36)
        Me.bt출력대분류.TabIndex = 59
        Me.bt출력대분류.Text = "출력대분류"
        'lb품목전체출력
        Me.lb품목전체출력.AutoSize = True
        Me.lb품목전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb품목전체출력.Location = New System.Drawing.Point(88, 96)
        Me.lb품목전체출력.Name = "lb품목전체출력"
        Me.lb품목전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb품목전체출력.TabIndex = 82
        Me.lb품목전체출력.Text = "- 전체출력- 확인버튼클릭"
        Me.lb품목전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.tb소계)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.cb정렬)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 136)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(248, 72)
        Me.GroupBox4.TabIndex = 85
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "정렬및 인쇄크기"
        'tb소계
        Me.tb소계.Location = New System.Drawing.Point(208, 46)
        Me.tb소계.Name = "tb소계"
        Me.tb소계.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb소계.Size = New System.Drawing.Size(32, 21)
        Me.tb소계.TabIndex = 88
        Me.tb소계.Text = "0"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(176, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 87
        Me.Label9.Text = "소계"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        'cb정렬
        Me.cb정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb정렬.Location = New System.Drawing.Point(8, 18)
        Me.cb정렬.MaxDropDownItems = 20
        Me.cb정렬.Name = "cb정렬"
        Me.cb정렬.Size = New System.Drawing.Size(197, 20)
        Me.cb정렬.TabIndex = 87
        'gb발주번호
        Me.gb발주번호.Controls.Add(Me.tb발주번호1)
        Me.gb발주번호.Controls.Add(Me.tb발주번호2)
        Me.gb발주번호.Controls.Add(Me.lb전체발주번호)
        Me.gb발주번호.Location = New System.Drawing.Point(264, 136)
        Me.gb발주번호.Name = "gb발주번호"
        Me.gb발주번호.Size = New System.Drawing.Size(248, 72)
        Me.gb발주번호.TabIndex = 85
        Me.gb발주번호.TabStop = False
        Me.gb발주번호.Text = "발주번호 범위"
        'tb발주번호1
        Me.tb발주번호1.Location = New System.Drawing.Point(8, 24)
        Me.tb발주번호1.Name = "tb발주번호1"
        Me.tb발주번호1.Size = New System.Drawing.Size(112, 21)
        Me.tb발주번호1.TabIndex = 7
        'tb발주번호2
        Me.tb발주번호2.Location = New System.Drawing.Point(128, 24)
        Me.tb발주번호2.Name = "tb발주번호2"
        Me.tb발주번호2.Size = New System.Drawing.Size(112, 21)
        Me.tb발주번호2.TabIndex = 8
        'lb전체발주번호
        Me.lb전체발주번호.AutoSize = True
        Me.lb전체발주번호.ForeColor = System.Drawing.Color.Blue
        Me.lb전체발주번호.Location = New System.Drawing.Point(88, 51)
        Me.lb전체발주번호.Name = "lb전체발주번호"
        Me.lb전체발주번호.Size = New System.Drawing.Size(149, 12)
        Me.lb전체발주번호.TabIndex = 82
        Me.lb전체발주번호.Text = "- 전체출력- 확인버튼클릭"
        Me.lb전체발주번호.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        'ck입출고완료
        Me.ck입출고완료.Location = New System.Drawing.Point(16, 370)
        Me.ck입출고완료.Name = "ck입출고완료"
        Me.ck입출고완료.Size = New System.Drawing.Size(167, 18)
        Me.ck입출고완료.TabIndex = 86
        Me.ck입출고완료.Text = "입출고완료 상품 출력"
        'bt양식변경
        Me.bt양식변경.Image = CType(resources.GetObject("bt양식변경.Image"), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(212, 368)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(100, 60)
        Me.bt양식변경.TabIndex = 87
        Me.bt양식변경.Text = "양식변경"
        'bt취소
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(412, 368)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(100, 60)
        Me.bt취소.TabIndex = 112
        Me.bt취소.Text = "취소"
        'bt인쇄
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(312, 368)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(100, 60)
        Me.bt인쇄.TabIndex = 111
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'ck입출고완료만
        Me.ck입출고완료만.Location = New System.Drawing.Point(16, 389)
        Me.ck입출고완료만.Name = "ck입출고완료만"
        Me.ck입출고완료만.Size = New System.Drawing.Size(190, 18)
        Me.ck입출고완료만.TabIndex = 113
        Me.ck입출고완료만.Text = "입출고완료된 상품만 출력"
        'ck마이너스포함
        Me.ck마이너스포함.Location = New System.Drawing.Point(16, 409)
        Me.ck마이너스포함.Name = "ck마이너스포함"
        Me.ck마이너스포함.Size = New System.Drawing.Size(190, 18)
        Me.ck마이너스포함.TabIndex = 114
        Me.ck마이너스포함.Text = "발주=>입고시 마이너스 포함"
        'BALJU
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(520, 439)
        Me.Controls.Add(Me.ck마이너스포함)
        Me.Controls.Add(Me.ck입출고완료만)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt양식변경)
        Me.Controls.Add(Me.ck입출고완료)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gb발주번호)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "BALJU"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "프로그램명"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gb발주번호.ResumeLayout(False)
        Me.gb발주번호.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dt발주2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt발주1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt입고2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt입고1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ck발주일자 As System.Windows.Forms.CheckBox
    Friend WithEvents ck입고일자 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents tb소계 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cb정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents gb발주번호 As System.Windows.Forms.GroupBox
    Friend WithEvents lb전체발주번호 As System.Windows.Forms.Label
    Friend WithEvents tb발주번호1 As System.Windows.Forms.TextBox
    Friend WithEvents tb발주번호2 As System.Windows.Forms.TextBox
    Friend WithEvents ck입출고완료 As System.Windows.Forms.CheckBox
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents ck개별거래처 As System.Windows.Forms.CheckBox
    Friend WithEvents bt품명 As System.Windows.Forms.Button
    Friend WithEvents ck개별품목 As System.Windows.Forms.CheckBox
    Friend WithEvents lb거래처전체출력 As System.Windows.Forms.Label
    Friend WithEvents ck납품예정 As System.Windows.Forms.CheckBox
    Friend WithEvents dt납품예정2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt납품예정1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ck입출고완료만 As System.Windows.Forms.CheckBox
    Friend WithEvents ck마이너스포함 As System.Windows.Forms.CheckBox
    Friend WithEvents lb품목전체출력 As System.Windows.Forms.Label
End Class
