Partial Public Class ITEMLISTpr
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents gb선택사항 As System.Windows.Forms.GroupBox
    Friend WithEvents ck이름없는 As System.Windows.Forms.CheckBox
    Friend WithEvents ck제외 As System.Windows.Forms.CheckBox
    Friend WithEvents ck099자유품목제외 As System.Windows.Forms.CheckBox
    Friend WithEvents ck소계 As System.Windows.Forms.CheckBox
    Friend WithEvents ck재고없는품목출력 As System.Windows.Forms.CheckBox
    Friend WithEvents tb소계 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents gb이월재고연도 As System.Windows.Forms.GroupBox
    Friend WithEvents up이월연도 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gb특별단가조건 As System.Windows.Forms.GroupBox
    Friend WithEvents ck미등록품목출력 As System.Windows.Forms.CheckBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents rd사원 As System.Windows.Forms.RadioButton
    Friend WithEvents rd거래처 As System.Windows.Forms.RadioButton
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents bt일괄취소 As System.Windows.Forms.Button
    Friend WithEvents bt일괄선택 As System.Windows.Forms.Button
    Friend WithEvents rd본지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd본사 As System.Windows.Forms.RadioButton
    Friend WithEvents lst지점 As System.Windows.Forms.ListView
    Friend WithEvents gb양식종류 As System.Windows.Forms.GroupBox
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    Friend WithEvents rd부족재고보고서 As System.Windows.Forms.RadioButton
    Friend WithEvents rd가격표 As System.Windows.Forms.RadioButton
    Friend WithEvents rd재고보고서 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ITEMLISTpr))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb품목끝범위 = New System.Windows.Forms.TextBox()
        Me.tb품목시작범위 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.bt출력대분류 = New System.Windows.Forms.Button()
        Me.cb품목정렬 = New System.Windows.Forms.ComboBox()
        Me.gb선택사항 = New System.Windows.Forms.GroupBox()
        Me.ck소계만출력 = New System.Windows.Forms.CheckBox()
        Me.ck마이너스재고포함 = New System.Windows.Forms.CheckBox()
        Me.ck이름없는 = New System.Windows.Forms.CheckBox()
        Me.ck제외 = New System.Windows.Forms.CheckBox()
        Me.ck099자유품목제외 = New System.Windows.Forms.CheckBox()
        Me.ck소계 = New System.Windows.Forms.CheckBox()
        Me.ck재고없는품목출력 = New System.Windows.Forms.CheckBox()
        Me.tb소계 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.gb이월재고연도 = New System.Windows.Forms.GroupBox()
        Me.up이월연도 = New System.Windows.Forms.NumericUpDown()
        Me.gb특별단가조건 = New System.Windows.Forms.GroupBox()
        Me.ck미등록품목출력 = New System.Windows.Forms.CheckBox()
        Me.bt거래처 = New System.Windows.Forms.Button()
        Me.rd사원 = New System.Windows.Forms.RadioButton()
        Me.rd거래처 = New System.Windows.Forms.RadioButton()
        Me.tb거래처 = New System.Windows.Forms.TextBox()
        Me.Tab지점 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.bt일괄취소 = New System.Windows.Forms.Button()
        Me.bt일괄선택 = New System.Windows.Forms.Button()
        Me.gb본지점선택 = New System.Windows.Forms.GroupBox()
        Me.rd본지점 = New System.Windows.Forms.RadioButton()
        Me.rd지점 = New System.Windows.Forms.RadioButton()
        Me.rd본사 = New System.Windows.Forms.RadioButton()
        Me.lst지점 = New System.Windows.Forms.ListView()
        Me.gb양식종류 = New System.Windows.Forms.GroupBox()
        Me.bt로트인쇄 = New System.Windows.Forms.Button()
        Me.bt양식변경 = New System.Windows.Forms.Button()
        Me.rd부족재고보고서 = New System.Windows.Forms.RadioButton()
        Me.rd가격표 = New System.Windows.Forms.RadioButton()
        Me.rd재고보고서 = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ck재고일자적용 = New System.Windows.Forms.CheckBox()
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.lbTIME = New System.Windows.Forms.Label()
        Me.lbPer = New System.Windows.Forms.Label()
        Me.PBar1 = New System.Windows.Forms.ProgressBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dt재고일자 = New System.Windows.Forms.DateTimePicker()
        Me.lb안내 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.gb선택사항.SuspendLayout()
        Me.gb이월재고연도.SuspendLayout()
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb특별단가조건.SuspendLayout()
        Me.Tab지점.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.gb본지점선택.SuspendLayout()
        Me.gb양식종류.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(96, 108)
        Me.Label3.Name = ""
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = ""
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(224, 108)
        Me.Label2.Name = ""
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb품목끝범위
        '
        Me.tb품목끝범위.Location = New System.Drawing.Point(144, 84)
        Me.tb품목끝범위.Name = ""
        Me.tb품목끝범위.Size = New System.Drawing.Size(120, 21)
        Me.tb품목끝범위.TabIndex = 1
        '
        'tb품목시작범위
        '
        Me.tb품목시작범위.Location = New System.Drawing.Point(16, 84)
        Me.tb품목시작범위.Name = ""
        Me.tb품목시작범위.Size = New System.Drawing.Size(120, 21)
        Me.tb품목시작범위.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tb품목시작범위)
        Me.GroupBox2.Controls.Add(Me.tb품목끝범위)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.bt출력대분류)
        Me.GroupBox2.Controls.Add(Me.cb품목정렬)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 27)
        Me.GroupBox2.Name = ""
        Me.GroupBox2.Size = New System.Drawing.Size(280, 130)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ""
        '
        'bt출력대분류
        '
        Me.bt출력대분류.BackColor = System.Drawing.Color.Transparent
        Me.bt출력대분류.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt출력대분류.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt출력대분류.Location = New System.Drawing.Point(104, 45)
        Me.bt출력대분류.Name = ""
        Me.bt출력대분류.Size = New System.Drawing.Size(160, 32)
        Me.bt출력대분류.TabIndex = 75
        Me.bt출력대분류.Text = ""
        Me.bt출력대분류.UseVisualStyleBackColor = False
        '
        'cb품목정렬
        '
        Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목정렬.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb품목정렬.Location = New System.Drawing.Point(16, 19)
        Me.cb품목정렬.Name = ""
        Me.cb품목정렬.Size = New System.Drawing.Size(248, 20)
        Me.cb품목정렬.TabIndex = 73
        '
        'gb선택사항
        '
        Me.gb선택사항.Controls.Add(Me.ck소계만출력)
        Me.gb선택사항.Controls.Add(Me.ck마이너스재고포함)
        Me.gb선택사항.Controls.Add(Me.ck이름없는)
        Me.gb선택사항.Controls.Add(Me.ck제외)
        Me.gb선택사항.Controls.Add(Me.ck099자유품목제외)
        Me.gb선택사항.Controls.Add(Me.ck소계)
        Me.gb선택사항.Controls.Add(Me.ck재고없는품목출력)
        Me.gb선택사항.Controls.Add(Me.tb소계)
        Me.gb선택사항.Controls.Add(Me.Label7)
        Me.gb선택사항.Location = New System.Drawing.Point(8, 192)
        Me.gb선택사항.Name = ""
        Me.gb선택사항.Size = New System.Drawing.Size(168, 191)
        Me.gb선택사항.TabIndex = 13
        Me.gb선택사항.TabStop = False
        Me.gb선택사항.Text = ""
        '
        'ck소계만출력
        '
        Me.ck소계만출력.Location = New System.Drawing.Point(16, 44)
        Me.ck소계만출력.Name = ""
        Me.ck소계만출력.Size = New System.Drawing.Size(109, 19)
        Me.ck소계만출력.TabIndex = 94
        Me.ck소계만출력.Text = ""
        Me.ToolTip1.SetToolTip(Me.ck소계만출력, "")
        '
        'ck마이너스재고포함
        '
        Me.ck마이너스재고포함.Location = New System.Drawing.Point(16, 98)
        Me.ck마이너스재고포함.Name = ""
        Me.ck마이너스재고포함.Size = New System.Drawing.Size(136, 17)
        Me.ck마이너스재고포함.TabIndex = 93
        Me.ck마이너스재고포함.Text = ""
        '
        'ck이름없는
        '
        Me.ck이름없는.Location = New System.Drawing.Point(16, 120)
        Me.ck이름없는.Name = ""
        Me.ck이름없는.Size = New System.Drawing.Size(144, 15)
        Me.ck이름없는.TabIndex = 92
        Me.ck이름없는.Text = ""
        '
        'ck제외
        '
        Me.ck제외.Location = New System.Drawing.Point(16, 141)
        Me.ck제외.Name = ""
        Me.ck제외.Size = New System.Drawing.Size(136, 17)
        Me.ck제외.TabIndex = 91
        Me.ck제외.Text = ""
        '
        'ck099자유품목제외
        '
        Me.ck099자유품목제외.Checked = True
        Me.ck099자유품목제외.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck099자유품목제외.Location = New System.Drawing.Point(16, 161)
        Me.ck099자유품목제외.Name = ""
        Me.ck099자유품목제외.Size = New System.Drawing.Size(136, 21)
        Me.ck099자유품목제외.TabIndex = 13
        Me.ck099자유품목제외.Text = ""
        '
        'ck소계
        '
        Me.ck소계.Location = New System.Drawing.Point(16, 26)
        Me.ck소계.Name = ""
        Me.ck소계.Size = New System.Drawing.Size(72, 19)
        Me.ck소계.TabIndex = 12
        Me.ck소계.Text = ""
        Me.ToolTip1.SetToolTip(Me.ck소계, "")
        '
        'ck재고없는품목출력
        '
        Me.ck재고없는품목출력.Location = New System.Drawing.Point(16, 77)
        Me.ck재고없는품목출력.Name = ""
        Me.ck재고없는품목출력.Size = New System.Drawing.Size(136, 17)
        Me.ck재고없는품목출력.TabIndex = 11
        Me.ck재고없는품목출력.Text = ""
        '
        'tb소계
        '
        Me.tb소계.Location = New System.Drawing.Point(120, 26)
        Me.tb소계.Name = ""
        Me.tb소계.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb소계.Size = New System.Drawing.Size(32, 21)
        Me.tb소계.TabIndex = 86
        Me.tb소계.Text = ""
        Me.ToolTip1.SetToolTip(Me.tb소계, "")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(88, 29)
        Me.Label7.Name = ""
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 85
        Me.Label7.Text = ""
        Me.ToolTip1.SetToolTip(Me.Label7, "")
        '
        'gb이월재고연도
        '
        Me.gb이월재고연도.Controls.Add(Me.up이월연도)
        Me.gb이월재고연도.Location = New System.Drawing.Point(376, 185)
        Me.gb이월재고연도.Name = ""
        Me.gb이월재고연도.Size = New System.Drawing.Size(136, 56)
        Me.gb이월재고연도.TabIndex = 14
        Me.gb이월재고연도.TabStop = False
        Me.gb이월재고연도.Text = ""
        Me.gb이월재고연도.Visible = False
        '
        'up이월연도
        '
        Me.up이월연도.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up이월연도.Location = New System.Drawing.Point(36, 19)
        Me.up이월연도.Maximum = New Decimal(New Integer() {2006, 0, 0, 0})
        Me.up이월연도.Name = ""
        Me.up이월연도.Size = New System.Drawing.Size(64, 26)
        Me.up이월연도.TabIndex = 4
        '
        'gb특별단가조건
        '
        Me.gb특별단가조건.Controls.Add(Me.ck미등록품목출력)
        Me.gb특별단가조건.Controls.Add(Me.bt거래처)
        Me.gb특별단가조건.Controls.Add(Me.rd사원)
        Me.gb특별단가조건.Controls.Add(Me.rd거래처)
        Me.gb특별단가조건.Controls.Add(Me.tb거래처)
        Me.gb특별단가조건.Location = New System.Drawing.Point(184, 192)
        Me.gb특별단가조건.Name = ""
        Me.gb특별단가조건.Size = New System.Drawing.Size(160, 191)
        Me.gb특별단가조건.TabIndex = 15
        Me.gb특별단가조건.TabStop = False
        Me.gb특별단가조건.Text = ""
        '
        'ck미등록품목출력
        '
        Me.ck미등록품목출력.Location = New System.Drawing.Point(8, 136)
        Me.ck미등록품목출력.Name = ""
        Me.ck미등록품목출력.Size = New System.Drawing.Size(144, 24)
        Me.ck미등록품목출력.TabIndex = 17
        Me.ck미등록품목출력.Text = ""
        '
        'bt거래처
        '
        Me.bt거래처.BackColor = System.Drawing.Color.Transparent
        Me.bt거래처.Location = New System.Drawing.Point(8, 64)
        Me.bt거래처.Name = ""
        Me.bt거래처.Size = New System.Drawing.Size(144, 32)
        Me.bt거래처.TabIndex = 2
        Me.bt거래처.Text = ""
        Me.bt거래처.UseVisualStyleBackColor = False
        '
        'rd사원
        '
        Me.rd사원.Location = New System.Drawing.Point(8, 34)
        Me.rd사원.Name = ""
        Me.rd사원.Size = New System.Drawing.Size(136, 20)
        Me.rd사원.TabIndex = 11
        Me.rd사원.Text = ""
        '
        'rd거래처
        '
        Me.rd거래처.Location = New System.Drawing.Point(8, 16)
        Me.rd거래처.Name = ""
        Me.rd거래처.Size = New System.Drawing.Size(104, 20)
        Me.rd거래처.TabIndex = 10
        Me.rd거래처.Text = ""
        '
        'tb거래처
        '
        Me.tb거래처.Location = New System.Drawing.Point(8, 104)
        Me.tb거래처.Name = ""
        Me.tb거래처.Size = New System.Drawing.Size(144, 21)
        Me.tb거래처.TabIndex = 16
        '
        'Tab지점
        '
        Me.Tab지점.Controls.Add(Me.TabPage1)
        Me.Tab지점.Controls.Add(Me.TabPage2)
        Me.Tab지점.Location = New System.Drawing.Point(8, 8)
        Me.Tab지점.Name = ""
        Me.Tab지점.SelectedIndex = 0
        Me.Tab지점.Size = New System.Drawing.Size(360, 430)
        Me.Tab지점.TabIndex = 0
        Me.Tab지점.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.gb선택사항)
        Me.TabPage1.Controls.Add(Me.gb특별단가조건)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = ""
        Me.TabPage1.Size = New System.Drawing.Size(352, 404)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = ""
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.bt일괄취소)
        Me.TabPage2.Controls.Add(Me.bt일괄선택)
        Me.TabPage2.Controls.Add(Me.gb본지점선택)
        Me.TabPage2.Controls.Add(Me.lst지점)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = ""
        Me.TabPage2.Size = New System.Drawing.Size(352, 404)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = ""
        '
        'bt일괄취소
        '
        Me.bt일괄취소.BackColor = System.Drawing.Color.Transparent
        Me.bt일괄취소.Location = New System.Drawing.Point(8, 160)
        Me.bt일괄취소.Name = ""
        Me.bt일괄취소.Size = New System.Drawing.Size(120, 32)
        Me.bt일괄취소.TabIndex = 3
        Me.bt일괄취소.Text = ""
        Me.bt일괄취소.UseVisualStyleBackColor = False
        '
        'bt일괄선택
        '
        Me.bt일괄선택.BackColor = System.Drawing.Color.Transparent
        Me.bt일괄선택.Location = New System.Drawing.Point(8, 120)
        Me.bt일괄선택.Name = ""
        Me.bt일괄선택.Size = New System.Drawing.Size(120, 32)
        Me.bt일괄선택.TabIndex = 2
        Me.bt일괄선택.Text = ""
        Me.bt일괄선택.UseVisualStyleBackColor = False
        '
        'gb본지점선택
        '
        Me.gb본지점선택.Controls.Add(Me.rd본지점)
        Me.gb본지점선택.Controls.Add(Me.rd지점)
        Me.gb본지점선택.Controls.Add(Me.rd본사)
        Me.gb본지점선택.Location = New System.Drawing.Point(8, 8)
        Me.gb본지점선택.Name = ""
        Me.gb본지점선택.Size = New System.Drawing.Size(120, 96)
        Me.gb본지점선택.TabIndex = 1
        Me.gb본지점선택.TabStop = False
        Me.gb본지점선택.Text = ""
        '
        'rd본지점
        '
        Me.rd본지점.Location = New System.Drawing.Point(8, 64)
        Me.rd본지점.Name = ""
        Me.rd본지점.Size = New System.Drawing.Size(104, 24)
        Me.rd본지점.TabIndex = 2
        Me.rd본지점.Text = ""
        '
        'rd지점
        '
        Me.rd지점.Location = New System.Drawing.Point(8, 40)
        Me.rd지점.Name = ""
        Me.rd지점.Size = New System.Drawing.Size(104, 24)
        Me.rd지점.TabIndex = 1
        Me.rd지점.Text = ""
        '
        'rd본사
        '
        Me.rd본사.Location = New System.Drawing.Point(8, 16)
        Me.rd본사.Name = ""
        Me.rd본사.Size = New System.Drawing.Size(104, 24)
        Me.rd본사.TabIndex = 0
        Me.rd본사.Text = ""
        '
        'lst지점
        '
        Me.lst지점.Location = New System.Drawing.Point(136, 16)
        Me.lst지점.Name = ""
        Me.lst지점.Size = New System.Drawing.Size(208, 328)
        Me.lst지점.TabIndex = 11
        Me.lst지점.UseCompatibleStateImageBehavior = False
        '
        'gb양식종류
        '
        Me.gb양식종류.Controls.Add(Me.bt로트인쇄)
        Me.gb양식종류.Controls.Add(Me.bt양식변경)
        Me.gb양식종류.Controls.Add(Me.rd부족재고보고서)
        Me.gb양식종류.Controls.Add(Me.rd가격표)
        Me.gb양식종류.Controls.Add(Me.rd재고보고서)
        Me.gb양식종류.Location = New System.Drawing.Point(376, 253)
        Me.gb양식종류.Name = ""
        Me.gb양식종류.Size = New System.Drawing.Size(136, 185)
        Me.gb양식종류.TabIndex = 22
        Me.gb양식종류.TabStop = False
        Me.gb양식종류.Text = ""
        '
        'bt로트인쇄
        '
        Me.bt로트인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt로트인쇄.ForeColor = System.Drawing.Color.Black
        Me.bt로트인쇄.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt로트인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt로트인쇄.Location = New System.Drawing.Point(8, 134)
        Me.bt로트인쇄.Name = ""
        Me.bt로트인쇄.Size = New System.Drawing.Size(120, 38)
        Me.bt로트인쇄.TabIndex = 165
        Me.bt로트인쇄.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt로트인쇄, "")
        Me.bt로트인쇄.UseVisualStyleBackColor = False
        '
        'bt양식변경
        '
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(8, 96)
        Me.bt양식변경.Name = ""
        Me.bt양식변경.Size = New System.Drawing.Size(120, 32)
        Me.bt양식변경.TabIndex = 3
        Me.bt양식변경.Text = ""
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'rd부족재고보고서
        '
        Me.rd부족재고보고서.Location = New System.Drawing.Point(8, 64)
        Me.rd부족재고보고서.Name = ""
        Me.rd부족재고보고서.Size = New System.Drawing.Size(120, 24)
        Me.rd부족재고보고서.TabIndex = 2
        Me.rd부족재고보고서.Text = ""
        '
        'rd가격표
        '
        Me.rd가격표.Location = New System.Drawing.Point(8, 40)
        Me.rd가격표.Name = ""
        Me.rd가격표.Size = New System.Drawing.Size(120, 24)
        Me.rd가격표.TabIndex = 1
        Me.rd가격표.Text = ""
        '
        'rd재고보고서
        '
        Me.rd재고보고서.Location = New System.Drawing.Point(8, 16)
        Me.rd재고보고서.Name = ""
        Me.rd재고보고서.Size = New System.Drawing.Size(120, 24)
        Me.rd재고보고서.TabIndex = 11
        Me.rd재고보고서.Text = ""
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
        Me.ck재고일자적용.Location = New System.Drawing.Point(8, 21)
        Me.ck재고일자적용.Name = ""
        Me.ck재고일자적용.Size = New System.Drawing.Size(15, 14)
        Me.ck재고일자적용.TabIndex = 93
        Me.ToolTip1.SetToolTip(Me.ck재고일자적용, "")
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(384, 64)
        Me.bt종료.Name = ""
        Me.bt종료.Size = New System.Drawing.Size(120, 40)
        Me.bt종료.TabIndex = 108
        Me.bt종료.Text = ""
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(384, 19)
        Me.bt인쇄.Name = ""
        Me.bt인쇄.Size = New System.Drawing.Size(120, 40)
        Me.bt인쇄.TabIndex = 107
        Me.bt인쇄.Text = ""
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(440, 452)
        Me.lbTIME.Name = ""
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 125
        Me.lbTIME.Text = ""
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(448, 436)
        Me.lbPer.Name = ""
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 124
        Me.lbPer.Text = ""
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 444)
        Me.PBar1.Name = ""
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
        Me.GroupBox1.Name = ""
        Me.GroupBox1.Size = New System.Drawing.Size(128, 46)
        Me.GroupBox1.TabIndex = 126
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'dt재고일자
        '
        Me.dt재고일자.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt재고일자.CustomFormat = ""
        Me.dt재고일자.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt재고일자.Location = New System.Drawing.Point(28, 17)
        Me.dt재고일자.Name = ""
        Me.dt재고일자.Size = New System.Drawing.Size(91, 21)
        Me.dt재고일자.TabIndex = 92
        '
        'lb안내
        '
        Me.lb안내.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb안내.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb안내.Location = New System.Drawing.Point(6, 470)
        Me.lb안내.Name = ""
        Me.lb안내.Size = New System.Drawing.Size(200, 12)
        Me.lb안내.TabIndex = 163
        Me.lb안내.Text = ""
        Me.lb안내.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ITEMLISTpr
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(520, 486)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.Tab지점)
        Me.Controls.Add(Me.gb양식종류)
        Me.Controls.Add(Me.gb이월재고연도)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gb선택사항.ResumeLayout(False)
        Me.gb선택사항.PerformLayout()
        Me.gb이월재고연도.ResumeLayout(False)
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb특별단가조건.ResumeLayout(False)
        Me.gb특별단가조건.PerformLayout()
        Me.Tab지점.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.gb본지점선택.ResumeLayout(False)
        Me.gb양식종류.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
