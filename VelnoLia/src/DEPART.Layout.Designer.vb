Partial Class DEPART
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DEPART))
        Me.Tab지점 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.gb품목범위 = New System.Windows.Forms.GroupBox()
        Me.tb품목시작범위 = New System.Windows.Forms.TextBox()
        Me.tb품목끝범위 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt출력대분류 = New System.Windows.Forms.Button()
        Me.cb품목정렬 = New System.Windows.Forms.ComboBox()
        Me.gb양식종류 = New System.Windows.Forms.GroupBox()
        Me.rd지점판매현황 = New System.Windows.Forms.RadioButton()
        Me.rd지점재고현황 = New System.Windows.Forms.RadioButton()
        Me.gb품목구분 = New System.Windows.Forms.GroupBox()
        Me.ck반제품 = New System.Windows.Forms.CheckBox()
        Me.ck재공품 = New System.Windows.Forms.CheckBox()
        Me.ck부재료 = New System.Windows.Forms.CheckBox()
        Me.ck원재료 = New System.Windows.Forms.CheckBox()
        Me.ck제품 = New System.Windows.Forms.CheckBox()
        Me.ck상품 = New System.Windows.Forms.CheckBox()
        Me.gb출력내용 = New System.Windows.Forms.GroupBox()
        Me.rd금액 = New System.Windows.Forms.RadioButton()
        Me.rd수량 = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.bt일괄취소 = New System.Windows.Forms.Button()
        Me.bt일괄선택 = New System.Windows.Forms.Button()
        Me.gb본지점선택 = New System.Windows.Forms.GroupBox()
        Me.rd본지점 = New System.Windows.Forms.RadioButton()
        Me.rd지점 = New System.Windows.Forms.RadioButton()
        Me.rd본사 = New System.Windows.Forms.RadioButton()
        Me.lst지점 = New System.Windows.Forms.ListView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.bt품목별현황인쇄 = New System.Windows.Forms.Button()
        Me.gb품목입력 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tb규격 = New System.Windows.Forms.TextBox()
        Me.tb품명 = New System.Windows.Forms.TextBox()
        Me.bt품목선택 = New System.Windows.Forms.Button()
        Me.gb출력기간 = New System.Windows.Forms.GroupBox()
        Me.ck오늘 = New System.Windows.Forms.CheckBox()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ck소계 = New System.Windows.Forms.CheckBox()
        Me.tb소계 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ck소계만출력 = New System.Windows.Forms.CheckBox()
        Me.ck대분류출력 = New System.Windows.Forms.CheckBox()
        Me.btSQL고속인쇄 = New System.Windows.Forms.Button()
        Me.bt도움말 = New System.Windows.Forms.Button()
        Me.gb포함제외 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ck제외 = New System.Windows.Forms.CheckBox()
        Me.ck이름없는 = New System.Windows.Forms.CheckBox()
        Me.ck판매재고있는품목만 = New System.Windows.Forms.CheckBox()
        Me.ck판매재고있는지점만 = New System.Windows.Forms.CheckBox()
        Me.ck전체출력 = New System.Windows.Forms.CheckBox()
        Me.ck자유품목제외 = New System.Windows.Forms.CheckBox()
        Me.cb표시가격 = New System.Windows.Forms.ComboBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbPer = New System.Windows.Forms.Label()
        Me.PBar1 = New System.Windows.Forms.ProgressBar()
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.lbTIME = New System.Windows.Forms.Label()
        Me.gb기타옵션 = New System.Windows.Forms.GroupBox()
        Me.lb안내 = New System.Windows.Forms.Label()
        Me.Tab지점.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.gb품목범위.SuspendLayout()
        Me.gb양식종류.SuspendLayout()
        Me.gb품목구분.SuspendLayout()
        Me.gb출력내용.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.gb본지점선택.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.gb품목입력.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.gb포함제외.SuspendLayout()
        Me.gb기타옵션.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab지점
        '
        Me.Tab지점.Controls.Add(Me.TabPage1)
        Me.Tab지점.Controls.Add(Me.TabPage2)
        Me.Tab지점.Controls.Add(Me.TabPage3)
        Me.Tab지점.Location = New System.Drawing.Point(8, 80)
        Me.Tab지점.Name = "Tab지점"
        Me.Tab지점.SelectedIndex = 0
        Me.Tab지점.Size = New System.Drawing.Size(384, 406)
        Me.Tab지점.TabIndex = 87
        Me.Tab지점.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.gb품목범위)
        Me.TabPage1.Controls.Add(Me.gb양식종류)
        Me.TabPage1.Controls.Add(Me.gb품목구분)
        Me.TabPage1.Controls.Add(Me.gb출력내용)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(376, 380)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "기본옵션"
        '
        'gb품목범위
        '
        Me.gb품목범위.Controls.Add(Me.tb품목시작범위)
        Me.gb품목범위.Controls.Add(Me.tb품목끝범위)
        Me.gb품목범위.Controls.Add(Me.Label2)
        Me.gb품목범위.Controls.Add(Me.Label3)
        Me.gb품목범위.Controls.Add(Me.bt출력대분류)
        Me.gb품목범위.Controls.Add(Me.cb품목정렬)
        Me.gb품목범위.Location = New System.Drawing.Point(8, 88)
        Me.gb품목범위.Name = "gb품목범위"
        Me.gb품목범위.Size = New System.Drawing.Size(280, 144)
        Me.gb품목범위.TabIndex = 0
        Me.gb품목범위.TabStop = False
        Me.gb품목범위.Text = "품목범위"
        '
        'tb품목시작범위
        '
        Me.tb품목시작범위.Location = New System.Drawing.Point(16, 96)
        Me.tb품목시작범위.Name = "tb품목시작범위"
        Me.tb품목시작범위.Size = New System.Drawing.Size(120, 21)
        Me.tb품목시작범위.TabIndex = 0
        '
        'tb품목끝범위
        '
        Me.tb품목끝범위.Location = New System.Drawing.Point(144, 96)
        Me.tb품목끝범위.Name = "tb품목끝범위"
        Me.tb품목끝범위.Size = New System.Drawing.Size(120, 21)
        Me.tb품목끝범위.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(224, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "~끝 "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(96, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "시작~"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt출력대분류
        '
        Me.bt출력대분류.BackColor = System.Drawing.Color.Transparent
        Me.bt출력대분류.Location = New System.Drawing.Point(104, 56)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(160, 32)
        Me.bt출력대분류.TabIndex = 75
        Me.bt출력대분류.Text = "대분류선택&출력"
        Me.bt출력대분류.UseVisualStyleBackColor = False
        '
        'cb품목정렬
        '
        Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목정렬.Location = New System.Drawing.Point(16, 24)
        Me.cb품목정렬.Name = "cb품목정렬"
        Me.cb품목정렬.Size = New System.Drawing.Size(248, 20)
        Me.cb품목정렬.TabIndex = 73
        '
        'gb양식종류
        '
        Me.gb양식종류.Controls.Add(Me.rd지점판매현황)
        Me.gb양식종류.Controls.Add(Me.rd지점재고현황)
        Me.gb양식종류.Location = New System.Drawing.Point(8, 16)
        Me.gb양식종류.Name = "gb양식종류"
        Me.gb양식종류.Size = New System.Drawing.Size(136, 56)
        Me.gb양식종류.TabIndex = 26
        Me.gb양식종류.TabStop = False
        Me.gb양식종류.Text = "양식종류"
        '
        'rd지점판매현황
        '
        Me.rd지점판매현황.Location = New System.Drawing.Point(72, 24)
        Me.rd지점판매현황.Name = "rd지점판매현황"
        Me.rd지점판매현황.Size = New System.Drawing.Size(56, 24)
        Me.rd지점판매현황.TabIndex = 1
        Me.rd지점판매현황.Text = "출고"
        '
        'rd지점재고현황
        '
        Me.rd지점재고현황.Location = New System.Drawing.Point(16, 24)
        Me.rd지점재고현황.Name = "rd지점재고현황"
        Me.rd지점재고현황.Size = New System.Drawing.Size(56, 24)
        Me.rd지점재고현황.TabIndex = 0
        Me.rd지점재고현황.Text = "재고"
        '
        'gb품목구분
        '
        Me.gb품목구분.Controls.Add(Me.ck반제품)
        Me.gb품목구분.Controls.Add(Me.ck재공품)
        Me.gb품목구분.Controls.Add(Me.ck부재료)
        Me.gb품목구분.Controls.Add(Me.ck원재료)
        Me.gb품목구분.Controls.Add(Me.ck제품)
        Me.gb품목구분.Controls.Add(Me.ck상품)
        Me.gb품목구분.Location = New System.Drawing.Point(8, 248)
        Me.gb품목구분.Name = "gb품목구분"
        Me.gb품목구분.Size = New System.Drawing.Size(280, 88)
        Me.gb품목구분.TabIndex = 95
        Me.gb품목구분.TabStop = False
        Me.gb품목구분.Text = "품목구분"
        '
        'ck반제품
        '
        Me.ck반제품.Checked = True
        Me.ck반제품.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck반제품.Location = New System.Drawing.Point(184, 48)
        Me.ck반제품.Name = "ck반제품"
        Me.ck반제품.Size = New System.Drawing.Size(64, 24)
        Me.ck반제품.TabIndex = 5
        Me.ck반제품.Text = "반제품"
        '
        'ck재공품
        '
        Me.ck재공품.Checked = True
        Me.ck재공품.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck재공품.Location = New System.Drawing.Point(96, 48)
        Me.ck재공품.Name = "ck재공품"
        Me.ck재공품.Size = New System.Drawing.Size(64, 24)
        Me.ck재공품.TabIndex = 4
        Me.ck재공품.Text = "재공품"
        '
        'ck부재료
        '
        Me.ck부재료.Checked = True
        Me.ck부재료.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck부재료.Location = New System.Drawing.Point(16, 48)
        Me.ck부재료.Name = "ck부재료"
        Me.ck부재료.Size = New System.Drawing.Size(64, 24)
        Me.ck부재료.TabIndex = 3
        Me.ck부재료.Text = "부재료"
        '
        'ck원재료
        '
        Me.ck원재료.Checked = True
        Me.ck원재료.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck원재료.Location = New System.Drawing.Point(184, 24)
        Me.ck원재료.Name = "ck원재료"
        Me.ck원재료.Size = New System.Drawing.Size(64, 24)
        Me.ck원재료.TabIndex = 2
        Me.ck원재료.Text = "원재료"
        '
        'ck제품
        '
        Me.ck제품.Checked = True
        Me.ck제품.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck제품.Location = New System.Drawing.Point(96, 24)
        Me.ck제품.Name = "ck제품"
        Me.ck제품.Size = New System.Drawing.Size(64, 24)
        Me.ck제품.TabIndex = 1
        Me.ck제품.Text = "제품"
        '
        'ck상품
        '
        Me.ck상품.Checked = True
        Me.ck상품.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck상품.Location = New System.Drawing.Point(16, 24)
        Me.ck상품.Name = "ck상품"
        Me.ck상품.Size = New System.Drawing.Size(64, 24)
        Me.ck상품.TabIndex = 0
        Me.ck상품.Text = "상품"
        '
        'gb출력내용
        '
        Me.gb출력내용.Controls.Add(Me.rd금액)
        Me.gb출력내용.Controls.Add(Me.rd수량)
        Me.gb출력내용.Location = New System.Drawing.Point(152, 16)
        Me.gb출력내용.Name = "gb출력내용"
        Me.gb출력내용.Size = New System.Drawing.Size(136, 56)
        Me.gb출력내용.TabIndex = 27
        Me.gb출력내용.TabStop = False
        Me.gb출력내용.Text = "###"
        '
        'rd금액
        '
        Me.rd금액.Location = New System.Drawing.Point(72, 24)
        Me.rd금액.Name = "rd금액"
        Me.rd금액.Size = New System.Drawing.Size(56, 24)
        Me.rd금액.TabIndex = 1
        Me.rd금액.Text = "금액"
        '
        'rd수량
        '
        Me.rd수량.Checked = True
        Me.rd수량.Location = New System.Drawing.Point(16, 24)
        Me.rd수량.Name = "rd수량"
        Me.rd수량.Size = New System.Drawing.Size(56, 24)
        Me.rd수량.TabIndex = 0
        Me.rd수량.TabStop = True
        Me.rd수량.Text = "수량"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.bt일괄취소)
        Me.TabPage2.Controls.Add(Me.bt일괄선택)
        Me.TabPage2.Controls.Add(Me.gb본지점선택)
        Me.TabPage2.Controls.Add(Me.lst지점)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(376, 380)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "지점옵션"
        Me.TabPage2.Visible = False
        '
        'bt일괄취소
        '
        Me.bt일괄취소.BackColor = System.Drawing.Color.Transparent
        Me.bt일괄취소.Location = New System.Drawing.Point(8, 160)
        Me.bt일괄취소.Name = "bt일괄취소"
        Me.bt일괄취소.Size = New System.Drawing.Size(120, 32)
        Me.bt일괄취소.TabIndex = 3
        Me.bt일괄취소.Text = "일괄취소"
        Me.bt일괄취소.UseVisualStyleBackColor = False
        '
        'bt일괄선택
        '
        Me.bt일괄선택.BackColor = System.Drawing.Color.Transparent
        Me.bt일괄선택.Location = New System.Drawing.Point(8, 120)
        Me.bt일괄선택.Name = "bt일괄선택"
        Me.bt일괄선택.Size = New System.Drawing.Size(120, 32)
        Me.bt일괄선택.TabIndex = 2
        Me.bt일괄선택.Text = "일괄선택"
        Me.bt일괄선택.UseVisualStyleBackColor = False
        '
        'gb본지점선택
        '
        Me.gb본지점선택.Controls.Add(Me.rd본지점)
        Me.gb본지점선택.Controls.Add(Me.rd지점)
        Me.gb본지점선택.Controls.Add(Me.rd본사)
        Me.gb본지점선택.Location = New System.Drawing.Point(8, 8)
        Me.gb본지점선택.Name = "gb본지점선택"
        Me.gb본지점선택.Size = New System.Drawing.Size(120, 96)
        Me.gb본지점선택.TabIndex = 1
        Me.gb본지점선택.TabStop = False
        Me.gb본지점선택.Text = "전산선택"
        '
        'rd본지점
        '
        Me.rd본지점.Location = New System.Drawing.Point(8, 64)
        Me.rd본지점.Name = "rd본지점"
        Me.rd본지점.Size = New System.Drawing.Size(104, 24)
        Me.rd본지점.TabIndex = 2
        Me.rd본지점.Text = "본사+지점"
        '
        'rd지점
        '
        Me.rd지점.Location = New System.Drawing.Point(8, 40)
        Me.rd지점.Name = "rd지점"
        Me.rd지점.Size = New System.Drawing.Size(104, 24)
        Me.rd지점.TabIndex = 1
        Me.rd지점.Text = "지점들"
        '
        'rd본사
        '
        Me.rd본사.Location = New System.Drawing.Point(8, 16)
        Me.rd본사.Name = "rd본사"
        Me.rd본사.Size = New System.Drawing.Size(104, 24)
        Me.rd본사.TabIndex = 0
        Me.rd본사.Text = "본사"
        '
        'lst지점
        '
        Me.lst지점.Location = New System.Drawing.Point(136, 16)
        Me.lst지점.Name = "lst지점"
        Me.lst지점.Size = New System.Drawing.Size(208, 328)
        Me.lst지점.TabIndex = 11
        Me.lst지점.UseCompatibleStateImageBehavior = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.bt품목별현황인쇄)
        Me.TabPage3.Controls.Add(Me.gb품목입력)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(376, 380)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "품목직접입력"
        '
        'bt품목별현황인쇄
        '
        Me.bt품목별현황인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt품목별현황인쇄.Image = CType(resources.GetObject("bt품목별현황인쇄.Image"), System.Drawing.Image)
        Me.bt품목별현황인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt품목별현황인쇄.Location = New System.Drawing.Point(232, 24)
        Me.bt품목별현황인쇄.Name = "bt품목별현황인쇄"
        Me.bt품목별현황인쇄.Size = New System.Drawing.Size(104, 41)
        Me.bt품목별현황인쇄.TabIndex = 2
        Me.bt품목별현황인쇄.Text = "품목내역출력"
        Me.bt품목별현황인쇄.UseVisualStyleBackColor = False
        '
        'gb품목입력
        '
        Me.gb품목입력.BackColor = System.Drawing.Color.Transparent
        Me.gb품목입력.Controls.Add(Me.Label5)
        Me.gb품목입력.Controls.Add(Me.Label6)
        Me.gb품목입력.Controls.Add(Me.tb규격)
        Me.gb품목입력.Controls.Add(Me.tb품명)
        Me.gb품목입력.Controls.Add(Me.bt품목선택)
        Me.gb품목입력.Location = New System.Drawing.Point(16, 16)
        Me.gb품목입력.Name = "gb품목입력"
        Me.gb품목입력.Size = New System.Drawing.Size(192, 144)
        Me.gb품목입력.TabIndex = 1
        Me.gb품목입력.TabStop = False
        Me.gb품목입력.Text = "품목입력"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "규격:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "품명:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb규격
        '
        Me.tb규격.Location = New System.Drawing.Point(40, 104)
        Me.tb규격.Name = "tb규격"
        Me.tb규격.Size = New System.Drawing.Size(144, 21)
        Me.tb규격.TabIndex = 1
        '
        'tb품명
        '
        Me.tb품명.Location = New System.Drawing.Point(40, 72)
        Me.tb품명.Name = "tb품명"
        Me.tb품명.Size = New System.Drawing.Size(144, 21)
        Me.tb품명.TabIndex = 0
        '
        'bt품목선택
        '
        Me.bt품목선택.BackColor = System.Drawing.Color.Transparent
        Me.bt품목선택.Location = New System.Drawing.Point(40, 24)
        Me.bt품목선택.Name = "bt품목선택"
        Me.bt품목선택.Size = New System.Drawing.Size(144, 40)
        Me.bt품목선택.TabIndex = 41
        Me.bt품목선택.TabStop = False
        Me.bt품목선택.Text = "품목빠른선택"
        Me.bt품목선택.UseVisualStyleBackColor = False
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.ck오늘)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label1)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(384, 64)
        Me.gb출력기간.TabIndex = 92
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간"
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(333, 29)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 59
        Me.ck오늘.Text = "오늘"
        Me.ToolTip1.SetToolTip(Me.ck오늘, "오늘 추가된 내역만 출력됩니다.")
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy년 MM월 dd일 (dddd)  oo"
        Me.dt2.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(177, 24)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(152, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy년 MM월 dd일 (dddd)  oo"
        Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(152, 26)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(156, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "~~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.ReshowDelay = 50
        '
        'ck소계
        '
        Me.ck소계.Location = New System.Drawing.Point(14, 21)
        Me.ck소계.Name = "ck소계"
        Me.ck소계.Size = New System.Drawing.Size(56, 24)
        Me.ck소계.TabIndex = 93
        Me.ck소계.Text = "소계"
        Me.ToolTip1.SetToolTip(Me.ck소계, "기간내역 소계관련 처리를 완료합니다.")
        '
        'tb소계
        '
        Me.tb소계.Location = New System.Drawing.Point(110, 22)
        Me.tb소계.Name = "tb소계"
        Me.tb소계.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb소계.Size = New System.Drawing.Size(32, 21)
        Me.tb소계.TabIndex = 97
        Me.tb소계.Text = "1"
        Me.ToolTip1.SetToolTip(Me.tb소계, "소계 시작일")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(78, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 96
        Me.Label7.Text = "시작일"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.Label7, "소계 시작일")
        '
        'ck소계만출력
        '
        Me.ck소계만출력.Location = New System.Drawing.Point(14, 48)
        Me.ck소계만출력.Name = "ck소계만출력"
        Me.ck소계만출력.Size = New System.Drawing.Size(109, 19)
        Me.ck소계만출력.TabIndex = 130
        Me.ck소계만출력.Text = "소계만출력"
        Me.ToolTip1.SetToolTip(Me.ck소계만출력, "전첼출력옵션에서 분류명이 있는 행만 출력됩니다.")
        '
        'ck대분류출력
        '
        Me.ck대분류출력.Location = New System.Drawing.Point(14, 71)
        Me.ck대분류출력.Name = "ck대분류출력"
        Me.ck대분류출력.Size = New System.Drawing.Size(109, 19)
        Me.ck대분류출력.TabIndex = 131
        Me.ck대분류출력.Text = "대분류출력"
        Me.ToolTip1.SetToolTip(Me.ck대분류출력, "선택된 대분류인 품목만 출력됩니다.(질문없이 출력됨)")
        Me.ck대분류출력.Visible = False
        '
        'btSQL고속인쇄
        '
        Me.btSQL고속인쇄.BackColor = System.Drawing.Color.Transparent
        Me.btSQL고속인쇄.ForeColor = System.Drawing.Color.Blue
        Me.btSQL고속인쇄.Image = CType(resources.GetObject("btSQL고속인쇄.Image"), System.Drawing.Image)
        Me.btSQL고속인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSQL고속인쇄.Location = New System.Drawing.Point(404, 16)
        Me.btSQL고속인쇄.Name = "btSQL고속인쇄"
        Me.btSQL고속인쇄.Size = New System.Drawing.Size(85, 48)
        Me.btSQL고속인쇄.TabIndex = 165
        Me.btSQL고속인쇄.Text = "고속인쇄"
        Me.btSQL고속인쇄.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btSQL고속인쇄, "SQL조건문을 이용해서 일반내역옵션출력을 고속으로 처리합니다.")
        Me.btSQL고속인쇄.UseVisualStyleBackColor = False
        Me.btSQL고속인쇄.Visible = False
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(404, 64)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(85, 48)
        Me.bt도움말.TabIndex = 167
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "도움말"
        Me.ToolTip1.SetToolTip(Me.bt도움말, "도움말입니다.")
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'gb포함제외
        '
        Me.gb포함제외.Controls.Add(Me.GroupBox5)
        Me.gb포함제외.Controls.Add(Me.Label4)
        Me.gb포함제외.Controls.Add(Me.ck제외)
        Me.gb포함제외.Controls.Add(Me.ck이름없는)
        Me.gb포함제외.Controls.Add(Me.ck판매재고있는품목만)
        Me.gb포함제외.Controls.Add(Me.ck판매재고있는지점만)
        Me.gb포함제외.Controls.Add(Me.ck전체출력)
        Me.gb포함제외.Controls.Add(Me.ck자유품목제외)
        Me.gb포함제외.Controls.Add(Me.cb표시가격)
        Me.gb포함제외.Location = New System.Drawing.Point(401, 238)
        Me.gb포함제외.Name = "gb포함제외"
        Me.gb포함제외.Size = New System.Drawing.Size(173, 242)
        Me.gb포함제외.TabIndex = 94
        Me.gb포함제외.TabStop = False
        Me.gb포함제외.Text = "포함/제외"
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(144, 8)
        Me.GroupBox5.TabIndex = 99
        Me.GroupBox5.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(91, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 98
        Me.Label4.Text = "표시가격:"
        '
        'ck제외
        '
        Me.ck제외.Location = New System.Drawing.Point(16, 136)
        Me.ck제외.Name = "ck제외"
        Me.ck제외.Size = New System.Drawing.Size(104, 24)
        Me.ck제외.TabIndex = 90
        Me.ck제외.Text = "단종&&일회성"
        '
        'ck이름없는
        '
        Me.ck이름없는.Location = New System.Drawing.Point(16, 112)
        Me.ck이름없는.Name = "ck이름없는"
        Me.ck이름없는.Size = New System.Drawing.Size(128, 24)
        Me.ck이름없는.TabIndex = 89
        Me.ck이름없는.Text = "미지정&&이름없는"
        '
        'ck판매재고있는품목만
        '
        Me.ck판매재고있는품목만.Location = New System.Drawing.Point(16, 64)
        Me.ck판매재고있는품목만.Name = "ck판매재고있는품목만"
        Me.ck판매재고있는품목만.Size = New System.Drawing.Size(151, 24)
        Me.ck판매재고있는품목만.TabIndex = 88
        Me.ck판매재고있는품목만.Text = "판매/재고있는품목만"
        '
        'ck판매재고있는지점만
        '
        Me.ck판매재고있는지점만.Location = New System.Drawing.Point(16, 88)
        Me.ck판매재고있는지점만.Name = "ck판매재고있는지점만"
        Me.ck판매재고있는지점만.Size = New System.Drawing.Size(151, 24)
        Me.ck판매재고있는지점만.TabIndex = 87
        Me.ck판매재고있는지점만.Text = "판매/재고있는지점만"
        '
        'ck전체출력
        '
        Me.ck전체출력.Location = New System.Drawing.Point(16, 24)
        Me.ck전체출력.Name = "ck전체출력"
        Me.ck전체출력.Size = New System.Drawing.Size(128, 24)
        Me.ck전체출력.TabIndex = 11
        Me.ck전체출력.Text = "전체출력"
        '
        'ck자유품목제외
        '
        Me.ck자유품목제외.Location = New System.Drawing.Point(16, 160)
        Me.ck자유품목제외.Name = "ck자유품목제외"
        Me.ck자유품목제외.Size = New System.Drawing.Size(128, 24)
        Me.ck자유품목제외.TabIndex = 13
        Me.ck자유품목제외.Text = "자유품목제외"
        '
        'cb표시가격
        '
        Me.cb표시가격.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb표시가격.Location = New System.Drawing.Point(51, 205)
        Me.cb표시가격.Name = "cb표시가격"
        Me.cb표시가격.Size = New System.Drawing.Size(96, 20)
        Me.cb표시가격.TabIndex = 76
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(512, 498)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 104
        Me.lbPer.Text = "수량"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 502)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(498, 12)
        Me.PBar1.TabIndex = 103
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(489, 64)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(85, 48)
        Me.bt종료.TabIndex = 112
        Me.bt종료.Text = "종 료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(489, 16)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(85, 48)
        Me.bt인쇄.TabIndex = 111
        Me.bt인쇄.Text = "인 쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(504, 514)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 127
        Me.lbTIME.Text = "수량"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'gb기타옵션
        '
        Me.gb기타옵션.BackColor = System.Drawing.Color.Transparent
        Me.gb기타옵션.Controls.Add(Me.ck대분류출력)
        Me.gb기타옵션.Controls.Add(Me.ck소계만출력)
        Me.gb기타옵션.Controls.Add(Me.ck소계)
        Me.gb기타옵션.Controls.Add(Me.tb소계)
        Me.gb기타옵션.Controls.Add(Me.Label7)
        Me.gb기타옵션.Location = New System.Drawing.Point(401, 128)
        Me.gb기타옵션.Name = "gb기타옵션"
        Me.gb기타옵션.Size = New System.Drawing.Size(172, 104)
        Me.gb기타옵션.TabIndex = 128
        Me.gb기타옵션.TabStop = False
        Me.gb기타옵션.Text = "기타옵션"
        '
        'lb안내
        '
        Me.lb안내.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb안내.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb안내.Location = New System.Drawing.Point(6, 519)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(200, 12)
        Me.lb안내.TabIndex = 166
        Me.lb안내.Text = "프로그래밍&&디자인 : 김민형"
        Me.lb안내.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DEPART
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(585, 536)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.btSQL고속인쇄)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb기타옵션)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb포함제외)
        Me.Controls.Add(Me.Tab지점)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.lbPer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "DEPART"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "지점매장별상품현황"
        Me.Tab지점.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.gb품목범위.ResumeLayout(False)
        Me.gb품목범위.PerformLayout()
        Me.gb양식종류.ResumeLayout(False)
        Me.gb품목구분.ResumeLayout(False)
        Me.gb출력내용.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.gb본지점선택.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.gb품목입력.ResumeLayout(False)
        Me.gb품목입력.PerformLayout()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb포함제외.ResumeLayout(False)
        Me.gb포함제외.PerformLayout()
        Me.gb기타옵션.ResumeLayout(False)
        Me.gb기타옵션.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
