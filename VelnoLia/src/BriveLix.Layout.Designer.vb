Partial Class BriveLix
    Inherits System.Windows.Forms.Form

    'Windows 폼 디자이너를 사용하여 구성할 수 있습니다.
    '   이 방법을 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If StringVault.Store.IsReady(13440) Then
            Me.components = New System.ComponentModel.Container
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BriveLix))
            Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType
            Dim tipAppearance1 As New FarPoint.Win.Spread.TipAppearance
            Dim tipAppearance2 As New FarPoint.Win.Spread.TipAppearance
            Dim tipAppearance3 As New FarPoint.Win.Spread.TipAppearance
            Dim tipAppearance4 As New FarPoint.Win.Spread.TipAppearance
            Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType
            TextCellType1 = New FarPoint.Win.Spread.CellType.TextCellType
            TextCellType2 = New FarPoint.Win.Spread.CellType.TextCellType
            Me.gb출력기간 = New System.Windows.Forms.GroupBox
            Me.ck오늘 = New System.Windows.Forms.CheckBox
            Me.dt2 = New System.Windows.Forms.DateTimePicker
            Me.dt1 = New System.Windows.Forms.DateTimePicker
            Me.Label10 = New System.Windows.Forms.Label
            Me.lbTIME = New System.Windows.Forms.Label
            Me.lbPer = New System.Windows.Forms.Label
            Me.PBar1 = New System.Windows.Forms.ProgressBar
            Me.Timer예약실행 = New System.Windows.Forms.Timer(Me.components)
            Me.bt종료 = New System.Windows.Forms.Button
            Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
            Me.Tab지점 = New System.Windows.Forms.TabControl
            Me.TabPage1 = New System.Windows.Forms.TabPage
            Me.gb품목구분 = New System.Windows.Forms.GroupBox
            Me.GroupBox1 = New System.Windows.Forms.GroupBox
            Me.ck영세 = New System.Windows.Forms.CheckBox
            Me.ck예비 = New System.Windows.Forms.CheckBox
            Me.ck면세 = New System.Windows.Forms.CheckBox
            Me.ck과세 = New System.Windows.Forms.CheckBox
            Me.ck반제품 = New System.Windows.Forms.CheckBox
            Me.ck재공품 = New System.Windows.Forms.CheckBox
            Me.ck부재료 = New System.Windows.Forms.CheckBox
            Me.ck원재료 = New System.Windows.Forms.CheckBox
            Me.ck제품 = New System.Windows.Forms.CheckBox
            Me.ck상품 = New System.Windows.Forms.CheckBox
            Me.GroupBox2 = New System.Windows.Forms.GroupBox
            Me.tb품목시작범위 = New System.Windows.Forms.TextBox
            Me.tb품목끝범위 = New System.Windows.Forms.TextBox
            Me.Label2 = New System.Windows.Forms.Label
            Me.Label3 = New System.Windows.Forms.Label
            Me.bt출력대분류 = New System.Windows.Forms.Button
            Me.cb품목정렬 = New System.Windows.Forms.ComboBox
            Me.GroupBox6 = New System.Windows.Forms.GroupBox
            Me.cb양식 = New System.Windows.Forms.ComboBox
            Me.TabPage2 = New System.Windows.Forms.TabPage
            Me.bt일괄취소 = New System.Windows.Forms.Button
            Me.bt일괄선택 = New System.Windows.Forms.Button
            Me.gb본지점선택 = New System.Windows.Forms.GroupBox
            Me.rd본지점 = New System.Windows.Forms.RadioButton
            Me.rd지점 = New System.Windows.Forms.RadioButton
            Me.rd본사 = New System.Windows.Forms.RadioButton
            Me.lst지점 = New System.Windows.Forms.ListView
            Me.bt판매일보 = New System.Windows.Forms.Button
            Me.bt구매수금지출일보 = New System.Windows.Forms.Button
            Me.bt매출액지점별증감현황전년대비 = New System.Windows.Forms.Button
            Me.bt일계표 = New System.Windows.Forms.Button
            Me.myfp판매일보 = New FarPoint.Win.Spread.FpSpread
            Me.myfp판매일보_Sheet1 = New FarPoint.Win.Spread.SheetView
            Me.myFp구매 = New FarPoint.Win.Spread.FpSpread
            Me.myFp구매_Sheet1 = New FarPoint.Win.Spread.SheetView
            Me.myFP일계표 = New FarPoint.Win.Spread.FpSpread
            Me.myFP일계표_Sheet1 = New FarPoint.Win.Spread.SheetView
            Me.myFp증감 = New FarPoint.Win.Spread.FpSpread
            Me.myFp증감_Sheet1 = New FarPoint.Win.Spread.SheetView
            Me.bt거래처담당리스트 = New System.Windows.Forms.Button
            Me.GroupBox3 = New System.Windows.Forms.GroupBox
            Me.rd담당 = New System.Windows.Forms.RadioButton
            Me.rd부서 = New System.Windows.Forms.RadioButton
            Me.tb담당리스트1 = New System.Windows.Forms.TextBox
            Me.tb담당리스트2 = New System.Windows.Forms.TextBox
            Me.GroupBox4 = New System.Windows.Forms.GroupBox
            Me.GroupBox7 = New System.Windows.Forms.GroupBox
            Me.rd증감현황_닛세이 = New System.Windows.Forms.RadioButton
            Me.rd증감현황_모토바리오 = New System.Windows.Forms.RadioButton
            Me.GroupBox5 = New System.Windows.Forms.GroupBox
            Me.rd증감현황_지점 = New System.Windows.Forms.RadioButton
            Me.rd증감현황_부서 = New System.Windows.Forms.RadioButton
            Me.gb출력기간.SuspendLayout()
            Me.Tab지점.SuspendLayout()
            Me.TabPage1.SuspendLayout()
            Me.gb품목구분.SuspendLayout()
            Me.GroupBox2.SuspendLayout()
            Me.GroupBox6.SuspendLayout()
            Me.TabPage2.SuspendLayout()
            Me.gb본지점선택.SuspendLayout()
            CType(Me.myfp판매일보, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.myfp판매일보_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.myFp구매, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.myFp구매_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.myFP일계표, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.myFP일계표_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.myFp증감, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.myFp증감_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.GroupBox3.SuspendLayout()
            Me.GroupBox4.SuspendLayout()
            Me.GroupBox7.SuspendLayout()
            Me.GroupBox5.SuspendLayout()
            Me.SuspendLayout()
            '
            'gb출력기간
            '
            Me.gb출력기간.BackColor = System.Drawing.Color.Transparent
            Me.gb출력기간.Controls.Add(Me.ck오늘)
            Me.gb출력기간.Controls.Add(Me.dt2)
            Me.gb출력기간.Controls.Add(Me.dt1)
            Me.gb출력기간.Controls.Add(Me.Label10)
            Me.gb출력기간.Location = New System.Drawing.Point(12, 12)
            Me.gb출력기간.Name = StringVault.Store.GetText(2593802)
            Me.gb출력기간.Size = New System.Drawing.Size(411, 45)
            Me.gb출력기간.TabIndex = 103
            Me.gb출력기간.TabStop = False
            Me.gb출력기간.Text = StringVault.Store.GetText(2593818)
            '
            'ck오늘
            '
            Me.ck오늘.AutoSize = True
            Me.ck오늘.Location = New System.Drawing.Point(352, 20)
            Me.ck오늘.Name = StringVault.Store.GetText(2593834)
            Me.ck오늘.Size = New System.Drawing.Size(48, 16)
            Me.ck오늘.TabIndex = 59
            Me.ck오늘.Text = StringVault.Store.GetText(2593846)
            '
            'dt2
            '
            Me.dt2.CustomFormat = StringVault.Store.GetText(2593854)
            Me.dt2.Font = New System.Drawing.Font(StringVault.Store.GetText(2593888), 12.0!, System.Drawing.FontStyle.Bold)
            Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dt2.Location = New System.Drawing.Point(196, 14)
            Me.dt2.Name = StringVault.Store.GetText(2593898)
            Me.dt2.Size = New System.Drawing.Size(152, 26)
            Me.dt2.TabIndex = 52
            '
            'dt1
            '
            Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
            Me.dt1.CustomFormat = StringVault.Store.GetText(2593908)
            Me.dt1.Font = New System.Drawing.Font(StringVault.Store.GetText(2593942), 12.0!, System.Drawing.FontStyle.Bold)
            Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dt1.Location = New System.Drawing.Point(8, 14)
            Me.dt1.Name = StringVault.Store.GetText(2593952)
            Me.dt1.Size = New System.Drawing.Size(152, 26)
            Me.dt1.TabIndex = 51
            '
            'Label10
            '
            Me.Label10.AutoSize = True
            Me.Label10.Font = New System.Drawing.Font(StringVault.Store.GetText(2593962), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.Label10.Location = New System.Drawing.Point(171, 19)
            Me.Label10.Name = StringVault.Store.GetText(2593972)
            Me.Label10.Size = New System.Drawing.Size(22, 13)
            Me.Label10.TabIndex = 57
            Me.Label10.Text = StringVault.Store.GetText(2593990)
            Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'lbTIME
            '
            Me.lbTIME.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.lbTIME.Font = New System.Drawing.Font(StringVault.Store.GetText(2593996), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.lbTIME.Location = New System.Drawing.Point(614, 526)
            Me.lbTIME.Name = StringVault.Store.GetText(2594006)
            Me.lbTIME.Size = New System.Drawing.Size(56, 17)
            Me.lbTIME.TabIndex = 127
            Me.lbTIME.Text = StringVault.Store.GetText(2594022)
            Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
            '
            'lbPer
            '
            Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.lbPer.BackColor = System.Drawing.Color.Transparent
            Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.lbPer.Location = New System.Drawing.Point(622, 510)
            Me.lbPer.Name = StringVault.Store.GetText(2594040)
            Me.lbPer.Size = New System.Drawing.Size(48, 16)
            Me.lbPer.TabIndex = 126
            Me.lbPer.Text = StringVault.Store.GetText(2594054)
            Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
            '
            'PBar1
            '
            Me.PBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.PBar1.Location = New System.Drawing.Point(2, 518)
            Me.PBar1.Name = StringVault.Store.GetText(2594062)
            Me.PBar1.Size = New System.Drawing.Size(612, 23)
            Me.PBar1.TabIndex = 125
            '
            'Timer예약실행
            '
            Me.Timer예약실행.Interval = 1000
            '
            'bt종료
            '
            Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt종료.BackColor = System.Drawing.Color.Transparent
            Me.bt종료.Image = CType(resources.GetObject(StringVault.Store.GetText(2594076)), System.Drawing.Image)
            Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt종료.Location = New System.Drawing.Point(537, 468)
            Me.bt종료.Name = StringVault.Store.GetText(2594100)
            Me.bt종료.Size = New System.Drawing.Size(102, 39)
            Me.bt종료.TabIndex = 136
            Me.bt종료.Text = StringVault.Store.GetText(2594112)
            Me.bt종료.UseVisualStyleBackColor = False
            '
            'Timer1
            '
            Me.Timer1.Interval = 300
            '
            'Tab지점
            '
            Me.Tab지점.Controls.Add(Me.TabPage1)
            Me.Tab지점.Controls.Add(Me.TabPage2)
            Me.Tab지점.Location = New System.Drawing.Point(12, 84)
            Me.Tab지점.Name = StringVault.Store.GetText(2594136)
            Me.Tab지점.SelectedIndex = 0
            Me.Tab지점.Size = New System.Drawing.Size(360, 428)
            Me.Tab지점.TabIndex = 137
            Me.Tab지점.TabStop = False
            '
            'TabPage1
            '
            Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
            Me.TabPage1.Controls.Add(Me.gb품목구분)
            Me.TabPage1.Controls.Add(Me.GroupBox2)
            Me.TabPage1.Controls.Add(Me.GroupBox6)
            Me.TabPage1.Location = New System.Drawing.Point(4, 22)
            Me.TabPage1.Name = StringVault.Store.GetText(2594150)
            Me.TabPage1.Size = New System.Drawing.Size(352, 402)
            Me.TabPage1.TabIndex = 0
            Me.TabPage1.Text = StringVault.Store.GetText(2594170)
            '
            'gb품목구분
            '
            Me.gb품목구분.Controls.Add(Me.GroupBox1)
            Me.gb품목구분.Controls.Add(Me.ck영세)
            Me.gb품목구분.Controls.Add(Me.ck예비)
            Me.gb품목구분.Controls.Add(Me.ck면세)
            Me.gb품목구분.Controls.Add(Me.ck과세)
            Me.gb품목구분.Controls.Add(Me.ck반제품)
            Me.gb품목구분.Controls.Add(Me.ck재공품)
            Me.gb품목구분.Controls.Add(Me.ck부재료)
            Me.gb품목구분.Controls.Add(Me.ck원재료)
            Me.gb품목구분.Controls.Add(Me.ck제품)
            Me.gb품목구분.Controls.Add(Me.ck상품)
            Me.gb품목구분.Location = New System.Drawing.Point(8, 250)
            Me.gb품목구분.Name = StringVault.Store.GetText(2594182)
            Me.gb품목구분.Size = New System.Drawing.Size(280, 104)
            Me.gb품목구분.TabIndex = 129
            Me.gb품목구분.TabStop = False
            Me.gb품목구분.Text = StringVault.Store.GetText(2594198)
            Me.gb품목구분.Visible = False
            '
            'GroupBox1
            '
            Me.GroupBox1.Location = New System.Drawing.Point(8, 62)
            Me.GroupBox1.Name = StringVault.Store.GetText(2594218)
            Me.GroupBox1.Size = New System.Drawing.Size(264, 8)
            Me.GroupBox1.TabIndex = 10
            Me.GroupBox1.TabStop = False
            '
            'ck영세
            '
            Me.ck영세.Checked = True
            Me.ck영세.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck영세.Location = New System.Drawing.Point(128, 77)
            Me.ck영세.Name = StringVault.Store.GetText(2594240)
            Me.ck영세.Size = New System.Drawing.Size(48, 24)
            Me.ck영세.TabIndex = 9
            Me.ck영세.Text = StringVault.Store.GetText(2594252)
            '
            'ck예비
            '
            Me.ck예비.Checked = True
            Me.ck예비.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck예비.Location = New System.Drawing.Point(192, 77)
            Me.ck예비.Name = StringVault.Store.GetText(2594260)
            Me.ck예비.Size = New System.Drawing.Size(48, 24)
            Me.ck예비.TabIndex = 8
            Me.ck예비.Text = StringVault.Store.GetText(2594272)
            '
            'ck면세
            '
            Me.ck면세.Checked = True
            Me.ck면세.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck면세.Location = New System.Drawing.Point(72, 77)
            Me.ck면세.Name = StringVault.Store.GetText(2594280)
            Me.ck면세.Size = New System.Drawing.Size(48, 24)
            Me.ck면세.TabIndex = 7
            Me.ck면세.Text = StringVault.Store.GetText(2594292)
            '
            'ck과세
            '
            Me.ck과세.Checked = True
            Me.ck과세.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck과세.Location = New System.Drawing.Point(16, 77)
            Me.ck과세.Name = StringVault.Store.GetText(2594300)
            Me.ck과세.Size = New System.Drawing.Size(48, 24)
            Me.ck과세.TabIndex = 6
            Me.ck과세.Text = StringVault.Store.GetText(2594312)
            '
            'ck반제품
            '
            Me.ck반제품.Checked = True
            Me.ck반제품.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck반제품.Location = New System.Drawing.Point(192, 40)
            Me.ck반제품.Name = StringVault.Store.GetText(2594320)
            Me.ck반제품.Size = New System.Drawing.Size(64, 24)
            Me.ck반제품.TabIndex = 5
            Me.ck반제품.Text = StringVault.Store.GetText(2594334)
            '
            'ck재공품
            '
            Me.ck재공품.Checked = True
            Me.ck재공품.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck재공품.Location = New System.Drawing.Point(104, 40)
            Me.ck재공품.Name = StringVault.Store.GetText(2594344)
            Me.ck재공품.Size = New System.Drawing.Size(64, 24)
            Me.ck재공품.TabIndex = 4
            Me.ck재공품.Text = StringVault.Store.GetText(2594358)
            '
            'ck부재료
            '
            Me.ck부재료.Checked = True
            Me.ck부재료.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck부재료.Location = New System.Drawing.Point(16, 40)
            Me.ck부재료.Name = StringVault.Store.GetText(2594368)
            Me.ck부재료.Size = New System.Drawing.Size(64, 24)
            Me.ck부재료.TabIndex = 3
            Me.ck부재료.Text = StringVault.Store.GetText(2594382)
            '
            'ck원재료
            '
            Me.ck원재료.Checked = True
            Me.ck원재료.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck원재료.Location = New System.Drawing.Point(192, 16)
            Me.ck원재료.Name = StringVault.Store.GetText(2594392)
            Me.ck원재료.Size = New System.Drawing.Size(64, 24)
            Me.ck원재료.TabIndex = 2
            Me.ck원재료.Text = StringVault.Store.GetText(2594406)
            '
            'ck제품
            '
            Me.ck제품.Checked = True
            Me.ck제품.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck제품.Location = New System.Drawing.Point(104, 16)
            Me.ck제품.Name = StringVault.Store.GetText(2594416)
            Me.ck제품.Size = New System.Drawing.Size(64, 24)
            Me.ck제품.TabIndex = 1
            Me.ck제품.Text = StringVault.Store.GetText(2594428)
            '
            'ck상품
            '
            Me.ck상품.Checked = True
            Me.ck상품.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck상품.Location = New System.Drawing.Point(16, 16)
            Me.ck상품.Name = StringVault.Store.GetText(2594436)
            Me.ck상품.Size = New System.Drawing.Size(64, 24)
            Me.ck상품.TabIndex = 0
            Me.ck상품.Text = StringVault.Store.GetText(2594448)
            '
            'GroupBox2
            '
            Me.GroupBox2.Controls.Add(Me.tb품목시작범위)
            Me.GroupBox2.Controls.Add(Me.tb품목끝범위)
            Me.GroupBox2.Controls.Add(Me.Label2)
            Me.GroupBox2.Controls.Add(Me.Label3)
            Me.GroupBox2.Controls.Add(Me.bt출력대분류)
            Me.GroupBox2.Controls.Add(Me.cb품목정렬)
            Me.GroupBox2.Location = New System.Drawing.Point(8, 93)
            Me.GroupBox2.Name = StringVault.Store.GetText(2594456)
            Me.GroupBox2.Size = New System.Drawing.Size(280, 144)
            Me.GroupBox2.TabIndex = 0
            Me.GroupBox2.TabStop = False
            Me.GroupBox2.Text = StringVault.Store.GetText(2594478)
            Me.GroupBox2.Visible = False
            '
            'tb품목시작범위
            '
            Me.tb품목시작범위.Location = New System.Drawing.Point(16, 96)
            Me.tb품목시작범위.Name = StringVault.Store.GetText(2594496)
            Me.tb품목시작범위.Size = New System.Drawing.Size(120, 21)
            Me.tb품목시작범위.TabIndex = 0
            '
            'tb품목끝범위
            '
            Me.tb품목끝범위.Location = New System.Drawing.Point(144, 96)
            Me.tb품목끝범위.Name = StringVault.Store.GetText(2594516)
            Me.tb품목끝범위.Size = New System.Drawing.Size(120, 21)
            Me.tb품목끝범위.TabIndex = 1
            '
            'Label2
            '
            Me.Label2.AutoSize = True
            Me.Label2.Location = New System.Drawing.Point(224, 120)
            Me.Label2.Name = StringVault.Store.GetText(2594534)
            Me.Label2.Size = New System.Drawing.Size(29, 12)
            Me.Label2.TabIndex = 9
            Me.Label2.Text = StringVault.Store.GetText(2594550)
            Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
            '
            'Label3
            '
            Me.Label3.AutoSize = True
            Me.Label3.Location = New System.Drawing.Point(96, 120)
            Me.Label3.Name = StringVault.Store.GetText(2594558)
            Me.Label3.Size = New System.Drawing.Size(29, 12)
            Me.Label3.TabIndex = 10
            Me.Label3.Text = StringVault.Store.GetText(2594574)
            Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
            '
            'bt출력대분류
            '
            Me.bt출력대분류.BackColor = System.Drawing.Color.Transparent
            Me.bt출력대분류.Image = CType(resources.GetObject(StringVault.Store.GetText(2594582)), System.Drawing.Image)
            Me.bt출력대분류.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt출력대분류.Location = New System.Drawing.Point(104, 56)
            Me.bt출력대분류.Name = StringVault.Store.GetText(2594612)
            Me.bt출력대분류.Size = New System.Drawing.Size(160, 32)
            Me.bt출력대분류.TabIndex = 75
            Me.bt출력대분류.Text = StringVault.Store.GetText(2594630)
            Me.bt출력대분류.UseVisualStyleBackColor = False
            '
            'cb품목정렬
            '
            Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cb품목정렬.Location = New System.Drawing.Point(16, 24)
            Me.cb품목정렬.Name = StringVault.Store.GetText(2594666)
            Me.cb품목정렬.Size = New System.Drawing.Size(248, 20)
            Me.cb품목정렬.TabIndex = 73
            '
            'GroupBox6
            '
            Me.GroupBox6.Controls.Add(Me.cb양식)
            Me.GroupBox6.Location = New System.Drawing.Point(8, 16)
            Me.GroupBox6.Name = StringVault.Store.GetText(2594682)
            Me.GroupBox6.Size = New System.Drawing.Size(280, 64)
            Me.GroupBox6.TabIndex = 26
            Me.GroupBox6.TabStop = False
            Me.GroupBox6.Text = StringVault.Store.GetText(2594704)
            Me.GroupBox6.Visible = False
            '
            'cb양식
            '
            Me.cb양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cb양식.Location = New System.Drawing.Point(16, 24)
            Me.cb양식.Name = StringVault.Store.GetText(2594716)
            Me.cb양식.Size = New System.Drawing.Size(248, 20)
            Me.cb양식.TabIndex = 76
            '
            'TabPage2
            '
            Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
            Me.TabPage2.Controls.Add(Me.bt일괄취소)
            Me.TabPage2.Controls.Add(Me.bt일괄선택)
            Me.TabPage2.Controls.Add(Me.gb본지점선택)
            Me.TabPage2.Controls.Add(Me.lst지점)
            Me.TabPage2.Location = New System.Drawing.Point(4, 22)
            Me.TabPage2.Name = StringVault.Store.GetText(2594728)
            Me.TabPage2.Size = New System.Drawing.Size(352, 402)
            Me.TabPage2.TabIndex = 1
            Me.TabPage2.Text = StringVault.Store.GetText(2594748)
            Me.TabPage2.Visible = False
            '
            'bt일괄취소
            '
            Me.bt일괄취소.Location = New System.Drawing.Point(8, 160)
            Me.bt일괄취소.Name = StringVault.Store.GetText(2594764)
            Me.bt일괄취소.Size = New System.Drawing.Size(120, 32)
            Me.bt일괄취소.TabIndex = 3
            Me.bt일괄취소.Text = StringVault.Store.GetText(2594780)
            '
            'bt일괄선택
            '
            Me.bt일괄선택.Location = New System.Drawing.Point(8, 120)
            Me.bt일괄선택.Name = StringVault.Store.GetText(2594792)
            Me.bt일괄선택.Size = New System.Drawing.Size(120, 32)
            Me.bt일괄선택.TabIndex = 2
            Me.bt일괄선택.Text = StringVault.Store.GetText(2594808)
            '
            'gb본지점선택
            '
            Me.gb본지점선택.Controls.Add(Me.rd본지점)
            Me.gb본지점선택.Controls.Add(Me.rd지점)
            Me.gb본지점선택.Controls.Add(Me.rd본사)
            Me.gb본지점선택.Location = New System.Drawing.Point(8, 8)
            Me.gb본지점선택.Name = StringVault.Store.GetText(2594820)
            Me.gb본지점선택.Size = New System.Drawing.Size(120, 96)
            Me.gb본지점선택.TabIndex = 1
            Me.gb본지점선택.TabStop = False
            Me.gb본지점선택.Text = StringVault.Store.GetText(2594838)
            '
            'rd본지점
            '
            Me.rd본지점.Location = New System.Drawing.Point(8, 64)
            Me.rd본지점.Name = StringVault.Store.GetText(2594856)
            Me.rd본지점.Size = New System.Drawing.Size(104, 24)
            Me.rd본지점.TabIndex = 2
            Me.rd본지점.Text = StringVault.Store.GetText(2594870)
            '
            'rd지점
            '
            Me.rd지점.Location = New System.Drawing.Point(8, 40)
            Me.rd지점.Name = StringVault.Store.GetText(2594888)
            Me.rd지점.Size = New System.Drawing.Size(104, 24)
            Me.rd지점.TabIndex = 1
            Me.rd지점.Text = StringVault.Store.GetText(2594900)
            '
            'rd본사
            '
            Me.rd본사.Location = New System.Drawing.Point(8, 16)
            Me.rd본사.Name = StringVault.Store.GetText(2594908)
            Me.rd본사.Size = New System.Drawing.Size(104, 24)
            Me.rd본사.TabIndex = 0
            Me.rd본사.Text = StringVault.Store.GetText(2594920)
            '
            'lst지점
            '
            Me.lst지점.Location = New System.Drawing.Point(136, 16)
            Me.lst지점.Name = StringVault.Store.GetText(2594928)
            Me.lst지점.Size = New System.Drawing.Size(208, 382)
            Me.lst지점.TabIndex = 11
            Me.lst지점.UseCompatibleStateImageBehavior = False
            '
            'bt판매일보
            '
            Me.bt판매일보.Location = New System.Drawing.Point(423, 63)
            Me.bt판매일보.Name = StringVault.Store.GetText(2594942)
            Me.bt판매일보.Size = New System.Drawing.Size(216, 39)
            Me.bt판매일보.TabIndex = 138
            Me.bt판매일보.Text = StringVault.Store.GetText(2594958)
            Me.bt판매일보.UseVisualStyleBackColor = True
            '
            'bt구매수금지출일보
            '
            Me.bt구매수금지출일보.Location = New System.Drawing.Point(423, 108)
            Me.bt구매수금지출일보.Name = StringVault.Store.GetText(2594970)
            Me.bt구매수금지출일보.Size = New System.Drawing.Size(216, 39)
            Me.bt구매수금지출일보.TabIndex = 139
            Me.bt구매수금지출일보.Text = StringVault.Store.GetText(2594994)
            Me.bt구매수금지출일보.UseVisualStyleBackColor = True
            '
            'bt매출액지점별증감현황전년대비
            '
            Me.bt매출액지점별증감현황전년대비.Location = New System.Drawing.Point(423, 204)
            Me.bt매출액지점별증감현황전년대비.Name = StringVault.Store.GetText(2595018)
            Me.bt매출액지점별증감현황전년대비.Size = New System.Drawing.Size(216, 39)
            Me.bt매출액지점별증감현황전년대비.TabIndex = 140
            Me.bt매출액지점별증감현황전년대비.Text = StringVault.Store.GetText(2595054)
            Me.bt매출액지점별증감현황전년대비.UseVisualStyleBackColor = True
            '
            'bt일계표
            '
            Me.bt일계표.Location = New System.Drawing.Point(423, 153)
            Me.bt일계표.Name = StringVault.Store.GetText(2595088)
            Me.bt일계표.Size = New System.Drawing.Size(216, 39)
            Me.bt일계표.TabIndex = 141
            Me.bt일계표.Text = StringVault.Store.GetText(2595102)
            Me.bt일계표.UseVisualStyleBackColor = True
            '
            'myfp판매일보
            '
            Me.myfp판매일보.AccessibleDescription = StringVault.Store.GetText(2595112)
            Me.myfp판매일보.BackColor = System.Drawing.Color.AntiqueWhite
            Me.myfp판매일보.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.myfp판매일보.Font = New System.Drawing.Font(StringVault.Store.GetText(2595186), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.myfp판매일보.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            Me.myfp판매일보.Location = New System.Drawing.Point(429, 12)
            Me.myfp판매일보.Name = StringVault.Store.GetText(2595196)
            Me.myfp판매일보.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
            Me.myfp판매일보.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myfp판매일보_Sheet1})
            Me.myfp판매일보.Size = New System.Drawing.Size(76, 64)
            Me.myfp판매일보.TabIndex = 142
            tipAppearance1.BackColor = System.Drawing.SystemColors.Info
            tipAppearance1.Font = New System.Drawing.Font(StringVault.Store.GetText(2595216), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            tipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
            Me.myfp판매일보.TextTipAppearance = tipAppearance1
            Me.myfp판매일보.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            Me.myfp판매일보.Visible = False
            '
            'myfp판매일보_Sheet1
            '
            Me.myfp판매일보_Sheet1.Reset()
            Me.myfp판매일보_Sheet1.SheetName = StringVault.Store.GetText(2595224)
            Me.myfp판매일보_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
            Me.myfp판매일보_Sheet1.ColumnCount = 9
            Me.myfp판매일보_Sheet1.ColumnHeader.RowCount = 2
            Me.myfp판매일보_Sheet1.RowCount = 10
            Me.myfp판매일보_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin(StringVault.Store.GetText(2595240), System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
            Me.myfp판매일보_Sheet1.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
            Me.myfp판매일보_Sheet1.AutoUpdateNotes = True
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = False
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = StringVault.Store.GetText(2595252)
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 4
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = StringVault.Store.GetText(2595260)
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 4
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = StringVault.Store.GetText(2595270)
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = StringVault.Store.GetText(2595282)
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = StringVault.Store.GetText(2595290)
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = StringVault.Store.GetText(2595298)
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = StringVault.Store.GetText(2595306)
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = StringVault.Store.GetText(2595314)
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = StringVault.Store.GetText(2595322)
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = StringVault.Store.GetText(2595330)
            Me.myfp판매일보_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = StringVault.Store.GetText(2595338)
            Me.myfp판매일보_Sheet1.Columns.Get(0).Width = 29.0!
            Me.myfp판매일보_Sheet1.Columns.Get(1).Label = StringVault.Store.GetText(2595346)
            Me.myfp판매일보_Sheet1.Columns.Get(1).Width = 141.0!
            Me.myfp판매일보_Sheet1.Columns.Get(2).Label = StringVault.Store.GetText(2595354)
            Me.myfp판매일보_Sheet1.Columns.Get(2).Width = 37.0!
            Me.myfp판매일보_Sheet1.Columns.Get(3).Label = StringVault.Store.GetText(2595362)
            Me.myfp판매일보_Sheet1.Columns.Get(3).Width = 135.0!
            Me.myfp판매일보_Sheet1.Columns.Get(4).Label = StringVault.Store.GetText(2595370)
            Me.myfp판매일보_Sheet1.Columns.Get(4).Width = 98.0!
            Me.myfp판매일보_Sheet1.Columns.Get(5).Label = StringVault.Store.GetText(2595378)
            Me.myfp판매일보_Sheet1.Columns.Get(5).Width = 141.0!
            Me.myfp판매일보_Sheet1.Columns.Get(6).Label = StringVault.Store.GetText(2595386)
            Me.myfp판매일보_Sheet1.Columns.Get(6).Width = 37.0!
            Me.myfp판매일보_Sheet1.Columns.Get(7).Label = StringVault.Store.GetText(2595394)
            Me.myfp판매일보_Sheet1.Columns.Get(7).Width = 135.0!
            Me.myfp판매일보_Sheet1.Columns.Get(8).Label = StringVault.Store.GetText(2595402)
            Me.myfp판매일보_Sheet1.Columns.Get(8).Width = 98.0!
            Me.myfp판매일보_Sheet1.RowHeader.Columns.Default.Resizable = True
            Me.myfp판매일보_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
            '
            'myFp구매
            '
            Me.myFp구매.AccessibleDescription = StringVault.Store.GetText(2595410)
            Me.myFp구매.BackColor = System.Drawing.Color.AntiqueWhite
            Me.myFp구매.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.myFp구매.Font = New System.Drawing.Font(StringVault.Store.GetText(2595480), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.myFp구매.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            Me.myFp구매.Location = New System.Drawing.Point(511, 12)
            Me.myFp구매.Name = StringVault.Store.GetText(2595490)
            Me.myFp구매.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
            Me.myFp구매.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myFp구매_Sheet1})
            Me.myFp구매.Size = New System.Drawing.Size(76, 64)
            Me.myFp구매.TabIndex = 143
            tipAppearance2.BackColor = System.Drawing.SystemColors.Info
            tipAppearance2.Font = New System.Drawing.Font(StringVault.Store.GetText(2595506), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            tipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
            Me.myFp구매.TextTipAppearance = tipAppearance2
            Me.myFp구매.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            Me.myFp구매.Visible = False
            '
            'myFp구매_Sheet1
            '
            Me.myFp구매_Sheet1.Reset()
            Me.myFp구매_Sheet1.SheetName = StringVault.Store.GetText(2595514)
            Me.myFp구매_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
            Me.myFp구매_Sheet1.ColumnCount = 13
            Me.myFp구매_Sheet1.ColumnHeader.RowCount = 2
            Me.myFp구매_Sheet1.RowCount = 10
            Me.myFp구매_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin(StringVault.Store.GetText(2595530), System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
            Me.myFp구매_Sheet1.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
            Me.myFp구매_Sheet1.AutoUpdateNotes = True
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = False
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = StringVault.Store.GetText(2595542)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 4
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = StringVault.Store.GetText(2595550)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 4
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = StringVault.Store.GetText(2595558)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(0, 9).ColumnSpan = 4
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = StringVault.Store.GetText(2595566)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = StringVault.Store.GetText(2595574)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = StringVault.Store.GetText(2595582)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = StringVault.Store.GetText(2595590)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = StringVault.Store.GetText(2595598)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = StringVault.Store.GetText(2595606)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = StringVault.Store.GetText(2595614)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = StringVault.Store.GetText(2595622)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = StringVault.Store.GetText(2595630)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = StringVault.Store.GetText(2595638)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = StringVault.Store.GetText(2595646)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = StringVault.Store.GetText(2595654)
            Me.myFp구매_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = StringVault.Store.GetText(2595662)
            Me.myFp구매_Sheet1.Columns.Get(0).Width = 29.0!
            Me.myFp구매_Sheet1.Columns.Get(1).Label = StringVault.Store.GetText(2595670)
            Me.myFp구매_Sheet1.Columns.Get(1).Width = 141.0!
            Me.myFp구매_Sheet1.Columns.Get(2).Label = StringVault.Store.GetText(2595678)
            Me.myFp구매_Sheet1.Columns.Get(2).Width = 37.0!
            Me.myFp구매_Sheet1.Columns.Get(3).Label = StringVault.Store.GetText(2595686)
            Me.myFp구매_Sheet1.Columns.Get(3).Width = 135.0!
            Me.myFp구매_Sheet1.Columns.Get(4).Label = StringVault.Store.GetText(2595694)
            Me.myFp구매_Sheet1.Columns.Get(4).Width = 98.0!
            Me.myFp구매_Sheet1.Columns.Get(5).Label = StringVault.Store.GetText(2595702)
            Me.myFp구매_Sheet1.Columns.Get(5).Width = 141.0!
            Me.myFp구매_Sheet1.Columns.Get(6).Label = StringVault.Store.GetText(2595710)
            Me.myFp구매_Sheet1.Columns.Get(6).Width = 37.0!
            Me.myFp구매_Sheet1.Columns.Get(7).Label = StringVault.Store.GetText(2595718)
            Me.myFp구매_Sheet1.Columns.Get(7).Width = 56.0!
            Me.myFp구매_Sheet1.Columns.Get(9).Label = StringVault.Store.GetText(2595726)
            Me.myFp구매_Sheet1.Columns.Get(9).Width = 141.0!
            Me.myFp구매_Sheet1.Columns.Get(10).Label = StringVault.Store.GetText(2595734)
            Me.myFp구매_Sheet1.Columns.Get(10).Width = 41.0!
            Me.myFp구매_Sheet1.Columns.Get(11).Label = StringVault.Store.GetText(2595742)
            Me.myFp구매_Sheet1.Columns.Get(11).Width = 111.0!
            Me.myFp구매_Sheet1.Columns.Get(12).Label = StringVault.Store.GetText(2595750)
            Me.myFp구매_Sheet1.Columns.Get(12).Width = 103.0!
            Me.myFp구매_Sheet1.RowHeader.Columns.Default.Resizable = True
            Me.myFp구매_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
            Me.myFp구매.SetViewportLeftColumn(0, 3)
            '
            'myFP일계표
            '
            Me.myFP일계표.AccessibleDescription = StringVault.Store.GetText(2595758)
            Me.myFP일계표.BackColor = System.Drawing.Color.AntiqueWhite
            Me.myFP일계표.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.myFP일계표.Font = New System.Drawing.Font(StringVault.Store.GetText(2595830), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.myFP일계표.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            Me.myFP일계표.Location = New System.Drawing.Point(593, 12)
            Me.myFP일계표.Name = StringVault.Store.GetText(2595840)
            Me.myFP일계표.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
            Me.myFP일계표.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myFP일계표_Sheet1})
            Me.myFP일계표.Size = New System.Drawing.Size(76, 64)
            Me.myFP일계표.TabIndex = 144
            tipAppearance3.BackColor = System.Drawing.SystemColors.Info
            tipAppearance3.Font = New System.Drawing.Font(StringVault.Store.GetText(2595858), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            tipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
            Me.myFP일계표.TextTipAppearance = tipAppearance3
            Me.myFP일계표.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            Me.myFP일계표.Visible = False
            '
            'myFP일계표_Sheet1
            '
            Me.myFP일계표_Sheet1.Reset()
            Me.myFP일계표_Sheet1.SheetName = StringVault.Store.GetText(2595866)
            Me.myFP일계표_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
            Me.myFP일계표_Sheet1.ColumnCount = 22
            Me.myFP일계표_Sheet1.ColumnHeader.RowCount = 2
            Me.myFP일계표_Sheet1.RowCount = 10
            Me.myFP일계표_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin(StringVault.Store.GetText(2595882), System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
            Me.myFP일계표_Sheet1.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
            Me.myFP일계표_Sheet1.AutoUpdateNotes = True
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = False
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = StringVault.Store.GetText(2595894)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 3
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = StringVault.Store.GetText(2595902)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 3
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = StringVault.Store.GetText(2595910)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = StringVault.Store.GetText(2595918)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 8).ColumnSpan = 6
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = StringVault.Store.GetText(2595930)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = StringVault.Store.GetText(2595938)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 14).ColumnSpan = 6
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = StringVault.Store.GetText(2595946)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = StringVault.Store.GetText(2595954)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = StringVault.Store.GetText(2595974)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = StringVault.Store.GetText(2595994)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = StringVault.Store.GetText(2596004)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = StringVault.Store.GetText(2596014)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = StringVault.Store.GetText(2596024)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = StringVault.Store.GetText(2596032)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = StringVault.Store.GetText(2596042)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = StringVault.Store.GetText(2596052)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = StringVault.Store.GetText(2596060)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = StringVault.Store.GetText(2596074)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = StringVault.Store.GetText(2596082)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = StringVault.Store.GetText(2596090)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = StringVault.Store.GetText(2596098)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = StringVault.Store.GetText(2596106)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 13).Value = StringVault.Store.GetText(2596114)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 14).Value = StringVault.Store.GetText(2596122)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 15).Value = StringVault.Store.GetText(2596130)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 16).Value = StringVault.Store.GetText(2596138)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 17).Value = StringVault.Store.GetText(2596146)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 18).Value = StringVault.Store.GetText(2596154)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 19).Value = StringVault.Store.GetText(2596162)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 20).Value = StringVault.Store.GetText(2596170)
            Me.myFP일계표_Sheet1.ColumnHeader.Cells.Get(1, 21).Value = StringVault.Store.GetText(2596184)
            Me.myFP일계표_Sheet1.Columns.Get(0).Label = StringVault.Store.GetText(2596198)
            Me.myFP일계표_Sheet1.Columns.Get(0).Width = 47.0!
            Me.myFP일계표_Sheet1.Columns.Get(1).Label = StringVault.Store.GetText(2596208)
            Me.myFP일계표_Sheet1.Columns.Get(1).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(2).Label = StringVault.Store.GetText(2596218)
            Me.myFP일계표_Sheet1.Columns.Get(2).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(3).Label = StringVault.Store.GetText(2596228)
            Me.myFP일계표_Sheet1.Columns.Get(3).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(4).Label = StringVault.Store.GetText(2596236)
            Me.myFP일계표_Sheet1.Columns.Get(4).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(5).Label = StringVault.Store.GetText(2596246)
            Me.myFP일계표_Sheet1.Columns.Get(5).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(6).Label = StringVault.Store.GetText(2596256)
            Me.myFP일계표_Sheet1.Columns.Get(6).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(7).Label = StringVault.Store.GetText(2596264)
            Me.myFP일계표_Sheet1.Columns.Get(7).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(8).Label = StringVault.Store.GetText(2596278)
            Me.myFP일계표_Sheet1.Columns.Get(8).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(9).Label = StringVault.Store.GetText(2596286)
            Me.myFP일계표_Sheet1.Columns.Get(9).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(10).Label = StringVault.Store.GetText(2596294)
            Me.myFP일계표_Sheet1.Columns.Get(10).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(11).Label = StringVault.Store.GetText(2596302)
            Me.myFP일계표_Sheet1.Columns.Get(11).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(12).Label = StringVault.Store.GetText(2596310)
            Me.myFP일계표_Sheet1.Columns.Get(12).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(13).Label = StringVault.Store.GetText(2596318)
            Me.myFP일계표_Sheet1.Columns.Get(13).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(14).Label = StringVault.Store.GetText(2596326)
            Me.myFP일계표_Sheet1.Columns.Get(14).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(15).Label = StringVault.Store.GetText(2596334)
            Me.myFP일계표_Sheet1.Columns.Get(15).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(16).Label = StringVault.Store.GetText(2596342)
            Me.myFP일계표_Sheet1.Columns.Get(16).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(17).Label = StringVault.Store.GetText(2596350)
            Me.myFP일계표_Sheet1.Columns.Get(17).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(18).Label = StringVault.Store.GetText(2596358)
            Me.myFP일계표_Sheet1.Columns.Get(18).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(19).Label = StringVault.Store.GetText(2596366)
            Me.myFP일계표_Sheet1.Columns.Get(19).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(20).Label = StringVault.Store.GetText(2596374)
            Me.myFP일계표_Sheet1.Columns.Get(20).Width = 65.0!
            Me.myFP일계표_Sheet1.Columns.Get(21).Label = StringVault.Store.GetText(2596388)
            Me.myFP일계표_Sheet1.Columns.Get(21).Width = 65.0!
            Me.myFP일계표_Sheet1.RowHeader.Columns.Default.Resizable = False
            Me.myFP일계표_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
            '
            'myFp증감
            '
            Me.myFp증감.AccessibleDescription = StringVault.Store.GetText(2596402)
            Me.myFp증감.BackColor = System.Drawing.Color.AntiqueWhite
            Me.myFp증감.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.myFp증감.Font = New System.Drawing.Font(StringVault.Store.GetText(2596472), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.myFp증감.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            Me.myFp증감.Location = New System.Drawing.Point(341, 63)
            Me.myFp증감.Name = StringVault.Store.GetText(2596482)
            Me.myFp증감.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
            Me.myFp증감.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myFp증감_Sheet1})
            Me.myFp증감.Size = New System.Drawing.Size(76, 64)
            Me.myFp증감.TabIndex = 145
            tipAppearance4.BackColor = System.Drawing.SystemColors.Info
            tipAppearance4.Font = New System.Drawing.Font(StringVault.Store.GetText(2596498), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            tipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
            Me.myFp증감.TextTipAppearance = tipAppearance4
            Me.myFp증감.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            Me.myFp증감.Visible = False
            '
            'myFp증감_Sheet1
            '
            Me.myFp증감_Sheet1.Reset()
            Me.myFp증감_Sheet1.SheetName = StringVault.Store.GetText(2596506)
            Me.myFp증감_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
            Me.myFp증감_Sheet1.ColumnCount = 12
            Me.myFp증감_Sheet1.ColumnHeader.RowCount = 2
            Me.myFp증감_Sheet1.RowCount = 10
            Me.myFp증감_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin(StringVault.Store.GetText(2596522), System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
            Me.myFp증감_Sheet1.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
            Me.myFp증감_Sheet1.AutoUpdateNotes = True
            Me.myFp증감_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(0, 1).Locked = False
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = StringVault.Store.GetText(2596534)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(0, 2).CellType = TextCellType1
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 3
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = StringVault.Store.GetText(2596542)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(0, 5).CellType = TextCellType2
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 3
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = StringVault.Store.GetText(2596556)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = StringVault.Store.GetText(2596570)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(0, 9).ColumnSpan = 3
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = StringVault.Store.GetText(2596582)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = StringVault.Store.GetText(2596598)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = StringVault.Store.GetText(2596606)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = StringVault.Store.GetText(2596618)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = StringVault.Store.GetText(2596628)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = StringVault.Store.GetText(2596640)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = StringVault.Store.GetText(2596648)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = StringVault.Store.GetText(2596658)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = StringVault.Store.GetText(2596670)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = StringVault.Store.GetText(2596678)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = StringVault.Store.GetText(2596688)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = StringVault.Store.GetText(2596698)
            Me.myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = StringVault.Store.GetText(2596710)
            Me.myFp증감_Sheet1.Columns.Get(1).Label = StringVault.Store.GetText(2596718)
            Me.myFp증감_Sheet1.Columns.Get(1).Width = 63.0!
            Me.myFp증감_Sheet1.Columns.Get(2).Label = StringVault.Store.GetText(2596730)
            Me.myFp증감_Sheet1.Columns.Get(2).Width = 65.0!
            Me.myFp증감_Sheet1.Columns.Get(3).Label = StringVault.Store.GetText(2596740)
            Me.myFp증감_Sheet1.Columns.Get(3).Width = 65.0!
            Me.myFp증감_Sheet1.Columns.Get(4).Label = StringVault.Store.GetText(2596752)
            Me.myFp증감_Sheet1.Columns.Get(4).Width = 65.0!
            Me.myFp증감_Sheet1.Columns.Get(5).Label = StringVault.Store.GetText(2596760)
            Me.myFp증감_Sheet1.Columns.Get(5).Width = 65.0!
            Me.myFp증감_Sheet1.Columns.Get(6).Label = StringVault.Store.GetText(2596770)
            Me.myFp증감_Sheet1.Columns.Get(6).Width = 65.0!
            Me.myFp증감_Sheet1.Columns.Get(7).Label = StringVault.Store.GetText(2596782)
            Me.myFp증감_Sheet1.Columns.Get(7).Width = 65.0!
            Me.myFp증감_Sheet1.Columns.Get(8).Label = StringVault.Store.GetText(2596790)
            Me.myFp증감_Sheet1.Columns.Get(8).Width = 65.0!
            Me.myFp증감_Sheet1.Columns.Get(9).Label = StringVault.Store.GetText(2596800)
            Me.myFp증감_Sheet1.Columns.Get(9).Width = 65.0!
            Me.myFp증감_Sheet1.Columns.Get(10).Label = StringVault.Store.GetText(2596810)
            Me.myFp증감_Sheet1.Columns.Get(10).Width = 65.0!
            Me.myFp증감_Sheet1.Columns.Get(11).Label = StringVault.Store.GetText(2596822)
            Me.myFp증감_Sheet1.Columns.Get(11).Width = 65.0!
            Me.myFp증감_Sheet1.RowHeader.Columns.Default.Resizable = True
            Me.myFp증감_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
            '
            'bt거래처담당리스트
            '
            Me.bt거래처담당리스트.Location = New System.Drawing.Point(88, 20)
            Me.bt거래처담당리스트.Name = StringVault.Store.GetText(2596830)
            Me.bt거래처담당리스트.Size = New System.Drawing.Size(120, 39)
            Me.bt거래처담당리스트.TabIndex = 146
            Me.bt거래처담당리스트.Text = StringVault.Store.GetText(2596854)
            Me.bt거래처담당리스트.UseVisualStyleBackColor = True
            '
            'GroupBox3
            '
            Me.GroupBox3.Controls.Add(Me.rd담당)
            Me.GroupBox3.Controls.Add(Me.rd부서)
            Me.GroupBox3.Controls.Add(Me.tb담당리스트1)
            Me.GroupBox3.Controls.Add(Me.tb담당리스트2)
            Me.GroupBox3.Controls.Add(Me.bt거래처담당리스트)
            Me.GroupBox3.Location = New System.Drawing.Point(429, 361)
            Me.GroupBox3.Name = StringVault.Store.GetText(2596878)
            Me.GroupBox3.Size = New System.Drawing.Size(216, 101)
            Me.GroupBox3.TabIndex = 147
            Me.GroupBox3.TabStop = False
            '
            'rd담당
            '
            Me.rd담당.Location = New System.Drawing.Point(9, 41)
            Me.rd담당.Name = StringVault.Store.GetText(2596900)
            Me.rd담당.Size = New System.Drawing.Size(63, 18)
            Me.rd담당.TabIndex = 150
            Me.rd담당.Text = StringVault.Store.GetText(2596912)
            '
            'rd부서
            '
            Me.rd부서.Checked = True
            Me.rd부서.Location = New System.Drawing.Point(9, 20)
            Me.rd부서.Name = StringVault.Store.GetText(2596920)
            Me.rd부서.Size = New System.Drawing.Size(63, 18)
            Me.rd부서.TabIndex = 149
            Me.rd부서.TabStop = True
            Me.rd부서.Text = StringVault.Store.GetText(2596932)
            '
            'tb담당리스트1
            '
            Me.tb담당리스트1.Location = New System.Drawing.Point(9, 65)
            Me.tb담당리스트1.Name = StringVault.Store.GetText(2596940)
            Me.tb담당리스트1.Size = New System.Drawing.Size(96, 21)
            Me.tb담당리스트1.TabIndex = 147
            '
            'tb담당리스트2
            '
            Me.tb담당리스트2.Location = New System.Drawing.Point(114, 65)
            Me.tb담당리스트2.Name = StringVault.Store.GetText(2596960)
            Me.tb담당리스트2.Size = New System.Drawing.Size(94, 21)
            Me.tb담당리스트2.TabIndex = 148
            '
            'GroupBox4
            '
            Me.GroupBox4.Controls.Add(Me.GroupBox7)
            Me.GroupBox4.Controls.Add(Me.GroupBox5)
            Me.GroupBox4.Location = New System.Drawing.Point(423, 249)
            Me.GroupBox4.Name = StringVault.Store.GetText(2596980)
            Me.GroupBox4.Size = New System.Drawing.Size(216, 101)
            Me.GroupBox4.TabIndex = 148
            Me.GroupBox4.TabStop = False
            '
            'GroupBox7
            '
            Me.GroupBox7.Controls.Add(Me.rd증감현황_닛세이)
            Me.GroupBox7.Controls.Add(Me.rd증감현황_모토바리오)
            Me.GroupBox7.Location = New System.Drawing.Point(12, 53)
            Me.GroupBox7.Name = StringVault.Store.GetText(2597002)
            Me.GroupBox7.Size = New System.Drawing.Size(192, 36)
            Me.GroupBox7.TabIndex = 152
            Me.GroupBox7.TabStop = False
            '
            'rd증감현황_닛세이
            '
            Me.rd증감현황_닛세이.Location = New System.Drawing.Point(102, 12)
            Me.rd증감현황_닛세이.Name = StringVault.Store.GetText(2597024)
            Me.rd증감현황_닛세이.Size = New System.Drawing.Size(82, 18)
            Me.rd증감현황_닛세이.TabIndex = 149
            Me.rd증감현황_닛세이.Text = StringVault.Store.GetText(2597048)
            Me.rd증감현황_닛세이.UseVisualStyleBackColor = True
            '
            'rd증감현황_모토바리오
            '
            Me.rd증감현황_모토바리오.Checked = True
            Me.rd증감현황_모토바리오.Location = New System.Drawing.Point(6, 12)
            Me.rd증감현황_모토바리오.Name = StringVault.Store.GetText(2597058)
            Me.rd증감현황_모토바리오.Size = New System.Drawing.Size(88, 18)
            Me.rd증감현황_모토바리오.TabIndex = 150
            Me.rd증감현황_모토바리오.TabStop = True
            Me.rd증감현황_모토바리오.Text = StringVault.Store.GetText(2597086)
            '
            'GroupBox5
            '
            Me.GroupBox5.Controls.Add(Me.rd증감현황_지점)
            Me.GroupBox5.Controls.Add(Me.rd증감현황_부서)
            Me.GroupBox5.Location = New System.Drawing.Point(12, 11)
            Me.GroupBox5.Name = StringVault.Store.GetText(2597100)
            Me.GroupBox5.Size = New System.Drawing.Size(192, 36)
            Me.GroupBox5.TabIndex = 151
            Me.GroupBox5.TabStop = False
            '
            'rd증감현황_지점
            '
            Me.rd증감현황_지점.Checked = True
            Me.rd증감현황_지점.Location = New System.Drawing.Point(6, 15)
            Me.rd증감현황_지점.Name = StringVault.Store.GetText(2597122)
            Me.rd증감현황_지점.Size = New System.Drawing.Size(63, 18)
            Me.rd증감현황_지점.TabIndex = 149
            Me.rd증감현황_지점.TabStop = True
            Me.rd증감현황_지점.Text = StringVault.Store.GetText(2597144)
            '
            'rd증감현황_부서
            '
            Me.rd증감현황_부서.Location = New System.Drawing.Point(102, 15)
            Me.rd증감현황_부서.Name = StringVault.Store.GetText(2597152)
            Me.rd증감현황_부서.Size = New System.Drawing.Size(63, 18)
            Me.rd증감현황_부서.TabIndex = 150
            Me.rd증감현황_부서.Text = StringVault.Store.GetText(2597174)
            '
            'BriveLix
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(673, 543)
            Me.Controls.Add(Me.GroupBox4)
            Me.Controls.Add(Me.GroupBox3)
            Me.Controls.Add(Me.myFp증감)
            Me.Controls.Add(Me.myFP일계표)
            Me.Controls.Add(Me.myFp구매)
            Me.Controls.Add(Me.myfp판매일보)
            Me.Controls.Add(Me.bt일계표)
            Me.Controls.Add(Me.bt매출액지점별증감현황전년대비)
            Me.Controls.Add(Me.bt구매수금지출일보)
            Me.Controls.Add(Me.bt판매일보)
            Me.Controls.Add(Me.Tab지점)
            Me.Controls.Add(Me.bt종료)
            Me.Controls.Add(Me.lbTIME)
            Me.Controls.Add(Me.lbPer)
            Me.Controls.Add(Me.PBar1)
            Me.Controls.Add(Me.gb출력기간)
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = StringVault.Store.GetText(2597182)
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = StringVault.Store.GetText(2597216)
            Me.gb출력기간.ResumeLayout(False)
            Me.gb출력기간.PerformLayout()
            Me.Tab지점.ResumeLayout(False)
            Me.TabPage1.ResumeLayout(False)
            Me.gb품목구분.ResumeLayout(False)
            Me.GroupBox2.ResumeLayout(False)
            Me.GroupBox2.PerformLayout()
            Me.GroupBox6.ResumeLayout(False)
            Me.TabPage2.ResumeLayout(False)
            Me.gb본지점선택.ResumeLayout(False)
            CType(Me.myfp판매일보, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.myfp판매일보_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.myFp구매, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.myFp구매_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.myFP일계표, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.myFP일계표_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.myFp증감, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.myFp증감_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.GroupBox3.ResumeLayout(False)
            Me.GroupBox3.PerformLayout()
            Me.GroupBox4.ResumeLayout(False)
            Me.GroupBox7.ResumeLayout(False)
            Me.GroupBox5.ResumeLayout(False)
            Me.ResumeLayout(False)
        End If
    End Sub

End Class
