Partial Class SMSlogin
    Inherits System.Windows.Forms.Form

    ' Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ck아이디저장 As System.Windows.Forms.CheckBox
    Friend WithEvents tb패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents tb아이디 As System.Windows.Forms.TextBox
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt패스워드 As System.Windows.Forms.Button
    Friend WithEvents bt아이디 As System.Windows.Forms.Button
    Friend WithEvents ck패스워드 As System.Windows.Forms.CheckBox
    Friend WithEvents tb새패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents tb새패스워드확인용 As System.Windows.Forms.TextBox
    Friend WithEvents bt변경 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMSlogin))
        Me.ck아이디저장 = New System.Windows.Forms.CheckBox()
        Me.tb패스워드 = New System.Windows.Forms.TextBox()
        Me.tb아이디 = New System.Windows.Forms.TextBox()
        Me.bt확인 = New System.Windows.Forms.Button()
        Me.bt패스워드 = New System.Windows.Forms.Button()
        Me.bt아이디 = New System.Windows.Forms.Button()
        Me.ck패스워드 = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tb새패스워드 = New System.Windows.Forms.TextBox()
        Me.tb새패스워드확인용 = New System.Windows.Forms.TextBox()
        Me.bt변경 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ck아이디저장
        '
        Me.ck아이디저장.AutoSize = True
        Me.ck아이디저장.BackColor = System.Drawing.Color.Transparent
        Me.ck아이디저장.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck아이디저장.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ck아이디저장.Location = New System.Drawing.Point(84, 189)
        Me.ck아이디저장.Name = "ck아이디저장"
        Me.ck아이디저장.Size = New System.Drawing.Size(114, 19)
        Me.ck아이디저장.TabIndex = 33
        Me.ck아이디저장.Text = "아이디 저장"
        Me.ck아이디저장.UseVisualStyleBackColor = False
        '
        'tb패스워드
        '
        Me.tb패스워드.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb패스워드.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb패스워드.ForeColor = System.Drawing.Color.Black
        Me.tb패스워드.Location = New System.Drawing.Point(84, 155)
        Me.tb패스워드.Name = "tb패스워드"
        Me.tb패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb패스워드.Size = New System.Drawing.Size(204, 16)
        Me.tb패스워드.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tb패스워드, "Password")
        '
        'tb아이디
        '
        Me.tb아이디.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb아이디.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb아이디.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tb아이디.Location = New System.Drawing.Point(84, 111)
        Me.tb아이디.Name = "tb아이디"
        Me.tb아이디.Size = New System.Drawing.Size(204, 16)
        Me.tb아이디.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tb아이디, "군번,주민등록번호")
        '
        'bt확인
        '
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt확인.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt확인.FlatAppearance.BorderSize = 0
        Me.bt확인.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt확인.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt확인.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt확인.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt확인.ForeColor = System.Drawing.Color.White
        Me.bt확인.Location = New System.Drawing.Point(31, 230)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(275, 32)
        Me.bt확인.TabIndex = 2
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'bt패스워드
        '
        Me.bt패스워드.BackColor = System.Drawing.Color.Transparent
        Me.bt패스워드.FlatAppearance.BorderSize = 0
        Me.bt패스워드.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt패스워드.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt패스워드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt패스워드.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt패스워드.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt패스워드.Location = New System.Drawing.Point(31, 147)
        Me.bt패스워드.Name = "bt패스워드"
        Me.bt패스워드.Size = New System.Drawing.Size(47, 29)
        Me.bt패스워드.TabIndex = 36
        Me.bt패스워드.TabStop = False
        Me.bt패스워드.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.bt패스워드, "Password")
        Me.bt패스워드.UseVisualStyleBackColor = False
        '
        'bt아이디
        '
        Me.bt아이디.BackColor = System.Drawing.Color.Transparent
        Me.bt아이디.FlatAppearance.BorderSize = 0
        Me.bt아이디.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt아이디.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt아이디.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt아이디.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt아이디.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt아이디.Location = New System.Drawing.Point(31, 104)
        Me.bt아이디.Name = "bt아이디"
        Me.bt아이디.Size = New System.Drawing.Size(47, 29)
        Me.bt아이디.TabIndex = 35
        Me.bt아이디.TabStop = False
        Me.bt아이디.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.bt아이디, "군번,주민등록번호")
        Me.bt아이디.UseVisualStyleBackColor = False
        '
        'ck패스워드
        '
        Me.ck패스워드.AutoSize = True
        Me.ck패스워드.BackColor = System.Drawing.Color.Transparent
        Me.ck패스워드.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck패스워드.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ck패스워드.Location = New System.Drawing.Point(204, 189)
        Me.ck패스워드.Name = "ck패스워드"
        Me.ck패스워드.Size = New System.Drawing.Size(102, 19)
        Me.ck패스워드.TabIndex = 34
        Me.ck패스워드.Text = "패스워드 변경"
        Me.ck패스워드.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        '
        'tb새패스워드
        '
        Me.tb새패스워드.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb새패스워드.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb새패스워드.Location = New System.Drawing.Point(128, 112)
        Me.tb새패스워드.Name = "tb새패스워드"
        Me.tb새패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb새패스워드.Size = New System.Drawing.Size(137, 16)
        Me.tb새패스워드.TabIndex = 4
        '
        'tb새패스워드확인용
        '
        Me.tb새패스워드확인용.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb새패스워드확인용.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb새패스워드확인용.Location = New System.Drawing.Point(128, 155)
        Me.tb새패스워드확인용.Name = "tb새패스워드확인용"
        Me.tb새패스워드확인용.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb새패스워드확인용.Size = New System.Drawing.Size(137, 16)
        Me.tb새패스워드확인용.TabIndex = 5
        '
        'bt변경
        '
        Me.bt변경.BackColor = System.Drawing.Color.Transparent
        Me.bt변경.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt변경.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt변경.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt변경.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt변경.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt변경.ForeColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.bt변경.Location = New System.Drawing.Point(193, 228)
        Me.bt변경.Name = "bt변경"
        Me.bt변경.Size = New System.Drawing.Size(80, 35)
        Me.bt변경.TabIndex = 6
        Me.bt변경.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.bt아이디)
        Me.Panel1.Controls.Add(Me.ck패스워드)
        Me.Panel1.Controls.Add(Me.bt패스워드)
        Me.Panel1.Controls.Add(Me.bt확인)
        Me.Panel1.Controls.Add(Me.tb아이디)
        Me.Panel1.Controls.Add(Me.ck아이디저장)
        Me.Panel1.Controls.Add(Me.tb패스워드)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(336, 288)
        Me.Panel1.TabIndex = 46
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.tb새패스워드확인용)
        Me.Panel2.Controls.Add(Me.bt변경)
        Me.Panel2.Controls.Add(Me.tb새패스워드)
        Me.Panel2.Location = New System.Drawing.Point(338, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(292, 288)
        Me.Panel2.TabIndex = 47
        '
        'SMSlogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(336, 289)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SMSlogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "공통응급 SMS 서버에 로그인합니다."
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
