<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class test유투브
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
        Me.web = New System.Windows.Forms.WebBrowser
        Me.Web2 = New System.Windows.Forms.WebBrowser
        Me.SuspendLayout()
        '
        'web
        '
        Me.web.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.web.IsWebBrowserContextMenuEnabled = False
        Me.web.Location = New System.Drawing.Point(50, 74)
        Me.web.MinimumSize = New System.Drawing.Size(20, 20)
        Me.web.Name = "web"
        Me.web.ScrollBarsEnabled = False
        Me.web.Size = New System.Drawing.Size(427, 183)
        Me.web.TabIndex = 454
        '
        'Web2
        '
        Me.Web2.Location = New System.Drawing.Point(59, 285)
        Me.Web2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web2.Name = "Web2"
        Me.Web2.Size = New System.Drawing.Size(350, 216)
        Me.Web2.TabIndex = 455
        '
        'test유투브
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(569, 537)
        Me.Controls.Add(Me.Web2)
        Me.Controls.Add(Me.web)
        Me.Name = "test유투브"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "유투브"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents web As System.Windows.Forms.WebBrowser
    Friend WithEvents Web2 As System.Windows.Forms.WebBrowser
End Class
