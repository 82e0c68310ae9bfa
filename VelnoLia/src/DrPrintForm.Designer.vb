<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class DrPrintForm
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose( _
        ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DrPrintForm))
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl
        Me.btPrintExit = New System.Windows.Forms.Button
        Me.cbZoom = New System.Windows.Forms.ComboBox
        Me.lbPage = New System.Windows.Forms.Label
        Me.btFirst = New System.Windows.Forms.Button
        Me.btPrev = New System.Windows.Forms.Button
        Me.btNext = New System.Windows.Forms.Button
        Me.btEnd = New System.Windows.Forms.Button
        Me.btExit = New System.Windows.Forms.Button
        Me.btPrinter = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbST = New System.Windows.Forms.TextBox
        Me.tbEN = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btPage = New System.Windows.Forms.Button
        Me.lbWidth = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintPreviewControl1.AutoZoom = False
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(-8, 32)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(880, 488)
        Me.PrintPreviewControl1.TabIndex = 0
        Me.PrintPreviewControl1.Zoom = 0.3
        '
        'btPrintExit
        '
        Me.btPrintExit.Image = CType(resources.GetObject("btPrintExit.Image"), System.Drawing.Image)
        Me.btPrintExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPrintExit.Location = New System.Drawing.Point(0, 0)
        Me.btPrintExit.Name = "btPrintExit"
        Me.btPrintExit.Size = New System.Drawing.Size(72, 32)
        Me.btPrintExit.TabIndex = 1
        Me.btPrintExit.TabStop = False
        Me.btPrintExit.Text = "출력"
        '
        'cbZoom
        '
        Me.cbZoom.Location = New System.Drawing.Point(448, 8)
        Me.cbZoom.Name = "cbZoom"
        Me.cbZoom.Size = New System.Drawing.Size(80, 20)
        Me.cbZoom.TabIndex = 2
        Me.cbZoom.TabStop = False
        Me.cbZoom.Text = "Zoom"
        '
        'lbPage
        '
        Me.lbPage.Location = New System.Drawing.Point(656, 8)
        Me.lbPage.Name = "lbPage"
        Me.lbPage.Size = New System.Drawing.Size(64, 17)
        Me.lbPage.TabIndex = 4
        Me.lbPage.Text = "0000/0000"
        Me.lbPage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btFirst
        '
        Me.btFirst.Location = New System.Drawing.Point(216, 0)
        Me.btFirst.Name = "btFirst"
        Me.btFirst.Size = New System.Drawing.Size(40, 32)
        Me.btFirst.TabIndex = 5
        Me.btFirst.Text = "<<"
        '
        'btPrev
        '
        Me.btPrev.Location = New System.Drawing.Point(256, 0)
        Me.btPrev.Name = "btPrev"
        Me.btPrev.Size = New System.Drawing.Size(40, 32)
        Me.btPrev.TabIndex = 6
        Me.btPrev.Text = "<"
        '
        'btNext
        '
        Me.btNext.Location = New System.Drawing.Point(296, 0)
        Me.btNext.Name = "btNext"
        Me.btNext.Size = New System.Drawing.Size(40, 32)
        Me.btNext.TabIndex = 7
        Me.btNext.Text = ">"
        '
        'btEnd
        '
        Me.btEnd.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.btEnd.Location = New System.Drawing.Point(336, 0)
        Me.btEnd.Name = "btEnd"
        Me.btEnd.Size = New System.Drawing.Size(40, 32)
        Me.btEnd.TabIndex = 8
        Me.btEnd.Text = ">>"
        '
        'btExit
        '
        Me.btExit.Image = CType(resources.GetObject("btExit.Image"), System.Drawing.Image)
        Me.btExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btExit.Location = New System.Drawing.Point(376, 0)
        Me.btExit.Name = "btExit"
        Me.btExit.Size = New System.Drawing.Size(64, 32)
        Me.btExit.TabIndex = 9
        Me.btExit.Text = "종료"
        '
        'btPrinter
        '
        Me.btPrinter.Image = CType(resources.GetObject("btPrinter.Image"), System.Drawing.Image)
        Me.btPrinter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPrinter.Location = New System.Drawing.Point(72, 0)
        Me.btPrinter.Name = "btPrinter"
        Me.btPrinter.Size = New System.Drawing.Size(72, 32)
        Me.btPrinter.TabIndex = 10
        Me.btPrinter.TabStop = False
        Me.btPrinter.Text = "프린터"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(536, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 17)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "범위"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tbST
        '
        Me.tbST.Enabled = False
        Me.tbST.Location = New System.Drawing.Point(568, 8)
        Me.tbST.Name = "tbST"
        Me.tbST.Size = New System.Drawing.Size(32, 21)
        Me.tbST.TabIndex = 14
        Me.tbST.TabStop = False
        Me.tbST.Text = "1"
        '
        'tbEN
        '
        Me.tbEN.Enabled = False
        Me.tbEN.Location = New System.Drawing.Point(616, 8)
        Me.tbEN.Name = "tbEN"
        Me.tbEN.Size = New System.Drawing.Size(32, 21)
        Me.tbEN.TabIndex = 15
        Me.tbEN.TabStop = False
        Me.tbEN.Text = "5"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(600, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 17)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "-"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btPage
        '
        Me.btPage.Location = New System.Drawing.Point(144, 0)
        Me.btPage.Name = "btPage"
        Me.btPage.Size = New System.Drawing.Size(72, 32)
        Me.btPage.TabIndex = 18
        Me.btPage.Text = "용지설정"
        '
        'lbWidth
        '
        Me.lbWidth.Location = New System.Drawing.Point(728, 8)
        Me.lbWidth.Name = "lbWidth"
        Me.lbWidth.Size = New System.Drawing.Size(100, 17)
        Me.lbWidth.TabIndex = 19
        Me.lbWidth.Text = "출력열수"
        Me.lbWidth.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DrPrintForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(880, 518)
        Me.Controls.Add(Me.lbWidth)
        Me.Controls.Add(Me.btPage)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbEN)
        Me.Controls.Add(Me.tbST)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btPrinter)
        Me.Controls.Add(Me.btExit)
        Me.Controls.Add(Me.btEnd)
        Me.Controls.Add(Me.btNext)
        Me.Controls.Add(Me.btPrev)
        Me.Controls.Add(Me.btFirst)
        Me.Controls.Add(Me.lbPage)
        Me.Controls.Add(Me.cbZoom)
        Me.Controls.Add(Me.btPrintExit)
        Me.Controls.Add(Me.PrintPreviewControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DrPrintForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "인쇄 작업"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents cbZoom As System.Windows.Forms.ComboBox
    Friend WithEvents lbPage As System.Windows.Forms.Label
    Friend WithEvents btFirst As System.Windows.Forms.Button
    Friend WithEvents btPrev As System.Windows.Forms.Button
    Friend WithEvents btNext As System.Windows.Forms.Button
    Friend WithEvents btEnd As System.Windows.Forms.Button
    Friend WithEvents btExit As System.Windows.Forms.Button
    Friend WithEvents btPrintExit As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbST As System.Windows.Forms.TextBox
    Friend WithEvents tbEN As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btPrinter As System.Windows.Forms.Button
    Friend WithEvents btPage As System.Windows.Forms.Button
    Friend WithEvents lbWidth As System.Windows.Forms.Label
End Class
