<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetupKEYLOCK
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '필수 구성 요소입니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetupKEYLOCK))
        Me.bt설치 = New System.Windows.Forms.Button
        Me.gb설치폴더 = New System.Windows.Forms.GroupBox
        Me.lb설치폴더 = New System.Windows.Forms.TextBox
        Me.bt백업폴더 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.gb데이타베이스 = New System.Windows.Forms.GroupBox
        Me.rdMSSQL = New System.Windows.Forms.RadioButton
        Me.rdMDB = New System.Windows.Forms.RadioButton
        Me.gb처리연도 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbYear = New System.Windows.Forms.NumericUpDown
        Me.gb메인MDB = New System.Windows.Forms.GroupBox
        Me.lbMDB폴더 = New System.Windows.Forms.TextBox
        Me.btMDB폴더 = New System.Windows.Forms.Button
        Me.gb설치방법 = New System.Windows.Forms.GroupBox
        Me.rdWEBClient = New System.Windows.Forms.RadioButton
        Me.rd클라이언트 = New System.Windows.Forms.RadioButton
        Me.rd2007 = New System.Windows.Forms.RadioButton
        Me.rd라이트 = New System.Windows.Forms.RadioButton
        Me.rd서버 = New System.Windows.Forms.RadioButton
        Me.bt서버테스트 = New System.Windows.Forms.Button
        Me.gbMSSQL = New System.Windows.Forms.GroupBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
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
        Me.CdUnZipNET1 = New CDUnZipNET(Me.components)
        Me.CdUnZipNET2 = New CDUnZipNET(Me.components)
        Me.bt키락테스트 = New System.Windows.Forms.Button
        Me.ck데모용 = New System.Windows.Forms.CheckBox
        Me.bt상세설명 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ck인터넷팩스 = New System.Windows.Forms.CheckBox
        Me.cb클라우드 = New System.Windows.Forms.ComboBox
        Me.gb설치폴더.SuspendLayout()
        Me.gb데이타베이스.SuspendLayout()
        Me.gb처리연도.SuspendLayout()
        CType(Me.tbYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb메인MDB.SuspendLayout()
        Me.gb설치방법.SuspendLayout()
        Me.gbMSSQL.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt설치
        '
        Me.bt설치.AutoSize = True
        Me.bt설치.BackColor = System.Drawing.Color.PaleGreen
        Me.bt설치.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt설치.ForeColor = System.Drawing.Color.Navy
        Me.bt설치.Image = CType(resources.GetObject("bt설치.Image"), System.Drawing.Image)
        Me.bt설치.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt설치.Location = New System.Drawing.Point(368, 81)
        Me.bt설치.Name = "bt설치"
        Me.bt설치.Size = New System.Drawing.Size(184, 40)
        Me.bt설치.TabIndex = 47
        Me.bt설치.Text = "설치시작"
        Me.bt설치.UseVisualStyleBackColor = False
        '
        'gb설치폴더
        '
        Me.gb설치폴더.Controls.Add(Me.lb설치폴더)
        Me.gb설치폴더.Controls.Add(Me.bt백업폴더)
        Me.gb설치폴더.Location = New System.Drawing.Point(136, 8)
        Me.gb설치폴더.Name = "gb설치폴더"
        Me.gb설치폴더.Size = New System.Drawing.Size(224, 96)
        Me.gb설치폴더.TabIndex = 48
        Me.gb설치폴더.TabStop = False
        Me.gb설치폴더.Text = "설치폴더"
        '
        'lb설치폴더
        '
        Me.lb설치폴더.ForeColor = System.Drawing.Color.Blue
        Me.lb설치폴더.Location = New System.Drawing.Point(16, 50)
        Me.lb설치폴더.Multiline = True
        Me.lb설치폴더.Name = "lb설치폴더"
        Me.lb설치폴더.ReadOnly = True
        Me.lb설치폴더.Size = New System.Drawing.Size(192, 40)
        Me.lb설치폴더.TabIndex = 30
        Me.lb설치폴더.Text = "c:\done"
        Me.ToolTip1.SetToolTip(Me.lb설치폴더, "중요문서를 압축풀기후 읽기전용 상태로 변경처리")
        '
        'bt백업폴더
        '
        Me.bt백업폴더.Image = CType(resources.GetObject("bt백업폴더.Image"), System.Drawing.Image)
        Me.bt백업폴더.Location = New System.Drawing.Point(168, 16)
        Me.bt백업폴더.Name = "bt백업폴더"
        Me.bt백업폴더.Size = New System.Drawing.Size(40, 32)
        Me.bt백업폴더.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.bt백업폴더, "폴더찾기")
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(464, 144)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 40)
        Me.Button2.TabIndex = 49
        Me.Button2.Text = "종료(&E)"
        '
        'gb데이타베이스
        '
        Me.gb데이타베이스.Controls.Add(Me.rdMSSQL)
        Me.gb데이타베이스.Controls.Add(Me.rdMDB)
        Me.gb데이타베이스.Location = New System.Drawing.Point(8, 187)
        Me.gb데이타베이스.Name = "gb데이타베이스"
        Me.gb데이타베이스.Size = New System.Drawing.Size(120, 72)
        Me.gb데이타베이스.TabIndex = 45
        Me.gb데이타베이스.TabStop = False
        Me.gb데이타베이스.Text = "데이타환경"
        '
        'rdMSSQL
        '
        Me.rdMSSQL.AutoSize = True
        Me.rdMSSQL.Location = New System.Drawing.Point(8, 45)
        Me.rdMSSQL.Name = "rdMSSQL"
        Me.rdMSSQL.Size = New System.Drawing.Size(72, 16)
        Me.rdMSSQL.TabIndex = 1
        Me.rdMSSQL.Text = "클라우드환경"
        Me.ToolTip1.SetToolTip(Me.rdMSSQL, "Local MDB 환경")
        '
        'rdMDB
        '
        Me.rdMDB.AutoSize = True
        Me.rdMDB.Location = New System.Drawing.Point(8, 21)
        Me.rdMDB.Name = "rdMDB"
        Me.rdMDB.Size = New System.Drawing.Size(96, 16)
        Me.rdMDB.TabIndex = 0
        Me.rdMDB.Text = "로컬 MDB 환경"
        Me.ToolTip1.SetToolTip(Me.rdMDB, "Local MDB 환경")
        '
        'gb처리연도
        '
        Me.gb처리연도.Controls.Add(Me.Label4)
        Me.gb처리연도.Controls.Add(Me.tbYear)
        Me.gb처리연도.Location = New System.Drawing.Point(368, 203)
        Me.gb처리연도.Name = "gb처리연도"
        Me.gb처리연도.Size = New System.Drawing.Size(184, 56)
        Me.gb처리연도.TabIndex = 44
        Me.gb처리연도.TabStop = False
        Me.gb처리연도.Text = "년도처리"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(82, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 12)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "처리년도"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbYear
        '
        Me.tbYear.AutoSize = True
        Me.tbYear.Font = New System.Drawing.Font("굴림체", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear.Location = New System.Drawing.Point(8, 19)
        Me.tbYear.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.tbYear.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.tbYear.Name = "tbYear"
        Me.tbYear.ReadOnly = True
        Me.tbYear.Size = New System.Drawing.Size(65, 29)
        Me.tbYear.TabIndex = 25
        Me.tbYear.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'gb메인MDB
        '
        Me.gb메인MDB.Controls.Add(Me.lbMDB폴더)
        Me.gb메인MDB.Controls.Add(Me.btMDB폴더)
        Me.gb메인MDB.Location = New System.Drawing.Point(136, 163)
        Me.gb메인MDB.Name = "gb메인MDB"
        Me.gb메인MDB.Size = New System.Drawing.Size(224, 96)
        Me.gb메인MDB.TabIndex = 50
        Me.gb메인MDB.TabStop = False
        Me.gb메인MDB.Text = "메인MDB위치"
        '
        'lbMDB폴더
        '
        Me.lbMDB폴더.ForeColor = System.Drawing.Color.Blue
        Me.lbMDB폴더.Location = New System.Drawing.Point(16, 50)
        Me.lbMDB폴더.Multiline = True
        Me.lbMDB폴더.Name = "lbMDB폴더"
        Me.lbMDB폴더.Size = New System.Drawing.Size(192, 40)
        Me.lbMDB폴더.TabIndex = 30
        Me.lbMDB폴더.Text = "c:\done"
        Me.ToolTip1.SetToolTip(Me.lbMDB폴더, "중요문서를 압축풀기후 읽기전용 상태로 변경처리")
        '
        'btMDB폴더
        '
        Me.btMDB폴더.Image = CType(resources.GetObject("btMDB폴더.Image"), System.Drawing.Image)
        Me.btMDB폴더.Location = New System.Drawing.Point(168, 16)
        Me.btMDB폴더.Name = "btMDB폴더"
        Me.btMDB폴더.Size = New System.Drawing.Size(40, 32)
        Me.btMDB폴더.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.btMDB폴더, "폴더찾기")
        '
        'gb설치방법
        '
        Me.gb설치방법.BackColor = System.Drawing.Color.Transparent
        Me.gb설치방법.Controls.Add(Me.rdWEBClient)
        Me.gb설치방법.Controls.Add(Me.rd클라이언트)
        Me.gb설치방법.Controls.Add(Me.rd2007)
        Me.gb설치방법.Controls.Add(Me.rd라이트)
        Me.gb설치방법.Controls.Add(Me.rd서버)
        Me.gb설치방법.ForeColor = System.Drawing.Color.Black
        Me.gb설치방법.Location = New System.Drawing.Point(8, 8)
        Me.gb설치방법.Name = "gb설치방법"
        Me.gb설치방법.Size = New System.Drawing.Size(120, 143)
        Me.gb설치방법.TabIndex = 46
        Me.gb설치방법.TabStop = False
        Me.gb설치방법.Text = "설치방법"
        '
        'rdWEBClient
        '
        Me.rdWEBClient.AutoSize = True
        Me.rdWEBClient.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rdWEBClient.ForeColor = System.Drawing.Color.Navy
        Me.rdWEBClient.Location = New System.Drawing.Point(8, 119)
        Me.rdWEBClient.Name = "rdWEBClient"
        Me.rdWEBClient.Size = New System.Drawing.Size(97, 17)
        Me.rdWEBClient.TabIndex = 4
        Me.rdWEBClient.Text = "WEB클라이언트"
        Me.rdWEBClient.Visible = False
        '
        'rd클라이언트
        '
        Me.rd클라이언트.AutoSize = True
        Me.rd클라이언트.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd클라이언트.ForeColor = System.Drawing.Color.Navy
        Me.rd클라이언트.Location = New System.Drawing.Point(8, 94)
        Me.rd클라이언트.Name = "rd클라이언트"
        Me.rd클라이언트.Size = New System.Drawing.Size(95, 17)
        Me.rd클라이언트.TabIndex = 3
        Me.rd클라이언트.Text = "클라이언트"
        '
        'rd2007
        '
        Me.rd2007.AutoSize = True
        Me.rd2007.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd2007.ForeColor = System.Drawing.Color.Navy
        Me.rd2007.Location = New System.Drawing.Point(8, 42)
        Me.rd2007.Name = "rd2007"
        Me.rd2007.Size = New System.Drawing.Size(53, 17)
        Me.rd2007.TabIndex = 2
        Me.rd2007.Text = "2007"
        '
        'rd라이트
        '
        Me.rd라이트.AutoSize = True
        Me.rd라이트.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd라이트.ForeColor = System.Drawing.Color.Navy
        Me.rd라이트.Location = New System.Drawing.Point(8, 16)
        Me.rd라이트.Name = "rd라이트"
        Me.rd라이트.Size = New System.Drawing.Size(100, 17)
        Me.rd라이트.TabIndex = 1
        Me.rd라이트.Text = "라이트버젼"
        '
        'rd서버
        '
        Me.rd서버.AutoSize = True
        Me.rd서버.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd서버.ForeColor = System.Drawing.Color.Navy
        Me.rd서버.Location = New System.Drawing.Point(8, 68)
        Me.rd서버.Name = "rd서버"
        Me.rd서버.Size = New System.Drawing.Size(86, 17)
        Me.rd서버.TabIndex = 0
        Me.rd서버.Text = "MDB2000"
        '
        'bt서버테스트
        '
        Me.bt서버테스트.AutoSize = True
        Me.bt서버테스트.Image = CType(resources.GetObject("bt서버테스트.Image"), System.Drawing.Image)
        Me.bt서버테스트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt서버테스트.Location = New System.Drawing.Point(304, 362)
        Me.bt서버테스트.Name = "bt서버테스트"
        Me.bt서버테스트.Size = New System.Drawing.Size(104, 32)
        Me.bt서버테스트.TabIndex = 52
        Me.bt서버테스트.Text = "테스트"
        '
        'gbMSSQL
        '
        Me.gbMSSQL.Controls.Add(Me.Button5)
        Me.gbMSSQL.Controls.Add(Me.Button4)
        Me.gbMSSQL.Controls.Add(Me.Label5)
        Me.gbMSSQL.Controls.Add(Me.tb아이디)
        Me.gbMSSQL.Controls.Add(Me.tb데이타소스)
        Me.gbMSSQL.Controls.Add(Me.tb패스워드)
        Me.gbMSSQL.Controls.Add(Me.tb데이타베이스)
        Me.gbMSSQL.Controls.Add(Me.Button3)
        Me.gbMSSQL.Location = New System.Drawing.Point(8, 354)
        Me.gbMSSQL.Name = "gbMSSQL"
        Me.gbMSSQL.Size = New System.Drawing.Size(288, 96)
        Me.gbMSSQL.TabIndex = 51
        Me.gbMSSQL.TabStop = False
        Me.gbMSSQL.Text = "클라우드환경"
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(8, 64)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 24)
        Me.Button5.TabIndex = 38
        Me.Button5.Text = "패스워드"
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
        Me.Button4.Text = "데이타베이스"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(168, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "아이디"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'tb아이디
        '
        Me.tb아이디.Location = New System.Drawing.Point(88, 64)
        Me.tb아이디.Name = "tb아이디"
        Me.tb아이디.Size = New System.Drawing.Size(80, 21)
        Me.tb아이디.TabIndex = 4
        Me.tb아이디.Text = "sa"
        '
        'tb데이타소스
        '
        Me.tb데이타소스.Location = New System.Drawing.Point(88, 16)
        Me.tb데이타소스.Name = "tb데이타소스"
        Me.tb데이타소스.Size = New System.Drawing.Size(192, 21)
        Me.tb데이타소스.TabIndex = 2
        Me.tb데이타소스.Text = "203.0.113.10,18792"
        '
        'tb패스워드
        '
        Me.tb패스워드.Location = New System.Drawing.Point(200, 64)
        Me.tb패스워드.Name = "tb패스워드"
        Me.tb패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb패스워드.Size = New System.Drawing.Size(80, 21)
        Me.tb패스워드.TabIndex = 5
        '
        'tb데이타베이스
        '
        Me.tb데이타베이스.Location = New System.Drawing.Point(88, 40)
        Me.tb데이타베이스.Name = "tb데이타베이스"
        Me.tb데이타베이스.Size = New System.Drawing.Size(192, 21)
        Me.tb데이타베이스.TabIndex = 3
        Me.tb데이타베이스.Text = "dr2008"
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(8, 16)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 24)
        Me.Button3.TabIndex = 36
        Me.Button3.Text = "서버(IP,PORT)"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lb퍼센트
        '
        Me.lb퍼센트.ForeColor = System.Drawing.Color.Blue
        Me.lb퍼센트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lb퍼센트.Location = New System.Drawing.Point(432, 266)
        Me.lb퍼센트.Name = "lb퍼센트"
        Me.lb퍼센트.Size = New System.Drawing.Size(120, 17)
        Me.lb퍼센트.TabIndex = 54
        Me.lb퍼센트.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'pBar
        '
        Me.pBar.Location = New System.Drawing.Point(8, 290)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(544, 17)
        Me.pBar.TabIndex = 53
        '
        'lb테이블
        '
        Me.lb테이블.ForeColor = System.Drawing.Color.Blue
        Me.lb테이블.Location = New System.Drawing.Point(8, 266)
        Me.lb테이블.Name = "lb테이블"
        Me.lb테이블.Size = New System.Drawing.Size(168, 17)
        Me.lb테이블.TabIndex = 56
        Me.lb테이블.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pbarSUB
        '
        Me.pbarSUB.Location = New System.Drawing.Point(8, 314)
        Me.pbarSUB.Name = "pbarSUB"
        Me.pbarSUB.Size = New System.Drawing.Size(544, 17)
        Me.pbarSUB.TabIndex = 55
        '
        'tmBar
        '
        Me.tmBar.Interval = 500
        '
        'CdUnZipNET1
        '
        Me.CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.[Function]
        Me.CdUnZipNET1.AllQuiet = False
        Me.CdUnZipNET1.BackgroundProcessFlag = False
        Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
        Me.CdUnZipNET1.DecryptCode = ""
        Me.CdUnZipNET1.DecryptFlag = False
        Me.CdUnZipNET1.Destination = ""
        Me.CdUnZipNET1.DiagnosticFlag = False
        Me.CdUnZipNET1.ErrorCode = CDUnZipNET.UNZIPRESPONSE.SUCCESS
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
        Me.CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.None
        Me.CdUnZipNET1.UnzipSubOptions2 = CDUnZipNET.UNZIPSUBOPTION2.None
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
        Me.CdUnZipNET2.ActionDZ = CDUnZipNET.DUZACTION.[Function]
        Me.CdUnZipNET2.AllQuiet = False
        Me.CdUnZipNET2.BackgroundProcessFlag = False
        Me.CdUnZipNET2.ConvertLFToCRLFFlag = False
        Me.CdUnZipNET2.DecryptCode = ""
        Me.CdUnZipNET2.DecryptFlag = False
        Me.CdUnZipNET2.Destination = ""
        Me.CdUnZipNET2.DiagnosticFlag = False
        Me.CdUnZipNET2.ErrorCode = CDUnZipNET.UNZIPRESPONSE.SUCCESS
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
        Me.CdUnZipNET2.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.None
        Me.CdUnZipNET2.UnzipSubOptions2 = CDUnZipNET.UNZIPSUBOPTION2.None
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
        'bt키락테스트
        '
        Me.bt키락테스트.AutoSize = True
        Me.bt키락테스트.Location = New System.Drawing.Point(274, 128)
        Me.bt키락테스트.Name = "bt키락테스트"
        Me.bt키락테스트.Size = New System.Drawing.Size(88, 32)
        Me.bt키락테스트.TabIndex = 57
        Me.bt키락테스트.Text = "키락보기"
        '
        'ck데모용
        '
        Me.ck데모용.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck데모용.Location = New System.Drawing.Point(15, 157)
        Me.ck데모용.Name = "ck데모용"
        Me.ck데모용.Size = New System.Drawing.Size(113, 24)
        Me.ck데모용.TabIndex = 58
        Me.ck데모용.Text = "데모용"
        Me.ToolTip1.SetToolTip(Me.ck데모용, "데모테이타 : ID:DR001 PW: CW2626")
        '
        'bt상세설명
        '
        Me.bt상세설명.AutoSize = True
        Me.bt상세설명.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt상세설명.Image = CType(resources.GetObject("bt상세설명.Image"), System.Drawing.Image)
        Me.bt상세설명.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt상세설명.Location = New System.Drawing.Point(368, 144)
        Me.bt상세설명.Name = "bt상세설명"
        Me.bt상세설명.Size = New System.Drawing.Size(88, 40)
        Me.bt상세설명.TabIndex = 99
        Me.bt상세설명.TabStop = False
        Me.bt상세설명.Text = "상세설명"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 1
        Me.ToolTip1.AutoPopDelay = 0
        Me.ToolTip1.InitialDelay = 1
        Me.ToolTip1.ReshowDelay = 0
        Me.ToolTip1.ShowAlways = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(368, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(184, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 100
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(449, 238)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 12)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "처리년도(DIRECT)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ck인터넷팩스
        '
        Me.ck인터넷팩스.AutoSize = True
        Me.ck인터넷팩스.Location = New System.Drawing.Point(136, 129)
        Me.ck인터넷팩스.Name = "ck인터넷팩스"
        Me.ck인터넷팩스.Size = New System.Drawing.Size(84, 16)
        Me.ck인터넷팩스.TabIndex = 101
        Me.ck인터넷팩스.Text = "인터넷팩스"
        Me.ck인터넷팩스.UseVisualStyleBackColor = True
        '
        'cb클라우드
        '
        Me.cb클라우드.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb클라우드.Items.AddRange(New Object() {"없음", "Use@1", "Use@2", "Use@3"})
        Me.cb클라우드.Location = New System.Drawing.Point(304, 400)
        Me.cb클라우드.Name = "cb클라우드"
        Me.cb클라우드.Size = New System.Drawing.Size(92, 20)
        Me.cb클라우드.TabIndex = 102
        '
        'SetupKEYLOCK
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(811, 521)
        Me.Controls.Add(Me.cb클라우드)
        Me.Controls.Add(Me.ck인터넷팩스)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.bt상세설명)
        Me.Controls.Add(Me.ck데모용)
        Me.Controls.Add(Me.bt키락테스트)
        Me.Controls.Add(Me.lb퍼센트)
        Me.Controls.Add(Me.pBar)
        Me.Controls.Add(Me.lb테이블)
        Me.Controls.Add(Me.pbarSUB)
        Me.Controls.Add(Me.bt서버테스트)
        Me.Controls.Add(Me.gbMSSQL)
        Me.Controls.Add(Me.bt설치)
        Me.Controls.Add(Me.gb설치폴더)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.gb데이타베이스)
        Me.Controls.Add(Me.gb처리연도)
        Me.Controls.Add(Me.gb메인MDB)
        Me.Controls.Add(Me.gb설치방법)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetupKEYLOCK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "설치시작(installer print)"
        Me.gb설치폴더.ResumeLayout(False)
        Me.gb설치폴더.PerformLayout()
        Me.gb데이타베이스.ResumeLayout(False)
        Me.gb데이타베이스.PerformLayout()
        Me.gb처리연도.ResumeLayout(False)
        Me.gb처리연도.PerformLayout()
        CType(Me.tbYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb메인MDB.ResumeLayout(False)
        Me.gb메인MDB.PerformLayout()
        Me.gb설치방법.ResumeLayout(False)
        Me.gb설치방법.PerformLayout()
        Me.gbMSSQL.ResumeLayout(False)
        Me.gbMSSQL.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt설치 As System.Windows.Forms.Button
    Friend WithEvents gb설치폴더 As System.Windows.Forms.GroupBox
    Friend WithEvents lb설치폴더 As System.Windows.Forms.TextBox
    Friend WithEvents bt백업폴더 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents gb데이타베이스 As System.Windows.Forms.GroupBox
    Friend WithEvents rdMSSQL As System.Windows.Forms.RadioButton
    Friend WithEvents rdMDB As System.Windows.Forms.RadioButton
    Friend WithEvents gb처리연도 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents gb메인MDB As System.Windows.Forms.GroupBox
    Friend WithEvents lbMDB폴더 As System.Windows.Forms.TextBox
    Friend WithEvents btMDB폴더 As System.Windows.Forms.Button
    Friend WithEvents gb설치방법 As System.Windows.Forms.GroupBox
    Friend WithEvents rd클라이언트 As System.Windows.Forms.RadioButton
    Friend WithEvents rd2007 As System.Windows.Forms.RadioButton
    Friend WithEvents rd라이트 As System.Windows.Forms.RadioButton
    Friend WithEvents rd서버 As System.Windows.Forms.RadioButton
    Friend WithEvents bt서버테스트 As System.Windows.Forms.Button
    Friend WithEvents gbMSSQL As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tb아이디 As System.Windows.Forms.TextBox
    Friend WithEvents tb데이타소스 As System.Windows.Forms.TextBox
    Friend WithEvents tb패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents tb데이타베이스 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lb퍼센트 As System.Windows.Forms.Label
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lb테이블 As System.Windows.Forms.Label
    Friend WithEvents pbarSUB As System.Windows.Forms.ProgressBar
    Friend WithEvents tmBar As System.Windows.Forms.Timer
    Friend WithEvents dlg설치폴더 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents dlgMDB폴더 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CdUnZipNET1 As CDUnZipNET
    Friend WithEvents CdUnZipNET2 As CDUnZipNET
    Friend WithEvents bt키락테스트 As System.Windows.Forms.Button
    Friend WithEvents ck데모용 As System.Windows.Forms.CheckBox
    Friend WithEvents bt상세설명 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rdWEBClient As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ck인터넷팩스 As System.Windows.Forms.CheckBox
    Friend WithEvents cb클라우드 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
