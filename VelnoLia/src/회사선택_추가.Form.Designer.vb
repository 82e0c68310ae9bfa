<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 회사선택_추가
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(회사선택_추가))
        Me.rb개인 = New System.Windows.Forms.RadioButton
        Me.rb법인 = New System.Windows.Forms.RadioButton
        Me.Button6 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt저장 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.tb사업자번호 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.btn대표자 = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.tb상호 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'rb개인
        '
        Me.rb개인.AutoSize = True
        Me.rb개인.Font = New System.Drawing.Font(StringTable.Decrypt(3977144), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb개인.Location = New System.Drawing.Point(226, 56)
        Me.rb개인.Name = StringTable.Decrypt(3977158)
        Me.rb개인.Size = New System.Drawing.Size(49, 19)
        Me.rb개인.TabIndex = 27
        Me.rb개인.Text = StringTable.Decrypt(3977170)
        Me.rb개인.UseVisualStyleBackColor = True
        '
        'rb법인
        '
        Me.rb법인.AutoSize = True
        Me.rb법인.Checked = True
        Me.rb법인.Font = New System.Drawing.Font(StringTable.Decrypt(3977178), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb법인.Location = New System.Drawing.Point(171, 56)
        Me.rb법인.Name = StringTable.Decrypt(3977192)
        Me.rb법인.Size = New System.Drawing.Size(49, 19)
        Me.rb법인.TabIndex = 26
        Me.rb법인.TabStop = True
        Me.rb법인.Text = StringTable.Decrypt(3977204)
        Me.rb법인.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font(StringTable.Decrypt(3977212), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button6.Location = New System.Drawing.Point(63, 57)
        Me.Button6.Name = StringTable.Decrypt(3977226)
        Me.Button6.Size = New System.Drawing.Size(93, 23)
        Me.Button6.TabIndex = 25
        Me.Button6.TabStop = False
        Me.Button6.Text = StringTable.Decrypt(3977244)
        Me.Button6.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.bt취소.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.bt취소.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.bt취소.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.bt취소.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt취소.Font = New System.Drawing.Font(StringTable.Decrypt(3977252), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt취소.Location = New System.Drawing.Point(186, 206)
        Me.bt취소.Name = StringTable.Decrypt(3977266)
        Me.bt취소.Size = New System.Drawing.Size(117, 35)
        Me.bt취소.TabIndex = 34
        Me.bt취소.Text = StringTable.Decrypt(3977278)
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt저장
        '
        Me.bt저장.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.bt저장.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.bt저장.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.bt저장.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.bt저장.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt저장.Font = New System.Drawing.Font(StringTable.Decrypt(3977286), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장.Image = CType(resources.GetObject(StringTable.Decrypt(3977300)), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(63, 206)
        Me.bt저장.Name = StringTable.Decrypt(3977324)
        Me.bt저장.Size = New System.Drawing.Size(117, 35)
        Me.bt저장.TabIndex = 33
        Me.bt저장.Text = StringTable.Decrypt(3977336)
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font(StringTable.Decrypt(3977344), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button2.Location = New System.Drawing.Point(63, 115)
        Me.Button2.Name = StringTable.Decrypt(3977358)
        Me.Button2.Size = New System.Drawing.Size(93, 23)
        Me.Button2.TabIndex = 37
        Me.Button2.TabStop = False
        Me.Button2.Text = StringTable.Decrypt(3977376)
        Me.Button2.UseVisualStyleBackColor = False
        '
        'tb사업자번호
        '
        Me.tb사업자번호.Font = New System.Drawing.Font(StringTable.Decrypt(3977390), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업자번호.Location = New System.Drawing.Point(171, 115)
        Me.tb사업자번호.Name = StringTable.Decrypt(3977404)
        Me.tb사업자번호.Size = New System.Drawing.Size(121, 23)
        Me.tb사업자번호.TabIndex = 36
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font(StringTable.Decrypt(3977422), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.Location = New System.Drawing.Point(63, 144)
        Me.Button1.Name = StringTable.Decrypt(3977436)
        Me.Button1.Size = New System.Drawing.Size(93, 23)
        Me.Button1.TabIndex = 39
        Me.Button1.TabStop = False
        Me.Button1.Text = StringTable.Decrypt(3977454)
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btn대표자
        '
        Me.btn대표자.Font = New System.Drawing.Font(StringTable.Decrypt(3977464), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn대표자.Location = New System.Drawing.Point(171, 144)
        Me.btn대표자.Name = StringTable.Decrypt(3977478)
        Me.btn대표자.Size = New System.Drawing.Size(121, 23)
        Me.btn대표자.TabIndex = 38
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font(StringTable.Decrypt(3977494), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button3.Location = New System.Drawing.Point(63, 86)
        Me.Button3.Name = StringTable.Decrypt(3977508)
        Me.Button3.Size = New System.Drawing.Size(93, 23)
        Me.Button3.TabIndex = 41
        Me.Button3.TabStop = False
        Me.Button3.Text = StringTable.Decrypt(3977526)
        Me.Button3.UseVisualStyleBackColor = False
        '
        'tb상호
        '
        Me.tb상호.Font = New System.Drawing.Font(StringTable.Decrypt(3977534), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb상호.Location = New System.Drawing.Point(171, 86)
        Me.tb상호.Name = StringTable.Decrypt(3977548)
        Me.tb상호.Size = New System.Drawing.Size(121, 23)
        Me.tb상호.TabIndex = 40
        '
        '회사선택_추가
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(349, 303)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.tb상호)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn대표자)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.tb사업자번호)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.rb개인)
        Me.Controls.Add(Me.rb법인)
        Me.Controls.Add(Me.Button6)
        Me.Icon = CType(resources.GetObject(StringTable.Decrypt(3977560)), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(365, 342)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(365, 342)
        Me.MinimizeBox = False
        Me.Name = StringTable.Decrypt(3977584)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = StringTable.Decrypt(3977602)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rb개인 As System.Windows.Forms.RadioButton
    Friend WithEvents rb법인 As System.Windows.Forms.RadioButton
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tb사업자번호 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn대표자 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
End Class
