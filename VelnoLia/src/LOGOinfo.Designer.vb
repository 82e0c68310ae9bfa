<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LOGOinfo
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents web As System.Windows.Forms.WebBrowser

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents bt강제종료 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt홈페이지 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LOGOinfo))
        Me.web = New System.Windows.Forms.WebBrowser
        Me.bt강제종료 = New System.Windows.Forms.Button
        Me.bt홈페이지 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'web
        '
        Me.web.IsWebBrowserContextMenuEnabled = False
        Me.web.Location = New System.Drawing.Point(0, 0)
        Me.web.MinimumSize = New System.Drawing.Size(20, 20)
        Me.web.Name = "web"
        Me.web.ScrollBarsEnabled = False
        Me.web.Size = New System.Drawing.Size(640, 540)
        Me.web.TabIndex = 109
        '
        'bt강제종료
        '
        Me.bt강제종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt강제종료.BackColor = System.Drawing.Color.Transparent
        Me.bt강제종료.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt강제종료.Location = New System.Drawing.Point(534, 572)
        Me.bt강제종료.Name = "bt강제종료"
        Me.bt강제종료.Size = New System.Drawing.Size(59, 25)
        Me.bt강제종료.TabIndex = 26
        Me.bt강제종료.TabStop = False
        Me.bt강제종료.Text = "강제종료"
        Me.bt강제종료.UseVisualStyleBackColor = False
        Me.bt강제종료.Visible = False
        '
        'bt홈페이지
        '
        Me.bt홈페이지.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt홈페이지.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt홈페이지.BackColor = System.Drawing.Color.Transparent
        Me.bt홈페이지.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt홈페이지.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt홈페이지.FlatAppearance.BorderSize = 0
        Me.bt홈페이지.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt홈페이지.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt홈페이지.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt홈페이지.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt홈페이지.Location = New System.Drawing.Point(12, 540)
        Me.bt홈페이지.Name = "bt홈페이지"
        Me.bt홈페이지.Size = New System.Drawing.Size(581, 28)
        Me.bt홈페이지.TabIndex = 116
        Me.bt홈페이지.TabStop = False
        Me.bt홈페이지.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt홈페이지.UseVisualStyleBackColor = False
        Me.bt홈페이지.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(123, 555)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 15)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "Label1"
        '
        'LOGOinfo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(640, 672)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt홈페이지)
        Me.Controls.Add(Me.bt강제종료)
        Me.Controls.Add(Me.web)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LOGOinfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LOGOinfo"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
