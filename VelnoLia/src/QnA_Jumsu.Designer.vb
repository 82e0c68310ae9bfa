<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QnA_Jumsu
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QnA_Jumsu))
        Me.tb답변 = New System.Windows.Forms.TextBox
        Me.bt답변 = New System.Windows.Forms.Button
        Me.i평가아이콘 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt저장 = New System.Windows.Forms.Button
        Me.rdA = New System.Windows.Forms.RadioButton
        Me.rdB = New System.Windows.Forms.RadioButton
        Me.rdC = New System.Windows.Forms.RadioButton
        Me.rdD = New System.Windows.Forms.RadioButton
        Me.rdE = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.lb만족도 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'tb답변
        '
        Me.tb답변.AcceptsReturn = True
        Me.tb답변.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb답변.Location = New System.Drawing.Point(24, 361)
        Me.tb답변.Multiline = True
        Me.tb답변.Name = "tb답변"
        Me.tb답변.ReadOnly = True
        Me.tb답변.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb답변.Size = New System.Drawing.Size(394, 68)
        Me.tb답변.TabIndex = 85
        Me.tb답변.Visible = False
        '
        'bt답변
        '
        Me.bt답변.Location = New System.Drawing.Point(114, 332)
        Me.bt답변.Name = "bt답변"
        Me.bt답변.Size = New System.Drawing.Size(74, 23)
        Me.bt답변.TabIndex = 86
        Me.bt답변.Text = "답변완료"
        Me.bt답변.Visible = False
        '
        'i평가아이콘
        '
        Me.i평가아이콘.ImageStream = CType(resources.GetObject("i평가아이콘.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.i평가아이콘.TransparentColor = System.Drawing.Color.Transparent
        Me.i평가아이콘.Images.SetKeyName(0, "largedown1.gif")
        Me.i평가아이콘.Images.SetKeyName(1, "largedown2.gif")
        Me.i평가아이콘.Images.SetKeyName(2, "largeicon009.gif")
        Me.i평가아이콘.Images.SetKeyName(3, "largeicon010.gif")
        Me.i평가아이콘.Images.SetKeyName(4, "largeicon006.gif")
        Me.i평가아이콘.Images.SetKeyName(5, "largeicon005.gif")
        Me.i평가아이콘.Images.SetKeyName(6, "largeicon011.gif")
        '
        'bt저장
        '
        Me.bt저장.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.bt저장.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt저장.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.bt저장.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.bt저장.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.bt저장.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt저장.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장.ForeColor = System.Drawing.Color.White
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(219, 241)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(106, 29)
        Me.bt저장.TabIndex = 0
        Me.bt저장.Text = "      확 인"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'rdA
        '
        Me.rdA.BackColor = System.Drawing.Color.Transparent
        Me.rdA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdA.ImageList = Me.i평가아이콘
        Me.rdA.Location = New System.Drawing.Point(124, 188)
        Me.rdA.Name = "rdA"
        Me.rdA.Size = New System.Drawing.Size(31, 24)
        Me.rdA.TabIndex = 87
        Me.rdA.TabStop = True
        Me.rdA.UseVisualStyleBackColor = False
        '
        'rdB
        '
        Me.rdB.BackColor = System.Drawing.Color.Transparent
        Me.rdB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdB.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdB.ImageList = Me.i평가아이콘
        Me.rdB.Location = New System.Drawing.Point(194, 186)
        Me.rdB.Name = "rdB"
        Me.rdB.Size = New System.Drawing.Size(26, 26)
        Me.rdB.TabIndex = 92
        Me.rdB.TabStop = True
        Me.rdB.UseVisualStyleBackColor = False
        '
        'rdC
        '
        Me.rdC.BackColor = System.Drawing.Color.Transparent
        Me.rdC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdC.ImageList = Me.i평가아이콘
        Me.rdC.Location = New System.Drawing.Point(263, 186)
        Me.rdC.Name = "rdC"
        Me.rdC.Size = New System.Drawing.Size(37, 26)
        Me.rdC.TabIndex = 93
        Me.rdC.TabStop = True
        Me.rdC.UseVisualStyleBackColor = False
        '
        'rdD
        '
        Me.rdD.BackColor = System.Drawing.Color.Transparent
        Me.rdD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdD.ImageList = Me.i평가아이콘
        Me.rdD.Location = New System.Drawing.Point(330, 186)
        Me.rdD.Name = "rdD"
        Me.rdD.Size = New System.Drawing.Size(22, 26)
        Me.rdD.TabIndex = 94
        Me.rdD.TabStop = True
        Me.rdD.UseVisualStyleBackColor = False
        '
        'rdE
        '
        Me.rdE.BackColor = System.Drawing.Color.Transparent
        Me.rdE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdE.ImageList = Me.i평가아이콘
        Me.rdE.Location = New System.Drawing.Point(399, 186)
        Me.rdE.Name = "rdE"
        Me.rdE.Size = New System.Drawing.Size(41, 26)
        Me.rdE.TabIndex = 95
        Me.rdE.TabStop = True
        Me.rdE.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Malgun Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(2, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(536, 23)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "선생님의 상담은 전문성과 만족도 면에서 어떠셨나요?"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb만족도
        '
        Me.lb만족도.Font = New System.Drawing.Font("Malgun Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb만족도.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.lb만족도.Location = New System.Drawing.Point(-2, 45)
        Me.lb만족도.Name = "lb만족도"
        Me.lb만족도.Size = New System.Drawing.Size(540, 39)
        Me.lb만족도.TabIndex = 103
        Me.lb만족도.Text = "매우 만족"
        Me.lb만족도.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button4
        '
        Me.Button4.BackgroundImage = CType(resources.GetObject("Button4.BackgroundImage"), System.Drawing.Image)
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(311, 104)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(53, 65)
        Me.Button4.TabIndex = 108
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(104, 104)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(53, 65)
        Me.Button1.TabIndex = 105
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(243, 104)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(53, 65)
        Me.Button3.TabIndex = 107
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackgroundImage = CType(resources.GetObject("Button5.BackgroundImage"), System.Drawing.Image)
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(380, 104)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(65, 65)
        Me.Button5.TabIndex = 109
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(174, 104)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(53, 65)
        Me.Button2.TabIndex = 106
        Me.Button2.UseVisualStyleBackColor = True
        '
        'QnA_Jumsu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(534, 292)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.lb만족도)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.rdE)
        Me.Controls.Add(Me.rdD)
        Me.Controls.Add(Me.rdC)
        Me.Controls.Add(Me.rdB)
        Me.Controls.Add(Me.rdA)
        Me.Controls.Add(Me.bt답변)
        Me.Controls.Add(Me.tb답변)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(544, 325)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(544, 325)
        Me.Name = "QnA_Jumsu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "상담자 평가"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb답변 As System.Windows.Forms.TextBox
    Friend WithEvents bt답변 As System.Windows.Forms.Button
    Friend WithEvents i평가아이콘 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents rdA As System.Windows.Forms.RadioButton
    Friend WithEvents rdB As System.Windows.Forms.RadioButton
    Friend WithEvents rdC As System.Windows.Forms.RadioButton
    Friend WithEvents rdD As System.Windows.Forms.RadioButton
    Friend WithEvents rdE As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lb만족도 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
