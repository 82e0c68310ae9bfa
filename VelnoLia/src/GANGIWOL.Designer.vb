<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GANGIWOL
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GANGIWOL))
        Me.newYear = New System.Windows.Forms.NumericUpDown()
        Me.gb연도 = New System.Windows.Forms.GroupBox()
        Me.tbOldYear = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bt실행 = New System.Windows.Forms.Button()
        Me.gb이월단가관련옵션 = New System.Windows.Forms.GroupBox()
        Me.ck이월재고0포함 = New System.Windows.Forms.CheckBox()
        Me.cb재고평가법 = New System.Windows.Forms.ComboBox()
        Me.ck이월단가동시생성 = New System.Windows.Forms.CheckBox()
        Me.ck일결산실행 = New System.Windows.Forms.CheckBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.lb안내 = New System.Windows.Forms.Label()
        Me.lbTIME = New System.Windows.Forms.Label()
        Me.lbPer = New System.Windows.Forms.Label()
        Me.PBar1 = New System.Windows.Forms.ProgressBar()
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ck월결산실행 = New System.Windows.Forms.CheckBox()
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        CType(Me.newYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb연도.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb이월단가관련옵션.SuspendLayout()
        Me.SuspendLayout()
        '
        'newYear
        '
        Me.newYear.Font = New System.Drawing.Font(F해독(2, 3, 19301), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.newYear.Location = New System.Drawing.Point(199, 48)
        Me.newYear.Maximum = New Decimal(New Integer() {2012, 0, 0, 0})
        Me.newYear.Name = F해독(4, 1, 19307)
        Me.newYear.Size = New System.Drawing.Size(64, 26)
        Me.newYear.TabIndex = 0
        Me.newYear.Value = New Decimal(New Integer() {2012, 0, 0, 0})
        '
        'gb연도
        '
        Me.gb연도.Controls.Add(Me.tbOldYear)
        Me.gb연도.Controls.Add(Me.newYear)
        Me.gb연도.Controls.Add(Me.PictureBox1)
        Me.gb연도.Location = New System.Drawing.Point(8, 8)
        Me.gb연도.Name = F해독(6, 2, 19313)
        Me.gb연도.Size = New System.Drawing.Size(304, 187)
        Me.gb연도.TabIndex = 1
        Me.gb연도.TabStop = False
        Me.gb연도.Text = F해독(1, 7, 19319)
        '
        'tbOldYear
        '
        Me.tbOldYear.Font = New System.Drawing.Font(F해독(3, 3, 19325), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbOldYear.Location = New System.Drawing.Point(46, 48)
        Me.tbOldYear.Name = F해독(5, 0, 19331)
        Me.tbOldYear.ReadOnly = True
        Me.tbOldYear.Size = New System.Drawing.Size(50, 26)
        Me.tbOldYear.TabIndex = 3
        Me.tbOldYear.Text = F해독(0, 9, 19337)
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject(F해독(8, 2, 19343)), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 21)
        Me.PictureBox1.Name = F해독(2, 12, 19349)
        Me.PictureBox1.Size = New System.Drawing.Size(284, 159)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'bt실행
        '
        Me.bt실행.Font = New System.Drawing.Font(F해독(3, 3, 19355), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt실행.ForeColor = System.Drawing.Color.Red
        Me.bt실행.Location = New System.Drawing.Point(323, 30)
        Me.bt실행.Name = F해독(7, 1, 19361)
        Me.bt실행.Size = New System.Drawing.Size(136, 44)
        Me.bt실행.TabIndex = 4
        Me.bt실행.Text = F해독(1, 11, 19367)
        '
        'gb이월단가관련옵션
        '
        Me.gb이월단가관련옵션.Controls.Add(Me.ck이월재고0포함)
        Me.gb이월단가관련옵션.Controls.Add(Me.cb재고평가법)
        Me.gb이월단가관련옵션.Location = New System.Drawing.Point(8, 206)
        Me.gb이월단가관련옵션.Name = F해독(9, 4, 19373)
        Me.gb이월단가관련옵션.Size = New System.Drawing.Size(304, 55)
        Me.gb이월단가관련옵션.TabIndex = 4
        Me.gb이월단가관련옵션.TabStop = False
        Me.gb이월단가관련옵션.Text = F해독(2, 8, 19379)
        '
        'ck이월재고0포함
        '
        Me.ck이월재고0포함.Checked = True
        Me.ck이월재고0포함.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck이월재고0포함.Location = New System.Drawing.Point(26, 20)
        Me.ck이월재고0포함.Name = F해독(11, 2, 19385)
        Me.ck이월재고0포함.Size = New System.Drawing.Size(104, 23)
        Me.ck이월재고0포함.TabIndex = 129
        Me.ck이월재고0포함.Text = F해독(4, 6, 19391)
        '
        'cb재고평가법
        '
        Me.cb재고평가법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb재고평가법.Location = New System.Drawing.Point(148, 20)
        Me.cb재고평가법.Name = F해독(6, 9, 19397)
        Me.cb재고평가법.Size = New System.Drawing.Size(136, 20)
        Me.cb재고평가법.TabIndex = 128
        '
        'ck이월단가동시생성
        '
        Me.ck이월단가동시생성.Checked = True
        Me.ck이월단가동시생성.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck이월단가동시생성.Location = New System.Drawing.Point(327, 154)
        Me.ck이월단가동시생성.Name = F해독(0, 12, 19403)
        Me.ck이월단가동시생성.Size = New System.Drawing.Size(130, 23)
        Me.ck이월단가동시생성.TabIndex = 130
        Me.ck이월단가동시생성.Text = F해독(5, 5, 19409)
        '
        'ck일결산실행
        '
        Me.ck일결산실행.Location = New System.Drawing.Point(327, 183)
        Me.ck일결산실행.Name = F해독(8, 8, 19415)
        Me.ck일결산실행.Size = New System.Drawing.Size(130, 23)
        Me.ck일결산실행.TabIndex = 131
        Me.ck일결산실행.Text = F해독(3, 10, 19421)
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox2.ItemHeight = 12
        Me.ListBox2.Location = New System.Drawing.Point(8, 274)
        Me.ListBox2.Name = F해독(1, 4, 19427)
        Me.ListBox2.Size = New System.Drawing.Size(304, 172)
        Me.ListBox2.TabIndex = 132
        '
        'lb안내
        '
        Me.lb안내.ForeColor = System.Drawing.Color.Blue
        Me.lb안내.Location = New System.Drawing.Point(11, 455)
        Me.lb안내.Name = F해독(7, 7, 19433)
        Me.lb안내.Size = New System.Drawing.Size(382, 13)
        Me.lb안내.TabIndex = 136
        Me.lb안내.Text = F해독(2, 2, 19439)
        Me.lb안내.UseCompatibleTextRendering = True
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font(F해독(3, 3, 19445), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(408, 481)
        Me.lbTIME.Name = F해독(10, 0, 19451)
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 135
        Me.lbTIME.Text = F해독(4, 12, 19457)
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(416, 469)
        Me.lbPer.Name = F해독(6, 4, 19463)
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 134
        Me.lbPer.Text = F해독(0, 1, 19469)
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 473)
        Me.PBar1.Name = F해독(9, 9, 19475)
        Me.PBar1.Size = New System.Drawing.Size(400, 23)
        Me.PBar1.TabIndex = 133
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject(F해독(5, 13, 19481)), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(323, 90)
        Me.bt종료.Name = F해독(2, 6, 19487)
        Me.bt종료.Size = New System.Drawing.Size(136, 44)
        Me.bt종료.TabIndex = 137
        Me.bt종료.Text = F해독(0, 4, 19493)
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'ck월결산실행
        '
        Me.ck월결산실행.Checked = True
        Me.ck월결산실행.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck월결산실행.Location = New System.Drawing.Point(327, 212)
        Me.ck월결산실행.Name = F해독(11, 8, 19499)
        Me.ck월결산실행.Size = New System.Drawing.Size(130, 23)
        Me.ck월결산실행.TabIndex = 138
        Me.ck월결산실행.Text = F해독(7, 3, 19505)
        Me.ck월결산실행.Visible = False
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        Me.tmFocus.Interval = 300
        '
        'GANGIWOL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(468, 504)
        Me.Controls.Add(Me.ck월결산실행)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt실행)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ck일결산실행)
        Me.Controls.Add(Me.ck이월단가동시생성)
        Me.Controls.Add(Me.gb이월단가관련옵션)
        Me.Controls.Add(Me.gb연도)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(F해독(8, 11, 19511)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = F해독(1, 1, 19517)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = F해독(4, 9, 19523)
        CType(Me.newYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb연도.ResumeLayout(False)
        Me.gb연도.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb이월단가관련옵션.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents newYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents gb연도 As System.Windows.Forms.GroupBox
    Friend WithEvents tbOldYear As System.Windows.Forms.TextBox
    Friend WithEvents bt실행 As System.Windows.Forms.Button
    Friend WithEvents gb이월단가관련옵션 As System.Windows.Forms.GroupBox
    Friend WithEvents ck이월재고0포함 As System.Windows.Forms.CheckBox
    Friend WithEvents cb재고평가법 As System.Windows.Forms.ComboBox
    Friend WithEvents ck이월단가동시생성 As System.Windows.Forms.CheckBox
    Friend WithEvents ck일결산실행 As System.Windows.Forms.CheckBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ck월결산실행 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tmFocus As System.Windows.Forms.Timer
End Class
