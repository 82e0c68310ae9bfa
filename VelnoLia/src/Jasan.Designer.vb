Partial Class Jasan
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Jasan))
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.lbTIME = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.lbPer = New System.Windows.Forms.Label
        Me.gb출력기간.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label1)
        Me.gb출력기간.Location = New System.Drawing.Point(7, 5)
        Me.gb출력기간.Name = getDefaultString(2288966)
        Me.gb출력기간.Size = New System.Drawing.Size(352, 64)
        Me.gb출력기간.TabIndex = 95
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = getDefaultString(2288982)
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font(getDefaultString(2288998), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(188, 24)
        Me.dt2.Name = getDefaultString(2289008)
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font(getDefaultString(2289018), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = getDefaultString(2289028)
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(getDefaultString(2289038), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(168, 26)
        Me.Label1.Name = getDefaultString(2289048)
        Me.Label1.Size = New System.Drawing.Size(18, 18)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = getDefaultString(2289064)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject(getDefaultString(2289070)), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(376, 72)
        Me.bt종료.Name = getDefaultString(2289094)
        Me.bt종료.Size = New System.Drawing.Size(104, 48)
        Me.bt종료.TabIndex = 97
        Me.bt종료.Text = getDefaultString(2289106)
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject(getDefaultString(2289130)), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(376, 16)
        Me.bt인쇄.Name = getDefaultString(2289154)
        Me.bt인쇄.Size = New System.Drawing.Size(104, 48)
        Me.bt인쇄.TabIndex = 96
        Me.bt인쇄.Text = getDefaultString(2289166)
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font(getDefaultString(2289188), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(400, 152)
        Me.lbTIME.Name = getDefaultString(2289198)
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 128
        Me.lbTIME.Text = getDefaultString(2289214)
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 144)
        Me.PBar1.Name = getDefaultString(2289232)
        Me.PBar1.Size = New System.Drawing.Size(392, 23)
        Me.PBar1.TabIndex = 126
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(408, 136)
        Me.lbPer.Name = getDefaultString(2289246)
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 127
        Me.lbPer.Text = getDefaultString(2289260)
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Jasan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(488, 182)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb출력기간)
        Me.Name = getDefaultString(2289276)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = getDefaultString(2289290)
        Me.gb출력기간.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
