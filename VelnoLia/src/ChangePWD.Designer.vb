<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChangePWD
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tb새패스워드확인용 As System.Windows.Forms.TextBox
    Friend WithEvents tb새패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents bt변경 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tb패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents tb아이디 As System.Windows.Forms.TextBox
    Friend WithEvents bt패스워드 As System.Windows.Forms.Button
    Friend WithEvents bt아이디 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button
        Me.tb새패스워드확인용 = New System.Windows.Forms.TextBox
        Me.tb새패스워드 = New System.Windows.Forms.TextBox
        Me.bt변경 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.tb패스워드 = New System.Windows.Forms.TextBox
        Me.tb아이디 = New System.Windows.Forms.TextBox
        Me.bt패스워드 = New System.Windows.Forms.Button
        Me.bt아이디 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Black
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(240, 63)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 35)
        Me.Button1.TabIndex = 38
        Me.Button1.TabStop = False
        Me.Button1.Text = "Cancel"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'tb새패스워드확인용
        '
        Me.tb새패스워드확인용.Location = New System.Drawing.Point(328, 63)
        Me.tb새패스워드확인용.Name = "tb새패스워드확인용"
        Me.tb새패스워드확인용.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb새패스워드확인용.Size = New System.Drawing.Size(96, 21)
        Me.tb새패스워드확인용.TabIndex = 37
        '
        'tb새패스워드
        '
        Me.tb새패스워드.Location = New System.Drawing.Point(328, 31)
        Me.tb새패스워드.Name = "tb새패스워드"
        Me.tb새패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb새패스워드.Size = New System.Drawing.Size(96, 21)
        Me.tb새패스워드.TabIndex = 34
        '
        'bt변경
        '
        Me.bt변경.BackColor = System.Drawing.Color.Transparent
        Me.bt변경.ForeColor = System.Drawing.Color.Red
        Me.bt변경.Location = New System.Drawing.Point(328, 103)
        Me.bt변경.Name = "bt변경"
        Me.bt변경.Size = New System.Drawing.Size(96, 32)
        Me.bt변경.TabIndex = 36
        Me.bt변경.Text = "변경"
        Me.bt변경.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Black
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(240, 31)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 23)
        Me.Button2.TabIndex = 35
        Me.Button2.TabStop = False
        Me.Button2.Text = "새패스워드"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.UseVisualStyleBackColor = False
        '
        'tb패스워드
        '
        Me.tb패스워드.Location = New System.Drawing.Point(95, 62)
        Me.tb패스워드.Name = "tb패스워드"
        Me.tb패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb패스워드.Size = New System.Drawing.Size(96, 21)
        Me.tb패스워드.TabIndex = 40
        '
        'tb아이디
        '
        Me.tb아이디.Location = New System.Drawing.Point(95, 33)
        Me.tb아이디.Name = "tb아이디"
        Me.tb아이디.Size = New System.Drawing.Size(96, 21)
        Me.tb아이디.TabIndex = 39
        '
        'bt패스워드
        '
        Me.bt패스워드.BackColor = System.Drawing.Color.Black
        Me.bt패스워드.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt패스워드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt패스워드.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt패스워드.Location = New System.Drawing.Point(23, 62)
        Me.bt패스워드.Name = "bt패스워드"
        Me.bt패스워드.Size = New System.Drawing.Size(64, 23)
        Me.bt패스워드.TabIndex = 42
        Me.bt패스워드.TabStop = False
        Me.bt패스워드.Text = "패스워드"
        Me.bt패스워드.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt패스워드.UseVisualStyleBackColor = False
        '
        'bt아이디
        '
        Me.bt아이디.BackColor = System.Drawing.Color.Black
        Me.bt아이디.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt아이디.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt아이디.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt아이디.Location = New System.Drawing.Point(23, 33)
        Me.bt아이디.Name = "bt아이디"
        Me.bt아이디.Size = New System.Drawing.Size(64, 23)
        Me.bt아이디.TabIndex = 41
        Me.bt아이디.TabStop = False
        Me.bt아이디.Text = "아이디"
        Me.bt아이디.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt아이디.UseVisualStyleBackColor = False
        '
        'ChangePWD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(452, 165)
        Me.Controls.Add(Me.tb패스워드)
        Me.Controls.Add(Me.tb아이디)
        Me.Controls.Add(Me.bt패스워드)
        Me.Controls.Add(Me.bt아이디)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tb새패스워드확인용)
        Me.Controls.Add(Me.tb새패스워드)
        Me.Controls.Add(Me.bt변경)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChangePWD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "obtator Program"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
