<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PassdwordChange
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PassdwordChange))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tb새패스워드확인용 = New System.Windows.Forms.TextBox()
        Me.tb새패스워드 = New System.Windows.Forms.TextBox()
        Me.bt변경 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btWEBID = New System.Windows.Forms.Button()
        Me.bt패스워드 = New System.Windows.Forms.Button()
        Me.bt아이디 = New System.Windows.Forms.Button()
        Me.tbWEBID = New System.Windows.Forms.TextBox()
        Me.tb패스워드 = New System.Windows.Forms.TextBox()
        Me.tb아이디 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(35, 254)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 25)
        Me.Button1.TabIndex = 40
        Me.Button1.TabStop = False
        Me.Button1.Text = ""
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'tb새패스워드확인용
        '
        Me.tb새패스워드확인용.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb새패스워드확인용.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb새패스워드확인용.Location = New System.Drawing.Point(177, 259)
        Me.tb새패스워드확인용.Name = "tb새패스워드확인용"
        Me.tb새패스워드확인용.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb새패스워드확인용.Size = New System.Drawing.Size(157, 16)
        Me.tb새패스워드확인용.TabIndex = 39
        '
        'tb새패스워드
        '
        Me.tb새패스워드.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb새패스워드.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb새패스워드.Location = New System.Drawing.Point(176, 218)
        Me.tb새패스워드.Name = "tb새패스워드"
        Me.tb새패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb새패스워드.Size = New System.Drawing.Size(158, 16)
        Me.tb새패스워드.TabIndex = 36
        '
        'bt변경
        '
        Me.bt변경.AutoSize = True
        Me.bt변경.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.bt변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt변경.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt변경.ForeColor = System.Drawing.Color.White
        Me.bt변경.Location = New System.Drawing.Point(164, 296)
        Me.bt변경.Name = "bt변경"
        Me.bt변경.Size = New System.Drawing.Size(181, 44)
        Me.bt변경.TabIndex = 38
        Me.bt변경.Text = ""
        Me.bt변경.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(35, 213)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(81, 25)
        Me.Button2.TabIndex = 37
        Me.Button2.TabStop = False
        Me.Button2.Text = ""
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = False
        '
        'btWEBID
        '
        Me.btWEBID.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btWEBID.BackColor = System.Drawing.Color.White
        Me.btWEBID.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btWEBID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btWEBID.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btWEBID.ForeColor = System.Drawing.Color.Black
        Me.btWEBID.Location = New System.Drawing.Point(40, 58)
        Me.btWEBID.Name = "btWEBID"
        Me.btWEBID.Size = New System.Drawing.Size(76, 35)
        Me.btWEBID.TabIndex = 44
        Me.btWEBID.TabStop = False
        Me.btWEBID.Text = ""
        Me.btWEBID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btWEBID.UseVisualStyleBackColor = False
        '
        'bt패스워드
        '
        Me.bt패스워드.AutoSize = True
        Me.bt패스워드.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt패스워드.BackColor = System.Drawing.Color.White
        Me.bt패스워드.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt패스워드.FlatAppearance.BorderSize = 0
        Me.bt패스워드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt패스워드.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt패스워드.ForeColor = System.Drawing.Color.Black
        Me.bt패스워드.Location = New System.Drawing.Point(35, 173)
        Me.bt패스워드.Name = "bt패스워드"
        Me.bt패스워드.Size = New System.Drawing.Size(93, 25)
        Me.bt패스워드.TabIndex = 43
        Me.bt패스워드.TabStop = False
        Me.bt패스워드.Text = ""
        Me.bt패스워드.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt패스워드.UseVisualStyleBackColor = False
        '
        'bt아이디
        '
        Me.bt아이디.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt아이디.BackColor = System.Drawing.Color.White
        Me.bt아이디.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt아이디.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt아이디.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt아이디.ForeColor = System.Drawing.Color.Black
        Me.bt아이디.Location = New System.Drawing.Point(40, 88)
        Me.bt아이디.Name = "bt아이디"
        Me.bt아이디.Size = New System.Drawing.Size(76, 35)
        Me.bt아이디.TabIndex = 42
        Me.bt아이디.TabStop = False
        Me.bt아이디.Text = ""
        Me.bt아이디.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt아이디.UseVisualStyleBackColor = False
        '
        'tbWEBID
        '
        Me.tbWEBID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbWEBID.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbWEBID.Location = New System.Drawing.Point(164, 68)
        Me.tbWEBID.Name = "tbWEBID"
        Me.tbWEBID.Size = New System.Drawing.Size(157, 16)
        Me.tbWEBID.TabIndex = 45
        '
        'tb패스워드
        '
        Me.tb패스워드.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb패스워드.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb패스워드.Location = New System.Drawing.Point(176, 178)
        Me.tb패스워드.Name = "tb패스워드"
        Me.tb패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb패스워드.Size = New System.Drawing.Size(158, 16)
        Me.tb패스워드.TabIndex = 47
        '
        'tb아이디
        '
        Me.tb아이디.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb아이디.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb아이디.Location = New System.Drawing.Point(164, 98)
        Me.tb아이디.Name = "tb아이디"
        Me.tb아이디.Size = New System.Drawing.Size(157, 16)
        Me.tb아이디.TabIndex = 46
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(31, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 21)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = ""
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LinkLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(230, 31)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(134, 15)
        Me.LinkLabel1.TabIndex = 50
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = ""
        '
        'PassdwordChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(380, 361)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb새패스워드확인용)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tb패스워드)
        Me.Controls.Add(Me.tb새패스워드)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.bt패스워드)
        Me.Controls.Add(Me.tbWEBID)
        Me.Controls.Add(Me.tb아이디)
        Me.Controls.Add(Me.btWEBID)
        Me.Controls.Add(Me.bt아이디)
        Me.Controls.Add(Me.bt변경)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(390, 394)
        Me.MinimizeBox = False
        Me.Name = "PassdwordChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ctm본문팝업메뉴 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctm본문_본문게시자 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_본문게시자2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctm본문_공개사용자표시 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_공개사용자표시2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctm본문_공개사용자지정선택 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_대화 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm대화창으로열기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctm본문글씨체 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_글씨색 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_바탕색 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctm간단한화면 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm화면고정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm스크롤바 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_알림음 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_기본음 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_조용히 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_소리파일지정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 본문사진올리기ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 저장ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm창최소화 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 종료XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_도움말 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tb새패스워드확인용 As System.Windows.Forms.TextBox
    Friend WithEvents tb새패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents bt변경 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btWEBID As System.Windows.Forms.Button
    Friend WithEvents bt패스워드 As System.Windows.Forms.Button
    Friend WithEvents bt아이디 As System.Windows.Forms.Button
    Friend WithEvents tbWEBID As System.Windows.Forms.TextBox
    Friend WithEvents tb패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents tb아이디 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
