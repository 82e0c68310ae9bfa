Partial Class JEGODAY
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JEGODAY))
        Me.Tab지점 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.gb품목구분 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ck영세 = New System.Windows.Forms.CheckBox()
        Me.ck예비 = New System.Windows.Forms.CheckBox()
        Me.ck면세 = New System.Windows.Forms.CheckBox()
        Me.ck과세 = New System.Windows.Forms.CheckBox()
        Me.ck반제품 = New System.Windows.Forms.CheckBox()
        Me.ck재공품 = New System.Windows.Forms.CheckBox()
        Me.ck부재료 = New System.Windows.Forms.CheckBox()
        Me.ck원재료 = New System.Windows.Forms.CheckBox()
        Me.ck제품 = New System.Windows.Forms.CheckBox()
        Me.ck상품 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lb매입처 = New System.Windows.Forms.Label()
        Me.bt매입처 = New System.Windows.Forms.Button()
        Me.tb품목시작범위 = New System.Windows.Forms.TextBox()
        Me.tb품목끝범위 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt출력대분류 = New System.Windows.Forms.Button()
        Me.cb품목정렬 = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cb양식 = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.bt일괄취소 = New System.Windows.Forms.Button()
        Me.bt일괄선택 = New System.Windows.Forms.Button()
        Me.gb본지점선택 = New System.Windows.Forms.GroupBox()
        Me.rd본지점 = New System.Windows.Forms.RadioButton()
        Me.rd지점 = New System.Windows.Forms.RadioButton()
        Me.rd본사 = New System.Windows.Forms.RadioButton()
        Me.lst지점 = New System.Windows.Forms.ListView()
        Me.gb포함조건 = New System.Windows.Forms.GroupBox()
        Me.ck마이너스재고제외 = New System.Windows.Forms.CheckBox()
        Me.rd마이너스현재고only = New System.Windows.Forms.RadioButton()
        Me.rd입출고없고재고있는품목only = New System.Windows.Forms.RadioButton()
        Me.rd입출고AND재고있는품목only = New System.Windows.Forms.RadioButton()
        Me.ck제외 = New System.Windows.Forms.CheckBox()
        Me.ck이름없는 = New System.Windows.Forms.CheckBox()
        Me.rdonly해제 = New System.Windows.Forms.RadioButton()
        Me.ck전체출력 = New System.Windows.Forms.CheckBox()
        Me.ck자유품목제외 = New System.Windows.Forms.CheckBox()
        Me.rd입출고있는품목only = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rd입출고OR재고있는품목only = New System.Windows.Forms.RadioButton()
        Me.rd기말재고 = New System.Windows.Forms.RadioButton()
        Me.ck소계 = New System.Windows.Forms.CheckBox()
        Me.tb소계유효길이 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ck재고금액평가 = New System.Windows.Forms.CheckBox()
        Me.ck오늘 = New System.Windows.Forms.CheckBox()
        Me.ck소계만출력 = New System.Windows.Forms.CheckBox()
        Me.bt도움말 = New System.Windows.Forms.Button()
        Me.btSQL고속인쇄 = New System.Windows.Forms.Button()
        Me.gb출력기간 = New System.Windows.Forms.GroupBox()
        Me.bt전일 = New System.Windows.Forms.Button()
        Me.bt전주 = New System.Windows.Forms.Button()
        Me.bt전년 = New System.Windows.Forms.Button()
        Me.bt금년 = New System.Windows.Forms.Button()
        Me.bt금주 = New System.Windows.Forms.Button()
        Me.bt전월 = New System.Windows.Forms.Button()
        Me.bt금월 = New System.Windows.Forms.Button()
        Me.bt오늘 = New System.Windows.Forms.Button()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PBar1 = New System.Windows.Forms.ProgressBar()
        Me.lbPer = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gb선택사항 = New System.Windows.Forms.GroupBox()
        Me.bt양식변경 = New System.Windows.Forms.Button()
        Me.cb재고평가법 = New System.Windows.Forms.ComboBox()
        Me.ck관리코드출력 = New System.Windows.Forms.CheckBox()
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.lbTIME = New System.Windows.Forms.Label()
        Me.lb안내 = New System.Windows.Forms.Label()
        Me.ck한건소계표시 = New System.Windows.Forms.CheckBox()
        Me.Tab지점.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.gb품목구분.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.gb본지점선택.SuspendLayout()
        Me.gb포함조건.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.gb선택사항.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab지점
        '
        Me.Tab지점.Controls.Add(Me.TabPage1)
        Me.Tab지점.Controls.Add(Me.TabPage2)
        Me.Tab지점.Location = New System.Drawing.Point(8, 104)
        Me.Tab지점.Name = "JvI!KqrZ5p"
        Me.Tab지점.SelectedIndex = 0
        Me.Tab지점.Size = New System.Drawing.Size(360, 451)
        Me.Tab지점.TabIndex = 0
        Me.Tab지점.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.gb품목구분)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "NOxJl9alN<"
        Me.TabPage1.Size = New System.Drawing.Size(352, 425)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Cu`PrkdR3d"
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
        Me.gb품목구분.Location = New System.Drawing.Point(8, 289)
        Me.gb품목구분.Name = "CuRbK`dZK2Ed"
        Me.gb품목구분.Size = New System.Drawing.Size(280, 104)
        Me.gb품목구분.TabIndex = 129
        Me.gb품목구분.TabStop = False
        Me.gb품목구분.Text = "CuRbK`dZK2Ed0mPtU`c"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(8, 62)
        Me.GroupBox1.Name = "JqZpKnR0RbKhK|"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 8)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'ck영세
        '
        Me.ck영세.Checked = True
        Me.ck영세.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck영세.Location = New System.Drawing.Point(128, 77)
        Me.ck영세.Name = "Mq`PUR^"
        Me.ck영세.Size = New System.Drawing.Size(48, 24)
        Me.ck영세.TabIndex = 9
        Me.ck영세.Text = "ysg|"
        '
        'ck예비
        '
        Me.ck예비.Checked = True
        Me.ck예비.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck예비.Location = New System.Drawing.Point(192, 77)
        Me.ck예비.Name = "Mq`PUR_"
        Me.ck예비.Size = New System.Drawing.Size(48, 24)
        Me.ck예비.TabIndex = 8
        Me.ck예비.Text = "ywo-"
        '
        'ck면세
        '
        Me.ck면세.Checked = True
        Me.ck면세.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck면세.Location = New System.Drawing.Point(72, 77)
        Me.ck면세.Name = "Mq`PUR0"
        Me.ck면세.Size = New System.Drawing.Size(48, 24)
        Me.ck면세.TabIndex = 7
        Me.ck면세.Text = "yt~"
        '
        'ck과세
        '
        Me.ck과세.Checked = True
        Me.ck과세.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck과세.Location = New System.Drawing.Point(16, 77)
        Me.ck과세.Name = "Mq`PUR1"
        Me.ck과세.Size = New System.Drawing.Size(48, 24)
        Me.ck과세.TabIndex = 6
        Me.ck과세.Text = "ysm0"
        '
        'ck반제품
        '
        Me.ck반제품.Checked = True
        Me.ck반제품.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck반제품.Location = New System.Drawing.Point(192, 40)
        Me.ck반제품.Name = "Mq`PUR2"
        Me.ck반제품.Size = New System.Drawing.Size(64, 24)
        Me.ck반제품.TabIndex = 5
        Me.ck반제품.Text = "ys~s)Sha"
        '
        'ck재공품
        '
        Me.ck재공품.Checked = True
        Me.ck재공품.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck재공품.Location = New System.Drawing.Point(104, 40)
        Me.ck재공품.Name = "Mq`PUR3"
        Me.ck재공품.Size = New System.Drawing.Size(64, 24)
        Me.ck재공품.TabIndex = 4
        Me.ck재공품.Text = "ysKp)Sha"
        '
        'ck부재료
        '
        Me.ck부재료.Checked = True
        Me.ck부재료.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck부재료.Location = New System.Drawing.Point(16, 40)
        Me.ck부재료.Name = "Mq`PUR4"
        Me.ck부재료.Size = New System.Drawing.Size(64, 24)
        Me.ck부재료.TabIndex = 3
        Me.ck부재료.Text = "ys~r)Sha"
        '
        'ck원재료
        '
        Me.ck원재료.Checked = True
        Me.ck원재료.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck원재료.Location = New System.Drawing.Point(192, 16)
        Me.ck원재료.Name = "Mq`PUR5"
        Me.ck원재료.Size = New System.Drawing.Size(64, 24)
        Me.ck원재료.TabIndex = 2
        Me.ck원재료.Text = "ys^q)Sha"
        '
        'ck제품
        '
        Me.ck제품.Checked = True
        Me.ck제품.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck제품.Location = New System.Drawing.Point(104, 16)
        Me.ck제품.Name = "Mq`PUR6"
        Me.ck제품.Size = New System.Drawing.Size(64, 24)
        Me.ck제품.TabIndex = 1
        Me.ck제품.Text = "ys|m)Sha"
        '
        'ck상품
        '
        Me.ck상품.Checked = True
        Me.ck상품.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck상품.Location = New System.Drawing.Point(16, 16)
        Me.ck상품.Name = "Mq`PUR7"
        Me.ck상품.Size = New System.Drawing.Size(64, 24)
        Me.ck상품.TabIndex = 0
        Me.ck상품.Text = "ys|w)Sha"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lb매입처)
        Me.GroupBox2.Controls.Add(Me.bt매입처)
        Me.GroupBox2.Controls.Add(Me.tb품목시작범위)
        Me.GroupBox2.Controls.Add(Me.tb품목끝범위)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.bt출력대분류)
        Me.GroupBox2.Controls.Add(Me.cb품목정렬)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 93)
        Me.GroupBox2.Name = "MqxMsQdUK2Ed"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 179)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Mq`|k^K^lWdS"
        '
        'lb매입처
        '
        Me.lb매입처.AutoSize = True
        Me.lb매입처.Location = New System.Drawing.Point(102, 149)
        Me.lb매입처.Name = "Ax`|`qTh_a"
        Me.lb매입처.Size = New System.Drawing.Size(9, 12)
        Me.lb매입처.TabIndex = 110
        Me.lb매입처.Text = "ser"
        Me.lb매입처.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt매입처
        '
        Me.bt매입처.Location = New System.Drawing.Point(16, 141)
        Me.bt매입처.Name = "@rkj]PgNi]b"
        Me.bt매입처.Size = New System.Drawing.Size(64, 28)
        Me.bt매입처.TabIndex = 109
        Me.bt매입처.Text = "Krea_cPY"
        '
        'tb품목시작범위
        '
        Me.tb품목시작범위.Location = New System.Drawing.Point(16, 96)
        Me.tb품목시작범위.Name = "N|k^{@vqT1moa\l"
        Me.tb품목시작범위.Size = New System.Drawing.Size(120, 21)
        Me.tb품목시작범위.TabIndex = 0
        '
        'tb품목끝범위
        '
        Me.tb품목끝범위.Location = New System.Drawing.Point(144, 96)
        Me.tb품목끝범위.Name = "N|k^W`eSF`]3"
        Me.tb품목끝범위.Size = New System.Drawing.Size(120, 21)
        Me.tb품목끝범위.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(224, 120)
        Me.Label2.Name = "Ax`|k^qj]"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "W`eS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(96, 120)
        Me.Label3.Name = "Ax`|k^aM"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "ToR"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt출력대분류
        '
        Me.bt출력대분류.BackColor = System.Drawing.Color.Transparent
        Me.bt출력대분류.Image = CType(resources.GetObject("BtPj^zuFo"), System.Drawing.Image)
        Me.bt출력대분류.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt출력대분류.Location = New System.Drawing.Point(104, 56)
        Me.bt출력대분류.Name = "@rkjWdSakd\^jQnc"
        Me.bt출력대분류.Size = New System.Drawing.Size(160, 32)
        Me.bt출력대분류.TabIndex = 75
        Me.bt출력대분류.Text = "Kd~h]`eSakd\^jQ"
        Me.bt출력대분류.UseVisualStyleBackColor = False
        '
        'cb품목정렬
        '
        Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목정렬.Location = New System.Drawing.Point(16, 24)
        Me.cb품목정렬.Name = "@rZpKdWdS]cWi"
        Me.cb품목정렬.Size = New System.Drawing.Size(248, 20)
        Me.cb품목정렬.TabIndex = 73
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cb양식)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox6.Name = "@rZpAte["
        Me.GroupBox6.Size = New System.Drawing.Size(280, 64)
        Me.GroupBox6.TabIndex = 26
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "@rZpjUOd\"
        '
        'cb양식
        '
        Me.cb양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb양식.Location = New System.Drawing.Point(16, 24)
        Me.cb양식.Name = "@rZpjUOdZwlQ"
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
        Me.TabPage2.Name = "NO]Jl9alN<"
        Me.TabPage2.Size = New System.Drawing.Size(352, 425)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "L]Jl9alN1md["
        Me.TabPage2.Visible = False
        '
        'bt일괄취소
        '
        Me.bt일괄취소.Location = New System.Drawing.Point(8, 160)
        Me.bt일괄취소.Name = "@rkjL]Jl9alN;Ya"
        Me.bt일괄취소.Size = New System.Drawing.Size(120, 32)
        Me.bt일괄취소.TabIndex = 3
        Me.bt일괄취소.Text = "Ml안_@tlb[cB́i"
        '
        'bt일괄선택
        '
        Me.bt일괄선택.Location = New System.Drawing.Point(8, 120)
        Me.bt일괄선택.Name = "@rkjL]Jl9alN@~dU"
        Me.bt일괄선택.Size = New System.Drawing.Size(120, 32)
        Me.bt일괄선택.TabIndex = 2
        Me.bt일괄선택.Text = "Ml안_kr\vRQ"
        '
        'gb본지점선택
        '
        Me.gb본지점선택.Controls.Add(Me.rd본지점)
        Me.gb본지점선택.Controls.Add(Me.rd지점)
        Me.gb본지점선택.Controls.Add(Me.rd본사)
        Me.gb본지점선택.Location = New System.Drawing.Point(8, 8)
        Me.gb본지점선택.Name = "Mq`GgScFo^m~dU"
        Me.gb본지점선택.Size = New System.Drawing.Size(120, 96)
        Me.gb본지점선택.TabIndex = 1
        Me.gb본지점선택.TabStop = False
        Me.gb본지점선택.Text = "Mq`GgScFo"
        '
        'rd본지점
        '
        Me.rd본지점.Location = New System.Drawing.Point(8, 64)
        Me.rd본지점.Name = "Kr\v@~dU"
        Me.rd본지점.Size = New System.Drawing.Size(104, 24)
        Me.rd본지점.TabIndex = 2
        Me.rd본지점.Text = "Kr\vGgScv"
        '
        'rd지점
        '
        Me.rd지점.Location = New System.Drawing.Point(8, 40)
        Me.rd지점.Name = "KrBgSc@~dU"
        Me.rd지점.Size = New System.Drawing.Size(104, 24)
        Me.rd지점.TabIndex = 1
        Me.rd지점.Text = "KrBgScv"
        '
        'rd본사
        '
        Me.rd본사.Location = New System.Drawing.Point(8, 16)
        Me.rd본사.Name = "KrG_@~dU"
        Me.rd본사.Size = New System.Drawing.Size(104, 24)
        Me.rd본사.TabIndex = 0
        Me.rd본사.Text = "KrG_v"
        '
        'lst지점
        '
        Me.lst지점.Location = New System.Drawing.Point(136, 16)
        Me.lst지점.Name = "N]@[Bg{U"
        Me.lst지점.Size = New System.Drawing.Size(208, 382)
        Me.lst지점.TabIndex = 11
        Me.lst지점.UseCompatibleStateImageBehavior = False
        '
        'gb포함조건
        '
        Me.gb포함조건.Controls.Add(Me.ck마이너스재고제외)
        Me.gb포함조건.Controls.Add(Me.rd마이너스현재고only)
        Me.gb포함조건.Controls.Add(Me.rd입출고없고재고있는품목only)
        Me.gb포함조건.Controls.Add(Me.rd입출고AND재고있는품목only)
        Me.gb포함조건.Controls.Add(Me.ck제외)
        Me.gb포함조건.Controls.Add(Me.ck이름없는)
        Me.gb포함조건.Controls.Add(Me.rdonly해제)
        Me.gb포함조건.Controls.Add(Me.ck전체출력)
        Me.gb포함조건.Controls.Add(Me.ck자유품목제외)
        Me.gb포함조건.Controls.Add(Me.rd입출고있는품목only)
        Me.gb포함조건.Controls.Add(Me.GroupBox5)
        Me.gb포함조건.Controls.Add(Me.rd입출고OR재고있는품목only)
        Me.gb포함조건.Controls.Add(Me.rd기말재고)
        Me.gb포함조건.Location = New System.Drawing.Point(376, 271)
        Me.gb포함조건.Name = "CyhH}sQgkmPc^"
        Me.gb포함조건.Size = New System.Drawing.Size(219, 283)
        Me.gb포함조건.TabIndex = 13
        Me.gb포함조건.TabStop = False
        Me.gb포함조건.Text = "CyhH}s@rZp~S"
        '
        'ck마이너스재고제외
        '
        Me.ck마이너스재고제외.Location = New System.Drawing.Point(13, 259)
        Me.ck마이너스재고제외.Name = "HqZpJgѱ@~^gWf"
        Me.ck마이너스재고제외.Size = New System.Drawing.Size(203, 18)
        Me.ck마이너스재고제외.TabIndex = 99
        Me.ck마이너스재고제외.Text = "^gXTX|QYT~@rZp"
        '
        'rd마이너스현재고only
        '
        Me.rd마이너스현재고only.AutoSize = True
        Me.rd마이너스현재고only.Location = New System.Drawing.Point(13, 153)
        Me.rd마이너스현재고only.Name = "HqZpJgѱ@~BqNaSphQ~Tc]`eS~T"
        Me.rd마이너스현재고only.Size = New System.Drawing.Size(167, 16)
        Me.rd마이너스현재고only.TabIndex = 98
        Me.rd마이너스현재고only.Text = "^gXTX|Q`s\T@pNyXSXA\~BqNaSphQ~Tc]`eS~^3[pNx"
        Me.rd마이너스현재고only.UseVisualStyleBackColor = True
        '
        'rd입출고없고재고있는품목only
        '
        Me.rd입출고없고재고있는품목only.AutoSize = True
        Me.rd입출고없고재고있는품목only.Location = New System.Drawing.Point(13, 132)
        Me.rd입출고없고재고있는품목only.Name = "HqhwwlѱpмpCt@rZp~T~@~BqNaXpMhQ~Tc]`eS~^3[pNx"
        Me.rd입출고없고재고있는품목only.Size = New System.Drawing.Size(189, 16)
        Me.rd입출고없고재고있는품목only.TabIndex = 97
        Me.rd입출고없고재고있는품목only.Text = "YJVhhwWwbXX]ZLgSTh-vKVXs`wXTX|Q`s\T@pNyXSXA"
        Me.ToolTip1.SetToolTip(Me.rd입출고없고재고있는품목only, "CuVs^5d+\AppNЁd5cy^3[pN•tiy8)")
        Me.rd입출고없고재고있는품목only.UseVisualStyleBackColor = True
        '
        'rd입출고AND재고있는품목only
        '
        Me.rd입출고AND재고있는품목only.AutoSize = True
        Me.rd입출고AND재고있는품목only.Location = New System.Drawing.Point(13, 111)
        Me.rd입출고AND재고있는품목only.Name = "HqhwwlѱpмpCt@rZp~T~@~BqNaXpMhQ~Tc]`eS~^3[pNx"
        Me.rd입출고AND재고있는품목only.Size = New System.Drawing.Size(173, 16)
        Me.rd입출고AND재고있는품목only.TabIndex = 96
        Me.rd입출고AND재고있는품목only.Text = "YJVhhwWwbXX]ZLgSTh-KVXs`wXTX|Q`s\T@pNyXSXA"
        Me.rd입출고AND재고있는품목only.UseVisualStyleBackColor = True
        '
        'ck제외
        '
        Me.ck제외.Location = New System.Drawing.Point(13, 217)
        Me.ck제외.Name = "HqlQ)]ZA`e"
        Me.ck제외.Size = New System.Drawing.Size(173, 16)
        Me.ck제외.TabIndex = 90
        Me.ck제외.Text = "`e7XUQ"
        '
        'ck이름없는
        '
        Me.ck이름없는.Location = New System.Drawing.Point(13, 196)
        Me.ck이름없는.Name = "Hqa\psP~t0]ZA1ܤ<"
        Me.ck이름없는.Size = New System.Drawing.Size(173, 16)
        Me.ck이름없는.TabIndex = 89
        Me.ck이름없는.Text = "sP~t0]ZA1ܤ<"
        '
        'rdonly해제
        '
        Me.rdonly해제.AutoSize = True
        Me.rdonly해제.Checked = True
        Me.rdonly해제.Location = New System.Drawing.Point(13, 172)
        Me.rdonly해제.Name = "JqSUщ@tlѱpAB"
        Me.rdonly해제.Size = New System.Drawing.Size(109, 16)
        Me.rdonly해제.TabIndex = 95
        Me.rdonly해제.TabStop = True
        Me.rdonly해제.Text = "RQoRrMhRQoRrGF|Rѱ"
        Me.rdonly해제.UseVisualStyleBackColor = True
        '
        'ck전체출력
        '
        Me.ck전체출력.ForeColor = System.Drawing.Color.Blue
        Me.ck전체출력.Location = New System.Drawing.Point(13, 16)
        Me.ck전체출력.Name = "HqgSc\Ro^Q"
        Me.ck전체출력.Size = New System.Drawing.Size(173, 16)
        Me.ck전체출력.TabIndex = 11
        Me.ck전체출력.Text = "lQoRrgSc\R"
        '
        'ck자유품목제외
        '
        Me.ck자유품목제외.Checked = True
        Me.ck자유품목제외.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck자유품목제외.Location = New System.Drawing.Point(13, 237)
        Me.ck자유품목제외.Name = "HqQqпs	Ip"
        Me.ck자유품목제외.Size = New System.Drawing.Size(173, 16)
        Me.ck자유품목제외.TabIndex = 13
        Me.ck자유품목제외.Text = "QqПs@rZphbo"
        '
        'rd입출고있는품목only
        '
        Me.rd입출고있는품목only.AutoSize = True
        Me.rd입출고있는품목only.Location = New System.Drawing.Point(13, 68)
        Me.rd입출고있는품목only.Name = "JqXpMh@sQ~Tc]`eS~^3[pNx"
        Me.rd입출고있는품목only.Size = New System.Drawing.Size(143, 16)
        Me.rd입출고있는품목only.TabIndex = 94
        Me.rd입출고있는품목only.Text = "wKVXs@rZp~T~^3[pNx"
        Me.rd입출고있는품목only.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(8, 29)
        Me.GroupBox5.Name = "JqZpK}uU"
        Me.GroupBox5.Size = New System.Drawing.Size(204, 10)
        Me.GroupBox5.TabIndex = 87
        Me.GroupBox5.TabStop = False
        '
        'rd입출고OR재고있는품목only
        '
        Me.rd입출고OR재고있는품목only.AutoSize = True
        Me.rd입출고OR재고있는품목only.Location = New System.Drawing.Point(13, 89)
        Me.rd입출고OR재고있는품목only.Name = "HqhwXpMhHhQ~Tc]`eS~^3[pNx"
        Me.rd입출고OR재고있는품목only.Size = New System.Drawing.Size(171, 16)
        Me.rd입출고OR재고있는품목only.TabIndex = 93
        Me.rd입출고OR재고있는품목only.Text = "lKVXs`wXTX|Q`s\T@pNyXSXA"
        Me.rd입출고OR재고있는품목only.UseVisualStyleBackColor = True
        '
        'rd기말재고
        '
        Me.rd기말재고.AutoSize = True
        Me.rd기말재고.Location = New System.Drawing.Point(13, 47)
        Me.rd기말재고.Name = "HqaMp\p"
        Me.rd기말재고.Size = New System.Drawing.Size(155, 16)
        Me.rd기말재고.TabIndex = 92
        Me.rd기말재고.Text = "SpNtSvHqaMp\p"
        Me.rd기말재고.UseVisualStyleBackColor = True
        '
        'ck소계
        '
        Me.ck소계.Location = New System.Drawing.Point(16, 18)
        Me.ck소계.Name = "JqlQ"
        Me.ck소계.Size = New System.Drawing.Size(72, 17)
        Me.ck소계.TabIndex = 12
        Me.ck소계.Text = "lQ1&h"
        Me.ToolTip1.SetToolTip(Me.ck소계, "lQoRrHc]ld_lQhQsPќdĹ|dad\ uP`mUTX`Pѡ?a?b?dark!")
        '
        'tb소계유효길이
        '
        Me.tb소계유효길이.Location = New System.Drawing.Point(120, 15)
        Me.tb소계유효길이.Name = "JO]D_lQӸ$%X`]ҰY"
        Me.tb소계유효길이.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb소계유효길이.Size = New System.Drawing.Size(32, 21)
        Me.tb소계유효길이.TabIndex = 86
        Me.tb소계유효길이.Text = "Ͱ"
        Me.ToolTip1.SetToolTip(Me.tb소계유효길이, "lQ_lQT\LHc]ld_lQhQsP_lQHc]ld_l^SLelqTTRteXRTS5")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(88, 19)
        Me.Label7.Name = "Ax`|lQӸ"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 85
        Me.Label7.Text = "lQӸ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.Label7, "lQoRrHgReQTvRTqOQQQC_lQoRrKXt]Tl_Rp\N[Hc]ld_lQhQ_5")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.ReshowDelay = 50
        '
        'ck재고금액평가
        '
        Me.ck재고금액평가.ForeColor = System.Drawing.Color.Red
        Me.ck재고금액평가.Location = New System.Drawing.Point(16, 54)
        Me.ck재고금액평가.Name = "R@tYR{HaMp\p_߷RpR"
        Me.ck재고금액평가.Size = New System.Drawing.Size(152, 24)
        Me.ck재고금액평가.TabIndex = 87
        Me.ck재고금액평가.Text = "V}aMp\p9\5\/oo"
        Me.ToolTip1.SetToolTip(Me.ck재고금액평가, "lQL[N[`PN[IgMA@tlѱC?Y{e b^DIgʱYder̜`~b~d~b~d~b~d~ѡ6d;d;dϡ_1_r]ѡ1}Ѡ\dQ~ӡQ~u?Sss?a?b?W`arr?h?\dQlQnO%??a?b?dqr3d`߷tN՝^P?`~b`%PR{dR0sSUVl\rrqo|svRqOQQ_b~dxTpq9ˑU?t|t܏]`eSqыhҘY@rZpe[Xhh0؉]R/߷RpR")
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(338, 29)
        Me.ck오늘.Name = "JO^bKZO|)ѡ"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 58
        Me.ck오늘.Text = "Nb_N`]"
        Me.ToolTip1.SetToolTip(Me.ck오늘, "Nb_N`]H]`T|\pHc]OcQ\RQU`NOqs\_b@\|lTTLq)ѡ")
        '
        'ck소계만출력
        '
        Me.ck소계만출력.AutoSize = True
        Me.ck소계만출력.Location = New System.Drawing.Point(16, 38)
        Me.ck소계만출력.Name = "Jq\}lQ0Z}gScBP"
        Me.ck소계만출력.Size = New System.Drawing.Size(88, 16)
        Me.ck소계만출력.TabIndex = 129
        Me.ck소계만출력.Text = "\}lQѸ_gScBP"
        Me.ToolTip1.SetToolTip(Me.ck소계만출력, "lQѸj\PMkM[lQNcTx_RRQF`]`]0ZՀ_lQh5")
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("B}Kps\EceRQu"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(425, 60)
        Me.bt도움말.Name = "@rkj}Tl0}"
        Me.bt도움말.Size = New System.Drawing.Size(85, 48)
        Me.bt도움말.TabIndex = 161
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "Ax`mp"
        Me.ToolTip1.SetToolTip(Me.bt도움말, "@rkj}TKVQ\ma")
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'btSQL고속인쇄
        '
        Me.btSQL고속인쇄.BackColor = System.Drawing.Color.Transparent
        Me.btSQL고속인쇄.ForeColor = System.Drawing.Color.Blue
        Me.btSQL고속인쇄.Image = CType(resources.GetObject("B|KSQDQ\B`mp"), System.Drawing.Image)
        Me.btSQL고속인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSQL고속인쇄.Location = New System.Drawing.Point(425, 12)
        Me.btSQL고속인쇄.Name = "@rkjL}LK]LY}"
        Me.btSQL고속인쇄.Size = New System.Drawing.Size(85, 48)
        Me.btSQL고속인쇄.TabIndex = 164
        Me.btSQL고속인쇄.Text = "S\Ntptcfo0}"
        Me.btSQL고속인쇄.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btSQL고속인쇄, "@rkjL}LK]LY}=S\Ntptcfo0}")
        Me.btSQL고속인쇄.UseVisualStyleBackColor = False
        Me.btSQL고속인쇄.Visible = False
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
        Me.gb출력기간.Location = New System.Drawing.Point(8, 7)
        Me.gb출력기간.Name = "Mq`KgPFm"
        Me.gb출력기간.Size = New System.Drawing.Size(394, 89)
        Me.gb출력기간.TabIndex = 61
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "Mq`JO^bKSL49020"
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(151, 55)
        Me.bt전일.Name = "@rkjSYb@tl"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 79
        Me.bt전일.Text = "NOoQ149"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(103, 55)
        Me.bt전주.Name = "@rkjSYbykS"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 78
        Me.bt전주.Text = "NOoyx9"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(6, 55)
        Me.bt전년.Name = "@rkjSYbbS"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 77
        Me.bt전년.Text = "NOoAT"
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(342, 55)
        Me.bt금년.Name = "@rkjLQbbS"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 76
        Me.bt금년.Text = "Nbgv~N<"
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(295, 55)
        Me.bt금주.Name = "@rkjLQbykS"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 75
        Me.bt금주.Text = "Nbgv~9"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(55, 55)
        Me.bt전월.Name = "@rkjSYbnc"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 74
        Me.bt전월.Text = "NOo\"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(246, 55)
        Me.bt금월.Name = "@rkjLQbnc"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 73
        Me.bt금월.Text = "Nbgv\"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.Location = New System.Drawing.Point(199, 55)
        Me.bt오늘.Name = "@rkjNbg"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 72
        Me.bt오늘.Text = "Nb_"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.CustomFormat = "[LpsyN"
        Me.dt2.Font = New System.Drawing.Font("E|RP\", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(181, 23)
        Me.dt2.Name = "BItLQbADwlQnc"
        Me.dt2.Size = New System.Drawing.Size(152, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "[LpsyN"
        Me.dt1.Font = New System.Drawing.Font("E|RP\", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(6, 23)
        Me.dt1.Name = "BItbcTl"
        Me.dt1.Size = New System.Drawing.Size(152, 26)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("E|JotP", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(158, 29)
        Me.Label1.Name = "Ax`|^SK}"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "wL"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 561)
        Me.PBar1.Name = "DHph@a"
        Me.PBar1.Size = New System.Drawing.Size(520, 12)
        Me.PBar1.TabIndex = 87
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(536, 557)
        Me.lbPer.Name = "Ax`K<00"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 88
        Me.lbPer.Text = "K<00"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'gb선택사항
        '
        Me.gb선택사항.Controls.Add(Me.ck한건소계표시)
        Me.gb선택사항.Controls.Add(Me.ck소계만출력)
        Me.gb선택사항.Controls.Add(Me.bt양식변경)
        Me.gb선택사항.Controls.Add(Me.cb재고평가법)
        Me.gb선택사항.Controls.Add(Me.ck재고금액평가)
        Me.gb선택사항.Controls.Add(Me.Label7)
        Me.gb선택사항.Controls.Add(Me.ck소계)
        Me.gb선택사항.Controls.Add(Me.tb소계유효길이)
        Me.gb선택사항.Controls.Add(Me.ck관리코드출력)
        Me.gb선택사항.Location = New System.Drawing.Point(376, 118)
        Me.gb선택사항.Name = "CuhXjfgm"
        Me.gb선택사항.Size = New System.Drawing.Size(219, 144)
        Me.gb선택사항.TabIndex = 89
        Me.gb선택사항.TabStop = False
        Me.gb선택사항.Text = "CuhX)fgm"
        '
        'bt양식변경
        '
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Image = CType(resources.GetObject("BkissR@Cug"), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(102, 104)
        Me.bt양식변경.Name = "@rkjjUOdw̸1mp"
        Me.bt양식변경.Size = New System.Drawing.Size(98, 30)
        Me.bt양식변경.TabIndex = 128
        Me.bt양식변경.Text = "jUOdw̸mp"
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'cb재고평가법
        '
        Me.cb재고평가법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb재고평가법.ForeColor = System.Drawing.Color.Blue
        Me.cb재고평가법.Location = New System.Drawing.Point(16, 78)
        Me.cb재고평가법.Name = "@rZpKlqcPwQN"
        Me.cb재고평가법.Size = New System.Drawing.Size(168, 20)
        Me.cb재고평가법.TabIndex = 88
        '
        'ck관리코드출력
        '
        Me.ck관리코드출력.Location = New System.Drawing.Point(16, 104)
        Me.ck관리코드출력.Name = "HqhYnvcf~3[_QR"
        Me.ck관리코드출력.Size = New System.Drawing.Size(80, 32)
        Me.ck관리코드출력.TabIndex = 92
        Me.ck관리코드출력.Text = "TR~&nvcf~3[_QR"
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("B|SgNcRQu"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(510, 60)
        Me.bt종료.Name = "@rkjg[{"
        Me.bt종료.Size = New System.Drawing.Size(85, 48)
        Me.bt종료.TabIndex = 91
        Me.bt종료.Text = "@rkjg[X{"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("B|RvLipdRQu"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(510, 12)
        Me.bt인쇄.Name = "@rkj_R{"
        Me.bt인쇄.Size = New System.Drawing.Size(85, 48)
        Me.bt인쇄.TabIndex = 90
        Me.bt인쇄.Text = "_RX{"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("E|JotP", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(528, 571)
        Me.lbTIME.Name = "Ax`~d"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 122
        Me.lbTIME.Text = "~d"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lb안내
        '
        Me.lb안내.Font = New System.Drawing.Font("E|JotP", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb안내.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb안내.Location = New System.Drawing.Point(6, 577)
        Me.lb안내.Name = "Ax`~a"
        Me.lb안내.Size = New System.Drawing.Size(200, 12)
        Me.lb안내.TabIndex = 162
        Me.lb안내.Text = "~a"
        Me.lb안내.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ck한건소계표시
        '
        Me.ck한건소계표시.AutoSize = True
        Me.ck한건소계표시.BackColor = System.Drawing.Color.Transparent
        Me.ck한건소계표시.Location = New System.Drawing.Point(112, 38)
        Me.ck한건소계표시.Name = "Jq@Ls]lQBPS]"
        Me.ck한건소계표시.Size = New System.Drawing.Size(96, 16)
        Me.ck한건소계표시.TabIndex = 130
        Me.ck한건소계표시.Text = "@Ls]Q1&h\4rXm"
        Me.ck한건소계표시.UseVisualStyleBackColor = False
        '
        'JEGODAY
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(607, 591)
        Me.Controls.Add(Me.btSQL고속인쇄)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb선택사항)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.Tab지점)
        Me.Controls.Add(Me.gb포함조건)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "R@zH}sQx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "`[W`{dѝ훎Q[z%|R¾骊Q[zK^j\@Fq[z`̈`Բq[z\R9m1?̵??Ҙ=`P"
        Me.Tab지점.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.gb품목구분.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.gb본지점선택.ResumeLayout(False)
        Me.gb포함조건.ResumeLayout(False)
        Me.gb포함조건.PerformLayout()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb선택사항.ResumeLayout(False)
        Me.gb선택사항.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
