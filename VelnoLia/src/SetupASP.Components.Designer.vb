Partial Public Class SetupASP
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetupASP))
        Me.gb설치폴더 = New System.Windows.Forms.GroupBox
        Me.lb설치폴더 = New System.Windows.Forms.TextBox
        Me.bt백업폴더 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.gb데이타베이스 = New System.Windows.Forms.GroupBox
        Me.rdMSSQL = New System.Windows.Forms.RadioButton
        Me.rdMDB = New System.Windows.Forms.RadioButton
        Me.gbMDB설치폴더 = New System.Windows.Forms.GroupBox
        Me.lbMDB폴더 = New System.Windows.Forms.TextBox
        Me.btMDB폴더 = New System.Windows.Forms.Button
        Me.bt서버테스트 = New System.Windows.Forms.Button
        Me.gbMSSQL설치위치 = New System.Windows.Forms.GroupBox
        Me.cb클라우드 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.tb아이디 = New System.Windows.Forms.TextBox
        Me.tb데이타소스 = New System.Windows.Forms.TextBox
        Me.tb패스워드 = New System.Windows.Forms.TextBox
        Me.tb데이타베이스 = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.lb퍼센트 = New System.Windows.Forms.Label
        Me.pBar = New System.Windows.Forms.ProgressBar
        Me.lb테이블 = New System.Windows.Forms.Label
        Me.pbarSUB = New System.Windows.Forms.ProgressBar
        Me.tmBar = New System.Windows.Forms.Timer(Me.components)
        Me.dlg설치폴더 = New System.Windows.Forms.FolderBrowserDialog
        Me.dlgMDB폴더 = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ck개인용 = New System.Windows.Forms.CheckBox
        Me.rd경영박사ERP = New System.Windows.Forms.RadioButton
        Me.rd경영박사ERP클라이언트 = New System.Windows.Forms.RadioButton
        Me.gb제품번호 = New System.Windows.Forms.GroupBox
        Me.tb사업번호3 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb상호 = New System.Windows.Forms.TextBox
        Me.lb사업번호 = New System.Windows.Forms.Label
        Me.tb제품번호3 = New System.Windows.Forms.TextBox
        Me.tb제품번호2 = New System.Windows.Forms.TextBox
        Me.tb제품번호1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tb사업번호1 = New System.Windows.Forms.TextBox
        Me.tb사업번호2 = New System.Windows.Forms.TextBox
        Me.gb제품선택 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Pn제품등록 = New System.Windows.Forms.Panel
        Me.pn데이타베이스 = New System.Windows.Forms.Panel
        Me.ck인터넷팩스 = New System.Windows.Forms.CheckBox
        Me.pn제품선택 = New System.Windows.Forms.Panel
        Me.pn프로그램설치폴더 = New System.Windows.Forms.Panel
        Me.pn페이지진행 = New System.Windows.Forms.Panel
        Me.pn다음 = New System.Windows.Forms.Panel
        Me.bt다음버튼 = New System.Windows.Forms.Button
        Me.pn설치시작버튼 = New System.Windows.Forms.Panel
        Me.bt설치시작 = New System.Windows.Forms.Button
        Me.bt첫페이지로 = New System.Windows.Forms.Button
        Me.pb설치정보 = New System.Windows.Forms.PictureBox
        Me.CdUnZipNET1 = New CDUnZipNET(Me.components)
        Me.gb설치폴더.SuspendLayout()
        Me.gb데이타베이스.SuspendLayout()
        Me.gbMDB설치폴더.SuspendLayout()
        Me.gbMSSQL설치위치.SuspendLayout()
        Me.gb제품번호.SuspendLayout()
        Me.gb제품선택.SuspendLayout()
        Me.Pn제품등록.SuspendLayout()
        Me.pn데이타베이스.SuspendLayout()
        Me.pn제품선택.SuspendLayout()
        Me.pn프로그램설치폴더.SuspendLayout()
        Me.pn페이지진행.SuspendLayout()
        Me.pn다음.SuspendLayout()
        Me.pn설치시작버튼.SuspendLayout()
        CType(Me.pb설치정보, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gb설치폴더
        '
        Me.gb설치폴더.Controls.Add(Me.lb설치폴더)
        Me.gb설치폴더.Controls.Add(Me.bt백업폴더)
        Me.gb설치폴더.Location = New System.Drawing.Point(13, 6)
        Me.gb설치폴더.Name = "gb설치폴더"
        Me.gb설치폴더.Size = New System.Drawing.Size(380, 69)
        Me.gb설치폴더.TabIndex = 48
        Me.gb설치폴더.TabStop = False
        Me.gb설치폴더.Text = " 프로그램을 설치할 드라이브 및 폴더 지정"
        '
        'lb설치폴더
        '
        Me.lb설치폴더.BackColor = System.Drawing.Color.White
        Me.lb설치폴더.ForeColor = System.Drawing.Color.Blue
        Me.lb설치폴더.Location = New System.Drawing.Point(15, 19)
        Me.lb설치폴더.Multiline = True
        Me.lb설치폴더.Name = "lb설치폴더"
        Me.lb설치폴더.ReadOnly = True
        Me.lb설치폴더.Size = New System.Drawing.Size(255, 40)
        Me.lb설치폴더.TabIndex = 30
        Me.lb설치폴더.Text = "C:\DALLELIX\"
        Me.ToolTip1.SetToolTip(Me.lb설치폴더, "폴더의 이름은 절대로 변경하지마세요. 프로그램이 원인모를 이유로 종료될수 있습니다")
        '
        'bt백업폴더
        '
        Me.bt백업폴더.AutoSize = True
        Me.bt백업폴더.Image = CType(resources.GetObject("bt백업폴더.Image"), System.Drawing.Image)
        Me.bt백업폴더.Location = New System.Drawing.Point(296, 19)
        Me.bt백업폴더.Name = "bt백업폴더"
        Me.bt백업폴더.Size = New System.Drawing.Size(51, 35)
        Me.bt백업폴더.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.bt백업폴더, "프로그램을 설치할 폴더를 지정합니다")
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(584, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 32)
        Me.Button2.TabIndex = 49
        Me.Button2.Text = "설치폴더"
        '
        'gb데이타베이스
        '
        Me.gb데이타베이스.Controls.Add(Me.rdMSSQL)
        Me.gb데이타베이스.Controls.Add(Me.rdMDB)
        Me.gb데이타베이스.Location = New System.Drawing.Point(10, 8)
        Me.gb데이타베이스.Name = "gb데이타베이스"
        Me.gb데이타베이스.Size = New System.Drawing.Size(108, 72)
        Me.gb데이타베이스.TabIndex = 45
        Me.gb데이타베이스.TabStop = False
        Me.gb데이타베이스.Text = "데이타베이스"
        '
        'rdMSSQL
        '
        Me.rdMSSQL.AutoSize = True
        Me.rdMSSQL.Location = New System.Drawing.Point(8, 46)
        Me.rdMSSQL.Name = "rdMSSQL"
        Me.rdMSSQL.Size = New System.Drawing.Size(72, 16)
        Me.rdMSSQL.TabIndex = 1
        Me.rdMSSQL.Text = "SQL서버"
        Me.ToolTip1.SetToolTip(Me.rdMSSQL, "프로그램에 사용할 데이타베이스는 SQL 입니다. 네트웤 업무를 본다면 SQL 서버를 사용하세요")
        '
        'rdMDB
        '
        Me.rdMDB.AutoSize = True
        Me.rdMDB.Location = New System.Drawing.Point(8, 22)
        Me.rdMDB.Name = "rdMDB"
        Me.rdMDB.Size = New System.Drawing.Size(96, 16)
        Me.rdMDB.TabIndex = 0
        Me.rdMDB.Text = "Access서버"
        Me.ToolTip1.SetToolTip(Me.rdMDB, "데이타베이스는 액세스 입니다. 사용에 불편한점이 있다면 SQL 서버를 이용하세요")
        '
        'gbMDB설치폴더
        '
        Me.gbMDB설치폴더.BackColor = System.Drawing.Color.White
        Me.gbMDB설치폴더.Controls.Add(Me.lbMDB폴더)
        Me.gbMDB설치폴더.Controls.Add(Me.btMDB폴더)
        Me.gbMDB설치폴더.Location = New System.Drawing.Point(185, 136)
        Me.gbMDB설치폴더.Name = "gbMDB설치폴더"
        Me.gbMDB설치폴더.Size = New System.Drawing.Size(278, 82)
        Me.gbMDB설치폴더.TabIndex = 50
        Me.gbMDB설치폴더.TabStop = False
        Me.gbMDB설치폴더.Text = "액세스 DB 경로 지정"
        '
        'lbMDB폴더
        '
        Me.lbMDB폴더.ForeColor = System.Drawing.Color.Blue
        Me.lbMDB폴더.Location = New System.Drawing.Point(8, 23)
        Me.lbMDB폴더.Multiline = True
        Me.lbMDB폴더.Name = "lbMDB폴더"
        Me.lbMDB폴더.Size = New System.Drawing.Size(208, 40)
        Me.lbMDB폴더.TabIndex = 30
        Me.lbMDB폴더.Text = "C:\DALLELIX\DRDB"
        Me.ToolTip1.SetToolTip(Me.lbMDB폴더, "액세스 데이타베이스의 경로입니다. 경로를 절대로 변경하지마세요. 프로그램이 원인" & _
                "모를 이유로 종료될수 있습니다")
        '
        'btMDB폴더
        '
        Me.btMDB폴더.AutoSize = True
        Me.btMDB폴더.Image = CType(resources.GetObject("btMDB폴더.Image"), System.Drawing.Image)
        Me.btMDB폴더.Location = New System.Drawing.Point(227, 25)
        Me.btMDB폴더.Name = "btMDB폴더"
        Me.btMDB폴더.Size = New System.Drawing.Size(40, 32)
        Me.btMDB폴더.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.btMDB폴더, "액세스 데이타베이스 경로를 지정합니다")
        '
        'bt서버테스트
        '
        Me.bt서버테스트.AutoSize = True
        Me.bt서버테스트.Image = CType(resources.GetObject("bt서버테스트.Image"), System.Drawing.Image)
        Me.bt서버테스트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt서버테스트.Location = New System.Drawing.Point(174, 64)
        Me.bt서버테스트.Name = "bt서버테스트"
        Me.bt서버테스트.Size = New System.Drawing.Size(92, 26)
        Me.bt서버테스트.TabIndex = 52
        Me.bt서버테스트.Text = "서버테스트"
        '
        'gbMSSQL설치위치
        '
        Me.gbMSSQL설치위치.Controls.Add(Me.cb클라우드)
        Me.gbMSSQL설치위치.Controls.Add(Me.Button1)
        Me.gbMSSQL설치위치.Controls.Add(Me.Button5)
        Me.gbMSSQL설치위치.Controls.Add(Me.Button4)
        Me.gbMSSQL설치위치.Controls.Add(Me.tb아이디)
        Me.gbMSSQL설치위치.Controls.Add(Me.tb데이타소스)
        Me.gbMSSQL설치위치.Controls.Add(Me.tb패스워드)
        Me.gbMSSQL설치위치.Controls.Add(Me.tb데이타베이스)
        Me.gbMSSQL설치위치.Controls.Add(Me.Button3)
        Me.gbMSSQL설치위치.Controls.Add(Me.bt서버테스트)
        Me.gbMSSQL설치위치.Location = New System.Drawing.Point(124, 8)
        Me.gbMSSQL설치위치.Name = "gbMSSQL설치위치"
        Me.gbMSSQL설치위치.Size = New System.Drawing.Size(278, 122)
        Me.gbMSSQL설치위치.TabIndex = 51
        Me.gbMSSQL설치위치.TabStop = False
        Me.gbMSSQL설치위치.Text = "MS-SQL 서버 경로지정"
        '
        'cb클라우드
        '
        Me.cb클라우드.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb클라우드.Items.AddRange(New Object() {"off", "사무실", "전국지사", "해외지사"})
        Me.cb클라우드.Location = New System.Drawing.Point(174, 91)
        Me.cb클라우드.Name = "cb클라우드"
        Me.cb클라우드.Size = New System.Drawing.Size(92, 20)
        Me.cb클라우드.TabIndex = 53
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(8, 88)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 24)
        Me.Button1.TabIndex = 39
        Me.Button1.Text = "암호:"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(8, 64)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 24)
        Me.Button5.TabIndex = 38
        Me.Button5.Text = "사용자 ID:"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(8, 40)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 24)
        Me.Button4.TabIndex = 37
        Me.Button4.Text = "사용할 DB:"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb아이디
        '
        Me.tb아이디.Location = New System.Drawing.Point(88, 65)
        Me.tb아이디.Name = "tb아이디"
        Me.tb아이디.Size = New System.Drawing.Size(80, 21)
        Me.tb아이디.TabIndex = 4
        Me.tb아이디.Text = "sa"
        '
        'tb데이타소스
        '
        Me.tb데이타소스.Location = New System.Drawing.Point(88, 16)
        Me.tb데이타소스.Name = "tb데이타소스"
        Me.tb데이타소스.Size = New System.Drawing.Size(178, 21)
        Me.tb데이타소스.TabIndex = 2
        Me.tb데이타소스.Text = "db.dallelix.example"
        '
        'tb패스워드
        '
        Me.tb패스워드.Location = New System.Drawing.Point(88, 90)
        Me.tb패스워드.Name = "tb패스워드"
        Me.tb패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb패스워드.Size = New System.Drawing.Size(80, 21)
        Me.tb패스워드.TabIndex = 5
        '
        'tb데이타베이스
        '
        Me.tb데이타베이스.Location = New System.Drawing.Point(88, 40)
        Me.tb데이타베이스.Name = "tb데이타베이스"
        Me.tb데이타베이스.Size = New System.Drawing.Size(178, 21)
        Me.tb데이타베이스.TabIndex = 3
        Me.tb데이타베이스.Text = "DALLELIX"
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(8, 16)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 24)
        Me.Button3.TabIndex = 36
        Me.Button3.Text = "데이타소스:"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lb퍼센트
        '
        Me.lb퍼센트.BackColor = System.Drawing.Color.Transparent
        Me.lb퍼센트.ForeColor = System.Drawing.Color.Blue
        Me.lb퍼센트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lb퍼센트.Location = New System.Drawing.Point(8, 26)
        Me.lb퍼센트.Name = "lb퍼센트"
        Me.lb퍼센트.Size = New System.Drawing.Size(143, 17)
        Me.lb퍼센트.TabIndex = 54
        Me.lb퍼센트.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pBar
        '
        Me.pBar.BackColor = System.Drawing.SystemColors.Control
        Me.pBar.Location = New System.Drawing.Point(157, 4)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(408, 17)
        Me.pBar.TabIndex = 53
        '
        'lb테이블
        '
        Me.lb테이블.BackColor = System.Drawing.Color.Transparent
        Me.lb테이블.ForeColor = System.Drawing.Color.Blue
        Me.lb테이블.Location = New System.Drawing.Point(8, 5)
        Me.lb테이블.Name = "lb테이블"
        Me.lb테이블.Size = New System.Drawing.Size(143, 17)
        Me.lb테이블.TabIndex = 56
        Me.lb테이블.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbarSUB
        '
        Me.pbarSUB.BackColor = System.Drawing.SystemColors.Control
        Me.pbarSUB.Location = New System.Drawing.Point(157, 25)
        Me.pbarSUB.Name = "pbarSUB"
        Me.pbarSUB.Size = New System.Drawing.Size(408, 17)
        Me.pbarSUB.TabIndex = 55
        '
        'tmBar
        '
        Me.tmBar.Interval = 500
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 1
        Me.ToolTip1.AutoPopDelay = 0
        Me.ToolTip1.InitialDelay = 1
        Me.ToolTip1.ReshowDelay = 0
        Me.ToolTip1.ShowAlways = True
        '
        'ck개인용
        '
        Me.ck개인용.AutoSize = True
        Me.ck개인용.Location = New System.Drawing.Point(300, 61)
        Me.ck개인용.Name = "ck개인용"
        Me.ck개인용.Size = New System.Drawing.Size(60, 16)
        Me.ck개인용.TabIndex = 103
        Me.ck개인용.Text = "개인용"
        Me.ToolTip1.SetToolTip(Me.ck개인용, "인트라넷 서버사용를 체크하시면 개인용 모드로 작동합니다.")
        Me.ck개인용.UseVisualStyleBackColor = True
        '
        'rd경영박사ERP
        '
        Me.rd경영박사ERP.AutoSize = True
        Me.rd경영박사ERP.Checked = True
        Me.rd경영박사ERP.Font = New System.Drawing.Font("나눔고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd경영박사ERP.ForeColor = System.Drawing.Color.Navy
        Me.rd경영박사ERP.Location = New System.Drawing.Point(20, 18)
        Me.rd경영박사ERP.Name = "rd경영박사ERP"
        Me.rd경영박사ERP.Size = New System.Drawing.Size(159, 19)
        Me.rd경영박사ERP.TabIndex = 4
        Me.rd경영박사ERP.TabStop = True
        Me.rd경영박사ERP.Text = "경영박사ERP 서버"
        '
        'rd경영박사ERP클라이언트
        '
        Me.rd경영박사ERP클라이언트.AutoSize = True
        Me.rd경영박사ERP클라이언트.Font = New System.Drawing.Font("나눔고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd경영박사ERP클라이언트.ForeColor = System.Drawing.Color.Navy
        Me.rd경영박사ERP클라이언트.Location = New System.Drawing.Point(220, 21)
        Me.rd경영박사ERP클라이언트.Name = "rd경영박사ERP클라이언트"
        Me.rd경영박사ERP클라이언트.Size = New System.Drawing.Size(143, 19)
        Me.rd경영박사ERP클라이언트.TabIndex = 5
        Me.rd경영박사ERP클라이언트.Text = "경영박사ERP(ASP)"
        '
        'gb제품번호
        '
        Me.gb제품번호.BackColor = System.Drawing.Color.White
        Me.gb제품번호.Controls.Add(Me.ck개인용)
        Me.gb제품번호.Controls.Add(Me.tb사업번호3)
        Me.gb제품번호.Controls.Add(Me.Label2)
        Me.gb제품번호.Controls.Add(Me.tb상호)
        Me.gb제품번호.Controls.Add(Me.lb사업번호)
        Me.gb제품번호.Controls.Add(Me.tb제품번호3)
        Me.gb제품번호.Controls.Add(Me.tb제품번호2)
        Me.gb제품번호.Controls.Add(Me.tb제품번호1)
        Me.gb제품번호.Controls.Add(Me.Label1)
        Me.gb제품번호.Controls.Add(Me.tb사업번호1)
        Me.gb제품번호.Controls.Add(Me.tb사업번호2)
        Me.gb제품번호.Location = New System.Drawing.Point(14, 12)
        Me.gb제품번호.Name = "gb제품번호"
        Me.gb제품번호.Size = New System.Drawing.Size(385, 122)
        Me.gb제품번호.TabIndex = 0
        Me.gb제품번호.TabStop = False
        Me.gb제품번호.Text = "제품번호 등록시 사업자등록번호로 등록해주세요"
        '
        'tb사업번호3
        '
        Me.tb사업번호3.Font = New System.Drawing.Font("나눔고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업번호3.Location = New System.Drawing.Point(190, 56)
        Me.tb사업번호3.Name = "tb사업번호3"
        Me.tb사업번호3.Size = New System.Drawing.Size(74, 25)
        Me.tb사업번호3.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("나눔고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "상호"
        '
        'tb상호
        '
        Me.tb상호.Location = New System.Drawing.Point(107, 88)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.Size = New System.Drawing.Size(157, 21)
        Me.tb상호.TabIndex = 6
        '
        'lb사업번호
        '
        Me.lb사업번호.AutoSize = True
        Me.lb사업번호.Font = New System.Drawing.Font("나눔고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb사업번호.Location = New System.Drawing.Point(31, 62)
        Me.lb사업번호.Name = "lb사업번호"
        Me.lb사업번호.Size = New System.Drawing.Size(57, 12)
        Me.lb사업번호.TabIndex = 5
        Me.lb사업번호.Text = "사업번호"
        '
        'tb제품번호3
        '
        Me.tb제품번호3.Font = New System.Drawing.Font("나눔고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb제품번호3.Location = New System.Drawing.Point(217, 20)
        Me.tb제품번호3.Name = "tb제품번호3"
        Me.tb제품번호3.Size = New System.Drawing.Size(47, 25)
        Me.tb제품번호3.TabIndex = 2
        '
        'tb제품번호2
        '
        Me.tb제품번호2.Font = New System.Drawing.Font("나눔고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb제품번호2.Location = New System.Drawing.Point(161, 20)
        Me.tb제품번호2.Name = "tb제품번호2"
        Me.tb제품번호2.Size = New System.Drawing.Size(47, 25)
        Me.tb제품번호2.TabIndex = 1
        '
        'tb제품번호1
        '
        Me.tb제품번호1.Font = New System.Drawing.Font("나눔고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb제품번호1.Location = New System.Drawing.Point(107, 20)
        Me.tb제품번호1.Name = "tb제품번호1"
        Me.tb제품번호1.Size = New System.Drawing.Size(47, 25)
        Me.tb제품번호1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("나눔고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(31, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "제품번호"
        '
        'tb사업번호1
        '
        Me.tb사업번호1.Font = New System.Drawing.Font("나눔고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업번호1.Location = New System.Drawing.Point(107, 56)
        Me.tb사업번호1.Name = "tb사업번호1"
        Me.tb사업번호1.Size = New System.Drawing.Size(34, 25)
        Me.tb사업번호1.TabIndex = 4
        '
        'tb사업번호2
        '
        Me.tb사업번호2.Font = New System.Drawing.Font("나눔고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업번호2.Location = New System.Drawing.Point(147, 56)
        Me.tb사업번호2.Name = "tb사업번호2"
        Me.tb사업번호2.Size = New System.Drawing.Size(37, 25)
        Me.tb사업번호2.TabIndex = 8
        '
        'gb제품선택
        '
        Me.gb제품선택.BackColor = System.Drawing.Color.White
        Me.gb제품선택.Controls.Add(Me.Label3)
        Me.gb제품선택.Controls.Add(Me.rd경영박사ERP)
        Me.gb제품선택.Controls.Add(Me.rd경영박사ERP클라이언트)
        Me.gb제품선택.Location = New System.Drawing.Point(14, 10)
        Me.gb제품선택.Name = "gb제품선택"
        Me.gb제품선택.Size = New System.Drawing.Size(385, 61)
        Me.gb제품선택.TabIndex = 102
        Me.gb제품선택.TabStop = False
        Me.gb제품선택.Text = "제품선택 (버전선택)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("나눔고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(39, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "제품선택 (버전선택)"
        '
        'Pn제품등록
        '
        Me.Pn제품등록.BackColor = System.Drawing.Color.White
        Me.Pn제품등록.Controls.Add(Me.gb제품번호)
        Me.Pn제품등록.Location = New System.Drawing.Point(161, 128)
        Me.Pn제품등록.Name = "Pn제품등록"
        Me.Pn제품등록.Size = New System.Drawing.Size(413, 148)
        Me.Pn제품등록.TabIndex = 103
        '
        'pn데이타베이스
        '
        Me.pn데이타베이스.BackColor = System.Drawing.Color.White
        Me.pn데이타베이스.Controls.Add(Me.ck인터넷팩스)
        Me.pn데이타베이스.Controls.Add(Me.gb데이타베이스)
        Me.pn데이타베이스.Controls.Add(Me.gbMSSQL설치위치)
        Me.pn데이타베이스.Controls.Add(Me.gbMDB설치폴더)
        Me.pn데이타베이스.Location = New System.Drawing.Point(602, 161)
        Me.pn데이타베이스.Name = "pn데이타베이스"
        Me.pn데이타베이스.Size = New System.Drawing.Size(418, 148)
        Me.pn데이타베이스.TabIndex = 105
        '
        'ck인터넷팩스
        '
        Me.ck인터넷팩스.AutoSize = True
        Me.ck인터넷팩스.Location = New System.Drawing.Point(18, 96)
        Me.ck인터넷팩스.Name = "ck인터넷팩스"
        Me.ck인터넷팩스.Size = New System.Drawing.Size(84, 16)
        Me.ck인터넷팩스.TabIndex = 52
        Me.ck인터넷팩스.Text = "인터넷팩스"
        Me.ck인터넷팩스.UseVisualStyleBackColor = True
        '
        'pn제품선택
        '
        Me.pn제품선택.BackColor = System.Drawing.Color.White
        Me.pn제품선택.Controls.Add(Me.gb제품선택)
        Me.pn제품선택.Location = New System.Drawing.Point(161, 35)
        Me.pn제품선택.Name = "pn제품선택"
        Me.pn제품선택.Size = New System.Drawing.Size(413, 85)
        Me.pn제품선택.TabIndex = 105
        '
        'pn프로그램설치폴더
        '
        Me.pn프로그램설치폴더.BackColor = System.Drawing.Color.White
        Me.pn프로그램설치폴더.Controls.Add(Me.gb설치폴더)
        Me.pn프로그램설치폴더.Location = New System.Drawing.Point(602, 66)
        Me.pn프로그램설치폴더.Name = "pn프로그램설치폴더"
        Me.pn프로그램설치폴더.Size = New System.Drawing.Size(418, 85)
        Me.pn프로그램설치폴더.TabIndex = 106
        '
        'pn페이지진행
        '
        Me.pn페이지진행.BackColor = System.Drawing.Color.Transparent
        Me.pn페이지진행.Controls.Add(Me.pBar)
        Me.pn페이지진행.Controls.Add(Me.pbarSUB)
        Me.pn페이지진행.Controls.Add(Me.lb테이블)
        Me.pn페이지진행.Controls.Add(Me.lb퍼센트)
        Me.pn페이지진행.Location = New System.Drawing.Point(4, 284)
        Me.pn페이지진행.Name = "pn페이지진행"
        Me.pn페이지진행.Size = New System.Drawing.Size(570, 48)
        Me.pn페이지진행.TabIndex = 105
        '
        'pn다음
        '
        Me.pn다음.BackColor = System.Drawing.Color.Transparent
        Me.pn다음.Controls.Add(Me.bt다음버튼)
        Me.pn다음.Location = New System.Drawing.Point(12, 376)
        Me.pn다음.Name = "pn다음"
        Me.pn다음.Size = New System.Drawing.Size(570, 48)
        Me.pn다음.TabIndex = 106
        '
        'bt다음버튼
        '
        Me.bt다음버튼.AutoSize = True
        Me.bt다음버튼.Image = CType(resources.GetObject("bt다음버튼.Image"), System.Drawing.Image)
        Me.bt다음버튼.Location = New System.Drawing.Point(481, 8)
        Me.bt다음버튼.Name = "bt다음버튼"
        Me.bt다음버튼.Size = New System.Drawing.Size(92, 36)
        Me.bt다음버튼.TabIndex = 108
        '
        'pn설치시작버튼
        '
        Me.pn설치시작버튼.BackColor = System.Drawing.Color.Transparent
        Me.pn설치시작버튼.Controls.Add(Me.bt설치시작)
        Me.pn설치시작버튼.Controls.Add(Me.bt첫페이지로)
        Me.pn설치시작버튼.Location = New System.Drawing.Point(12, 436)
        Me.pn설치시작버튼.Name = "pn설치시작버튼"
        Me.pn설치시작버튼.Size = New System.Drawing.Size(570, 48)
        Me.pn설치시작버튼.TabIndex = 107
        '
        'bt설치시작
        '
        Me.bt설치시작.AutoSize = True
        Me.bt설치시작.Image = CType(resources.GetObject("bt설치시작.Image"), System.Drawing.Image)
        Me.bt설치시작.Location = New System.Drawing.Point(439, 8)
        Me.bt설치시작.Name = "bt설치시작"
        Me.bt설치시작.Size = New System.Drawing.Size(123, 36)
        Me.bt설치시작.TabIndex = 110
        '
        'bt첫페이지로
        '
        Me.bt첫페이지로.AutoSize = True
        Me.bt첫페이지로.Image = CType(resources.GetObject("bt첫페이지로.Image"), System.Drawing.Image)
        Me.bt첫페이지로.Location = New System.Drawing.Point(342, 8)
        Me.bt첫페이지로.Name = "bt첫페이지로"
        Me.bt첫페이지로.Size = New System.Drawing.Size(79, 36)
        Me.bt첫페이지로.TabIndex = 109
        '
        'pb설치정보
        '
        Me.pb설치정보.BackColor = System.Drawing.Color.Transparent
        Me.pb설치정보.Image = CType(resources.GetObject("pb설치정보.Image"), System.Drawing.Image)
        Me.pb설치정보.Location = New System.Drawing.Point(655, 376)
        Me.pb설치정보.Name = "pb설치정보"
        Me.pb설치정보.Size = New System.Drawing.Size(138, 50)
        Me.pb설치정보.TabIndex = 108
        Me.pb설치정보.TabStop = False
        '
        'CdUnZipNET1
        '
        Me.CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.UNZIP_NO_ACTION
        Me.CdUnZipNET1.AllQuiet = False
        Me.CdUnZipNET1.BackgroundProcessFlag = False
        Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
        Me.CdUnZipNET1.DecryptCode = ""
        Me.CdUnZipNET1.DecryptFlag = False
        Me.CdUnZipNET1.Destination = ""
        Me.CdUnZipNET1.DiagnosticFlag = False
        Me.CdUnZipNET1.ErrorCode = CDUnZipNET.UNZIPRESPONSE.UE_OK
        Me.CdUnZipNET1.ExtProgTitle = ""
        Me.CdUnZipNET1.Filespec = ""
        Me.CdUnZipNET1.FreshenFlag = False
        Me.CdUnZipNET1.MajorStatusFlag = False
        Me.CdUnZipNET1.MemoryBlock = Nothing
        Me.CdUnZipNET1.MemoryBlockSize = 0
        Me.CdUnZipNET1.MemoryBlockSizeH = 0
        Me.CdUnZipNET1.MessageCallbackFlag = False
        Me.CdUnZipNET1.MinorStatusFlag = False
        Me.CdUnZipNET1.NoDirectoryItemsFlag = False
        Me.CdUnZipNET1.NoDirectoryNamesFlag = False
        Me.CdUnZipNET1.OverwriteFlag = False
        Me.CdUnZipNET1.QuietFlag = False
        Me.CdUnZipNET1.RecurseFlag = False
        Me.CdUnZipNET1.RenameCallbackFlag = False
        Me.CdUnZipNET1.ReturnCount = 0
        Me.CdUnZipNET1.ReturnString = ""
        Me.CdUnZipNET1.StartingOffset = 0
        Me.CdUnZipNET1.StartingOffsetH = 0
        Me.CdUnZipNET1.TestFlag = False
        Me.CdUnZipNET1.UnZIPIndex = -1
        Me.CdUnZipNET1.UnZIPString = ""
        Me.CdUnZipNET1.UnZIPStringOffset = 0
        Me.CdUnZipNET1.UnZIPStringOffsetH = 0
        Me.CdUnZipNET1.UnZIPStringSize = 0
        Me.CdUnZipNET1.UnZIPStringSizeH = 0
        Me.CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.USO_NONE
        Me.CdUnZipNET1.UnzipSubOptions2 = CDUnZipNET.UNZIPSUBOPTION2.USO2_NONE
        Me.CdUnZipNET1.UpdateFlag = False
        Me.CdUnZipNET1.UseEncodedBinary = False
        Me.CdUnZipNET1.WaitSeconds = 0
        Me.CdUnZipNET1.zi_attr = 0
        Me.CdUnZipNET1.zi_cMethod = CType(0, Short)
        Me.CdUnZipNET1.zi_cOption = CType(0, Short)
        Me.CdUnZipNET1.zi_cPathType = CType(0, Short)
        Me.CdUnZipNET1.zi_crc_32 = 0
        Me.CdUnZipNET1.zi_cSize = 0
        Me.CdUnZipNET1.zi_cSizeHighPart = 0
        Me.CdUnZipNET1.zi_DateTime = ""
        Me.CdUnZipNET1.zi_DateTimeEx = ""
        Me.CdUnZipNET1.zi_ExtVersion = 0
        Me.CdUnZipNET1.zi_FileName = ""
        Me.CdUnZipNET1.zi_Index = 0
        Me.CdUnZipNET1.zi_oSize = 0
        Me.CdUnZipNET1.zi_oSizeHighPart = 0
        Me.CdUnZipNET1.zi_resv1 = 0
        Me.CdUnZipNET1.ZIPFile = ""
        '
        'SetupASP
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(580, 333)
        Me.Controls.Add(Me.pb설치정보)
        Me.Controls.Add(Me.pn설치시작버튼)
        Me.Controls.Add(Me.pn다음)
        Me.Controls.Add(Me.pn페이지진행)
        Me.Controls.Add(Me.pn프로그램설치폴더)
        Me.Controls.Add(Me.pn제품선택)
        Me.Controls.Add(Me.pn데이타베이스)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Pn제품등록)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetupASP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SetupASP"
        Me.gb설치폴더.ResumeLayout(False)
        Me.gb설치폴더.PerformLayout()
        Me.gb데이타베이스.ResumeLayout(False)
        Me.gb데이타베이스.PerformLayout()
        Me.gbMDB설치폴더.ResumeLayout(False)
        Me.gbMDB설치폴더.PerformLayout()
        Me.gbMSSQL설치위치.ResumeLayout(False)
        Me.gbMSSQL설치위치.PerformLayout()
        Me.gb제품번호.ResumeLayout(False)
        Me.gb제품번호.PerformLayout()
        Me.gb제품선택.ResumeLayout(False)
        Me.gb제품선택.PerformLayout()
        Me.Pn제품등록.ResumeLayout(False)
        Me.pn데이타베이스.ResumeLayout(False)
        Me.pn데이타베이스.PerformLayout()
        Me.pn제품선택.ResumeLayout(False)
        Me.pn프로그램설치폴더.ResumeLayout(False)
        Me.pn페이지진행.ResumeLayout(False)
        Me.pn다음.ResumeLayout(False)
        Me.pn다음.PerformLayout()
        Me.pn설치시작버튼.ResumeLayout(False)
        Me.pn설치시작버튼.PerformLayout()
        CType(Me.pb설치정보, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
