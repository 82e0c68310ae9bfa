Partial Class SetupWizard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetupWizard))
        Me.WizardPage10 = New DevExpress.XtraWizard.WizardPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lb퍼센트 = New System.Windows.Forms.Label()
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.lb테이블 = New System.Windows.Forms.Label()
        Me.pbarSUB = New System.Windows.Forms.ProgressBar()
        Me.WizardPage9 = New DevExpress.XtraWizard.WizardPage()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rdServer = New System.Windows.Forms.RadioButton()
        Me.rdErp = New System.Windows.Forms.RadioButton()
        Me.rdLite = New System.Windows.Forms.RadioButton()
        Me.WizardPage8 = New DevExpress.XtraWizard.WizardPage()
        Me.lb백업자료의복구암호 = New System.Windows.Forms.Label()
        Me.tb백업자료의복구암호 = New System.Windows.Forms.TextBox()
        Me.lb백업자료의복구 = New System.Windows.Forms.Label()
        Me.bt백업자료의복구 = New System.Windows.Forms.LinkLabel()
        Me.ll설치자료위치변경 = New System.Windows.Forms.LinkLabel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lb자료위치 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lb설치위치 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lb데이터방식 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lb선택제품 = New System.Windows.Forms.Label()
        Me.ck인터넷팩스 = New System.Windows.Forms.CheckBox()
        Me.gb처리연도 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tbYear = New System.Windows.Forms.NumericUpDown()
        Me.WizardPage7 = New DevExpress.XtraWizard.WizardPage()
        Me.Panel44 = New System.Windows.Forms.Panel()
        Me.lbMDB폴더 = New System.Windows.Forms.TextBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.btMDB폴더 = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.WizardPage6 = New DevExpress.XtraWizard.WizardPage()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tb패스워드 = New System.Windows.Forms.TextBox()
        Me.tb데이타베이스 = New System.Windows.Forms.TextBox()
        Me.cb클라우드 = New System.Windows.Forms.ComboBox()
        Me.tb아이디 = New System.Windows.Forms.TextBox()
        Me.tb데이타소스 = New System.Windows.Forms.TextBox()
        Me.WizardPage5 = New DevExpress.XtraWizard.WizardPage()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.rdMSSQL = New System.Windows.Forms.RadioButton()
        Me.rdMDB = New System.Windows.Forms.RadioButton()
        Me.WizardPage4 = New DevExpress.XtraWizard.WizardPage()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.rd서버 = New System.Windows.Forms.RadioButton()
        Me.rd2007 = New System.Windows.Forms.RadioButton()
        Me.rd라이트 = New System.Windows.Forms.RadioButton()
        Me.llb제품전환 = New System.Windows.Forms.LinkLabel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.WizardPage3 = New DevExpress.XtraWizard.WizardPage()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.bt백업폴더 = New System.Windows.Forms.Button()
        Me.lb설치폴더 = New System.Windows.Forms.TextBox()
        Me.WizardPage2 = New DevExpress.XtraWizard.WizardPage()
        Me.pn제품선택2 = New System.Windows.Forms.Panel()
        Me.rb사업번호 = New System.Windows.Forms.RadioButton()
        Me.tb사업번호3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lb상호명 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cb개인 = New System.Windows.Forms.ComboBox()
        Me.tb사업번호2 = New System.Windows.Forms.TextBox()
        Me.tb사업번호1 = New System.Windows.Forms.TextBox()
        Me.tb상호 = New System.Windows.Forms.TextBox()
        Me.rb개인 = New System.Windows.Forms.RadioButton()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.llb키락전환 = New System.Windows.Forms.LinkLabel()
        Me.pn제품선택1 = New System.Windows.Forms.Panel()
        Me.tb제품번호1 = New System.Windows.Forms.TextBox()
        Me.bt제품번호도움말 = New System.Windows.Forms.Button()
        Me.tb제품번호2 = New System.Windows.Forms.TextBox()
        Me.tb제품번호3 = New System.Windows.Forms.TextBox()
        Me.lb제품번호 = New System.Windows.Forms.Label()
        Me.rd경영박사ERP = New System.Windows.Forms.RadioButton()
        Me.rd경영박사ERP클라이언트 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CompletionWizardPage1 = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.WizardPage1 = New DevExpress.XtraWizard.WizardPage()
        Me.Panel55 = New System.Windows.Forms.Panel()
        Me.rd동의안함 = New System.Windows.Forms.RadioButton()
        Me.rd동의함 = New System.Windows.Forms.RadioButton()
        Me.tb약관 = New System.Windows.Forms.TextBox()
        Me.WelcomeWizardPage1 = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.btnDemo = New System.Windows.Forms.Button()
        Me.btn경영박사설치 = New System.Windows.Forms.Button()
        Me.btnCloudServer = New System.Windows.Forms.Button()
        Me.rdDemo = New System.Windows.Forms.RadioButton()
        Me.rdCloudServer = New System.Windows.Forms.RadioButton()
        Me.rd경영박사설치 = New System.Windows.Forms.RadioButton()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.WizardControl1 = New DevExpress.XtraWizard.WizardControl()
        Me.tmBar = New System.Windows.Forms.Timer(Me.components)
        Me.dlg설치폴더 = New System.Windows.Forms.FolderBrowserDialog()
        Me.dlgMDB폴더 = New System.Windows.Forms.FolderBrowserDialog()
        Me.CdUnZipNET1 = New CDUnZipNET(Me.components)
        Me.CdUnZipNET2 = New CDUnZipNET(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dlg백업자료의복구 = New System.Windows.Forms.OpenFileDialog()
        Me.WizardPage10.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage9.SuspendLayout()
        Me.WizardPage8.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.gb처리연도.SuspendLayout()
        CType(Me.tbYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage7.SuspendLayout()
        Me.Panel44.SuspendLayout()
        Me.WizardPage6.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.WizardPage5.SuspendLayout()
        Me.WizardPage4.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.WizardPage3.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.WizardPage2.SuspendLayout()
        Me.pn제품선택2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn제품선택1.SuspendLayout()
        Me.CompletionWizardPage1.SuspendLayout()
        Me.WizardPage1.SuspendLayout()
        Me.Panel55.SuspendLayout()
        Me.WelcomeWizardPage1.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WizardPage10
        '
        Me.WizardPage10.Controls.Add(Me.PictureBox2)
        Me.WizardPage10.Controls.Add(Me.lb퍼센트)
        Me.WizardPage10.Controls.Add(Me.pBar)
        Me.WizardPage10.Controls.Add(Me.lb테이블)
        Me.WizardPage10.Controls.Add(Me.pbarSUB)
        Me.WizardPage10.DescriptionText = "경영박사 설치중입니다. 잠시만 기다려주세요."
        Me.WizardPage10.Name = "WizardPage10"
        Me.WizardPage10.Size = New System.Drawing.Size(532, 381)
        Me.WizardPage10.Text = "   설치중.."
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(25, 23)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(483, 263)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'lb퍼센트
        '
        Me.lb퍼센트.ForeColor = System.Drawing.Color.Gray
        Me.lb퍼센트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lb퍼센트.Location = New System.Drawing.Point(388, 310)
        Me.lb퍼센트.Name = "lb퍼센트"
        Me.lb퍼센트.Size = New System.Drawing.Size(120, 17)
        Me.lb퍼센트.TabIndex = 58
        Me.lb퍼센트.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'pBar
        '
        Me.pBar.Location = New System.Drawing.Point(25, 337)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(483, 17)
        Me.pBar.TabIndex = 57
        '
        'lb테이블
        '
        Me.lb테이블.ForeColor = System.Drawing.Color.Gray
        Me.lb테이블.Location = New System.Drawing.Point(23, 310)
        Me.lb테이블.Name = "lb테이블"
        Me.lb테이블.Size = New System.Drawing.Size(168, 17)
        Me.lb테이블.TabIndex = 60
        Me.lb테이블.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pbarSUB
        '
        Me.pbarSUB.Location = New System.Drawing.Point(25, 361)
        Me.pbarSUB.Name = "pbarSUB"
        Me.pbarSUB.Size = New System.Drawing.Size(483, 17)
        Me.pbarSUB.TabIndex = 59
        '
        'WizardPage9
        '
        Me.WizardPage9.Controls.Add(Me.Label15)
        Me.WizardPage9.Controls.Add(Me.Label14)
        Me.WizardPage9.Controls.Add(Me.Label13)
        Me.WizardPage9.Controls.Add(Me.rdServer)
        Me.WizardPage9.Controls.Add(Me.rdErp)
        Me.WizardPage9.Controls.Add(Me.rdLite)
        Me.WizardPage9.DescriptionText = "설치하실 데모용 제품을 선택해주세요."
        Me.WizardPage9.Name = "WizardPage9"
        Me.WizardPage9.Size = New System.Drawing.Size(532, 381)
        Me.WizardPage9.Text = "   데모용 제품 선택"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label15.Location = New System.Drawing.Point(45, 97)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(219, 15)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "도매 및 제조업체 재고관리 필요 업체용"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label14.Location = New System.Drawing.Point(45, 44)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(111, 15)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "도매 및 제조업체용"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label13.Location = New System.Drawing.Point(45, 147)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(115, 15)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "소규모 업체(소매)용"
        '
        'rdServer
        '
        Me.rdServer.AutoSize = True
        Me.rdServer.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rdServer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.rdServer.Location = New System.Drawing.Point(29, 75)
        Me.rdServer.Name = "rdServer"
        Me.rdServer.Size = New System.Drawing.Size(162, 21)
        Me.rdServer.TabIndex = 3
        Me.rdServer.Text = "경영박사 Server (서버)"
        '
        'rdErp
        '
        Me.rdErp.AutoSize = True
        Me.rdErp.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rdErp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.rdErp.Location = New System.Drawing.Point(29, 22)
        Me.rdErp.Name = "rdErp"
        Me.rdErp.Size = New System.Drawing.Size(106, 21)
        Me.rdErp.TabIndex = 5
        Me.rdErp.Text = "경영박사 ERP"
        '
        'rdLite
        '
        Me.rdLite.AutoSize = True
        Me.rdLite.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rdLite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.rdLite.Location = New System.Drawing.Point(29, 125)
        Me.rdLite.Name = "rdLite"
        Me.rdLite.Size = New System.Drawing.Size(160, 21)
        Me.rdLite.TabIndex = 4
        Me.rdLite.Text = "경영박사 Lite (라이트)"
        '
        'WizardPage8
        '
        Me.WizardPage8.Controls.Add(Me.lb백업자료의복구암호)
        Me.WizardPage8.Controls.Add(Me.tb백업자료의복구암호)
        Me.WizardPage8.Controls.Add(Me.lb백업자료의복구)
        Me.WizardPage8.Controls.Add(Me.bt백업자료의복구)
        Me.WizardPage8.Controls.Add(Me.ll설치자료위치변경)
        Me.WizardPage8.Controls.Add(Me.Panel16)
        Me.WizardPage8.Controls.Add(Me.ck인터넷팩스)
        Me.WizardPage8.Controls.Add(Me.gb처리연도)
        Me.WizardPage8.DescriptionText = "아래 정보가 맞으면 [설치시작] 버튼을 클릭해주세요."
        Me.WizardPage8.Name = "WizardPage8"
        Me.WizardPage8.Size = New System.Drawing.Size(532, 381)
        Me.WizardPage8.Text = "   설치정보"
        '
        'lb백업자료의복구암호
        '
        Me.lb백업자료의복구암호.AutoSize = True
        Me.lb백업자료의복구암호.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb백업자료의복구암호.Location = New System.Drawing.Point(26, 223)
        Me.lb백업자료의복구암호.Name = "lb백업자료의복구암호"
        Me.lb백업자료의복구암호.Size = New System.Drawing.Size(94, 17)
        Me.lb백업자료의복구암호.TabIndex = 75
        Me.lb백업자료의복구암호.Text = "백업패스워드: "
        Me.lb백업자료의복구암호.Visible = False
        '
        'tb백업자료의복구암호
        '
        Me.tb백업자료의복구암호.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb백업자료의복구암호.Location = New System.Drawing.Point(126, 222)
        Me.tb백업자료의복구암호.Name = "tb백업자료의복구암호"
        Me.tb백업자료의복구암호.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb백업자료의복구암호.Size = New System.Drawing.Size(265, 23)
        Me.tb백업자료의복구암호.TabIndex = 74
        Me.tb백업자료의복구암호.Visible = False
        '
        'lb백업자료의복구
        '
        Me.lb백업자료의복구.BackColor = System.Drawing.Color.Gainsboro
        Me.lb백업자료의복구.Location = New System.Drawing.Point(27, 173)
        Me.lb백업자료의복구.Name = "lb백업자료의복구"
        Me.lb백업자료의복구.Size = New System.Drawing.Size(476, 38)
        Me.lb백업자료의복구.TabIndex = 73
        Me.lb백업자료의복구.Visible = False
        '
        'bt백업자료의복구
        '
        Me.bt백업자료의복구.AutoSize = True
        Me.bt백업자료의복구.DisabledLinkColor = System.Drawing.Color.Gray
        Me.bt백업자료의복구.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt백업자료의복구.ForeColor = System.Drawing.Color.Gray
        Me.bt백업자료의복구.LinkColor = System.Drawing.Color.Gray
        Me.bt백업자료의복구.Location = New System.Drawing.Point(200, 346)
        Me.bt백업자료의복구.Name = "bt백업자료의복구"
        Me.bt백업자료의복구.Size = New System.Drawing.Size(95, 15)
        Me.bt백업자료의복구.TabIndex = 72
        Me.bt백업자료의복구.TabStop = True
        Me.bt백업자료의복구.Text = "백업자료의 복구"
        '
        'll설치자료위치변경
        '
        Me.ll설치자료위치변경.AutoSize = True
        Me.ll설치자료위치변경.DisabledLinkColor = System.Drawing.Color.Gray
        Me.ll설치자료위치변경.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ll설치자료위치변경.ForeColor = System.Drawing.Color.Gray
        Me.ll설치자료위치변경.LinkColor = System.Drawing.Color.Gray
        Me.ll설치자료위치변경.Location = New System.Drawing.Point(26, 346)
        Me.ll설치자료위치변경.Name = "ll설치자료위치변경"
        Me.ll설치자료위치변경.Size = New System.Drawing.Size(138, 15)
        Me.ll설치자료위치변경.TabIndex = 67
        Me.ll설치자료위치변경.TabStop = True
        Me.ll설치자료위치변경.Text = "설치위치, 자료위치 변경"
        Me.ll설치자료위치변경.Visible = False
        '
        'Panel16
        '
        Me.Panel16.BackgroundImage = CType(resources.GetObject("Panel16.BackgroundImage"), System.Drawing.Image)
        Me.Panel16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel16.Controls.Add(Me.Label22)
        Me.Panel16.Controls.Add(Me.lb자료위치)
        Me.Panel16.Controls.Add(Me.Label23)
        Me.Panel16.Controls.Add(Me.lb설치위치)
        Me.Panel16.Controls.Add(Me.Label24)
        Me.Panel16.Controls.Add(Me.lb데이터방식)
        Me.Panel16.Controls.Add(Me.Label25)
        Me.Panel16.Controls.Add(Me.lb선택제품)
        Me.Panel16.Location = New System.Drawing.Point(29, 22)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(474, 141)
        Me.Panel16.TabIndex = 64
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label22.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Gray
        Me.Label22.Location = New System.Drawing.Point(20, 19)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 17)
        Me.Label22.TabIndex = 55
        Me.Label22.Text = "선택제품"
        '
        'lb자료위치
        '
        Me.lb자료위치.AutoSize = True
        Me.lb자료위치.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lb자료위치.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb자료위치.ForeColor = System.Drawing.Color.Black
        Me.lb자료위치.Location = New System.Drawing.Point(131, 101)
        Me.lb자료위치.Name = "lb자료위치"
        Me.lb자료위치.Size = New System.Drawing.Size(21, 17)
        Me.lb자료위치.TabIndex = 63
        Me.lb자료위치.Text = "ex"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Gray
        Me.Label23.Location = New System.Drawing.Point(20, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 17)
        Me.Label23.TabIndex = 57
        Me.Label23.Text = "데이터 방식"
        '
        'lb설치위치
        '
        Me.lb설치위치.AutoSize = True
        Me.lb설치위치.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lb설치위치.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb설치위치.ForeColor = System.Drawing.Color.Black
        Me.lb설치위치.Location = New System.Drawing.Point(131, 74)
        Me.lb설치위치.Name = "lb설치위치"
        Me.lb설치위치.Size = New System.Drawing.Size(21, 17)
        Me.lb설치위치.TabIndex = 62
        Me.lb설치위치.Text = "ex"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label24.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Gray
        Me.Label24.Location = New System.Drawing.Point(20, 74)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 17)
        Me.Label24.TabIndex = 58
        Me.Label24.Text = "설치 위치"
        '
        'lb데이터방식
        '
        Me.lb데이터방식.AutoSize = True
        Me.lb데이터방식.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lb데이터방식.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb데이터방식.ForeColor = System.Drawing.Color.Black
        Me.lb데이터방식.Location = New System.Drawing.Point(131, 48)
        Me.lb데이터방식.Name = "lb데이터방식"
        Me.lb데이터방식.Size = New System.Drawing.Size(21, 17)
        Me.lb데이터방식.TabIndex = 61
        Me.lb데이터방식.Text = "ex"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label25.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.Location = New System.Drawing.Point(20, 101)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 17)
        Me.Label25.TabIndex = 59
        Me.Label25.Text = "자료 위치"
        '
        'lb선택제품
        '
        Me.lb선택제품.AutoSize = True
        Me.lb선택제품.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lb선택제품.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb선택제품.ForeColor = System.Drawing.Color.Black
        Me.lb선택제품.Location = New System.Drawing.Point(131, 19)
        Me.lb선택제품.Name = "lb선택제품"
        Me.lb선택제품.Size = New System.Drawing.Size(21, 17)
        Me.lb선택제품.TabIndex = 60
        Me.lb선택제품.Text = "ex"
        '
        'ck인터넷팩스
        '
        Me.ck인터넷팩스.AutoSize = True
        Me.ck인터넷팩스.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck인터넷팩스.Location = New System.Drawing.Point(327, 345)
        Me.ck인터넷팩스.Name = "ck인터넷팩스"
        Me.ck인터넷팩스.Size = New System.Drawing.Size(168, 19)
        Me.ck인터넷팩스.TabIndex = 53
        Me.ck인터넷팩스.Text = "인터넷팩스 추가설치 (VIP)"
        Me.ck인터넷팩스.UseVisualStyleBackColor = True
        '
        'gb처리연도
        '
        Me.gb처리연도.Controls.Add(Me.Label26)
        Me.gb처리연도.Controls.Add(Me.tbYear)
        Me.gb처리연도.Location = New System.Drawing.Point(319, 263)
        Me.gb처리연도.Name = "gb처리연도"
        Me.gb처리연도.Size = New System.Drawing.Size(184, 56)
        Me.gb처리연도.TabIndex = 66
        Me.gb처리연도.TabStop = False
        Me.gb처리연도.Text = "처리시작년도"
        Me.gb처리연도.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(82, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 12)
        Me.Label26.TabIndex = 26
        Me.Label26.Text = "년도 부터"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbYear
        '
        Me.tbYear.AutoSize = True
        Me.tbYear.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear.Location = New System.Drawing.Point(8, 19)
        Me.tbYear.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.tbYear.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.tbYear.Name = "tbYear"
        Me.tbYear.ReadOnly = True
        Me.tbYear.Size = New System.Drawing.Size(65, 29)
        Me.tbYear.TabIndex = 25
        Me.tbYear.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'WizardPage7
        '
        Me.WizardPage7.Controls.Add(Me.Panel44)
        Me.WizardPage7.DescriptionText = "데이터베이스의 경로를 지정해 주세요."
        Me.WizardPage7.Name = "WizardPage7"
        Me.WizardPage7.Size = New System.Drawing.Size(532, 381)
        Me.WizardPage7.Text = "   데이터베이스(MDB 설치)"
        '
        'Panel44
        '
        Me.Panel44.Controls.Add(Me.lbMDB폴더)
        Me.Panel44.Controls.Add(Me.LinkLabel2)
        Me.Panel44.Controls.Add(Me.btMDB폴더)
        Me.Panel44.Controls.Add(Me.LinkLabel1)
        Me.Panel44.Controls.Add(Me.Label7)
        Me.Panel44.Controls.Add(Me.Label21)
        Me.Panel44.Controls.Add(Me.Label8)
        Me.Panel44.Location = New System.Drawing.Point(5, 3)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(527, 157)
        Me.Panel44.TabIndex = 38
        Me.Panel44.Visible = False
        '
        'lbMDB폴더
        '
        Me.lbMDB폴더.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbMDB폴더.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbMDB폴더.Location = New System.Drawing.Point(40, 43)
        Me.lbMDB폴더.Name = "lbMDB폴더"
        Me.lbMDB폴더.Size = New System.Drawing.Size(385, 23)
        Me.lbMDB폴더.TabIndex = 30
        Me.lbMDB폴더.Text = "C:\LormeLia"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Enabled = False
        Me.LinkLabel2.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LinkLabel2.LinkColor = System.Drawing.Color.DarkRed
        Me.LinkLabel2.Location = New System.Drawing.Point(277, 99)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(43, 17)
        Me.LinkLabel2.TabIndex = 37
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "LormeLia"
        '
        'btMDB폴더
        '
        Me.btMDB폴더.AutoSize = True
        Me.btMDB폴더.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btMDB폴더.Location = New System.Drawing.Point(431, 42)
        Me.btMDB폴더.Name = "btMDB폴더"
        Me.btMDB폴더.Size = New System.Drawing.Size(74, 25)
        Me.btMDB폴더.TabIndex = 28
        Me.btMDB폴더.Text = "찾기"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Enabled = False
        Me.LinkLabel1.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.DarkRed
        Me.LinkLabel1.Location = New System.Drawing.Point(185, 99)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(74, 17)
        Me.LinkLabel1.TabIndex = 36
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "메인pc이름"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label7.Location = New System.Drawing.Point(37, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 17)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "폴더 경로:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label21.Location = New System.Drawing.Point(57, 99)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(277, 17)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "랜클라이언트용: \\                 \         \"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label8.Location = New System.Drawing.Point(37, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(209, 17)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "예) 1인용 혹은 서버용: C\LormeLia\"
        '
        'WizardPage6
        '
        Me.WizardPage6.Controls.Add(Me.Panel33)
        Me.WizardPage6.DescriptionText = "서버이름, DB이름, 사용자명, 패스워드를 입력해주세요."
        Me.WizardPage6.Name = "WizardPage6"
        Me.WizardPage6.Size = New System.Drawing.Size(532, 381)
        Me.WizardPage6.Text = "   데이터베이스(MS-Sql 설치)"
        '
        'Panel33
        '
        Me.Panel33.Controls.Add(Me.Label9)
        Me.Panel33.Controls.Add(Me.Label12)
        Me.Panel33.Controls.Add(Me.Label11)
        Me.Panel33.Controls.Add(Me.Label10)
        Me.Panel33.Controls.Add(Me.tb패스워드)
        Me.Panel33.Controls.Add(Me.tb데이타베이스)
        Me.Panel33.Controls.Add(Me.cb클라우드)
        Me.Panel33.Controls.Add(Me.tb아이디)
        Me.Panel33.Controls.Add(Me.tb데이타소스)
        Me.Panel33.Location = New System.Drawing.Point(3, 3)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(526, 176)
        Me.Panel33.TabIndex = 58
        Me.Panel33.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label9.Location = New System.Drawing.Point(29, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 17)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "서버 이름:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label12.Location = New System.Drawing.Point(32, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 17)
        Me.Label12.TabIndex = 57
        Me.Label12.Text = "패스워드: "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label11.Location = New System.Drawing.Point(33, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 17)
        Me.Label11.TabIndex = 56
        Me.Label11.Text = "사용자명: "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.Location = New System.Drawing.Point(38, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 17)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "DB 이름:"
        '
        'tb패스워드
        '
        Me.tb패스워드.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb패스워드.Location = New System.Drawing.Point(113, 103)
        Me.tb패스워드.Name = "tb패스워드"
        Me.tb패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb패스워드.Size = New System.Drawing.Size(284, 23)
        Me.tb패스워드.TabIndex = 5
        '
        'tb데이타베이스
        '
        Me.tb데이타베이스.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb데이타베이스.Location = New System.Drawing.Point(113, 47)
        Me.tb데이타베이스.Name = "tb데이타베이스"
        Me.tb데이타베이스.Size = New System.Drawing.Size(284, 23)
        Me.tb데이타베이스.TabIndex = 3
        Me.tb데이타베이스.Text = "Database"
        '
        'cb클라우드
        '
        Me.cb클라우드.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb클라우드.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb클라우드.Items.AddRange(New Object() {"직접입력", "클라우드1", "클라우드2", "클라우드3", "클라우드4", "클라우드5", "클라우드6", "클라우드7", "클라우드8", "클라우드9", "클라우드10"})
        Me.cb클라우드.Location = New System.Drawing.Point(403, 21)
        Me.cb클라우드.Name = "cb클라우드"
        Me.cb클라우드.Size = New System.Drawing.Size(92, 23)
        Me.cb클라우드.TabIndex = 53
        '
        'tb아이디
        '
        Me.tb아이디.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb아이디.Location = New System.Drawing.Point(113, 75)
        Me.tb아이디.Name = "tb아이디"
        Me.tb아이디.Size = New System.Drawing.Size(284, 23)
        Me.tb아이디.TabIndex = 4
        Me.tb아이디.Text = "id"
        '
        'tb데이타소스
        '
        Me.tb데이타소스.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb데이타소스.Location = New System.Drawing.Point(113, 20)
        Me.tb데이타소스.Name = "tb데이타소스"
        Me.tb데이타소스.Size = New System.Drawing.Size(284, 23)
        Me.tb데이타소스.TabIndex = 2
        Me.tb데이타소스.Text = "Server"
        '
        'WizardPage5
        '
        Me.WizardPage5.Controls.Add(Me.Label20)
        Me.WizardPage5.Controls.Add(Me.Label17)
        Me.WizardPage5.Controls.Add(Me.Label16)
        Me.WizardPage5.Controls.Add(Me.rdMSSQL)
        Me.WizardPage5.Controls.Add(Me.rdMDB)
        Me.WizardPage5.DescriptionText = "사용 원하시는 데이터베이트 방식을 선택해주세요."
        Me.WizardPage5.Name = "WizardPage5"
        Me.WizardPage5.Size = New System.Drawing.Size(532, 381)
        Me.WizardPage5.Text = "   데이터베이스 선택"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label20.Location = New System.Drawing.Point(46, 131)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(344, 15)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "MS-SQL Server 프로그램이 설치 및 셋팅이 되어있어야 합니다."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label17.Location = New System.Drawing.Point(46, 49)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(260, 15)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "1인용으로 적합한 방식입니다. 기본제공됩니다."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label16.Location = New System.Drawing.Point(46, 113)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(293, 15)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "1인용 혹은 다중사용자에서 좋은 성능을 발휘 합니다."
        '
        'rdMSSQL
        '
        Me.rdMSSQL.AutoSize = True
        Me.rdMSSQL.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rdMSSQL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.rdMSSQL.Location = New System.Drawing.Point(29, 89)
        Me.rdMSSQL.Name = "rdMSSQL"
        Me.rdMSSQL.Size = New System.Drawing.Size(75, 21)
        Me.rdMSSQL.TabIndex = 1
        Me.rdMSSQL.Text = "MS-SQL"
        '
        'rdMDB
        '
        Me.rdMDB.AutoSize = True
        Me.rdMDB.Checked = True
        Me.rdMDB.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rdMDB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.rdMDB.Location = New System.Drawing.Point(29, 25)
        Me.rdMDB.Name = "rdMDB"
        Me.rdMDB.Size = New System.Drawing.Size(106, 21)
        Me.rdMDB.TabIndex = 0
        Me.rdMDB.TabStop = True
        Me.rdMDB.Text = "액세스(MDB)"
        '
        'WizardPage4
        '
        Me.WizardPage4.Controls.Add(Me.Panel22)
        Me.WizardPage4.Controls.Add(Me.llb제품전환)
        Me.WizardPage4.Controls.Add(Me.Label19)
        Me.WizardPage4.DescriptionText = "USB키락 연결 후 아래 제품을 선택해주세요."
        Me.WizardPage4.Name = "WizardPage4"
        Me.WizardPage4.Size = New System.Drawing.Size(532, 381)
        Me.WizardPage4.Text = "   키락용 제품 선택 "
        Me.WizardPage4.Visible = False
        '
        'Panel22
        '
        Me.Panel22.BackgroundImage = CType(resources.GetObject("Panel22.BackgroundImage"), System.Drawing.Image)
        Me.Panel22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel22.Controls.Add(Me.Panel12)
        Me.Panel22.Controls.Add(Me.Panel13)
        Me.Panel22.Controls.Add(Me.Panel9)
        Me.Panel22.Controls.Add(Me.rd서버)
        Me.Panel22.Controls.Add(Me.rd2007)
        Me.Panel22.Controls.Add(Me.rd라이트)
        Me.Panel22.Location = New System.Drawing.Point(16, 37)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(502, 167)
        Me.Panel22.TabIndex = 122
        Me.Panel22.Visible = False
        '
        'Panel12
        '
        Me.Panel12.BackgroundImage = CType(resources.GetObject("Panel12.BackgroundImage"), System.Drawing.Image)
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel12.Location = New System.Drawing.Point(186, 59)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(136, 86)
        Me.Panel12.TabIndex = 120
        '
        'Panel13
        '
        Me.Panel13.BackgroundImage = CType(resources.GetObject("Panel13.BackgroundImage"), System.Drawing.Image)
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel13.Location = New System.Drawing.Point(337, 59)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(136, 86)
        Me.Panel13.TabIndex = 121
        '
        'Panel9
        '
        Me.Panel9.BackgroundImage = CType(resources.GetObject("Panel9.BackgroundImage"), System.Drawing.Image)
        Me.Panel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel9.Location = New System.Drawing.Point(32, 59)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(136, 86)
        Me.Panel9.TabIndex = 119
        '
        'rd서버
        '
        Me.rd서버.AutoSize = True
        Me.rd서버.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.rd서버.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd서버.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rd서버.Location = New System.Drawing.Point(205, 17)
        Me.rd서버.Name = "rd서버"
        Me.rd서버.Size = New System.Drawing.Size(100, 21)
        Me.rd서버.TabIndex = 0
        Me.rd서버.Text = "서버(Server)"
        Me.rd서버.UseVisualStyleBackColor = False
        '
        'rd2007
        '
        Me.rd2007.AutoSize = True
        Me.rd2007.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.rd2007.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd2007.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rd2007.Location = New System.Drawing.Point(74, 17)
        Me.rd2007.Name = "rd2007"
        Me.rd2007.Size = New System.Drawing.Size(58, 21)
        Me.rd2007.TabIndex = 2
        Me.rd2007.Text = "2012"
        Me.rd2007.UseVisualStyleBackColor = False
        '
        'rd라이트
        '
        Me.rd라이트.AutoSize = True
        Me.rd라이트.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.rd라이트.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd라이트.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rd라이트.Location = New System.Drawing.Point(364, 17)
        Me.rd라이트.Name = "rd라이트"
        Me.rd라이트.Size = New System.Drawing.Size(98, 21)
        Me.rd라이트.TabIndex = 1
        Me.rd라이트.Text = "라이트(Lite)"
        Me.rd라이트.UseVisualStyleBackColor = False
        '
        'llb제품전환
        '
        Me.llb제품전환.AutoSize = True
        Me.llb제품전환.DisabledLinkColor = System.Drawing.Color.Gray
        Me.llb제품전환.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.llb제품전환.ForeColor = System.Drawing.Color.Gray
        Me.llb제품전환.LinkColor = System.Drawing.Color.Gray
        Me.llb제품전환.Location = New System.Drawing.Point(34, 352)
        Me.llb제품전환.Name = "llb제품전환"
        Me.llb제품전환.Size = New System.Drawing.Size(131, 15)
        Me.llb제품전환.TabIndex = 118
        Me.llb제품전환.TabStop = True
        Me.llb제품전환.Text = "제품번호인증방식 전환"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label19.Location = New System.Drawing.Point(159, 218)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(330, 17)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "※ 키락제품을 USB포트에 연결후 제품을 선택해주세요."
        '
        'WizardPage3
        '
        Me.WizardPage3.Controls.Add(Me.Panel11)
        Me.WizardPage3.DescriptionText = "프로그램이 설치될 폴더를 지정해주세요."
        Me.WizardPage3.Name = "WizardPage3"
        Me.WizardPage3.Size = New System.Drawing.Size(532, 381)
        Me.WizardPage3.Text = "   프로그램 설치 폴더"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label5)
        Me.Panel11.Controls.Add(Me.Label6)
        Me.Panel11.Controls.Add(Me.bt백업폴더)
        Me.Panel11.Controls.Add(Me.lb설치폴더)
        Me.Panel11.Location = New System.Drawing.Point(3, 3)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(526, 180)
        Me.Panel11.TabIndex = 33
        Me.Panel11.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(37, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 17)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "폴더 경로:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.Location = New System.Drawing.Point(37, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 17)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "예) C:\LormeLia\"
        '
        'bt백업폴더
        '
        Me.bt백업폴더.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt백업폴더.Location = New System.Drawing.Point(431, 43)
        Me.bt백업폴더.Name = "bt백업폴더"
        Me.bt백업폴더.Size = New System.Drawing.Size(74, 23)
        Me.bt백업폴더.TabIndex = 28
        Me.bt백업폴더.Text = "찾기"
        '
        'lb설치폴더
        '
        Me.lb설치폴더.BackColor = System.Drawing.Color.White
        Me.lb설치폴더.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb설치폴더.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb설치폴더.Location = New System.Drawing.Point(40, 43)
        Me.lb설치폴더.Name = "lb설치폴더"
        Me.lb설치폴더.ReadOnly = True
        Me.lb설치폴더.Size = New System.Drawing.Size(385, 23)
        Me.lb설치폴더.TabIndex = 30
        Me.lb설치폴더.Text = "C:\LormeLia"
        '
        'WizardPage2
        '
        Me.WizardPage2.Controls.Add(Me.pn제품선택2)
        Me.WizardPage2.Controls.Add(Me.PictureBox3)
        Me.WizardPage2.Controls.Add(Me.llb키락전환)
        Me.WizardPage2.Controls.Add(Me.pn제품선택1)
        Me.WizardPage2.Controls.Add(Me.rd경영박사ERP)
        Me.WizardPage2.Controls.Add(Me.rd경영박사ERP클라이언트)
        Me.WizardPage2.Controls.Add(Me.Label1)
        Me.WizardPage2.DescriptionText = "설치 원하시는 제품을 선택해 주세요."
        Me.WizardPage2.Name = "WizardPage2"
        Me.WizardPage2.Size = New System.Drawing.Size(532, 381)
        Me.WizardPage2.Text = "   제품 선택"
        '
        'pn제품선택2
        '
        Me.pn제품선택2.Controls.Add(Me.rb사업번호)
        Me.pn제품선택2.Controls.Add(Me.tb사업번호3)
        Me.pn제품선택2.Controls.Add(Me.Label3)
        Me.pn제품선택2.Controls.Add(Me.lb상호명)
        Me.pn제품선택2.Controls.Add(Me.Label18)
        Me.pn제품선택2.Controls.Add(Me.cb개인)
        Me.pn제품선택2.Controls.Add(Me.tb사업번호2)
        Me.pn제품선택2.Controls.Add(Me.tb사업번호1)
        Me.pn제품선택2.Controls.Add(Me.tb상호)
        Me.pn제품선택2.Controls.Add(Me.rb개인)
        Me.pn제품선택2.Location = New System.Drawing.Point(29, 156)
        Me.pn제품선택2.Name = "pn제품선택2"
        Me.pn제품선택2.Size = New System.Drawing.Size(272, 130)
        Me.pn제품선택2.TabIndex = 1
        Me.pn제품선택2.Visible = False
        '
        'rb사업번호
        '
        Me.rb사업번호.AutoSize = True
        Me.rb사업번호.BackColor = System.Drawing.Color.Transparent
        Me.rb사업번호.Checked = True
        Me.rb사업번호.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb사업번호.Location = New System.Drawing.Point(8, 3)
        Me.rb사업번호.Name = "rb사업번호"
        Me.rb사업번호.Size = New System.Drawing.Size(91, 21)
        Me.rb사업번호.TabIndex = 4
        Me.rb사업번호.TabStop = True
        Me.rb사업번호.Text = "사업자번호"
        Me.rb사업번호.UseVisualStyleBackColor = False
        '
        'tb사업번호3
        '
        Me.tb사업번호3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업번호3.Location = New System.Drawing.Point(176, 30)
        Me.tb사업번호3.Name = "tb사업번호3"
        Me.tb사업번호3.Size = New System.Drawing.Size(75, 21)
        Me.tb사업번호3.TabIndex = 2
        Me.tb사업번호3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(73, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "-"
        '
        'lb상호명
        '
        Me.lb상호명.AutoSize = True
        Me.lb상호명.BackColor = System.Drawing.Color.Transparent
        Me.lb상호명.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb상호명.ForeColor = System.Drawing.Color.Black
        Me.lb상호명.Location = New System.Drawing.Point(5, 70)
        Me.lb상호명.Name = "lb상호명"
        Me.lb상호명.Size = New System.Drawing.Size(50, 17)
        Me.lb상호명.TabIndex = 8
        Me.lb상호명.Text = "상호명:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(157, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 17)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "-"
        '
        'cb개인
        '
        Me.cb개인.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb개인.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb개인.FormattingEnabled = True
        Me.cb개인.Items.AddRange(New Object() {"010", "011", "017", "018", "019"})
        Me.cb개인.Location = New System.Drawing.Point(8, 30)
        Me.cb개인.Name = "cb개인"
        Me.cb개인.Size = New System.Drawing.Size(55, 23)
        Me.cb개인.TabIndex = 2
        Me.cb개인.Visible = False
        '
        'tb사업번호2
        '
        Me.tb사업번호2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업번호2.Location = New System.Drawing.Point(92, 30)
        Me.tb사업번호2.Name = "tb사업번호2"
        Me.tb사업번호2.Size = New System.Drawing.Size(59, 21)
        Me.tb사업번호2.TabIndex = 1
        Me.tb사업번호2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tb사업번호1
        '
        Me.tb사업번호1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업번호1.Location = New System.Drawing.Point(8, 30)
        Me.tb사업번호1.Name = "tb사업번호1"
        Me.tb사업번호1.Size = New System.Drawing.Size(59, 21)
        Me.tb사업번호1.TabIndex = 0
        Me.tb사업번호1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tb상호
        '
        Me.tb상호.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb상호.Location = New System.Drawing.Point(8, 90)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.Size = New System.Drawing.Size(243, 21)
        Me.tb상호.TabIndex = 3
        '
        'rb개인
        '
        Me.rb개인.AutoSize = True
        Me.rb개인.BackColor = System.Drawing.Color.Transparent
        Me.rb개인.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb개인.Location = New System.Drawing.Point(115, 3)
        Me.rb개인.Name = "rb개인"
        Me.rb개인.Size = New System.Drawing.Size(99, 21)
        Me.rb개인.TabIndex = 5
        Me.rb개인.Text = "개인(휴대폰)"
        Me.rb개인.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(29, 66)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(321, 15)
        Me.PictureBox3.TabIndex = 118
        Me.PictureBox3.TabStop = False
        '
        'llb키락전환
        '
        Me.llb키락전환.AutoSize = True
        Me.llb키락전환.DisabledLinkColor = System.Drawing.Color.Gray
        Me.llb키락전환.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.llb키락전환.ForeColor = System.Drawing.Color.Gray
        Me.llb키락전환.LinkColor = System.Drawing.Color.Gray
        Me.llb키락전환.Location = New System.Drawing.Point(34, 352)
        Me.llb키락전환.Name = "llb키락전환"
        Me.llb키락전환.Size = New System.Drawing.Size(127, 15)
        Me.llb키락전환.TabIndex = 3
        Me.llb키락전환.TabStop = True
        Me.llb키락전환.Text = "키락인증(구방식) 전환"
        '
        'pn제품선택1
        '
        Me.pn제품선택1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pn제품선택1.Controls.Add(Me.tb제품번호1)
        Me.pn제품선택1.Controls.Add(Me.bt제품번호도움말)
        Me.pn제품선택1.Controls.Add(Me.tb제품번호2)
        Me.pn제품선택1.Controls.Add(Me.tb제품번호3)
        Me.pn제품선택1.Controls.Add(Me.lb제품번호)
        Me.pn제품선택1.Location = New System.Drawing.Point(29, 83)
        Me.pn제품선택1.Name = "pn제품선택1"
        Me.pn제품선택1.Size = New System.Drawing.Size(272, 91)
        Me.pn제품선택1.TabIndex = 0
        Me.pn제품선택1.Visible = False
        '
        'tb제품번호1
        '
        Me.tb제품번호1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb제품번호1.Location = New System.Drawing.Point(8, 36)
        Me.tb제품번호1.MaxLength = 4
        Me.tb제품번호1.Name = "tb제품번호1"
        Me.tb제품번호1.Size = New System.Drawing.Size(77, 21)
        Me.tb제품번호1.TabIndex = 2
        Me.tb제품번호1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bt제품번호도움말
        '
        Me.bt제품번호도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt제품번호도움말.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt제품번호도움말.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.bt제품번호도움말.FlatAppearance.BorderSize = 0
        Me.bt제품번호도움말.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.bt제품번호도움말.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.bt제품번호도움말.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt제품번호도움말.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt제품번호도움말.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt제품번호도움말.Image = CType(resources.GetObject("bt제품번호도움말.Image"), System.Drawing.Image)
        Me.bt제품번호도움말.Location = New System.Drawing.Point(128, 8)
        Me.bt제품번호도움말.Name = "bt제품번호도움말"
        Me.bt제품번호도움말.Size = New System.Drawing.Size(35, 27)
        Me.bt제품번호도움말.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.bt제품번호도움말, "제품번호 보는방법")
        Me.bt제품번호도움말.UseVisualStyleBackColor = False
        '
        'tb제품번호2
        '
        Me.tb제품번호2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb제품번호2.Location = New System.Drawing.Point(91, 36)
        Me.tb제품번호2.MaxLength = 4
        Me.tb제품번호2.Name = "tb제품번호2"
        Me.tb제품번호2.Size = New System.Drawing.Size(77, 21)
        Me.tb제품번호2.TabIndex = 3
        Me.tb제품번호2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tb제품번호3
        '
        Me.tb제품번호3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb제품번호3.Location = New System.Drawing.Point(174, 36)
        Me.tb제품번호3.MaxLength = 4
        Me.tb제품번호3.Name = "tb제품번호3"
        Me.tb제품번호3.Size = New System.Drawing.Size(77, 21)
        Me.tb제품번호3.TabIndex = 4
        Me.tb제품번호3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb제품번호
        '
        Me.lb제품번호.AutoSize = True
        Me.lb제품번호.BackColor = System.Drawing.Color.Transparent
        Me.lb제품번호.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb제품번호.ForeColor = System.Drawing.Color.Black
        Me.lb제품번호.Location = New System.Drawing.Point(5, 13)
        Me.lb제품번호.Name = "lb제품번호"
        Me.lb제품번호.Size = New System.Drawing.Size(116, 17)
        Me.lb제품번호.TabIndex = 0
        Me.lb제품번호.Text = "제품번호 (12자리):"
        '
        'rd경영박사ERP
        '
        Me.rd경영박사ERP.AutoSize = True
        Me.rd경영박사ERP.BackColor = System.Drawing.Color.Transparent
        Me.rd경영박사ERP.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd경영박사ERP.Location = New System.Drawing.Point(37, 23)
        Me.rd경영박사ERP.Name = "rd경영박사ERP"
        Me.rd경영박사ERP.Size = New System.Drawing.Size(134, 21)
        Me.rd경영박사ERP.TabIndex = 4
        Me.rd경영박사ERP.Text = "1인용 혹은 서버용"
        Me.rd경영박사ERP.UseVisualStyleBackColor = False
        '
        'rd경영박사ERP클라이언트
        '
        Me.rd경영박사ERP클라이언트.AutoSize = True
        Me.rd경영박사ERP클라이언트.BackColor = System.Drawing.Color.Transparent
        Me.rd경영박사ERP클라이언트.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd경영박사ERP클라이언트.Location = New System.Drawing.Point(202, 23)
        Me.rd경영박사ERP클라이언트.Name = "rd경영박사ERP클라이언트"
        Me.rd경영박사ERP클라이언트.Size = New System.Drawing.Size(122, 21)
        Me.rd경영박사ERP클라이언트.TabIndex = 5
        Me.rd경영박사ERP클라이언트.Text = "랜 클라이언트용"
        Me.rd경영박사ERP클라이언트.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(53, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "(ERP/Lite/Server)"
        '
        'CompletionWizardPage1
        '
        Me.CompletionWizardPage1.AllowNext = False
        Me.CompletionWizardPage1.Controls.Add(Me.Label27)
        Me.CompletionWizardPage1.FinishText = "경영박사 설치가 성공적으로 완료되었습니다."
        Me.CompletionWizardPage1.Name = "CompletionWizardPage1"
        Me.CompletionWizardPage1.ProceedText = "설치 프로그램을 마치려면 [마침] 버튼을 눌러 주세요."
        Me.CompletionWizardPage1.Size = New System.Drawing.Size(347, 391)
        Me.CompletionWizardPage1.Text = "설치 완료"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.White
        Me.Label27.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label27.Location = New System.Drawing.Point(0, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(198, 15)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "바탕화면의 경영박사를 실행하세요."
        '
        'WizardPage1
        '
        Me.WizardPage1.Controls.Add(Me.Panel55)
        Me.WizardPage1.DescriptionText = "소프트웨어를 사용하시려면 [동의함]에 클릭해 주세요."
        Me.WizardPage1.Name = "WizardPage1"
        Me.WizardPage1.Size = New System.Drawing.Size(532, 381)
        Me.WizardPage1.Text = "   약관동의"
        '
        'Panel55
        '
        Me.Panel55.Controls.Add(Me.rd동의안함)
        Me.Panel55.Controls.Add(Me.rd동의함)
        Me.Panel55.Controls.Add(Me.tb약관)
        Me.Panel55.Location = New System.Drawing.Point(0, 0)
        Me.Panel55.Name = "Panel55"
        Me.Panel55.Size = New System.Drawing.Size(531, 380)
        Me.Panel55.TabIndex = 12
        Me.Panel55.Visible = False
        '
        'rd동의안함
        '
        Me.rd동의안함.Checked = True
        Me.rd동의안함.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd동의안함.Location = New System.Drawing.Point(17, 268)
        Me.rd동의안함.Name = "rd동의안함"
        Me.rd동의안함.Size = New System.Drawing.Size(116, 24)
        Me.rd동의안함.TabIndex = 23
        Me.rd동의안함.TabStop = True
        Me.rd동의안함.Text = "동의 안 함"
        '
        'rd동의함
        '
        Me.rd동의함.BackColor = System.Drawing.Color.Transparent
        Me.rd동의함.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd동의함.Location = New System.Drawing.Point(17, 247)
        Me.rd동의함.Name = "rd동의함"
        Me.rd동의함.Size = New System.Drawing.Size(104, 24)
        Me.rd동의함.TabIndex = 21
        Me.rd동의함.Text = "동의함(&A)"
        Me.rd동의함.UseVisualStyleBackColor = False
        '
        'tb약관
        '
        Me.tb약관.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb약관.Location = New System.Drawing.Point(17, 15)
        Me.tb약관.Multiline = True
        Me.tb약관.Name = "tb약관"
        Me.tb약관.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb약관.Size = New System.Drawing.Size(491, 226)
        Me.tb약관.TabIndex = 20
        '
        'WelcomeWizardPage1
        '
        Me.WelcomeWizardPage1.Controls.Add(Me.Label4)
        Me.WelcomeWizardPage1.Controls.Add(Me.Label2)
        Me.WelcomeWizardPage1.Controls.Add(Me.Panel14)
        Me.WelcomeWizardPage1.Controls.Add(Me.Panel10)
        Me.WelcomeWizardPage1.IntroductionText = ""
        Me.WelcomeWizardPage1.Name = "WelcomeWizardPage1"
        Me.WelcomeWizardPage1.ProceedText = ""
        Me.WelcomeWizardPage1.Size = New System.Drawing.Size(347, 391)
        Me.WelcomeWizardPage1.Text = "경영박사 설치를 시작합니다."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(248, 15)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "USB키락 사용시 키락 연결 후 진행해 주세요."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(206, 15)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "설치 원하시는 제품을 선택해 주세요."
        '
        'Panel14
        '
        Me.Panel14.AllowDrop = True
        Me.Panel14.BackColor = System.Drawing.Color.Transparent
        Me.Panel14.BackgroundImage = CType(resources.GetObject("Panel14.BackgroundImage"), System.Drawing.Image)
        Me.Panel14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel14.Controls.Add(Me.btnDemo)
        Me.Panel14.Controls.Add(Me.btn경영박사설치)
        Me.Panel14.Controls.Add(Me.btnCloudServer)
        Me.Panel14.Controls.Add(Me.rdDemo)
        Me.Panel14.Controls.Add(Me.rdCloudServer)
        Me.Panel14.Controls.Add(Me.rd경영박사설치)
        Me.Panel14.Location = New System.Drawing.Point(1, 46)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(343, 331)
        Me.Panel14.TabIndex = 23
        '
        'btnDemo
        '
        Me.btnDemo.BackColor = System.Drawing.Color.White
        Me.btnDemo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnDemo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.btnDemo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.btnDemo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDemo.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnDemo.Location = New System.Drawing.Point(91, 254)
        Me.btnDemo.Name = "btnDemo"
        Me.btnDemo.Size = New System.Drawing.Size(232, 51)
        Me.btnDemo.TabIndex = 21
        Me.btnDemo.Text = "   체험용(데모) 프로그램"
        Me.btnDemo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDemo.UseVisualStyleBackColor = False
        '
        'btn경영박사설치
        '
        Me.btn경영박사설치.BackColor = System.Drawing.Color.White
        Me.btn경영박사설치.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btn경영박사설치.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.btn경영박사설치.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.btn경영박사설치.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn경영박사설치.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn경영박사설치.ForeColor = System.Drawing.Color.Black
        Me.btn경영박사설치.Location = New System.Drawing.Point(91, 23)
        Me.btn경영박사설치.Name = "btn경영박사설치"
        Me.btn경영박사설치.Size = New System.Drawing.Size(232, 51)
        Me.btn경영박사설치.TabIndex = 22
        Me.btn경영박사설치.Text = "   통합 설치(Setup) 프로그램"
        Me.btn경영박사설치.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn경영박사설치.UseVisualStyleBackColor = False
        '
        'btnCloudServer
        '
        Me.btnCloudServer.BackColor = System.Drawing.Color.White
        Me.btnCloudServer.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnCloudServer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.btnCloudServer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.btnCloudServer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloudServer.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCloudServer.Location = New System.Drawing.Point(91, 120)
        Me.btnCloudServer.Name = "btnCloudServer"
        Me.btnCloudServer.Size = New System.Drawing.Size(232, 51)
        Me.btnCloudServer.TabIndex = 20
        Me.btnCloudServer.Text = "   ADB/클라우드 (임대형서버)"
        Me.btnCloudServer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloudServer.UseVisualStyleBackColor = False
        '
        'rdDemo
        '
        Me.rdDemo.AutoSize = True
        Me.rdDemo.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rdDemo.ForeColor = System.Drawing.Color.Black
        Me.rdDemo.Location = New System.Drawing.Point(318, 323)
        Me.rdDemo.Name = "rdDemo"
        Me.rdDemo.Size = New System.Drawing.Size(14, 13)
        Me.rdDemo.TabIndex = 11
        Me.rdDemo.Visible = False
        '
        'rdCloudServer
        '
        Me.rdCloudServer.AutoSize = True
        Me.rdCloudServer.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rdCloudServer.ForeColor = System.Drawing.Color.Black
        Me.rdCloudServer.Location = New System.Drawing.Point(298, 323)
        Me.rdCloudServer.Name = "rdCloudServer"
        Me.rdCloudServer.Size = New System.Drawing.Size(14, 13)
        Me.rdCloudServer.TabIndex = 12
        Me.rdCloudServer.Visible = False
        '
        'rd경영박사설치
        '
        Me.rd경영박사설치.AutoSize = True
        Me.rd경영박사설치.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd경영박사설치.ForeColor = System.Drawing.Color.Black
        Me.rd경영박사설치.Location = New System.Drawing.Point(278, 323)
        Me.rd경영박사설치.Name = "rd경영박사설치"
        Me.rd경영박사설치.Size = New System.Drawing.Size(14, 13)
        Me.rd경영박사설치.TabIndex = 13
        Me.rd경영박사설치.Visible = False
        '
        'Panel10
        '
        Me.Panel10.Location = New System.Drawing.Point(-199, 136)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(182, 99)
        Me.Panel10.TabIndex = 1
        '
        'WizardControl1
        '
        Me.WizardControl1.Appearance.AeroWizardTitle.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.WizardControl1.Appearance.AeroWizardTitle.Options.UseFont = True
        Me.WizardControl1.Appearance.ExteriorPage.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.WizardControl1.Appearance.ExteriorPage.Options.UseFont = True
        Me.WizardControl1.Appearance.ExteriorPageTitle.Font = New System.Drawing.Font("맑은 고딕", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.WizardControl1.Appearance.ExteriorPageTitle.Options.UseFont = True
        Me.WizardControl1.Appearance.Page.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.WizardControl1.Appearance.Page.ForeColor = System.Drawing.Color.White
        Me.WizardControl1.Appearance.Page.Options.UseFont = True
        Me.WizardControl1.Appearance.Page.Options.UseForeColor = True
        Me.WizardControl1.Appearance.PageTitle.Font = New System.Drawing.Font("맑은 고딕", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.WizardControl1.Appearance.PageTitle.ForeColor = System.Drawing.Color.White
        Me.WizardControl1.Appearance.PageTitle.Image = CType(resources.GetObject("WizardControl1.Appearance.PageTitle.Image"), System.Drawing.Image)
        Me.WizardControl1.Appearance.PageTitle.Options.UseFont = True
        Me.WizardControl1.Appearance.PageTitle.Options.UseForeColor = True
        Me.WizardControl1.Appearance.PageTitle.Options.UseImage = True
        Me.WizardControl1.CancelText = "취소"
        Me.WizardControl1.Controls.Add(Me.WelcomeWizardPage1)
        Me.WizardControl1.Controls.Add(Me.WizardPage1)
        Me.WizardControl1.Controls.Add(Me.CompletionWizardPage1)
        Me.WizardControl1.Controls.Add(Me.WizardPage2)
        Me.WizardControl1.Controls.Add(Me.WizardPage3)
        Me.WizardControl1.Controls.Add(Me.WizardPage4)
        Me.WizardControl1.Controls.Add(Me.WizardPage5)
        Me.WizardControl1.Controls.Add(Me.WizardPage6)
        Me.WizardControl1.Controls.Add(Me.WizardPage7)
        Me.WizardControl1.Controls.Add(Me.WizardPage8)
        Me.WizardControl1.Controls.Add(Me.WizardPage9)
        Me.WizardControl1.Controls.Add(Me.WizardPage10)
        Me.WizardControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControl1.FinishText = "마침"
        Me.WizardControl1.HelpText = "도움말"
        Me.WizardControl1.HelpVisible = True
        Me.WizardControl1.Image = CType(resources.GetObject("WizardControl1.Image"), System.Drawing.Image)
        Me.WizardControl1.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl1.Name = "WizardControl1"
        Me.WizardControl1.NextText = "다음 >"
        Me.WizardControl1.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WelcomeWizardPage1, Me.WizardPage1, Me.WizardPage2, Me.WizardPage3, Me.WizardPage4, Me.WizardPage9, Me.WizardPage5, Me.WizardPage6, Me.WizardPage7, Me.WizardPage8, Me.WizardPage10, Me.CompletionWizardPage1})
        Me.WizardControl1.PreviousText = "< 뒤로"
        Me.WizardControl1.Size = New System.Drawing.Size(564, 526)
        Me.WizardControl1.Text = ""
        '
        'CdUnZipNET1
        '
        Me.CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.DUZACTION_NONE
        Me.CdUnZipNET1.AllQuiet = False
        Me.CdUnZipNET1.BackgroundProcessFlag = False
        Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
        Me.CdUnZipNET1.DecryptCode = ""
        Me.CdUnZipNET1.DecryptFlag = False
        Me.CdUnZipNET1.Destination = ""
        Me.CdUnZipNET1.DiagnosticFlag = False
        Me.CdUnZipNET1.ErrorCode = CDUnZipNET.UNZIPRESPONSE.UZR_OK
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
        Me.CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.DUZSUBOPT_NONE
        Me.CdUnZipNET1.UnzipSubOptions2 = CDUnZipNET.UNZIPSUBOPTION2.DUZSUBOPT2_NONE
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
        'CdUnZipNET2
        '
        Me.CdUnZipNET2.ActionDZ = CDUnZipNET.DUZACTION.DUZACTION_NONE
        Me.CdUnZipNET2.AllQuiet = False
        Me.CdUnZipNET2.BackgroundProcessFlag = False
        Me.CdUnZipNET2.ConvertLFToCRLFFlag = False
        Me.CdUnZipNET2.DecryptCode = ""
        Me.CdUnZipNET2.DecryptFlag = False
        Me.CdUnZipNET2.Destination = ""
        Me.CdUnZipNET2.DiagnosticFlag = False
        Me.CdUnZipNET2.ErrorCode = CDUnZipNET.UNZIPRESPONSE.UZR_OK
        Me.CdUnZipNET2.ExtProgTitle = ""
        Me.CdUnZipNET2.Filespec = ""
        Me.CdUnZipNET2.FreshenFlag = False
        Me.CdUnZipNET2.MajorStatusFlag = False
        Me.CdUnZipNET2.MemoryBlock = Nothing
        Me.CdUnZipNET2.MemoryBlockSize = 0
        Me.CdUnZipNET2.MemoryBlockSizeH = 0
        Me.CdUnZipNET2.MessageCallbackFlag = False
        Me.CdUnZipNET2.MinorStatusFlag = False
        Me.CdUnZipNET2.NoDirectoryItemsFlag = False
        Me.CdUnZipNET2.NoDirectoryNamesFlag = False
        Me.CdUnZipNET2.OverwriteFlag = False
        Me.CdUnZipNET2.QuietFlag = False
        Me.CdUnZipNET2.RecurseFlag = False
        Me.CdUnZipNET2.RenameCallbackFlag = False
        Me.CdUnZipNET2.ReturnCount = 0
        Me.CdUnZipNET2.ReturnString = ""
        Me.CdUnZipNET2.StartingOffset = 0
        Me.CdUnZipNET2.StartingOffsetH = 0
        Me.CdUnZipNET2.TestFlag = False
        Me.CdUnZipNET2.UnZIPIndex = -1
        Me.CdUnZipNET2.UnZIPString = ""
        Me.CdUnZipNET2.UnZIPStringOffset = 0
        Me.CdUnZipNET2.UnZIPStringOffsetH = 0
        Me.CdUnZipNET2.UnZIPStringSize = 0
        Me.CdUnZipNET2.UnZIPStringSizeH = 0
        Me.CdUnZipNET2.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.DUZSUBOPT_NONE
        Me.CdUnZipNET2.UnzipSubOptions2 = CDUnZipNET.UNZIPSUBOPTION2.DUZSUBOPT2_NONE
        Me.CdUnZipNET2.UpdateFlag = False
        Me.CdUnZipNET2.UseEncodedBinary = False
        Me.CdUnZipNET2.WaitSeconds = 0
        Me.CdUnZipNET2.zi_attr = 0
        Me.CdUnZipNET2.zi_cMethod = CType(0, Short)
        Me.CdUnZipNET2.zi_cOption = CType(0, Short)
        Me.CdUnZipNET2.zi_cPathType = CType(0, Short)
        Me.CdUnZipNET2.zi_crc_32 = 0
        Me.CdUnZipNET2.zi_cSize = 0
        Me.CdUnZipNET2.zi_cSizeHighPart = 0
        Me.CdUnZipNET2.zi_DateTime = ""
        Me.CdUnZipNET2.zi_DateTimeEx = ""
        Me.CdUnZipNET2.zi_ExtVersion = 0
        Me.CdUnZipNET2.zi_FileName = ""
        Me.CdUnZipNET2.zi_Index = 0
        Me.CdUnZipNET2.zi_oSize = 0
        Me.CdUnZipNET2.zi_oSizeHighPart = 0
        Me.CdUnZipNET2.zi_resv1 = 0
        Me.CdUnZipNET2.ZIPFile = ""
        '
        'dlg백업자료의복구
        '
        Me.dlg백업자료의복구.Filter = "백업파일|*.zip"
        '
        'SetupWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(564, 526)
        Me.Controls.Add(Me.WizardControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(580, 565)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(580, 565)
        Me.Name = "SetupWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "경영박사 설치 v??"
        Me.WizardPage10.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage9.ResumeLayout(False)
        Me.WizardPage9.PerformLayout()
        Me.WizardPage8.ResumeLayout(False)
        Me.WizardPage8.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.gb처리연도.ResumeLayout(False)
        Me.gb처리연도.PerformLayout()
        CType(Me.tbYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage7.ResumeLayout(False)
        Me.Panel44.ResumeLayout(False)
        Me.Panel44.PerformLayout()
        Me.WizardPage6.ResumeLayout(False)
        Me.Panel33.ResumeLayout(False)
        Me.Panel33.PerformLayout()
        Me.WizardPage5.ResumeLayout(False)
        Me.WizardPage5.PerformLayout()
        Me.WizardPage4.ResumeLayout(False)
        Me.WizardPage4.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.WizardPage3.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.WizardPage2.ResumeLayout(False)
        Me.WizardPage2.PerformLayout()
        Me.pn제품선택2.ResumeLayout(False)
        Me.pn제품선택2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn제품선택1.ResumeLayout(False)
        Me.pn제품선택1.PerformLayout()
        Me.CompletionWizardPage1.ResumeLayout(False)
        Me.CompletionWizardPage1.PerformLayout()
        Me.WizardPage1.ResumeLayout(False)
        Me.Panel55.ResumeLayout(False)
        Me.Panel55.PerformLayout()
        Me.WelcomeWizardPage1.ResumeLayout(False)
        Me.WelcomeWizardPage1.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
