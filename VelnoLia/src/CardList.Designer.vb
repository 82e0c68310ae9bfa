Partial Class CardList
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If FirstCheck(816) = False Then Exit Sub

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CardList))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rd기간전표일자 = New System.Windows.Forms.RadioButton()
        Me.rd기간승인일시 = New System.Windows.Forms.RadioButton()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gb출력조건 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cb입력방법 = New System.Windows.Forms.ComboBox()
        Me.bt더미 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb세무종류 = New System.Windows.Forms.ComboBox()
        Me.cb매입용카드구분 = New System.Windows.Forms.ComboBox()
        Me.lb거래처 = New System.Windows.Forms.Label()
        Me.tb인쇄거래처 = New System.Windows.Forms.TextBox()
        Me.tb거래처 = New System.Windows.Forms.TextBox()
        Me.rd인쇄거래처 = New System.Windows.Forms.RadioButton()
        Me.rd거래처별 = New System.Windows.Forms.RadioButton()
        Me.rd전체 = New System.Windows.Forms.RadioButton()
        Me.bt거래처 = New System.Windows.Forms.Button()
        Me.gb거래조건 = New System.Windows.Forms.GroupBox()
        Me.rd매입 = New System.Windows.Forms.RadioButton()
        Me.rd매출 = New System.Windows.Forms.RadioButton()
        Me.rd동시출력 = New System.Windows.Forms.RadioButton()
        Me.gb정렬방법 = New System.Windows.Forms.GroupBox()
        Me.rd전표일자건번호 = New System.Windows.Forms.RadioButton()
        Me.rd상호순 = New System.Windows.Forms.RadioButton()
        Me.rd승인일시 = New System.Windows.Forms.RadioButton()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.cb복수공급자선택 = New System.Windows.Forms.ComboBox()
        Me.ck전체사업자 = New System.Windows.Forms.CheckBox()
        Me.bt양식변경 = New System.Windows.Forms.Button()
        Me.bt카드매출집계표 = New System.Windows.Forms.Button()
        Me.bt카드매입집계표 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rd1_12 = New System.Windows.Forms.RadioButton()
        Me.rd임의 = New System.Windows.Forms.RadioButton()
        Me.rd1_6 = New System.Windows.Forms.RadioButton()
        Me.rd7_12 = New System.Windows.Forms.RadioButton()
        Me.rd1_3 = New System.Windows.Forms.RadioButton()
        Me.rd10_12 = New System.Windows.Forms.RadioButton()
        Me.rd7_9 = New System.Windows.Forms.RadioButton()
        Me.rd4_6 = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.tbYear1 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2.SuspendLayout()
        Me.gb출력조건.SuspendLayout()
        Me.gb거래조건.SuspendLayout()
        Me.gb정렬방법.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rd기간전표일자)
        Me.GroupBox2.Controls.Add(Me.rd기간승인일시)
        Me.GroupBox2.Controls.Add(Me.dt1)
        Me.GroupBox2.Controls.Add(Me.dt2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 85)
        Me.GroupBox2.TabIndex = 87
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "대상기간"
        '
        'rd기간전표일자
        '
        Me.rd기간전표일자.Location = New System.Drawing.Point(187, 54)
        Me.rd기간전표일자.Name = "rd기간전표일자"
        Me.rd기간전표일자.Size = New System.Drawing.Size(77, 24)
        Me.rd기간전표일자.TabIndex = 46
        Me.rd기간전표일자.Text = "전표일자"
        '
        'rd기간승인일시
        '
        Me.rd기간승인일시.Checked = True
        Me.rd기간승인일시.Location = New System.Drawing.Point(98, 54)
        Me.rd기간승인일시.Name = "rd기간승인일시"
        Me.rd기간승인일시.Size = New System.Drawing.Size(83, 24)
        Me.rd기간승인일시.TabIndex = 45
        Me.rd기간승인일시.TabStop = True
        Me.rd기간승인일시.Text = "승인일시"
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy년  MM월  dd일"
        Me.dt1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(9, 21)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(120, 22)
        Me.dt1.TabIndex = 38
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy년  MM월  dd일"
        Me.dt2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(146, 21)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(120, 22)
        Me.dt2.TabIndex = 39
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(127, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb출력조건
        '
        Me.gb출력조건.Controls.Add(Me.Label4)
        Me.gb출력조건.Controls.Add(Me.cb입력방법)
        Me.gb출력조건.Controls.Add(Me.bt더미)
        Me.gb출력조건.Controls.Add(Me.Label3)
        Me.gb출력조건.Controls.Add(Me.Label1)
        Me.gb출력조건.Controls.Add(Me.cb세무종류)
        Me.gb출력조건.Controls.Add(Me.cb매입용카드구분)
        Me.gb출력조건.Controls.Add(Me.lb거래처)
        Me.gb출력조건.Controls.Add(Me.tb인쇄거래처)
        Me.gb출력조건.Controls.Add(Me.tb거래처)
        Me.gb출력조건.Controls.Add(Me.rd인쇄거래처)
        Me.gb출력조건.Controls.Add(Me.rd거래처별)
        Me.gb출력조건.Controls.Add(Me.rd전체)
        Me.gb출력조건.Controls.Add(Me.bt거래처)
        Me.gb출력조건.Location = New System.Drawing.Point(286, 113)
        Me.gb출력조건.Name = "gb출력조건"
        Me.gb출력조건.Size = New System.Drawing.Size(239, 186)
        Me.gb출력조건.TabIndex = 90
        Me.gb출력조건.TabStop = False
        Me.gb출력조건.Text = "출력조건"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 162)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 172
        Me.Label4.Text = "입력방법:"
        '
        'cb입력방법
        '
        Me.cb입력방법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb입력방법.Items.AddRange(New Object() {"통합", "분리", "통합/분리"})
        Me.cb입력방법.Location = New System.Drawing.Point(84, 157)
        Me.cb입력방법.MaxDropDownItems = 20
        Me.cb입력방법.Name = "cb입력방법"
        Me.cb입력방법.Size = New System.Drawing.Size(132, 20)
        Me.cb입력방법.TabIndex = 171
        '
        'bt더미
        '
        Me.bt더미.Location = New System.Drawing.Point(108, 17)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(38, 23)
        Me.bt더미.TabIndex = 170
        Me.bt더미.Text = "bt더미"
        Me.bt더미.UseVisualStyleBackColor = True
        Me.bt더미.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 169
        Me.Label3.Text = "세무종류:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 168
        Me.Label1.Text = "매입구분:"
        '
        'cb세무종류
        '
        Me.cb세무종류.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb세무종류.Items.AddRange(New Object() {"전체  ", "일반과세(매입)", "간이과세(매입)", "국세증빙", "지방세증빙", "공공사업자", "현금영수증(소득공제용)", "현금영수증(지출증빙용)", "사업소득", "기타소득", "외국인직접구매", "웹발급용신용카드"})
        Me.cb세무종류.Location = New System.Drawing.Point(84, 131)
        Me.cb세무종류.MaxDropDownItems = 20
        Me.cb세무종류.Name = "cb세무종류"
        Me.cb세무종류.Size = New System.Drawing.Size(132, 20)
        Me.cb세무종류.TabIndex = 167
        '
        'cb매입용카드구분
        '
        Me.cb매입용카드구분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb매입용카드구분.Items.AddRange(New Object() {"전체  ", "카드매입(당해년)", "카드매입(기타년)", "현금영수증(서면)", "기탁에누리 / 대손금", "원천징수 대상사업자", "원천징수 사업자아님", "수입(과세표준합산)", "수입(필요경비산입)", "카드등사용금액제외", "카드매입세액불공제", "예정신고 누락분"})
        Me.cb매입용카드구분.Location = New System.Drawing.Point(84, 104)
        Me.cb매입용카드구분.MaxDropDownItems = 20
        Me.cb매입용카드구분.Name = "cb매입용카드구분"
        Me.cb매입용카드구분.Size = New System.Drawing.Size(132, 20)
        Me.cb매입용카드구분.TabIndex = 166
        '
        'lb거래처
        '
        Me.lb거래처.Location = New System.Drawing.Point(152, 17)
        Me.lb거래처.Name = "lb거래처"
        Me.lb거래처.Size = New System.Drawing.Size(64, 23)
        Me.lb거래처.TabIndex = 5
        Me.lb거래처.Text = "lb거래처"
        Me.lb거래처.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb인쇄거래처
        '
        Me.tb인쇄거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb인쇄거래처.Location = New System.Drawing.Point(128, 64)
        Me.tb인쇄거래처.Name = "tb인쇄거래처"
        Me.tb인쇄거래처.Size = New System.Drawing.Size(88, 21)
        Me.tb인쇄거래처.TabIndex = 4
        '
        'tb거래처
        '
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(128, 40)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(88, 21)
        Me.tb거래처.TabIndex = 3
        '
        'rd인쇄거래처
        '
        Me.rd인쇄거래처.Location = New System.Drawing.Point(8, 64)
        Me.rd인쇄거래처.Name = "rd인쇄거래처"
        Me.rd인쇄거래처.Size = New System.Drawing.Size(104, 24)
        Me.rd인쇄거래처.TabIndex = 2
        Me.rd인쇄거래처.Text = "인쇄거래처"
        '
        'rd거래처별
        '
        Me.rd거래처별.Location = New System.Drawing.Point(8, 40)
        Me.rd거래처별.Name = "rd거래처별"
        Me.rd거래처별.Size = New System.Drawing.Size(72, 24)
        Me.rd거래처별.TabIndex = 1
        Me.rd거래처별.Text = "거래처별"
        '
        'rd전체
        '
        Me.rd전체.Checked = True
        Me.rd전체.Location = New System.Drawing.Point(8, 16)
        Me.rd전체.Name = "rd전체"
        Me.rd전체.Size = New System.Drawing.Size(72, 24)
        Me.rd전체.TabIndex = 0
        Me.rd전체.TabStop = True
        Me.rd전체.Text = "전체"
        '
        'bt거래처
        '
        Me.bt거래처.BackColor = System.Drawing.Color.Transparent
        Me.bt거래처.Location = New System.Drawing.Point(80, 40)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(40, 24)
        Me.bt거래처.TabIndex = 93
        Me.bt거래처.Text = "찾기"
        Me.bt거래처.UseVisualStyleBackColor = False
        '
        'gb거래조건
        '
        Me.gb거래조건.Controls.Add(Me.rd매입)
        Me.gb거래조건.Controls.Add(Me.rd매출)
        Me.gb거래조건.Controls.Add(Me.rd동시출력)
        Me.gb거래조건.Location = New System.Drawing.Point(286, 8)
        Me.gb거래조건.Name = "gb거래조건"
        Me.gb거래조건.Size = New System.Drawing.Size(91, 96)
        Me.gb거래조건.TabIndex = 92
        Me.gb거래조건.TabStop = False
        Me.gb거래조건.Text = "거래조건"
        '
        'rd매입
        '
        Me.rd매입.Location = New System.Drawing.Point(8, 64)
        Me.rd매입.Name = "rd매입"
        Me.rd매입.Size = New System.Drawing.Size(72, 24)
        Me.rd매입.TabIndex = 5
        Me.rd매입.Text = "매입"
        '
        'rd매출
        '
        Me.rd매출.Location = New System.Drawing.Point(8, 40)
        Me.rd매출.Name = "rd매출"
        Me.rd매출.Size = New System.Drawing.Size(72, 24)
        Me.rd매출.TabIndex = 4
        Me.rd매출.Text = "매출"
        '
        'rd동시출력
        '
        Me.rd동시출력.Checked = True
        Me.rd동시출력.Location = New System.Drawing.Point(8, 16)
        Me.rd동시출력.Name = "rd동시출력"
        Me.rd동시출력.Size = New System.Drawing.Size(72, 24)
        Me.rd동시출력.TabIndex = 3
        Me.rd동시출력.TabStop = True
        Me.rd동시출력.Text = "동시출력"
        '
        'gb정렬방법
        '
        Me.gb정렬방법.Controls.Add(Me.rd전표일자건번호)
        Me.gb정렬방법.Controls.Add(Me.rd상호순)
        Me.gb정렬방법.Controls.Add(Me.rd승인일시)
        Me.gb정렬방법.Location = New System.Drawing.Point(386, 8)
        Me.gb정렬방법.Name = "gb정렬방법"
        Me.gb정렬방법.Size = New System.Drawing.Size(139, 96)
        Me.gb정렬방법.TabIndex = 91
        Me.gb정렬방법.TabStop = False
        Me.gb정렬방법.Text = "정렬방법"
        '
        'rd전표일자건번호
        '
        Me.rd전표일자건번호.Location = New System.Drawing.Point(8, 64)
        Me.rd전표일자건번호.Name = "rd전표일자건번호"
        Me.rd전표일자건번호.Size = New System.Drawing.Size(128, 24)
        Me.rd전표일자건번호.TabIndex = 2
        Me.rd전표일자건번호.Text = "전표일자 + 건번호"
        '
        'rd상호순
        '
        Me.rd상호순.Location = New System.Drawing.Point(8, 40)
        Me.rd상호순.Name = "rd상호순"
        Me.rd상호순.Size = New System.Drawing.Size(104, 24)
        Me.rd상호순.TabIndex = 1
        Me.rd상호순.Text = "상호순"
        '
        'rd승인일시
        '
        Me.rd승인일시.Checked = True
        Me.rd승인일시.Location = New System.Drawing.Point(8, 16)
        Me.rd승인일시.Name = "rd승인일시"
        Me.rd승인일시.Size = New System.Drawing.Size(104, 24)
        Me.rd승인일시.TabIndex = 0
        Me.rd승인일시.TabStop = True
        Me.rd승인일시.Text = "승인일시순"
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(583, 11)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 45)
        Me.bt인쇄.TabIndex = 111
        Me.bt인쇄.Text = "인  쇄 "
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'cb복수공급자선택
        '
        Me.cb복수공급자선택.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb복수공급자선택.Location = New System.Drawing.Point(532, 276)
        Me.cb복수공급자선택.MaxDropDownItems = 20
        Me.cb복수공급자선택.Name = "cb복수공급자선택"
        Me.cb복수공급자선택.Size = New System.Drawing.Size(171, 20)
        Me.cb복수공급자선택.TabIndex = 113
        '
        'ck전체사업자
        '
        Me.ck전체사업자.BackColor = System.Drawing.Color.Transparent
        Me.ck전체사업자.Location = New System.Drawing.Point(615, 256)
        Me.ck전체사업자.Name = "ck전체사업자"
        Me.ck전체사업자.Size = New System.Drawing.Size(88, 15)
        Me.ck전체사업자.TabIndex = 114
        Me.ck전체사업자.Text = "전체사업자"
        Me.ck전체사업자.UseVisualStyleBackColor = False
        '
        'bt양식변경
        '
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Image = CType(resources.GetObject("bt양식변경.Image"), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(583, 163)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(120, 45)
        Me.bt양식변경.TabIndex = 162
        Me.bt양식변경.Text = "양식변경 "
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'bt카드매출집계표
        '
        Me.bt카드매출집계표.BackColor = System.Drawing.Color.Transparent
        Me.bt카드매출집계표.ForeColor = System.Drawing.Color.Red
        Me.bt카드매출집계표.Image = CType(resources.GetObject("bt카드매출집계표.Image"), System.Drawing.Image)
        Me.bt카드매출집계표.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt카드매출집계표.Location = New System.Drawing.Point(583, 62)
        Me.bt카드매출집계표.Name = "bt카드매출집계표"
        Me.bt카드매출집계표.Size = New System.Drawing.Size(120, 45)
        Me.bt카드매출집계표.TabIndex = 163
        Me.bt카드매출집계표.Text = "카드매출집계표 "
        Me.bt카드매출집계표.UseVisualStyleBackColor = False
        '
        'bt카드매입집계표
        '
        Me.bt카드매입집계표.BackColor = System.Drawing.Color.Transparent
        Me.bt카드매입집계표.ForeColor = System.Drawing.Color.Blue
        Me.bt카드매입집계표.Image = CType(resources.GetObject("bt카드매입집계표.Image"), System.Drawing.Image)
        Me.bt카드매입집계표.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt카드매입집계표.Location = New System.Drawing.Point(583, 113)
        Me.bt카드매입집계표.Name = "bt카드매입집계표"
        Me.bt카드매입집계표.Size = New System.Drawing.Size(120, 45)
        Me.bt카드매입집계표.TabIndex = 164
        Me.bt카드매입집계표.Text = "카드매입집계표 "
        Me.bt카드매입집계표.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rd1_12)
        Me.GroupBox1.Controls.Add(Me.rd임의)
        Me.GroupBox1.Controls.Add(Me.rd1_6)
        Me.GroupBox1.Controls.Add(Me.rd7_12)
        Me.GroupBox1.Controls.Add(Me.rd1_3)
        Me.GroupBox1.Controls.Add(Me.rd10_12)
        Me.GroupBox1.Controls.Add(Me.rd7_9)
        Me.GroupBox1.Controls.Add(Me.rd4_6)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.tbYear1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 99)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 200)
        Me.GroupBox1.TabIndex = 165
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "기간별  부가세 신고기준"
        '
        'rd1_12
        '
        Me.rd1_12.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd1_12.Location = New System.Drawing.Point(16, 168)
        Me.rd1_12.Name = "rd1_12"
        Me.rd1_12.Size = New System.Drawing.Size(112, 24)
        Me.rd1_12.TabIndex = 83
        Me.rd1_12.Text = "1기 확정/조기환급"
        '
        'rd임의
        '
        Me.rd임의.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd임의.Location = New System.Drawing.Point(16, 23)
        Me.rd임의.Name = "rd임의"
        Me.rd임의.Size = New System.Drawing.Size(72, 24)
        Me.rd임의.TabIndex = 90
        Me.rd임의.Text = "임의선택"
        '
        'rd1_6
        '
        Me.rd1_6.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd1_6.Location = New System.Drawing.Point(16, 128)
        Me.rd1_6.Name = "rd1_6"
        Me.rd1_6.Size = New System.Drawing.Size(112, 24)
        Me.rd1_6.TabIndex = 86
        Me.rd1_6.Text = "1기 예정신고분"
        '
        'rd7_12
        '
        Me.rd7_12.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd7_12.Location = New System.Drawing.Point(152, 128)
        Me.rd7_12.Name = "rd7_12"
        Me.rd7_12.Size = New System.Drawing.Size(112, 24)
        Me.rd7_12.TabIndex = 85
        Me.rd7_12.Text = "2기 확정/조기환급"
        '
        'rd1_3
        '
        Me.rd1_3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd1_3.Location = New System.Drawing.Point(16, 64)
        Me.rd1_3.Name = "rd1_3"
        Me.rd1_3.Size = New System.Drawing.Size(112, 24)
        Me.rd1_3.TabIndex = 82
        Me.rd1_3.Text = "1분기"
        '
        'rd10_12
        '
        Me.rd10_12.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd10_12.Location = New System.Drawing.Point(152, 88)
        Me.rd10_12.Name = "rd10_12"
        Me.rd10_12.Size = New System.Drawing.Size(112, 24)
        Me.rd10_12.TabIndex = 87
        Me.rd10_12.Text = "4분기"
        '
        'rd7_9
        '
        Me.rd7_9.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd7_9.Location = New System.Drawing.Point(16, 88)
        Me.rd7_9.Name = "rd7_9"
        Me.rd7_9.Size = New System.Drawing.Size(112, 24)
        Me.rd7_9.TabIndex = 88
        Me.rd7_9.Text = "3분기"
        '
        'rd4_6
        '
        Me.rd4_6.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd4_6.Location = New System.Drawing.Point(152, 64)
        Me.rd4_6.Name = "rd4_6"
        Me.rd4_6.Size = New System.Drawing.Size(112, 24)
        Me.rd4_6.TabIndex = 89
        Me.rd4_6.Text = "2분기"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.GroupBox7)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(256, 8)
        Me.GroupBox6.TabIndex = 84
        Me.GroupBox6.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(0, -16)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(136, 16)
        Me.GroupBox7.TabIndex = 83
        Me.GroupBox7.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(256, 8)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(0, -16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(136, 16)
        Me.GroupBox5.TabIndex = 83
        Me.GroupBox5.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.GroupBox9)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 152)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(256, 8)
        Me.GroupBox8.TabIndex = 85
        Me.GroupBox8.TabStop = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Location = New System.Drawing.Point(0, -16)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(136, 16)
        Me.GroupBox9.TabIndex = 83
        Me.GroupBox9.TabStop = False
        '
        'tbYear1
        '
        Me.tbYear1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear1.Location = New System.Drawing.Point(192, 20)
        Me.tbYear1.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.tbYear1.Minimum = New Decimal(New Integer() {1991, 0, 0, 0})
        Me.tbYear1.Name = "tbYear1"
        Me.tbYear1.ReadOnly = True
        Me.tbYear1.Size = New System.Drawing.Size(56, 26)
        Me.tbYear1.TabIndex = 93
        Me.tbYear1.Value = New Decimal(New Integer() {2010, 0, 0, 0})
        '
        'CardList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(711, 309)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt카드매입집계표)
        Me.Controls.Add(Me.bt카드매출집계표)
        Me.Controls.Add(Me.bt양식변경)
        Me.Controls.Add(Me.ck전체사업자)
        Me.Controls.Add(Me.cb복수공급자선택)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb출력조건)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gb거래조건)
        Me.Controls.Add(Me.gb정렬방법)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "CardList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "카드기입장"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gb출력조건.ResumeLayout(False)
        Me.gb출력조건.PerformLayout()
        Me.gb거래조건.ResumeLayout(False)
        Me.gb정렬방법.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rd전체 As System.Windows.Forms.RadioButton
    Friend WithEvents rd거래처별 As System.Windows.Forms.RadioButton
    Friend WithEvents rd인쇄거래처 As System.Windows.Forms.RadioButton
    Friend WithEvents rd동시출력 As System.Windows.Forms.RadioButton
    Friend WithEvents rd매입 As System.Windows.Forms.RadioButton
    Friend WithEvents rd매출 As System.Windows.Forms.RadioButton
    Friend WithEvents rd전표일자건번호 As System.Windows.Forms.RadioButton
    Friend WithEvents rd상호순 As System.Windows.Forms.RadioButton
    Friend WithEvents rd승인일시 As System.Windows.Forms.RadioButton
    Friend WithEvents gb출력조건 As System.Windows.Forms.GroupBox
    Friend WithEvents gb거래조건 As System.Windows.Forms.GroupBox
    Friend WithEvents gb정렬방법 As System.Windows.Forms.GroupBox
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents tb인쇄거래처 As System.Windows.Forms.TextBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents lb거래처 As System.Windows.Forms.Label
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents cb복수공급자선택 As System.Windows.Forms.ComboBox
    Friend WithEvents ck전체사업자 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb세무종류 As System.Windows.Forms.ComboBox
    Friend WithEvents cb매입용카드구분 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt카드매출집계표 As System.Windows.Forms.Button
    Friend WithEvents bt카드매입집계표 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rd1_12 As System.Windows.Forms.RadioButton
    Friend WithEvents rd임의 As System.Windows.Forms.RadioButton
    Friend WithEvents rd1_6 As System.Windows.Forms.RadioButton
    Friend WithEvents rd7_12 As System.Windows.Forms.RadioButton
    Friend WithEvents rd1_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rd10_12 As System.Windows.Forms.RadioButton
    Friend WithEvents rd7_9 As System.Windows.Forms.RadioButton
    Friend WithEvents rd4_6 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents tbYear1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    Friend WithEvents rd기간전표일자 As System.Windows.Forms.RadioButton
    Friend WithEvents rd기간승인일시 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cb입력방법 As System.Windows.Forms.ComboBox
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
End Class
