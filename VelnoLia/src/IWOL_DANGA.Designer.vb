Partial Class IWOL_DANGA
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	'Form은 Dispose를 재정의하여 구성요소 목록을 정리합니다.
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

	Friend WithEvents lbAlert As System.Windows.Forms.Label
	Friend WithEvents bt실행 As System.Windows.Forms.Button
	Friend WithEvents tbOldYear As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents newYear As System.Windows.Forms.NumericUpDown
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents lbPer As System.Windows.Forms.Label
	Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
	Friend WithEvents cb재고평가법 As System.Windows.Forms.ComboBox
	Friend WithEvents gb연도 As System.Windows.Forms.GroupBox
	Friend WithEvents bt종료 As System.Windows.Forms.Button
	Friend WithEvents lbTIME As System.Windows.Forms.Label
	Friend WithEvents lb안내 As System.Windows.Forms.Label
	Friend WithEvents ck이월재고0포함 As System.Windows.Forms.CheckBox
	Friend WithEvents bt도움말 As System.Windows.Forms.Button
	Friend WithEvents tm자동실행 As System.Windows.Forms.Timer
	Friend WithEvents tmFocus As System.Windows.Forms.Timer
	Friend WithEvents Label3 As System.Windows.Forms.Label
	'참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
	'수정하려면 Windows Form 디자이너를 사용하십시오.  
	'코드 편집기를 사용하여 수정하지 마십시오.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IWOL_DANGA))
        Me.lbAlert = New System.Windows.Forms.Label
        Me.gb연도 = New System.Windows.Forms.GroupBox
        Me.bt실행 = New System.Windows.Forms.Button
        Me.tbOldYear = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.newYear = New System.Windows.Forms.NumericUpDown
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.cb재고평가법 = New System.Windows.Forms.ComboBox
        Me.bt종료 = New System.Windows.Forms.Button
        Me.lbTIME = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lb안내 = New System.Windows.Forms.Label
        Me.ck이월재고0포함 = New System.Windows.Forms.CheckBox
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.tm자동실행 = New System.Windows.Forms.Timer(Me.components)
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        Me.gb연도.SuspendLayout()
        CType(Me.newYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbAlert
        '
        Me.lbAlert.ForeColor = System.Drawing.Color.Red
        Me.lbAlert.Location = New System.Drawing.Point(9, 136)
        Me.lbAlert.Name = "lbAlert"
        Me.lbAlert.Size = New System.Drawing.Size(350, 30)
        Me.lbAlert.TabIndex = 7
        Me.lbAlert.Text = "기초자료를 이미 생성하였거나, 전년도 기말자료가 생성되어 있지 않은 연도입니" & _
        "다."
        '
        'gb연도
        '
        Me.gb연도.Controls.Add(Me.bt실행)
        Me.gb연도.Controls.Add(Me.tbOldYear)
        Me.gb연도.Controls.Add(Me.Label2)
        Me.gb연도.Controls.Add(Me.Label1)
        Me.gb연도.Controls.Add(Me.newYear)
        Me.gb연도.Location = New System.Drawing.Point(8, 8)
        Me.gb연도.Name = "gb연도"
        Me.gb연도.Size = New System.Drawing.Size(304, 120)
        Me.gb연도.TabIndex = 5
        Me.gb연도.TabStop = False
        Me.gb연도.Text = "기초자료 생성연도"
        '
        'bt실행
        '
        Me.bt실행.ForeColor = System.Drawing.Color.Blue
        Me.bt실행.Location = New System.Drawing.Point(106, 40)
        Me.bt실행.Name = "bt실행"
        Me.bt실행.Size = New System.Drawing.Size(80, 63)
        Me.bt실행.TabIndex = 4
        Me.bt실행.Text = "실행"
        '
        'tbOldYear
        '
        Me.tbOldYear.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbOldYear.Location = New System.Drawing.Point(32, 72)
        Me.tbOldYear.Name = "tbOldYear"
        Me.tbOldYear.ReadOnly = True
        Me.tbOldYear.Size = New System.Drawing.Size(50, 26)
        Me.tbOldYear.TabIndex = 3
        Me.tbOldYear.Text = "2005"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 28)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "전년도"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(208, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 32)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "생성연도"
        '
        'newYear
        '
        Me.newYear.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.newYear.Location = New System.Drawing.Point(208, 72)
        Me.newYear.Maximum = New Decimal(New Integer() {2006, 0, 0, 0})
        Me.newYear.Name = "newYear"
        Me.newYear.Size = New System.Drawing.Size(64, 26)
        Me.newYear.TabIndex = 0
        Me.newYear.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(416, 184)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 110
        Me.lbPer.Text = "0.00 %"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 188)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(400, 23)
        Me.PBar1.TabIndex = 109
        '
        'cb재고평가법
        '
        Me.cb재고평가법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb재고평가법.Location = New System.Drawing.Point(328, 104)
        Me.cb재고평가법.Name = "cb재고평가법"
        Me.cb재고평가법.Size = New System.Drawing.Size(136, 20)
        Me.cb재고평가법.TabIndex = 111
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(328, 24)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(136, 44)
        Me.bt종료.TabIndex = 112
        Me.bt종료.Text = "종  료"
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(408, 196)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 125
        Me.lbTIME.Text = "00:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(338, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "재고평가법 선택"
        '
        'lb안내
        '
        Me.lb안내.ForeColor = System.Drawing.Color.Blue
        Me.lb안내.Location = New System.Drawing.Point(11, 170)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(382, 13)
        Me.lb안내.TabIndex = 126
        Me.lb안내.Text = "00:00 [3522/3564] 0000-00"
        Me.lb안내.UseCompatibleTextRendering = True
        '
        'ck이월재고0포함
        '
        Me.ck이월재고0포함.Checked = True
        Me.ck이월재고0포함.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck이월재고0포함.Location = New System.Drawing.Point(363, 154)
        Me.ck이월재고0포함.Name = "ck이월재고0포함"
        Me.ck이월재고0포함.Size = New System.Drawing.Size(104, 23)
        Me.ck이월재고0포함.TabIndex = 127
        Me.ck이월재고0포함.Text = "이월재고0포함"
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt도움말.Location = New System.Drawing.Point(360, 130)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(104, 24)
        Me.bt도움말.TabIndex = 160
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "도움말"
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'tm자동실행
        '
        Me.tm자동실행.Interval = 300
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        '
        'IWOL_DANGA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(472, 221)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.ck이월재고0포함)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.cb재고평가법)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.lbAlert)
        Me.Controls.Add(Me.gb연도)
        Me.Controls.Add(Me.Label3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IWOL_DANGA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "이월단가 기초자료생성"
        Me.gb연도.ResumeLayout(False)
        Me.gb연도.PerformLayout()
        CType(Me.newYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
End Class
