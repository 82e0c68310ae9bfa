<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmKjMemo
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
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbKjMemo = New System.Windows.Forms.TextBox
        Me.btCancel = New System.Windows.Forms.Button
        Me.btSave = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("나눔고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(13, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(62, 12)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "KJ 메모"
        '
        'tbKjMemo
        '
        Me.tbKjMemo.Font = New System.Drawing.Font("나눔고딕", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbKjMemo.Location = New System.Drawing.Point(12, 25)
        Me.tbKjMemo.Multiline = True
        Me.tbKjMemo.Name = "tbKjMemo"
        Me.tbKjMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbKjMemo.Size = New System.Drawing.Size(440, 177)
        Me.tbKjMemo.TabIndex = 27
        '
        'btCancel
        '
        Me.btCancel.BackColor = System.Drawing.Color.OliveDrab
        Me.btCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancel.ForeColor = System.Drawing.Color.Cornsilk
        Me.btCancel.Location = New System.Drawing.Point(233, 208)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(75, 42)
        Me.btCancel.TabIndex = 29
        Me.btCancel.Text = "취소"
        Me.btCancel.UseVisualStyleBackColor = False
        '
        'btSave
        '
        Me.btSave.BackColor = System.Drawing.Color.OliveDrab
        Me.btSave.ForeColor = System.Drawing.Color.Cornsilk
        Me.btSave.Location = New System.Drawing.Point(152, 208)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(75, 42)
        Me.btSave.TabIndex = 28
        Me.btSave.Text = "저장"
        Me.btSave.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("나눔고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DarkGray
        Me.Label18.Location = New System.Drawing.Point(52, 259)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(341, 12)
        Me.Label18.TabIndex = 39
        Me.Label18.Text = "새로운 KJ 메모를 추가하려면 ENTER 키, 취소하려면 ESC 키를 누르십시요"
        '
        'fmKjMemo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 274)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.tbKjMemo)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.Label18)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "fmKjMemo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "KJ 메모"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbKjMemo As System.Windows.Forms.TextBox
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents btSave As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
