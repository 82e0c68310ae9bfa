<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LOGO2015
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents tm100ms As System.Windows.Forms.Timer
    Friend WithEvents pb시디 As System.Windows.Forms.PictureBox
    Friend WithEvents lb최초암호안내 As System.Windows.Forms.Label
    Friend WithEvents tb직원암호 As System.Windows.Forms.TextBox
    Friend WithEvents tbWEBID As System.Windows.Forms.TextBox
    Friend WithEvents tb패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents tb아이디 As System.Windows.Forms.TextBox
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt패스워드초기화코드입력 As System.Windows.Forms.Button
    Friend WithEvents web As System.Windows.Forms.WebBrowser
    Friend WithEvents bt강제종료 As System.Windows.Forms.Button
    Friend WithEvents imgs공지 As System.Windows.Forms.ImageList
    Friend WithEvents ck웹아이디저장 As System.Windows.Forms.CheckBox
    Friend WithEvents ck아이디저장 As System.Windows.Forms.CheckBox
    Friend WithEvents bt패스워드변경 As System.Windows.Forms.Button
    Friend WithEvents bt홈페이지 As System.Windows.Forms.Button
    Friend WithEvents bt경영박사 As System.Windows.Forms.Button
    Friend WithEvents ckbt아이디저장 As System.Windows.Forms.Button
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents pnSplash As System.Windows.Forms.Panel
    Friend WithEvents pnProgress As System.Windows.Forms.Panel
    Friend WithEvents bt웹툴팁 As System.Windows.Forms.Button
    Friend WithEvents bt아이디툴팁 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btWEBID As System.Windows.Forms.Button
    Friend WithEvents ct최근검색처 As ContextMenu
    Friend WithEvents ctm최근검색1 As MenuItem
    Friend WithEvents ctm최근검색2 As MenuItem
    Friend WithEvents ctm최근검색3 As MenuItem
    Friend WithEvents ctm최근검색4 As MenuItem
    Friend WithEvents ctm최근검색5 As MenuItem
    Friend WithEvents ctm최근검색6 As MenuItem
    Friend WithEvents ctm최근검색7 As MenuItem
    Friend WithEvents ctm최근검색8 As MenuItem
    Friend WithEvents ctm최근검색9 As MenuItem
    Friend WithEvents ctm최근검색10 As MenuItem
    Friend WithEvents lb카운트 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LOGO2015))
        Me.tm100ms = New System.Windows.Forms.Timer(Me.components)
        Me.pb시디 = New System.Windows.Forms.PictureBox
        Me.lb카운트 = New System.Windows.Forms.Label
        Me.lb최초암호안내 = New System.Windows.Forms.Label
        Me.tb직원암호 = New System.Windows.Forms.TextBox
        Me.tbWEBID = New System.Windows.Forms.TextBox
        Me.tb패스워드 = New System.Windows.Forms.TextBox
        Me.tb아이디 = New System.Windows.Forms.TextBox
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt패스워드초기화코드입력 = New System.Windows.Forms.Button
        Me.web = New System.Windows.Forms.WebBrowser
        Me.bt강제종료 = New System.Windows.Forms.Button
        Me.imgs공지 = New System.Windows.Forms.ImageList(Me.components)
        Me.ck웹아이디저장 = New System.Windows.Forms.CheckBox
        Me.ck아이디저장 = New System.Windows.Forms.CheckBox
        Me.bt패스워드변경 = New System.Windows.Forms.Button
        Me.bt홈페이지 = New System.Windows.Forms.Button
        Me.bt경영박사 = New System.Windows.Forms.Button
        Me.ckbt아이디저장 = New System.Windows.Forms.Button
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.pnSplash = New System.Windows.Forms.Panel
        Me.pnProgress = New System.Windows.Forms.Panel
        Me.bt웹툴팁 = New System.Windows.Forms.Button
        Me.bt아이디툴팁 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btWEBID = New System.Windows.Forms.Button
        Me.ct최근검색처 = New System.Windows.Forms.ContextMenu
        Me.ctm최근검색1 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색2 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색3 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색4 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색5 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색6 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색7 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색8 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색9 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색10 = New System.Windows.Forms.MenuItem
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnSplash.SuspendLayout()
        Me.pnProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'tm100ms
        '
        '
        'pb시디
        '
        Me.pb시디.BackColor = System.Drawing.Color.Transparent
        Me.pb시디.Image = CType(resources.GetObject("pb시디.Image"), System.Drawing.Image)
        Me.pb시디.Location = New System.Drawing.Point(78, 134)
        Me.pb시디.Name = "pb시디"
        Me.pb시디.Size = New System.Drawing.Size(163, 163)
        Me.pb시디.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb시디.TabIndex = 24
        Me.pb시디.TabStop = False
        '
        'lb카운트
        '
        Me.lb카운트.BackColor = System.Drawing.Color.White
        Me.lb카운트.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb카운트.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.lb카운트.Location = New System.Drawing.Point(265, 339)
        Me.lb카운트.Name = "lb카운트"
        Me.lb카운트.Size = New System.Drawing.Size(45, 30)
        Me.lb카운트.TabIndex = 2
        Me.lb카운트.Text = "닫기"
        Me.lb카운트.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb최초암호안내
        '
        Me.lb최초암호안내.AutoSize = True
        Me.lb최초암호안내.BackColor = System.Drawing.Color.White
        Me.lb최초암호안내.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb최초암호안내.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb최초암호안내.Location = New System.Drawing.Point(710, 355)
        Me.lb최초암호안내.Name = "lb최초암호안내"
        Me.lb최초암호안내.Size = New System.Drawing.Size(182, 15)
        Me.lb최초암호안내.TabIndex = 13
        Me.lb최초암호안내.Text = "최초입력은 0000을 입력하시면 됩니다."
        Me.lb최초암호안내.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb직원암호
        '
        Me.tb직원암호.BackColor = System.Drawing.Color.White
        Me.tb직원암호.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb직원암호.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb직원암호.Location = New System.Drawing.Point(871, 486)
        Me.tb직원암호.Name = "tb직원암호"
        Me.tb직원암호.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb직원암호.Size = New System.Drawing.Size(49, 16)
        Me.tb직원암호.TabIndex = 3
        '
        'tbWEBID
        '
        Me.tbWEBID.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.tbWEBID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbWEBID.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbWEBID.Location = New System.Drawing.Point(752, 171)
        Me.tbWEBID.Name = "tbWEBID"
        Me.tbWEBID.Size = New System.Drawing.Size(133, 18)
        Me.tbWEBID.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbWEBID, "Smart ID를 입력하세요.")
        '
        'tb패스워드
        '
        Me.tb패스워드.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.tb패스워드.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb패스워드.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb패스워드.Location = New System.Drawing.Point(752, 279)
        Me.tb패스워드.Name = "tb패스워드"
        Me.tb패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb패스워드.Size = New System.Drawing.Size(133, 18)
        Me.tb패스워드.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tb패스워드, "Password를 입력하세요.")
        '
        'tb아이디
        '
        Me.tb아이디.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.tb아이디.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb아이디.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb아이디.Location = New System.Drawing.Point(752, 225)
        Me.tb아이디.Name = "tb아이디"
        Me.tb아이디.Size = New System.Drawing.Size(133, 18)
        Me.tb아이디.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tb아이디, "ID를 입력하세요.")
        '
        'bt취소
        '
        Me.bt취소.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt취소.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt취소.FlatAppearance.BorderSize = 0
        Me.bt취소.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt취소.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt취소.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt취소.ForeColor = System.Drawing.Color.Yellow
        Me.bt취소.Location = New System.Drawing.Point(832, 397)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(87, 36)
        Me.bt취소.TabIndex = 6
        Me.bt취소.UseVisualStyleBackColor = False
        Me.bt취소.Visible = False
        '
        'bt확인
        '
        Me.bt확인.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt확인.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt확인.FlatAppearance.BorderSize = 0
        Me.bt확인.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt확인.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt확인.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt확인.ForeColor = System.Drawing.Color.Yellow
        Me.bt확인.Location = New System.Drawing.Point(680, 395)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(144, 39)
        Me.bt확인.TabIndex = 5
        Me.bt확인.UseVisualStyleBackColor = False
        Me.bt확인.Visible = False
        '
        'bt패스워드초기화코드입력
        '
        Me.bt패스워드초기화코드입력.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt패스워드초기화코드입력.BackColor = System.Drawing.Color.Transparent
        Me.bt패스워드초기화코드입력.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt패스워드초기화코드입력.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.bt패스워드초기화코드입력.FlatAppearance.BorderSize = 0
        Me.bt패스워드초기화코드입력.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt패스워드초기화코드입력.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt패스워드초기화코드입력.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt패스워드초기화코드입력.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt패스워드초기화코드입력.Location = New System.Drawing.Point(706, 272)
        Me.bt패스워드초기화코드입력.Name = "bt패스워드초기화코드입력"
        Me.bt패스워드초기화코드입력.Size = New System.Drawing.Size(40, 33)
        Me.bt패스워드초기화코드입력.TabIndex = 12
        Me.bt패스워드초기화코드입력.TabStop = False
        Me.bt패스워드초기화코드입력.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.bt패스워드초기화코드입력, "패스워드를 잊으셨나요?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "해당자료는 대표자 PC에서만 가능합니다.")
        Me.bt패스워드초기화코드입력.UseVisualStyleBackColor = False
        '
        'web
        '
        Me.web.IsWebBrowserContextMenuEnabled = False
        Me.web.Location = New System.Drawing.Point(0, 0)
        Me.web.MinimumSize = New System.Drawing.Size(20, 20)
        Me.web.Name = "web"
        Me.web.ScrollBarsEnabled = False
        Me.web.Size = New System.Drawing.Size(640, 540)
        Me.web.TabIndex = 19
        '
        'bt강제종료
        '
        Me.bt강제종료.BackColor = System.Drawing.Color.Transparent
        Me.bt강제종료.BackgroundImage = CType(resources.GetObject("bt강제종료.BackgroundImage"), System.Drawing.Image)
        Me.bt강제종료.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt강제종료.FlatAppearance.BorderSize = 0
        Me.bt강제종료.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt강제종료.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt강제종료.ForeColor = System.Drawing.Color.Gray
        Me.bt강제종료.Location = New System.Drawing.Point(285, 12)
        Me.bt강제종료.Name = "bt강제종료"
        Me.bt강제종료.Size = New System.Drawing.Size(25, 25)
        Me.bt강제종료.TabIndex = 0
        Me.bt강제종료.TabStop = False
        Me.ToolTip1.SetToolTip(Me.bt강제종료, "초기화 프로그램만 실행하고 종료합니다.")
        Me.bt강제종료.UseVisualStyleBackColor = False
        '
        'imgs공지
        '
        Me.imgs공지.ImageStream = CType(resources.GetObject("imgs공지.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgs공지.TransparentColor = System.Drawing.Color.Empty
        Me.imgs공지.Images.SetKeyName(0, "회색")
        Me.imgs공지.Images.SetKeyName(1, "이미지2")
        '
        'ck웹아이디저장
        '
        Me.ck웹아이디저장.AutoSize = True
        Me.ck웹아이디저장.BackColor = System.Drawing.Color.Transparent
        Me.ck웹아이디저장.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.ck웹아이디저장.Location = New System.Drawing.Point(905, 174)
        Me.ck웹아이디저장.Name = "ck웹아이디저장"
        Me.ck웹아이디저장.Size = New System.Drawing.Size(15, 14)
        Me.ck웹아이디저장.TabIndex = 14
        Me.ck웹아이디저장.UseVisualStyleBackColor = False
        Me.ck웹아이디저장.Visible = False
        '
        'ck아이디저장
        '
        Me.ck아이디저장.AutoSize = True
        Me.ck아이디저장.BackColor = System.Drawing.Color.Transparent
        Me.ck아이디저장.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.ck아이디저장.Location = New System.Drawing.Point(905, 229)
        Me.ck아이디저장.Name = "ck아이디저장"
        Me.ck아이디저장.Size = New System.Drawing.Size(15, 14)
        Me.ck아이디저장.TabIndex = 15
        Me.ck아이디저장.UseVisualStyleBackColor = False
        Me.ck아이디저장.Visible = False
        '
        'bt패스워드변경
        '
        Me.bt패스워드변경.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt패스워드변경.BackColor = System.Drawing.Color.Transparent
        Me.bt패스워드변경.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt패스워드변경.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt패스워드변경.FlatAppearance.BorderSize = 0
        Me.bt패스워드변경.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt패스워드변경.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt패스워드변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt패스워드변경.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt패스워드변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt패스워드변경.Location = New System.Drawing.Point(811, 316)
        Me.bt패스워드변경.Name = "bt패스워드변경"
        Me.bt패스워드변경.Size = New System.Drawing.Size(74, 19)
        Me.bt패스워드변경.TabIndex = 7
        Me.bt패스워드변경.TabStop = False
        Me.bt패스워드변경.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt패스워드변경.UseVisualStyleBackColor = False
        '
        'bt홈페이지
        '
        Me.bt홈페이지.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt홈페이지.BackColor = System.Drawing.Color.Transparent
        Me.bt홈페이지.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt홈페이지.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt홈페이지.FlatAppearance.BorderSize = 0
        Me.bt홈페이지.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt홈페이지.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt홈페이지.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt홈페이지.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt홈페이지.Location = New System.Drawing.Point(734, 450)
        Me.bt홈페이지.Name = "bt홈페이지"
        Me.bt홈페이지.Size = New System.Drawing.Size(134, 22)
        Me.bt홈페이지.TabIndex = 16
        Me.bt홈페이지.TabStop = False
        Me.bt홈페이지.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt홈페이지.UseVisualStyleBackColor = False
        '
        'bt경영박사
        '
        Me.bt경영박사.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt경영박사.BackColor = System.Drawing.Color.Transparent
        Me.bt경영박사.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt경영박사.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt경영박사.FlatAppearance.BorderSize = 0
        Me.bt경영박사.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt경영박사.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt경영박사.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt경영박사.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt경영박사.Location = New System.Drawing.Point(734, 87)
        Me.bt경영박사.Name = "bt경영박사"
        Me.bt경영박사.Size = New System.Drawing.Size(134, 45)
        Me.bt경영박사.TabIndex = 8
        Me.bt경영박사.TabStop = False
        Me.bt경영박사.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt경영박사.UseVisualStyleBackColor = False
        '
        'ckbt아이디저장
        '
        Me.ckbt아이디저장.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ckbt아이디저장.BackColor = System.Drawing.Color.White
        Me.ckbt아이디저장.BackgroundImage = CType(resources.GetObject("ckbt아이디저장.BackgroundImage"), System.Drawing.Image)
        Me.ckbt아이디저장.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ckbt아이디저장.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ckbt아이디저장.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ckbt아이디저장.FlatAppearance.BorderSize = 0
        Me.ckbt아이디저장.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ckbt아이디저장.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ckbt아이디저장.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ckbt아이디저장.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ckbt아이디저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ckbt아이디저장.Location = New System.Drawing.Point(713, 321)
        Me.ckbt아이디저장.Name = "ckbt아이디저장"
        Me.ckbt아이디저장.Size = New System.Drawing.Size(79, 14)
        Me.ckbt아이디저장.TabIndex = 4
        Me.ckbt아이디저장.TabStop = False
        Me.ckbt아이디저장.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ckbt아이디저장.UseVisualStyleBackColor = False
        '
        'PBar1
        '
        Me.PBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.PBar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PBar1.Location = New System.Drawing.Point(-2, -7)
        Me.PBar1.Maximum = 12
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(320, 26)
        Me.PBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PBar1.TabIndex = 0
        '
        'pnSplash
        '
        Me.pnSplash.BackColor = System.Drawing.Color.Transparent
        Me.pnSplash.BackgroundImage = CType(resources.GetObject("pnSplash.BackgroundImage"), System.Drawing.Image)
        Me.pnSplash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnSplash.Controls.Add(Me.pb시디)
        Me.pnSplash.Controls.Add(Me.lb카운트)
        Me.pnSplash.Controls.Add(Me.pnProgress)
        Me.pnSplash.Controls.Add(Me.bt강제종료)
        Me.pnSplash.Location = New System.Drawing.Point(640, 0)
        Me.pnSplash.Name = "pnSplash"
        Me.pnSplash.Size = New System.Drawing.Size(320, 540)
        Me.pnSplash.TabIndex = 18
        '
        'pnProgress
        '
        Me.pnProgress.Controls.Add(Me.PBar1)
        Me.pnProgress.Location = New System.Drawing.Point(0, 319)
        Me.pnProgress.Name = "pnProgress"
        Me.pnProgress.Size = New System.Drawing.Size(320, 14)
        Me.pnProgress.TabIndex = 1
        '
        'bt웹툴팁
        '
        Me.bt웹툴팁.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt웹툴팁.BackColor = System.Drawing.Color.Transparent
        Me.bt웹툴팁.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt웹툴팁.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt웹툴팁.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt웹툴팁.FlatAppearance.BorderSize = 0
        Me.bt웹툴팁.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt웹툴팁.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt웹툴팁.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt웹툴팁.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt웹툴팁.Location = New System.Drawing.Point(703, 161)
        Me.bt웹툴팁.Name = "bt웹툴팁"
        Me.bt웹툴팁.Size = New System.Drawing.Size(193, 38)
        Me.bt웹툴팁.TabIndex = 10
        Me.bt웹툴팁.TabStop = False
        Me.bt웹툴팁.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.bt웹툴팁, "검색하실 SmartID를 입력후 이곳을 클릭해 주십시오.")
        Me.bt웹툴팁.UseVisualStyleBackColor = False
        '
        'bt아이디툴팁
        '
        Me.bt아이디툴팁.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt아이디툴팁.BackColor = System.Drawing.Color.Transparent
        Me.bt아이디툴팁.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.bt아이디툴팁.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.bt아이디툴팁.FlatAppearance.BorderSize = 0
        Me.bt아이디툴팁.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt아이디툴팁.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt아이디툴팁.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt아이디툴팁.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt아이디툴팁.Location = New System.Drawing.Point(706, 217)
        Me.bt아이디툴팁.Name = "bt아이디툴팁"
        Me.bt아이디툴팁.Size = New System.Drawing.Size(40, 33)
        Me.bt아이디툴팁.TabIndex = 11
        Me.bt아이디툴팁.TabStop = False
        Me.bt아이디툴팁.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.bt아이디툴팁, "우측 아이콘을 클릭하면 Smart ID 입력상자가 표시됩니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Smart ID란 디스켓운용시에 부여되었던 2자리수에서 네자리수의 자료번호ID 입니다. ")
        Me.bt아이디툴팁.UseVisualStyleBackColor = False
        '
        'btWEBID
        '
        Me.btWEBID.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btWEBID.BackColor = System.Drawing.Color.Transparent
        Me.btWEBID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btWEBID.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btWEBID.FlatAppearance.BorderSize = 0
        Me.btWEBID.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btWEBID.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btWEBID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btWEBID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btWEBID.Location = New System.Drawing.Point(706, 164)
        Me.btWEBID.Name = "btWEBID"
        Me.btWEBID.Size = New System.Drawing.Size(40, 33)
        Me.btWEBID.TabIndex = 9
        Me.btWEBID.TabStop = False
        Me.btWEBID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btWEBID, "최근검색 목록의 SmartID가 표시됩니다.")
        Me.btWEBID.UseVisualStyleBackColor = False
        '
        'ct최근검색처
        '
        Me.ct최근검색처.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm최근검색1, Me.ctm최근검색2, Me.ctm최근검색3, Me.ctm최근검색4, Me.ctm최근검색5, Me.ctm최근검색6, Me.ctm최근검색7, Me.ctm최근검색8, Me.ctm최근검색9, Me.ctm최근검색10})
        '
        'ctm최근검색1
        '
        Me.ctm최근검색1.Checked = True
        Me.ctm최근검색1.Index = 0
        Me.ctm최근검색1.Text = "1"
        '
        'ctm최근검색2
        '
        Me.ctm최근검색2.Index = 1
        Me.ctm최근검색2.Text = "2"
        '
        'ctm최근검색3
        '
        Me.ctm최근검색3.Index = 2
        Me.ctm최근검색3.Text = "3"
        '
        'ctm최근검색4
        '
        Me.ctm최근검색4.Index = 3
        Me.ctm최근검색4.Text = "4"
        '
        'ctm최근검색5
        '
        Me.ctm최근검색5.Index = 4
        Me.ctm최근검색5.Text = "5"
        '
        'ctm최근검색6
        '
        Me.ctm최근검색6.Index = 5
        Me.ctm최근검색6.Text = "6"
        Me.ctm최근검색6.Visible = False
        '
        'ctm최근검색7
        '
        Me.ctm최근검색7.Index = 6
        Me.ctm최근검색7.Text = "7"
        Me.ctm최근검색7.Visible = False
        '
        'ctm최근검색8
        '
        Me.ctm최근검색8.Index = 7
        Me.ctm최근검색8.Text = "8"
        Me.ctm최근검색8.Visible = False
        '
        'ctm최근검색9
        '
        Me.ctm최근검색9.Index = 8
        Me.ctm최근검색9.Text = "9"
        Me.ctm최근검색9.Visible = False
        '
        'ctm최근검색10
        '
        Me.ctm최근검색10.Index = 9
        Me.ctm최근검색10.Text = "10"
        Me.ctm최근검색10.Visible = False
        '
        'LOGO2015
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(960, 540)
        Me.Controls.Add(Me.pnSplash)
        Me.Controls.Add(Me.web)
        Me.Controls.Add(Me.btWEBID)
        Me.Controls.Add(Me.tbWEBID)
        Me.Controls.Add(Me.bt아이디툴팁)
        Me.Controls.Add(Me.bt웹툴팁)
        Me.Controls.Add(Me.lb최초암호안내)
        Me.Controls.Add(Me.tb직원암호)
        Me.Controls.Add(Me.bt경영박사)
        Me.Controls.Add(Me.bt홈페이지)
        Me.Controls.Add(Me.bt패스워드변경)
        Me.Controls.Add(Me.ck아이디저장)
        Me.Controls.Add(Me.ck웹아이디저장)
        Me.Controls.Add(Me.tb아이디)
        Me.Controls.Add(Me.tb패스워드)
        Me.Controls.Add(Me.bt패스워드초기화코드입력)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.ckbt아이디저장)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LOGO2015"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Smart DrConnect"
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnSplash.ResumeLayout(False)
        Me.pnProgress.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
