Partial Class BackupSQL
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(244) Then
            components = New System.ComponentModel.Container
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BackupSQL))
            Me.lb퍼센트 = New System.Windows.Forms.Label
            Me.pBar = New System.Windows.Forms.ProgressBar
            Me.dlg백업폴더 = New System.Windows.Forms.FolderBrowserDialog
            Me.pbarSUB = New System.Windows.Forms.ProgressBar
            Me.tmBar = New System.Windows.Forms.Timer(Me.components)
            Me.lb테이블 = New System.Windows.Forms.Label
            Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.bt고속백업 = New System.Windows.Forms.Button
            Me.bt백업폴더 = New System.Windows.Forms.Button
            Me.bt고속백업도움말 = New System.Windows.Forms.Button
            Me.ck클라우드백업 = New System.Windows.Forms.CheckBox
            Me.bt백업 = New System.Windows.Forms.Button
            Me.bt클라우드안전백업 = New System.Windows.Forms.Button
            Me.Button2 = New System.Windows.Forms.Button
            Me.pb공지 = New System.Windows.Forms.PictureBox
            Me.ck백업후저장폴더열기 = New System.Windows.Forms.CheckBox
            Me.ck백업후컴퓨터끄기 = New System.Windows.Forms.CheckBox
            Me.tb데이타베이스 = New System.Windows.Forms.TextBox
            Me.tb패스워드 = New System.Windows.Forms.TextBox
            Me.tb아이디 = New System.Windows.Forms.TextBox
            Me.tb데이타소스 = New System.Windows.Forms.TextBox
            Me.cb드라이브 = New System.Windows.Forms.ComboBox
            Me.tb암호확인 = New System.Windows.Forms.TextBox
            Me.tb암호 = New System.Windows.Forms.TextBox
            Me.ck전자계산서복구포함 = New System.Windows.Forms.CheckBox
            Me.lb백업폴더 = New System.Windows.Forms.Label
            Me.CdUnZipNET1 = New CDUnZipNET(Me.components)
            Me.CdZipNET1 = New CDZipNET(Me.components)
            Me.bt복구 = New System.Windows.Forms.Button
            Me.ck압축패스워드입력 = New System.Windows.Forms.CheckBox
            Me.lb클라우드백업일시 = New System.Windows.Forms.Label
            Me.pnSQL = New System.Windows.Forms.Panel
            Me.tb조건부백업암호 = New System.Windows.Forms.TextBox
            Me.pn압축패스워드 = New System.Windows.Forms.Panel
            CType(Me.pb공지, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnSQL.SuspendLayout()
            Me.pn압축패스워드.SuspendLayout()
            Me.SuspendLayout()
            '
            'lb퍼센트
            '
            Me.lb퍼센트.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.lb퍼센트.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62360), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.lb퍼센트.ForeColor = System.Drawing.Color.Blue
            Me.lb퍼센트.Location = New System.Drawing.Point(575, 322)
            Me.lb퍼센트.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62374)
            Me.lb퍼센트.Size = New System.Drawing.Size(72, 17)
            Me.lb퍼센트.TabIndex = 25
            Me.lb퍼센트.TextAlign = System.Drawing.ContentAlignment.BottomRight
            '
            'pBar
            '
            Me.pBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.pBar.Location = New System.Drawing.Point(15, 322)
            Me.pBar.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62388)
            Me.pBar.Size = New System.Drawing.Size(553, 17)
            Me.pBar.TabIndex = 24
            '
            'pbarSUB
            '
            Me.pbarSUB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.pbarSUB.Location = New System.Drawing.Point(15, 342)
            Me.pbarSUB.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62400)
            Me.pbarSUB.Size = New System.Drawing.Size(632, 17)
            Me.pbarSUB.TabIndex = 36
            '
            'tmBar
            '
            Me.tmBar.Interval = 500
            '
            'lb테이블
            '
            Me.lb테이블.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.lb테이블.BackColor = System.Drawing.Color.Transparent
            Me.lb테이블.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62418), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.lb테이블.ForeColor = System.Drawing.Color.Blue
            Me.lb테이블.Location = New System.Drawing.Point(12, 302)
            Me.lb테이블.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62432)
            Me.lb테이블.Size = New System.Drawing.Size(320, 17)
            Me.lb테이블.TabIndex = 37
            Me.lb테이블.TextAlign = System.Drawing.ContentAlignment.BottomLeft
            '
            'ToolTip1
            '
            Me.ToolTip1.AutoPopDelay = 600000
            Me.ToolTip1.InitialDelay = 5
            Me.ToolTip1.ReshowDelay = 100
            '
            'bt고속백업
            '
            Me.bt고속백업.BackColor = System.Drawing.Color.Transparent
            Me.bt고속백업.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt고속백업.FlatAppearance.BorderColor = System.Drawing.Color.White
            Me.bt고속백업.FlatAppearance.BorderSize = 0
            Me.bt고속백업.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
            Me.bt고속백업.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
            Me.bt고속백업.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.bt고속백업.ForeColor = System.Drawing.SystemColors.ControlDarkDark
            Me.bt고속백업.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt고속백업.Location = New System.Drawing.Point(203, 250)
            Me.bt고속백업.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62446)
            Me.bt고속백업.Size = New System.Drawing.Size(85, 22)
            Me.bt고속백업.TabIndex = 139
            Me.ToolTip1.SetToolTip(Me.bt고속백업, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62462))
            Me.bt고속백업.UseVisualStyleBackColor = False
            '
            'bt백업폴더
            '
            Me.bt백업폴더.BackColor = System.Drawing.Color.Transparent
            Me.bt백업폴더.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt백업폴더.FlatAppearance.BorderColor = System.Drawing.Color.White
            Me.bt백업폴더.FlatAppearance.BorderSize = 0
            Me.bt백업폴더.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
            Me.bt백업폴더.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
            Me.bt백업폴더.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.bt백업폴더.ForeColor = System.Drawing.SystemColors.ControlDarkDark
            Me.bt백업폴더.Location = New System.Drawing.Point(408, 89)
            Me.bt백업폴더.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62520)
            Me.bt백업폴더.Size = New System.Drawing.Size(82, 27)
            Me.bt백업폴더.TabIndex = 140
            Me.ToolTip1.SetToolTip(Me.bt백업폴더, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62536))
            Me.bt백업폴더.UseVisualStyleBackColor = False
            '
            'bt고속백업도움말
            '
            Me.bt고속백업도움말.BackColor = System.Drawing.Color.Transparent
            Me.bt고속백업도움말.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
            Me.bt고속백업도움말.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt고속백업도움말.FlatAppearance.BorderColor = System.Drawing.Color.White
            Me.bt고속백업도움말.FlatAppearance.BorderSize = 0
            Me.bt고속백업도움말.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
            Me.bt고속백업도움말.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
            Me.bt고속백업도움말.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.bt고속백업도움말.ForeColor = System.Drawing.SystemColors.ControlDarkDark
            Me.bt고속백업도움말.Location = New System.Drawing.Point(609, 21)
            Me.bt고속백업도움말.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62552)
            Me.bt고속백업도움말.Size = New System.Drawing.Size(28, 24)
            Me.bt고속백업도움말.TabIndex = 141
            Me.ToolTip1.SetToolTip(Me.bt고속백업도움말, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62574))
            Me.bt고속백업도움말.UseVisualStyleBackColor = False
            '
            'ck클라우드백업
            '
            Me.ck클라우드백업.AutoSize = True
            Me.ck클라우드백업.BackColor = System.Drawing.Color.WhiteSmoke
            Me.ck클라우드백업.Cursor = System.Windows.Forms.Cursors.Hand
            Me.ck클라우드백업.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62584), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.ck클라우드백업.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
            Me.ck클라우드백업.Location = New System.Drawing.Point(201, 224)
            Me.ck클라우드백업.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62598)
            Me.ck클라우드백업.Size = New System.Drawing.Size(126, 19)
            Me.ck클라우드백업.TabIndex = 178
            Me.ck클라우드백업.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62618)
            Me.ToolTip1.SetToolTip(Me.ck클라우드백업, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62640))
            Me.ck클라우드백업.UseVisualStyleBackColor = False
            Me.ck클라우드백업.Visible = False
            '
            'bt백업
            '
            Me.bt백업.BackColor = System.Drawing.Color.Transparent
            Me.bt백업.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
            Me.bt백업.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt백업.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(243, Byte), Integer))
            Me.bt백업.FlatAppearance.BorderSize = 0
            Me.bt백업.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
            Me.bt백업.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
            Me.bt백업.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.bt백업.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62712), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt백업.ForeColor = System.Drawing.Color.White
            Me.bt백업.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt백업.Location = New System.Drawing.Point(315, 90)
            Me.bt백업.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62726)
            Me.bt백업.Size = New System.Drawing.Size(75, 47)
            Me.bt백업.TabIndex = 168
            Me.bt백업.TabStop = False
            Me.ToolTip1.SetToolTip(Me.bt백업, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62738))
            Me.bt백업.UseVisualStyleBackColor = False
            '
            'bt클라우드안전백업
            '
            Me.bt클라우드안전백업.BackColor = System.Drawing.Color.Transparent
            Me.bt클라우드안전백업.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
            Me.bt클라우드안전백업.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt클라우드안전백업.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(243, Byte), Integer))
            Me.bt클라우드안전백업.FlatAppearance.BorderSize = 0
            Me.bt클라우드안전백업.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
            Me.bt클라우드안전백업.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
            Me.bt클라우드안전백업.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.bt클라우드안전백업.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62804), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt클라우드안전백업.ForeColor = System.Drawing.Color.White
            Me.bt클라우드안전백업.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.bt클라우드안전백업.Location = New System.Drawing.Point(315, 155)
            Me.bt클라우드안전백업.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62818)
            Me.bt클라우드안전백업.Size = New System.Drawing.Size(75, 49)
            Me.bt클라우드안전백업.TabIndex = 181
            Me.ToolTip1.SetToolTip(Me.bt클라우드안전백업, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62842))
            Me.bt클라우드안전백업.UseVisualStyleBackColor = False
            '
            'Button2
            '
            Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
            Me.Button2.BackgroundImage = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(62956)), System.Drawing.Image)
            Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
            Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
            Me.Button2.FlatAppearance.BorderSize = 0
            Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
            Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
            Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.Button2.Location = New System.Drawing.Point(568, 536)
            Me.Button2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63006)
            Me.Button2.Size = New System.Drawing.Size(75, 29)
            Me.Button2.TabIndex = 111
            Me.Button2.TabStop = False
            Me.Button2.UseVisualStyleBackColor = False
            '
            'pb공지
            '
            Me.pb공지.BackColor = System.Drawing.Color.Gray
            Me.pb공지.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.pb공지.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63024)), System.Drawing.Image)
            Me.pb공지.Location = New System.Drawing.Point(0, 363)
            Me.pb공지.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63048)
            Me.pb공지.Size = New System.Drawing.Size(659, 208)
            Me.pb공지.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
            Me.pb공지.TabIndex = 110
            Me.pb공지.TabStop = False
            '
            'ck백업후저장폴더열기
            '
            Me.ck백업후저장폴더열기.AutoSize = True
            Me.ck백업후저장폴더열기.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
            Me.ck백업후저장폴더열기.Cursor = System.Windows.Forms.Cursors.Hand
            Me.ck백업후저장폴더열기.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63060), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.ck백업후저장폴더열기.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
            Me.ck백업후저장폴더열기.Location = New System.Drawing.Point(487, 298)
            Me.ck백업후저장폴더열기.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63074)
            Me.ck백업후저장폴더열기.Size = New System.Drawing.Size(146, 19)
            Me.ck백업후저장폴더열기.TabIndex = 113
            Me.ck백업후저장폴더열기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63100)
            Me.ck백업후저장폴더열기.UseVisualStyleBackColor = False
            '
            'ck백업후컴퓨터끄기
            '
            Me.ck백업후컴퓨터끄기.AutoSize = True
            Me.ck백업후컴퓨터끄기.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
            Me.ck백업후컴퓨터끄기.Cursor = System.Windows.Forms.Cursors.Hand
            Me.ck백업후컴퓨터끄기.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63128), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.ck백업후컴퓨터끄기.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
            Me.ck백업후컴퓨터끄기.Location = New System.Drawing.Point(342, 298)
            Me.ck백업후컴퓨터끄기.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63142)
            Me.ck백업후컴퓨터끄기.Size = New System.Drawing.Size(138, 19)
            Me.ck백업후컴퓨터끄기.TabIndex = 112
            Me.ck백업후컴퓨터끄기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63166)
            Me.ck백업후컴퓨터끄기.UseVisualStyleBackColor = False
            '
            'tb데이타베이스
            '
            Me.tb데이타베이스.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
            Me.tb데이타베이스.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.tb데이타베이스.Location = New System.Drawing.Point(113, 124)
            Me.tb데이타베이스.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63194)
            Me.tb데이타베이스.Size = New System.Drawing.Size(176, 14)
            Me.tb데이타베이스.TabIndex = 126
            Me.tb데이타베이스.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63214)
            '
            'tb패스워드
            '
            Me.tb패스워드.BackColor = System.Drawing.Color.White
            Me.tb패스워드.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.tb패스워드.Location = New System.Drawing.Point(113, 188)
            Me.tb패스워드.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63234)
            Me.tb패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
            Me.tb패스워드.Size = New System.Drawing.Size(176, 14)
            Me.tb패스워드.TabIndex = 128
            '
            'tb아이디
            '
            Me.tb아이디.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
            Me.tb아이디.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.tb아이디.Location = New System.Drawing.Point(113, 156)
            Me.tb아이디.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63250)
            Me.tb아이디.Size = New System.Drawing.Size(176, 14)
            Me.tb아이디.TabIndex = 127
            Me.tb아이디.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63264)
            '
            'tb데이타소스
            '
            Me.tb데이타소스.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
            Me.tb데이타소스.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.tb데이타소스.Location = New System.Drawing.Point(113, 92)
            Me.tb데이타소스.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63272)
            Me.tb데이타소스.Size = New System.Drawing.Size(176, 14)
            Me.tb데이타소스.TabIndex = 125
            Me.tb데이타소스.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63290)
            '
            'cb드라이브
            '
            Me.cb드라이브.BackColor = System.Drawing.Color.White
            Me.cb드라이브.Cursor = System.Windows.Forms.Cursors.Hand
            Me.cb드라이브.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63306), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.cb드라이브.FormattingEnabled = True
            Me.cb드라이브.Location = New System.Drawing.Point(497, 90)
            Me.cb드라이브.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63320)
            Me.cb드라이브.Size = New System.Drawing.Size(114, 25)
            Me.cb드라이브.TabIndex = 129
            Me.cb드라이브.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63336)
            '
            'tb암호확인
            '
            Me.tb암호확인.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer))
            Me.tb암호확인.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.tb암호확인.Location = New System.Drawing.Point(104, 43)
            Me.tb암호확인.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63358)
            Me.tb암호확인.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
            Me.tb암호확인.Size = New System.Drawing.Size(85, 14)
            Me.tb암호확인.TabIndex = 134
            Me.tb암호확인.Visible = False
            '
            'tb암호
            '
            Me.tb암호.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer))
            Me.tb암호.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.tb암호.Location = New System.Drawing.Point(104, 16)
            Me.tb암호.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63374)
            Me.tb암호.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
            Me.tb암호.Size = New System.Drawing.Size(85, 14)
            Me.tb암호.TabIndex = 133
            Me.tb암호.Visible = False
            '
            'ck전자계산서복구포함
            '
            Me.ck전자계산서복구포함.AutoSize = True
            Me.ck전자계산서복구포함.BackColor = System.Drawing.Color.WhiteSmoke
            Me.ck전자계산서복구포함.Checked = True
            Me.ck전자계산서복구포함.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck전자계산서복구포함.Cursor = System.Windows.Forms.Cursors.Hand
            Me.ck전자계산서복구포함.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63386), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.ck전자계산서복구포함.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
            Me.ck전자계산서복구포함.Location = New System.Drawing.Point(46, 224)
            Me.ck전자계산서복구포함.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63400)
            Me.ck전자계산서복구포함.Size = New System.Drawing.Size(142, 19)
            Me.ck전자계산서복구포함.TabIndex = 135
            Me.ck전자계산서복구포함.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63426)
            Me.ck전자계산서복구포함.UseVisualStyleBackColor = False
            '
            'lb백업폴더
            '
            Me.lb백업폴더.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.lb백업폴더.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(101, Byte), Integer))
            Me.lb백업폴더.Location = New System.Drawing.Point(414, 138)
            Me.lb백업폴더.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63452)
            Me.lb백업폴더.Padding = New System.Windows.Forms.Padding(3)
            Me.lb백업폴더.Size = New System.Drawing.Size(191, 44)
            Me.lb백업폴더.TabIndex = 137
            Me.lb백업폴더.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63468)
            '
            'CdUnZipNET1
            '
            Me.CdUnZipNET1.ActionDZ = 0
            Me.CdUnZipNET1.AllQuiet = False
            Me.CdUnZipNET1.BackgroundProcessFlag = False
            Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
            Me.CdUnZipNET1.DecryptCode = ""
            Me.CdUnZipNET1.DecryptFlag = False
            Me.CdUnZipNET1.Destination = ""
            Me.CdUnZipNET1.DiagnosticFlag = False
            Me.CdUnZipNET1.ErrorCode = 0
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
            Me.CdUnZipNET1.UnzipSubOptions = 0
            Me.CdUnZipNET1.UnzipSubOptions2 = 0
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
            'CdZipNET1
            '
            Me.CdZipNET1.ActionDZ = 0
            Me.CdZipNET1.AddCommentFlag = False
            Me.CdZipNET1.AfterDateFlag = False
            Me.CdZipNET1.AllQuiet = False
            Me.CdZipNET1.BackgroundProcessFlag = True
            Me.CdZipNET1.Comment = ""
            Me.CdZipNET1.CompressionFactor = 5
            Me.CdZipNET1.ConvertLFToCRLFFlag = False
            Me.CdZipNET1.Date = ""
            Me.CdZipNET1.DeleteOriginalFlag = False
            Me.CdZipNET1.DiagnosticFlag = False
            Me.CdZipNET1.DontCompressTheseSuffixesFlag = False
            Me.CdZipNET1.DosifyFlag = False
            Me.CdZipNET1.EncryptCode = ""
            Me.CdZipNET1.EncryptFlag = False
            Me.CdZipNET1.ErrorCode = 0
            Me.CdZipNET1.ExcludeFollowing = ""
            Me.CdZipNET1.ExcludeFollowingFlag = False
            Me.CdZipNET1.ExtProgTitle = ""
            Me.CdZipNET1.FileSizeArray = Nothing
            Me.CdZipNET1.FixFlag = False
            Me.CdZipNET1.FixHarderFlag = False
            Me.CdZipNET1.GrowExistingFlag = False
            Me.CdZipNET1.IncludeFollowing = ""
            Me.CdZipNET1.IncludeOnlyFollowingFlag = False
            Me.CdZipNET1.IncludeSysandHiddenFlag = False
            Me.CdZipNET1.IncludeVolumeFlag = False
            Me.CdZipNET1.ItemList = ""
            Me.CdZipNET1.LargeZIPFilesFlag = False
            Me.CdZipNET1.MajorStatusFlag = False
            Me.CdZipNET1.MemoryBlock = Nothing
            Me.CdZipNET1.MemoryBlockSize = 0
            Me.CdZipNET1.MemoryBlockSizeH = 0
            Me.CdZipNET1.MessageCallbackFlag = False
            Me.CdZipNET1.MinorStatusFlag = False
            Me.CdZipNET1.MultiVolumeControl = 0
            Me.CdZipNET1.NoDirectoryEntriesFlag = False
            Me.CdZipNET1.NoDirectoryNamesFlag = False
            Me.CdZipNET1.OldAsLatestFlag = False
            Me.CdZipNET1.PathForTempFlag = False
            Me.CdZipNET1.QuietFlag = False
            Me.CdZipNET1.RecurseFlag = False
            Me.CdZipNET1.RenameCallbackFlag = False
            Me.CdZipNET1.StoreSuffixes = ""
            Me.CdZipNET1.TempPath = ""
            Me.CdZipNET1.UseEncodedBinary = False
            Me.CdZipNET1.WaitSeconds = 0
            Me.CdZipNET1.ZIPFile = ""
            Me.CdZipNET1.ZIPString = ""
            Me.CdZipNET1.ZipSubOptions = 0
            Me.CdZipNET1.ZipSubOptions2 = 0
            '
            'bt복구
            '
            Me.bt복구.BackColor = System.Drawing.Color.Transparent
            Me.bt복구.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
            Me.bt복구.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt복구.FlatAppearance.BorderColor = System.Drawing.Color.White
            Me.bt복구.FlatAppearance.BorderSize = 0
            Me.bt복구.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
            Me.bt복구.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
            Me.bt복구.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.bt복구.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt복구.Location = New System.Drawing.Point(313, 115)
            Me.bt복구.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63490)
            Me.bt복구.Size = New System.Drawing.Size(78, 77)
            Me.bt복구.TabIndex = 169
            Me.bt복구.TabStop = False
            Me.bt복구.UseVisualStyleBackColor = False
            '
            'ck압축패스워드입력
            '
            Me.ck압축패스워드입력.AutoSize = True
            Me.ck압축패스워드입력.BackColor = System.Drawing.Color.WhiteSmoke
            Me.ck압축패스워드입력.Cursor = System.Windows.Forms.Cursors.Hand
            Me.ck압축패스워드입력.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63502), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.ck압축패스워드입력.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
            Me.ck압축패스워드입력.Location = New System.Drawing.Point(46, 251)
            Me.ck압축패스워드입력.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63516)
            Me.ck압축패스워드입력.Size = New System.Drawing.Size(130, 19)
            Me.ck압축패스워드입력.TabIndex = 171
            Me.ck압축패스워드입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63540)
            Me.ck압축패스워드입력.UseVisualStyleBackColor = False
            '
            'lb클라우드백업일시
            '
            Me.lb클라우드백업일시.AutoSize = True
            Me.lb클라우드백업일시.BackColor = System.Drawing.Color.Transparent
            Me.lb클라우드백업일시.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63564), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.lb클라우드백업일시.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(138, Byte), Integer))
            Me.lb클라우드백업일시.Location = New System.Drawing.Point(410, 188)
            Me.lb클라우드백업일시.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63578)
            Me.lb클라우드백업일시.Size = New System.Drawing.Size(101, 13)
            Me.lb클라우드백업일시.TabIndex = 182
            Me.lb클라우드백업일시.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63602)
            '
            'pnSQL
            '
            Me.pnSQL.BackgroundImage = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63626)), System.Drawing.Image)
            Me.pnSQL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            Me.pnSQL.Controls.Add(Me.tb조건부백업암호)
            Me.pnSQL.Controls.Add(Me.pn압축패스워드)
            Me.pnSQL.Controls.Add(Me.lb클라우드백업일시)
            Me.pnSQL.Controls.Add(Me.bt복구)
            Me.pnSQL.Controls.Add(Me.tb데이타소스)
            Me.pnSQL.Controls.Add(Me.bt고속백업도움말)
            Me.pnSQL.Controls.Add(Me.ck전자계산서복구포함)
            Me.pnSQL.Controls.Add(Me.bt클라우드안전백업)
            Me.pnSQL.Controls.Add(Me.bt고속백업)
            Me.pnSQL.Controls.Add(Me.bt백업)
            Me.pnSQL.Controls.Add(Me.ck클라우드백업)
            Me.pnSQL.Controls.Add(Me.ck압축패스워드입력)
            Me.pnSQL.Controls.Add(Me.bt백업폴더)
            Me.pnSQL.Controls.Add(Me.cb드라이브)
            Me.pnSQL.Controls.Add(Me.tb데이타베이스)
            Me.pnSQL.Controls.Add(Me.tb아이디)
            Me.pnSQL.Controls.Add(Me.tb패스워드)
            Me.pnSQL.Controls.Add(Me.lb백업폴더)
            Me.pnSQL.Location = New System.Drawing.Point(-1, -2)
            Me.pnSQL.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63672)
            Me.pnSQL.Size = New System.Drawing.Size(661, 295)
            Me.pnSQL.TabIndex = 183
            '
            'tb조건부백업암호
            '
            Me.tb조건부백업암호.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.tb조건부백업암호.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63686), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.tb조건부백업암호.Location = New System.Drawing.Point(251, 25)
            Me.tb조건부백업암호.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63694)
            Me.tb조건부백업암호.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
            Me.tb조건부백업암호.Size = New System.Drawing.Size(126, 19)
            Me.tb조건부백업암호.TabIndex = 185
            '
            'pn압축패스워드
            '
            Me.pn압축패스워드.BackColor = System.Drawing.Color.WhiteSmoke
            Me.pn압축패스워드.BackgroundImage = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63716)), System.Drawing.Image)
            Me.pn압축패스워드.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            Me.pn압축패스워드.Controls.Add(Me.tb암호)
            Me.pn압축패스워드.Controls.Add(Me.tb암호확인)
            Me.pn압축패스워드.Location = New System.Drawing.Point(402, 215)
            Me.pn압축패스워드.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63768)
            Me.pn압축패스워드.Size = New System.Drawing.Size(216, 71)
            Me.pn압축패스워드.TabIndex = 184
            Me.pn압축패스워드.Visible = False
            '
            'BackupSQL
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
            Me.BackColor = System.Drawing.Color.White
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            Me.ClientSize = New System.Drawing.Size(659, 571)
            Me.Controls.Add(Me.lb테이블)
            Me.Controls.Add(Me.pnSQL)
            Me.Controls.Add(Me.Button2)
            Me.Controls.Add(Me.pb공지)
            Me.Controls.Add(Me.ck백업후저장폴더열기)
            Me.Controls.Add(Me.pbarSUB)
            Me.Controls.Add(Me.ck백업후컴퓨터끄기)
            Me.Controls.Add(Me.lb퍼센트)
            Me.Controls.Add(Me.pBar)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63788)
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(63810)
            CType(Me.pb공지, System.ComponentModel.ISupportInitialize).EndInit()
            Me.pnSQL.ResumeLayout(False)
            Me.pnSQL.PerformLayout()
            Me.pn압축패스워드.ResumeLayout(False)
            Me.pn압축패스워드.PerformLayout()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End If
    End Sub
#End Region

End Class
