Partial Class QNAhelp
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents web As AxSHDocVw.AxWebBrowser
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm이전 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다음 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm홈 As System.Windows.Forms.MenuItem
    Friend WithEvents bt이전 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ctm인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt즐겨찾기On As System.Windows.Forms.Button
    Friend WithEvents bt즐겨찾기Off As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bt다음 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QNAhelp))
        Me.web = New AxSHDocVw.AxWebBrowser()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.ctm이전 = New System.Windows.Forms.MenuItem()
        Me.ctm다음 = New System.Windows.Forms.MenuItem()
        Me.ctm홈 = New System.Windows.Forms.MenuItem()
        Me.ctm인쇄 = New System.Windows.Forms.MenuItem()
        Me.bt이전 = New System.Windows.Forms.Button()
        Me.bt다음 = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.bt즐겨찾기On = New System.Windows.Forms.Button()
        Me.bt즐겨찾기Off = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.web, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'web
        '
        Me.web.Dock = System.Windows.Forms.DockStyle.Fill
        Me.web.Enabled = True
        Me.web.Location = New System.Drawing.Point(0, 0)
        Me.web.OcxState = CType(resources.GetObject("web.OcxState"), System.Windows.Forms.AxHost.State)
        Me.web.Size = New System.Drawing.Size(1008, 566)
        Me.web.TabIndex = 0
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm이전, Me.ctm다음, Me.ctm홈, Me.ctm인쇄})
        '
        'ctm이전
        '
        Me.ctm이전.Index = 0
        Me.ctm이전.Text = ""
        '
        'ctm다음
        '
        Me.ctm다음.Index = 1
        Me.ctm다음.Text = ""
        '
        'ctm홈
        '
        Me.ctm홈.Index = 2
        Me.ctm홈.Text = ""
        '
        'ctm인쇄
        '
        Me.ctm인쇄.Index = 3
        Me.ctm인쇄.Text = ""
        '
        'bt이전
        '
        Me.bt이전.BackColor = System.Drawing.Color.Transparent
        Me.bt이전.BackgroundImage = CType(resources.GetObject("bt이전.BackgroundImage"), System.Drawing.Image)
        Me.bt이전.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt이전.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt이전.FlatAppearance.BorderSize = 0
        Me.bt이전.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt이전.Location = New System.Drawing.Point(2, 2)
        Me.bt이전.Name = "bt이전"
        Me.bt이전.Size = New System.Drawing.Size(40, 40)
        Me.bt이전.TabIndex = 1
        Me.bt이전.UseVisualStyleBackColor = False
        '
        'bt다음
        '
        Me.bt다음.BackColor = System.Drawing.Color.Transparent
        Me.bt다음.BackgroundImage = CType(resources.GetObject("bt다음.BackgroundImage"), System.Drawing.Image)
        Me.bt다음.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt다음.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt다음.FlatAppearance.BorderSize = 0
        Me.bt다음.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt다음.Location = New System.Drawing.Point(44, 2)
        Me.bt다음.Name = "bt다음"
        Me.bt다음.Size = New System.Drawing.Size(40, 40)
        Me.bt다음.TabIndex = 2
        Me.bt다음.UseVisualStyleBackColor = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.BackgroundImage = CType(resources.GetObject("bt인쇄.BackgroundImage"), System.Drawing.Image)
        Me.bt인쇄.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt인쇄.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt인쇄.FlatAppearance.BorderSize = 0
        Me.bt인쇄.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt인쇄.Location = New System.Drawing.Point(948, 2)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(40, 40)
        Me.bt인쇄.TabIndex = 71
        Me.bt인쇄.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'bt즐겨찾기On
        '
        Me.bt즐겨찾기On.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt즐겨찾기On.BackColor = System.Drawing.Color.Transparent
        Me.bt즐겨찾기On.BackgroundImage = CType(resources.GetObject("bt즐겨찾기On.BackgroundImage"), System.Drawing.Image)
        Me.bt즐겨찾기On.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt즐겨찾기On.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt즐겨찾기On.FlatAppearance.BorderSize = 0
        Me.bt즐겨찾기On.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt즐겨찾기On.Location = New System.Drawing.Point(908, 2)
        Me.bt즐겨찾기On.Name = "bt즐겨찾기On"
        Me.bt즐겨찾기On.Size = New System.Drawing.Size(40, 40)
        Me.bt즐겨찾기On.TabIndex = 72
        Me.bt즐겨찾기On.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt즐겨찾기On.UseVisualStyleBackColor = False
        '
        'bt즐겨찾기Off
        '
        Me.bt즐겨찾기Off.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt즐겨찾기Off.BackColor = System.Drawing.Color.Transparent
        Me.bt즐겨찾기Off.BackgroundImage = CType(resources.GetObject("bt즐겨찾기Off.BackgroundImage"), System.Drawing.Image)
        Me.bt즐겨찾기Off.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt즐겨찾기Off.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt즐겨찾기Off.FlatAppearance.BorderSize = 0
        Me.bt즐겨찾기Off.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt즐겨찾기Off.Location = New System.Drawing.Point(908, 2)
        Me.bt즐겨찾기Off.Name = "bt즐겨찾기Off"
        Me.bt즐겨찾기Off.Size = New System.Drawing.Size(40, 40)
        Me.bt즐겨찾기Off.TabIndex = 73
        Me.bt즐겨찾기Off.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt즐겨찾기Off.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(42, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(2, 40)
        Me.Button1.TabIndex = 74
        Me.Button1.UseVisualStyleBackColor = False
        '
        'QNAhelp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1008, 566)
        Me.Controls.Add(Me.bt즐겨찾기Off)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt다음)
        Me.Controls.Add(Me.bt이전)
        Me.Controls.Add(Me.web)
        Me.Controls.Add(Me.bt즐겨찾기On)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "QNAhelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.web, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
