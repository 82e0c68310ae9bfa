Partial Class ITEMJEGO
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)

    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents bt일괄취소 As System.Windows.Forms.Button
    Friend WithEvents bt일괄선택 As System.Windows.Forms.Button
    Friend WithEvents rd본지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd본사 As System.Windows.Forms.RadioButton
    Friend WithEvents lst지점 As System.Windows.Forms.ListView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents gb단수 As System.Windows.Forms.GroupBox
    Friend WithEvents up단수 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gb양식종류 As System.Windows.Forms.GroupBox
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    Friend WithEvents rd다단재고표 As System.Windows.Forms.RadioButton
    Friend WithEvents rd2단재고표 As System.Windows.Forms.RadioButton
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents gb선택사항 As System.Windows.Forms.GroupBox
    Friend WithEvents ck이름없는 As System.Windows.Forms.CheckBox
    Friend WithEvents ck제외 As System.Windows.Forms.CheckBox
    Friend WithEvents ck099자유품목제외 As System.Windows.Forms.CheckBox
    Friend WithEvents ck소계 As System.Windows.Forms.CheckBox
    Friend WithEvents ck재고없는품목출력 As System.Windows.Forms.CheckBox
    Friend WithEvents tb소계 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents gb본지점선택 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dt재고일자 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ck재고일자적용 As System.Windows.Forms.CheckBox
    Friend WithEvents Tab지점 As TabControl

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ITEMJEGO))
        Me.Tab지점 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.gb선택사항 = New System.Windows.Forms.GroupBox
        Me.ck이름없는 = New System.Windows.Forms.CheckBox
        Me.ck제외 = New System.Windows.Forms.CheckBox
        Me.ck099자유품목제외 = New System.Windows.Forms.CheckBox
        Me.ck소계 = New System.Windows.Forms.CheckBox
        Me.ck재고없는품목출력 = New System.Windows.Forms.CheckBox
        Me.tb소계 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.tb품목시작범위 = New System.Windows.Forms.TextBox
        Me.tb품목끝범위 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.bt출력대분류 = New System.Windows.Forms.Button
        Me.cb품목정렬 = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.bt일괄취소 = New System.Windows.Forms.Button
        Me.bt일괄선택 = New System.Windows.Forms.Button
        Me.gb본지점선택 = New System.Windows.Forms.GroupBox
        Me.rd본지점 = New System.Windows.Forms.RadioButton
        Me.rd지점 = New System.Windows.Forms.RadioButton
        Me.rd본사 = New System.Windows.Forms.RadioButton
        Me.lst지점 = New System.Windows.Forms.ListView
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ck재고일자적용 = New System.Windows.Forms.CheckBox
        Me.gb단수 = New System.Windows.Forms.GroupBox
        Me.up단수 = New System.Windows.Forms.NumericUpDown
        Me.gb양식종류 = New System.Windows.Forms.GroupBox
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.rd다단재고표 = New System.Windows.Forms.RadioButton
        Me.rd2단재고표 = New System.Windows.Forms.RadioButton
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.lbTIME = New System.Windows.Forms.Label
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dt재고일자 = New System.Windows.Forms.DateTimePicker
        Me.Tab지점.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.gb선택사항.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.gb본지점선택.SuspendLayout()
        Me.gb단수.SuspendLayout()
        CType(Me.up단수, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb양식종류.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab지점
        '
        Me.Tab지점.Controls.Add(Me.TabPage1)
        Me.Tab지점.Controls.Add(Me.TabPage2)
        Me.Tab지점.Location = New System.Drawing.Point(8, 8)
        Me.Tab지점.Name = "Tab지점"
        Me.Tab지점.SelectedIndex = 0
        Me.Tab지점.Size = New System.Drawing.Size(360, 376)
        Me.Tab지점.TabIndex = 23
        Me.Tab지점.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.gb선택사항)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(352, 350)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "항목설정"
        '
        'gb선택사항
        '
        Me.gb선택사항.Controls.Add(Me.ck이름없는)
        Me.gb선택사항.Controls.Add(Me.ck제외)
        Me.gb선택사항.Controls.Add(Me.ck099자유품목제외)
        Me.gb선택사항.Controls.Add(Me.ck소계)
        Me.gb선택사항.Controls.Add(Me.ck재고없는품목출력)
        Me.gb선택사항.Controls.Add(Me.tb소계)
        Me.gb선택사항.Controls.Add(Me.Label7)
        Me.gb선택사항.Location = New System.Drawing.Point(8, 168)
        Me.gb선택사항.Name = "gb선택사항"
        Me.gb선택사항.Size = New System.Drawing.Size(168, 168)
        Me.gb선택사항.TabIndex = 14
        Me.gb선택사항.TabStop = False
        Me.gb선택사항.Text = "선택사항"
        '
        'ck이름없는
        '
        Me.ck이름없는.Location = New System.Drawing.Point(16, 80)
        Me.ck이름없는.Name = "ck이름없는"
        Me.ck이름없는.Size = New System.Drawing.Size(144, 24)
        Me.ck이름없는.TabIndex = 92
        Me.ck이름없는.Text = "이름없는 품목 제외"
        '
        'ck제외
        '
        Me.ck제외.Location = New System.Drawing.Point(16, 104)
        Me.ck제외.Name = "ck제외"
        Me.ck제외.Size = New System.Drawing.Size(136, 24)
        Me.ck제외.TabIndex = 91
        Me.ck제외.Text = "제 외 품 목 제 외"
        '
        'ck099자유품목제외
        '
        Me.ck099자유품목제외.Checked = True
        Me.ck099자유품목제외.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck099자유품목제외.Location = New System.Drawing.Point(16, 128)
        Me.ck099자유품목제외.Name = "ck099자유품목제외"
        Me.ck099자유품목제외.Size = New System.Drawing.Size(136, 24)
        Me.ck099자유품목제외.TabIndex = 13
        Me.ck099자유품목제외.Text = "099 자유품목제외"
        '
        'ck소계
        '
        Me.ck소계.Location = New System.Drawing.Point(16, 24)
        Me.ck소계.Name = "ck소계"
        Me.ck소계.Size = New System.Drawing.Size(72, 24)
        Me.ck소계.TabIndex = 12
        Me.ck소계.Text = "소    계"
        Me.ToolTip1.SetToolTip(Me.ck소계, "체크후 설정값만큼 회면 출력합니다")
        '
        'ck재고없는품목출력
        '
        Me.ck재고없는품목출력.Location = New System.Drawing.Point(16, 56)
        Me.ck재고없는품목출력.Name = "ck재고없는품목출력"
        Me.ck재고없는품목출력.Size = New System.Drawing.Size(136, 24)
        Me.ck재고없는품목출력.TabIndex = 11
        Me.ck재고없는품목출력.Text = "재고없는 품목출력"
        '
        'tb소계
        '
        Me.tb소계.Location = New System.Drawing.Point(120, 24)
        Me.tb소계.Name = "tb소계"
        Me.tb소계.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb소계.Size = New System.Drawing.Size(32, 21)
        Me.tb소계.TabIndex = 86
        Me.tb소계.Text = "0"
        Me.ToolTip1.SetToolTip(Me.tb소계, "소계단위를 입력하세요")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(88, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 85
        Me.Label7.Text = "단위"
        Me.ToolTip1.SetToolTip(Me.Label7, "소계단위를 입력하세요")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tb품목시작범위)
        Me.GroupBox2.Controls.Add(Me.tb품목끝범위)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.bt출력대분류)
        Me.GroupBox2.Controls.Add(Me.cb품목정렬)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 144)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "등록된 품목에서 선택 출력시"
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
        Me.Label2.Text = "끝값"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(96, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "시작값"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt출력대분류
        '
        Me.bt출력대분류.Image = CType(resources.GetObject("bt출력대분류.Image"), System.Drawing.Image)
        Me.bt출력대분류.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt출력대분류.Location = New System.Drawing.Point(104, 56)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(160, 32)
        Me.bt출력대분류.TabIndex = 75
        Me.bt출력대분류.Text = "영역설정"
        '
        'cb품목정렬
        '
        Me.cb품목정렬.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb품목정렬.Location = New System.Drawing.Point(16, 24)
        Me.cb품목정렬.Name = "cb품목정렬"
        Me.cb품목정렬.Size = New System.Drawing.Size(248, 20)
        Me.cb품목정렬.TabIndex = 73
        Me.cb품목정렬.Text = "품 목 정 렬"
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
        Me.TabPage2.Size = New System.Drawing.Size(352, 350)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "지점선택"
        Me.TabPage2.Visible = False
        '
        'bt일괄취소
        '
        Me.bt일괄취소.Location = New System.Drawing.Point(8, 160)
        Me.bt일괄취소.Name = "bt일괄취소"
        Me.bt일괄취소.Size = New System.Drawing.Size(120, 32)
        Me.bt일괄취소.TabIndex = 3
        Me.bt일괄취소.Text = "일괄취소"
        '
        'bt일괄선택
        '
        Me.bt일괄선택.Location = New System.Drawing.Point(8, 120)
        Me.bt일괄선택.Name = "bt일괄선택"
        Me.bt일괄선택.Size = New System.Drawing.Size(120, 32)
        Me.bt일괄선택.TabIndex = 2
        Me.bt일괄선택.Text = "일괄선택"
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
        Me.gb본지점선택.Text = "본지점선택"
        '
        'rd본지점
        '
        Me.rd본지점.Location = New System.Drawing.Point(8, 64)
        Me.rd본지점.Name = "rd본지점"
        Me.rd본지점.Size = New System.Drawing.Size(104, 24)
        Me.rd본지점.TabIndex = 2
        Me.rd본지점.Text = "본+지점"
        '
        'rd지점
        '
        Me.rd지점.Location = New System.Drawing.Point(8, 40)
        Me.rd지점.Name = "rd지점"
        Me.rd지점.Size = New System.Drawing.Size(104, 24)
        Me.rd지점.TabIndex = 1
        Me.rd지점.Text = "지    점"
        '
        'rd본사
        '
        Me.rd본사.Location = New System.Drawing.Point(8, 16)
        Me.rd본사.Name = "rd본사"
        Me.rd본사.Size = New System.Drawing.Size(104, 24)
        Me.rd본사.TabIndex = 0
        Me.rd본사.Text = "본    사"
        '
        'lst지점
        '
        Me.lst지점.Location = New System.Drawing.Point(136, 16)
        Me.lst지점.Name = "lst지점"
        Me.lst지점.Size = New System.Drawing.Size(208, 328)
        Me.lst지점.TabIndex = 11
        Me.lst지점.UseCompatibleStateImageBehavior = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.ReshowDelay = 50
        '
        'ck재고일자적용
        '
        Me.ck재고일자적용.AutoSize = True
        Me.ck재고일자적용.Location = New System.Drawing.Point(10, 22)
        Me.ck재고일자적용.Name = "ck재고일자적용"
        Me.ck재고일자적용.Size = New System.Drawing.Size(15, 14)
        Me.ck재고일자적용.TabIndex = 94
        Me.ToolTip1.SetToolTip(Me.ck재고일자적용, "재고일자로 출력")
        '
        'gb단수
        '
        Me.gb단수.Controls.Add(Me.up단수)
        Me.gb단수.Location = New System.Drawing.Point(376, 192)
        Me.gb단수.Name = "gb단수"
        Me.gb단수.Size = New System.Drawing.Size(128, 56)
        Me.gb단수.TabIndex = 27
        Me.gb단수.TabStop = False
        Me.gb단수.Text = "단수"
        '
        'up단수
        '
        Me.up단수.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up단수.Location = New System.Drawing.Point(36, 19)
        Me.up단수.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.up단수.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.up단수.Name = "up단수"
        Me.up단수.Size = New System.Drawing.Size(64, 26)
        Me.up단수.TabIndex = 4
        Me.up단수.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gb양식종류
        '
        Me.gb양식종류.Controls.Add(Me.bt양식변경)
        Me.gb양식종류.Controls.Add(Me.rd다단재고표)
        Me.gb양식종류.Controls.Add(Me.rd2단재고표)
        Me.gb양식종류.Location = New System.Drawing.Point(376, 272)
        Me.gb양식종류.Name = "gb양식종류"
        Me.gb양식종류.Size = New System.Drawing.Size(136, 112)
        Me.gb양식종류.TabIndex = 28
        Me.gb양식종류.TabStop = False
        Me.gb양식종류.Text = "양식종류"
        '
        'bt양식변경
        '
        Me.bt양식변경.Image = CType(resources.GetObject("bt양식변경.Image"), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(8, 72)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(120, 32)
        Me.bt양식변경.TabIndex = 3
        Me.bt양식변경.Text = "양식변경"
        '
        'rd다단재고표
        '
        Me.rd다단재고표.Location = New System.Drawing.Point(8, 40)
        Me.rd다단재고표.Name = "rd다단재고표"
        Me.rd다단재고표.Size = New System.Drawing.Size(120, 24)
        Me.rd다단재고표.TabIndex = 1
        Me.rd다단재고표.Text = "다 단 재고표"
        '
        'rd2단재고표
        '
        Me.rd2단재고표.Location = New System.Drawing.Point(8, 16)
        Me.rd2단재고표.Name = "rd2단재고표"
        Me.rd2단재고표.Size = New System.Drawing.Size(120, 24)
        Me.rd2단재고표.TabIndex = 11
        Me.rd2단재고표.Text = "두 단 재고표"
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(384, 62)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(120, 40)
        Me.bt종료.TabIndex = 110
        Me.bt종료.Text = "종료(&Q)"
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(384, 16)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 40)
        Me.bt인쇄.TabIndex = 109
        Me.bt인쇄.Text = "인쇄(&P)"
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(440, 400)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 125
        Me.lbTIME.Text = "진행시간"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(448, 384)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 124
        Me.lbPer.Text = "80%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 392)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(432, 23)
        Me.PBar1.TabIndex = 123
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ck재고일자적용)
        Me.GroupBox1.Controls.Add(Me.dt재고일자)
        Me.GroupBox1.Location = New System.Drawing.Point(376, 124)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(128, 46)
        Me.GroupBox1.TabIndex = 127
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "재고기준일"
        '
        'dt재고일자
        '
        Me.dt재고일자.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt재고일자.CustomFormat = "yyyy-MM-dd dddd"
        Me.dt재고일자.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt재고일자.Location = New System.Drawing.Point(30, 18)
        Me.dt재고일자.Name = "dt재고일자"
        Me.dt재고일자.Size = New System.Drawing.Size(91, 21)
        Me.dt재고일자.TabIndex = 92
        '
        'ITEMJEGO
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(512, 424)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb양식종류)
        Me.Controls.Add(Me.gb단수)
        Me.Controls.Add(Me.Tab지점)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ITEMJEGO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "품목별 지점별재고 재고표"
        Me.Tab지점.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.gb선택사항.ResumeLayout(False)
        Me.gb선택사항.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.gb본지점선택.ResumeLayout(False)
        Me.gb단수.ResumeLayout(False)
        CType(Me.up단수, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb양식종류.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
