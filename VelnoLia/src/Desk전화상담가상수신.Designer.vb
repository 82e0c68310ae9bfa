<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Desk전화상담가상수신
    Inherits System.Windows.Forms.Form

    'Form은 클래스의 기본 클래스를 재정의하는 Dispose를 오버라이드합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not icom Is Nothing Then
                icom.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 必要합니다.
    Private icom As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정하십시오. 코드 편집기를 
    '사용하여 수정하지 마십시오. 
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lb수신 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lb수신
        '
        Me.lb수신.AutoSize = True
        Me.lb수신.Location = New System.Drawing.Point(34, 35)
        Me.lb수신.Name = "lb수신"
        Me.lb수신.Size = New System.Drawing.Size(42, 12)
        Me.lb수신.TabIndex = 0
        Me.lb수신.Text = "Label1"
        '
        'Desk전화상담가상수신
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(541, 127)
        Me.Controls.Add(Me.lb수신)
        Me.Name = "Desk전화상담가상수신"
        Me.Text = "Tel 수신 가상 폼"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lb수신 As System.Windows.Forms.Label

End Class
