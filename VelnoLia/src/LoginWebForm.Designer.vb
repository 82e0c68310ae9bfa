<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginWebForm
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
        Me.wb로그인 = New System.Windows.Forms.WebBrowser
        Me.SuspendLayout()
        '
        'wb로그인
        '
        Me.wb로그인.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb로그인.Location = New System.Drawing.Point(0, 0)
        Me.wb로그인.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb로그인.Name = ""
        Me.wb로그인.Size = New System.Drawing.Size(640, 540)
        Me.wb로그인.TabIndex = 0
        '
        'LoginWebForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 540)
        Me.Controls.Add(Me.wb로그인)
        Me.Name = ""
        Me.Text = ""
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wb로그인 As System.Windows.Forms.WebBrowser
End Class
