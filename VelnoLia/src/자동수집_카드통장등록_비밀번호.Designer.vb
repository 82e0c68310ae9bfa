<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 자동수집_카드통장등록_비밀번호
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
        Button1 = New Button
        TextBox1 = New TextBox
        Me.SuspendLayout()
        Button1.Location = New Point(118, 90)
        Button1.Name = "btnOK"
        Button1.Size = New Size(98, 42)
        Button1.TabIndex = 0
        Button1.Text = "확인"
        Button1.UseVisualStyleBackColor = True
        TextBox1.Location = New Point(70, 42)
        TextBox1.Name = "TextBox1"
        TextBox1.PasswordChar = "*"c
        TextBox1.Size = New Size(206, 21)
        TextBox1.TabIndex = 1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(350, 154)
        Me.Controls.Add(TextBox1)
        Me.Controls.Add(Button1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(366, 193)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(366, 193)
        Me.Name = "계정비밀번호"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "계정과목"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
