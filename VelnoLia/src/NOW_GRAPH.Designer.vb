Partial Class NOW_GRAPH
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbGraph As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btStop As System.Windows.Forms.Button
    Friend WithEvents lbPercent As System.Windows.Forms.Label
    Friend WithEvents lbTime As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(NOW_GRAPH))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbGraph = New System.Windows.Forms.Label()
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.btStop = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbPercent = New System.Windows.Forms.Label()
        Me.lbTime = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbGraph)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(408, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lbGraph
        '
        Me.lbGraph.Location = New System.Drawing.Point(8, 17)
        Me.lbGraph.Name = "lbGraph"
        Me.lbGraph.Size = New System.Drawing.Size(384, 23)
        Me.lbGraph.TabIndex = 0
        Me.lbGraph.Text = "*****"
        Me.lbGraph.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pBar
        '
        Me.pBar.Location = New System.Drawing.Point(8, 112)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(408, 16)
        Me.pBar.TabIndex = 1
        '
        'btStop
        '
        Me.btStop.Image = CType(resources.GetObject("btStop.Image"), System.Drawing.Image)
        Me.btStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btStop.Location = New System.Drawing.Point(296, 64)
        Me.btStop.Name = "btStop"
        Me.btStop.Size = New System.Drawing.Size(120, 32)
        Me.btStop.TabIndex = 2
        Me.btStop.Text = " 中止"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 64)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 32)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'Timer1
        '
        '
        'lbPercent
        '
        Me.lbPercent.Location = New System.Drawing.Point(312, 136)
        Me.lbPercent.Name = "lbPercent"
        Me.lbPercent.TabIndex = 4
        Me.lbPercent.Text = "0%"
        Me.lbPercent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbTime
        '
        Me.lbTime.Location = New System.Drawing.Point(8, 136)
        Me.lbTime.Name = "lbTime"
        Me.lbTime.TabIndex = 5
        Me.lbTime.Text = "00:00:00"
        '
        'NOW_GRAPH
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(426, 152)
        Me.Controls.Add(Me.lbTime)
        Me.Controls.Add(Me.lbPercent)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btStop)
        Me.Controls.Add(Me.pBar)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "NOW_GRAPH"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NOW_GRAPH"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
