<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WOLGEYY
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ts As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WOLGEYY))
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.ck전년비교 = New System.Windows.Forms.CheckBox
        Me.rd그래프 = New System.Windows.Forms.RadioButton
        Me.rd보고서 = New System.Windows.Forms.RadioButton
        Me.myfp = New FarPoint.Win.Spread.FpSpread
        Me.myfps = New FarPoint.Win.Spread.SheetView
        Me.gb관리비 = New System.Windows.Forms.GroupBox
        Me.cb관리비 = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbYear1 = New System.Windows.Forms.NumericUpDown
        Me.tbMonth1 = New System.Windows.Forms.NumericUpDown
        Me.tbYear2 = New System.Windows.Forms.NumericUpDown
        Me.tbMonth2 = New System.Windows.Forms.NumericUpDown
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.gb기간조건 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tb끝일 = New System.Windows.Forms.TextBox
        Me.tb시작일 = New System.Windows.Forms.TextBox
        Me.rd특정일범위 = New System.Windows.Forms.RadioButton
        Me.rd월전체 = New System.Windows.Forms.RadioButton
        Me.GroupBox6.SuspendLayout()
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb관리비.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMonth1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbYear2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMonth2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb기간조건.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ck전년비교)
        Me.GroupBox6.Controls.Add(Me.rd그래프)
        Me.GroupBox6.Controls.Add(Me.rd보고서)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(272, 88)
        Me.GroupBox6.TabIndex = 104
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "출력물선택"
        '
        'ck전년비교
        '
        Me.ck전년비교.AutoSize = True
        Me.ck전년비교.Location = New System.Drawing.Point(144, 54)
        Me.ck전년비교.Name = "ck전년비교"
        Me.ck전년비교.Size = New System.Drawing.Size(72, 16)
        Me.ck전년비교.TabIndex = 2
        Me.ck전년비교.Text = "전년비교"
        Me.ck전년비교.UseVisualStyleBackColor = True
        '
        'rd그래프
        '
        Me.rd그래프.Checked = True
        Me.rd그래프.Location = New System.Drawing.Point(144, 24)
        Me.rd그래프.Name = "rd그래프"
        Me.rd그래프.Size = New System.Drawing.Size(104, 24)
        Me.rd그래프.TabIndex = 1
        Me.rd그래프.TabStop = True
        Me.rd그래프.Text = "간이그래프"
        '
        'rd보고서
        '
        Me.rd보고서.Location = New System.Drawing.Point(16, 24)
        Me.rd보고서.Name = "rd보고서"
        Me.rd보고서.Size = New System.Drawing.Size(104, 24)
        Me.rd보고서.TabIndex = 0
        Me.rd보고서.Text = "보고서"
        '
        'myfp
        '
        Me.myfp.AccessibleDescription = ""
        Me.myfp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myfp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myfp.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myfp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myfp.Location = New System.Drawing.Point(288, 112)
        Me.myfp.Name = "myfp"
        Me.myfp.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows
        Me.myfp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myfps})
        Me.myfp.Size = New System.Drawing.Size(144, 96)
        Me.myfp.TabIndex = 103
        ts.BackColor = System.Drawing.SystemColors.Info
        ts.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        ts.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myfp.TextTipAppearance = ts
        Me.myfp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'myfps
        '
        Me.myfps.Reset()
        Me.myfps.SheetName = "Sheet1"
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myfps.ColumnCount = 12
        Me.myfps.ColumnHeader.RowCount = 2
        Me.myfps.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myfps.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.myfps.AutoUpdateNotes = True
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.myfps.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Value = "년월"
        Me.myfps.ColumnHeader.Cells.Get(0, 1).Value = "난방비"
        Me.myfps.ColumnHeader.Cells.Get(0, 2).Value = "전기료"
        Me.myfps.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.myfps.ColumnHeader.Cells.Get(0, 3).Value = "정화조수수료"
        Me.myfps.ColumnHeader.Cells.Get(0, 4).Value = "소계"
        Me.myfps.ColumnHeader.Cells.Get(0, 5).Value = "수도료"
        Me.myfps.ColumnHeader.Cells.Get(0, 6).Value = "오수료"
        Me.myfps.ColumnHeader.Cells.Get(0, 7).Value = "TV수신료"
        Me.myfps.ColumnHeader.Cells.Get(0, 8).Value = "폐기물처리비"
        Me.myfps.ColumnHeader.Cells.Get(0, 9).Value = "직원관리비"
        Me.myfps.ColumnHeader.Cells.Get(0, 10).Value = "직원퇴직적립"
        Me.myfps.ColumnHeader.Cells.Get(0, 11).Value = "소계"
        Me.myfps.ColumnHeader.Cells.Get(1, 0).Value = "변동사유"
        Me.myfps.ColumnHeader.Cells.Get(1, 1).Value = "겨울"
        Me.myfps.ColumnHeader.Cells.Get(1, 2).Value = "전부"
        Me.myfps.ColumnHeader.Cells.Get(1, 3).Value = "수수료"
        Me.myfps.ColumnHeader.Cells.Get(1, 4).Value = "합계"
        Me.myfps.ColumnHeader.Cells.Get(1, 5).Value = "단수료"
        Me.myfps.ColumnHeader.Cells.Get(1, 6).Value = "환경부담금"
        Me.myfps.ColumnHeader.Cells.Get(1, 7).Value = "징수비"
        Me.myfps.ColumnHeader.Cells.Get(1, 8).Value = "총계"
        Me.myfps.ColumnHeader.Cells.Get(1, 9).Value = "개별경비"
        Me.myfps.ColumnHeader.Cells.Get(1, 10).Value = "일반경비"
        Me.myfps.ColumnHeader.Cells.Get(1, 11).Value = "총계"
        Me.myfps.RowHeader.Columns.Default.Resizable = True
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'gb관리비
        '
        Me.gb관리비.Controls.Add(Me.cb관리비)
        Me.gb관리비.Location = New System.Drawing.Point(8, 270)
        Me.gb관리비.Name = "gb관리비"
        Me.gb관리비.Size = New System.Drawing.Size(216, 64)
        Me.gb관리비.TabIndex = 105
        Me.gb관리비.TabStop = False
        Me.gb관리비.Text = "관리비 종류"
        '
        'cb관리비
        '
        Me.cb관리비.Location = New System.Drawing.Point(16, 24)
        Me.cb관리비.Name = "cb관리비"
        Me.cb관리비.Size = New System.Drawing.Size(184, 20)
        Me.cb관리비.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.tbYear1)
        Me.GroupBox1.Controls.Add(Me.tbMonth1)
        Me.GroupBox1.Controls.Add(Me.tbYear2)
        Me.GroupBox1.Controls.Add(Me.tbMonth2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 64)
        Me.GroupBox1.TabIndex = 106
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "기간조건"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(128, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "~"
        '
        'tbYear1
        '
        Me.tbYear1.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear1.Location = New System.Drawing.Point(16, 24)
        Me.tbYear1.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.tbYear1.Minimum = New Decimal(New Integer() {1991, 0, 0, 0})
        Me.tbYear1.Name = "tbYear1"
        Me.tbYear1.ReadOnly = True
        Me.tbYear1.Size = New System.Drawing.Size(64, 26)
        Me.tbYear1.TabIndex = 26
        Me.tbYear1.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'tbMonth1
        '
        Me.tbMonth1.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMonth1.Location = New System.Drawing.Point(80, 24)
        Me.tbMonth1.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.tbMonth1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbMonth1.Name = "tbMonth1"
        Me.tbMonth1.ReadOnly = True
        Me.tbMonth1.Size = New System.Drawing.Size(40, 26)
        Me.tbMonth1.TabIndex = 29
        Me.tbMonth1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tbYear2
        '
        Me.tbYear2.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear2.Location = New System.Drawing.Point(152, 24)
        Me.tbYear2.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.tbYear2.Minimum = New Decimal(New Integer() {1991, 0, 0, 0})
        Me.tbYear2.Name = "tbYear2"
        Me.tbYear2.ReadOnly = True
        Me.tbYear2.Size = New System.Drawing.Size(64, 26)
        Me.tbYear2.TabIndex = 28
        Me.tbYear2.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'tbMonth2
        '
        Me.tbMonth2.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMonth2.Location = New System.Drawing.Point(216, 24)
        Me.tbMonth2.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.tbMonth2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbMonth2.Name = "tbMonth2"
        Me.tbMonth2.ReadOnly = True
        Me.tbMonth2.Size = New System.Drawing.Size(40, 26)
        Me.tbMonth2.TabIndex = 30
        Me.tbMonth2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(288, 14)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(96, 40)
        Me.bt인쇄.TabIndex = 108
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(288, 59)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(96, 40)
        Me.bt종료.TabIndex = 107
        Me.bt종료.Text = "종료"
        '
        'gb기간조건
        '
        Me.gb기간조건.Controls.Add(Me.Label1)
        Me.gb기간조건.Controls.Add(Me.tb끝일)
        Me.gb기간조건.Controls.Add(Me.tb시작일)
        Me.gb기간조건.Controls.Add(Me.rd특정일범위)
        Me.gb기간조건.Controls.Add(Me.rd월전체)
        Me.gb기간조건.Location = New System.Drawing.Point(8, 174)
        Me.gb기간조건.Name = "gb기간조건"
        Me.gb기간조건.Size = New System.Drawing.Size(272, 88)
        Me.gb기간조건.TabIndex = 105
        Me.gb기간조건.TabStop = False
        Me.gb기간조건.Text = "일범위조건"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(180, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "~"
        '
        'tb끝일
        '
        Me.tb끝일.Location = New System.Drawing.Point(200, 56)
        Me.tb끝일.Name = "tb끝일"
        Me.tb끝일.Size = New System.Drawing.Size(32, 21)
        Me.tb끝일.TabIndex = 3
        Me.tb끝일.Text = "31"
        Me.tb끝일.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb시작일
        '
        Me.tb시작일.Location = New System.Drawing.Point(144, 56)
        Me.tb시작일.Name = "tb시작일"
        Me.tb시작일.Size = New System.Drawing.Size(32, 21)
        Me.tb시작일.TabIndex = 2
        Me.tb시작일.Text = "1"
        Me.tb시작일.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rd특정일범위
        '
        Me.rd특정일범위.Location = New System.Drawing.Point(144, 24)
        Me.rd특정일범위.Name = "rd특정일범위"
        Me.rd특정일범위.Size = New System.Drawing.Size(104, 24)
        Me.rd특정일범위.TabIndex = 1
        Me.rd특정일범위.Text = "특정일 범위"
        '
        'rd월전체
        '
        Me.rd월전체.Checked = True
        Me.rd월전체.Location = New System.Drawing.Point(16, 24)
        Me.rd월전체.Name = "rd월전체"
        Me.rd월전체.Size = New System.Drawing.Size(104, 24)
        Me.rd월전체.TabIndex = 0
        Me.rd월전체.TabStop = True
        Me.rd월전체.Text = "월 전체"
        '
        'WOLGEYY
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(392, 350)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gb관리비)
        Me.Controls.Add(Me.myfp)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.gb기간조건)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "WOLGEYY"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WOLGEYY"
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb관리비.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMonth1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbYear2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMonth2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb기간조건.ResumeLayout(False)
        Me.gb기간조건.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents myfp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myfps As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb관리비 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbYear1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbMonth1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbYear2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbMonth2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents rd그래프 As System.Windows.Forms.RadioButton
    Friend WithEvents rd보고서 As System.Windows.Forms.RadioButton
    Friend WithEvents gb관리비 As System.Windows.Forms.GroupBox
    Friend WithEvents gb기간조건 As System.Windows.Forms.GroupBox
    Friend WithEvents rd특정일범위 As System.Windows.Forms.RadioButton
    Friend WithEvents rd월전체 As System.Windows.Forms.RadioButton
    Friend WithEvents tb시작일 As System.Windows.Forms.TextBox
    Friend WithEvents tb끝일 As System.Windows.Forms.TextBox
    Friend WithEvents ck전년비교 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
