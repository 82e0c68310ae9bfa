Partial Class QNAhelp
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm이전 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다음 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm홈 As System.Windows.Forms.MenuItem
    Friend WithEvents bt이전 As System.Windows.Forms.Button
    Friend WithEvents Web As System.Windows.Forms.WebBrowser
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt다음 As System.Windows.Forms.Button

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QNAhelp))
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm이전 = New System.Windows.Forms.MenuItem
        Me.ctm다음 = New System.Windows.Forms.MenuItem
        Me.ctm홈 = New System.Windows.Forms.MenuItem
        Me.bt이전 = New System.Windows.Forms.Button
        Me.bt다음 = New System.Windows.Forms.Button
        Me.Web = New System.Windows.Forms.WebBrowser
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm이전, Me.ctm다음, Me.ctm홈})
        '
        'ctm이전
        '
        Me.ctm이전.Index = 0
        Me.ctm이전.Text = "이전 화면"
        '
        'ctm다음
        '
        Me.ctm다음.Index = 1
        Me.ctm다음.Text = "다음 화면"
        '
        'ctm홈
        '
        Me.ctm홈.Index = 2
        Me.ctm홈.Text = "홈"
        '
        'bt이전
        '
        Me.bt이전.Image = CType(resources.GetObject("bt이전.Image"), System.Drawing.Image)
        Me.bt이전.Location = New System.Drawing.Point(1, 0)
        Me.bt이전.Name = "bt이전"
        Me.bt이전.Size = New System.Drawing.Size(33, 32)
        Me.bt이전.TabIndex = 1
        '
        'bt다음
        '
        Me.bt다음.Image = CType(resources.GetObject("bt다음.Image"), System.Drawing.Image)
        Me.bt다음.Location = New System.Drawing.Point(35, 0)
        Me.bt다음.Name = "bt다음"
        Me.bt다음.Size = New System.Drawing.Size(33, 32)
        Me.bt다음.TabIndex = 2
        '
        'Web
        '
        Me.Web.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Web.Location = New System.Drawing.Point(0, 0)
        Me.Web.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web.Name = "Web"
        Me.Web.Size = New System.Drawing.Size(992, 566)
        Me.Web.TabIndex = 3
        '
        'QNAhelp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(992, 566)
        Me.Controls.Add(Me.bt다음)
        Me.Controls.Add(Me.bt이전)
        Me.Controls.Add(Me.Web)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "QNAhelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "경영박사 온라인 도움말"
        Me.ResumeLayout(False)

    End Sub

End Class
