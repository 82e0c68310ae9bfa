Partial Class HABGE
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기에서는 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HABGE))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbYear11 = New System.Windows.Forms.NumericUpDown
        Me.tbMonth11 = New System.Windows.Forms.NumericUpDown
        Me.tbYear12 = New System.Windows.Forms.NumericUpDown
        Me.tbMonth12 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbYear21 = New System.Windows.Forms.NumericUpDown
        Me.tbMonth21 = New System.Windows.Forms.NumericUpDown
        Me.tbYear22 = New System.Windows.Forms.NumericUpDown
        Me.tbMonth22 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rd제조원가명세서 = New System.Windows.Forms.RadioButton
        Me.rd손익계산서 = New System.Windows.Forms.RadioButton
        Me.rd대차대조표 = New System.Windows.Forms.RadioButton
        Me.rd시산표 = New System.Windows.Forms.RadioButton
        Me.gb시산표조건 = New System.Windows.Forms.GroupBox
        Me.ck소계 = New System.Windows.Forms.CheckBox
        Me.gb대차대조표조건 = New System.Windows.Forms.GroupBox
        Me.ck재무상태표 = New System.Windows.Forms.CheckBox
        Me.rd보고식 = New System.Windows.Forms.RadioButton
        Me.rd계정식 = New System.Windows.Forms.RadioButton
        Me.myfp = New FarPoint.Win.Spread.FpSpread
        Me.myfps = New FarPoint.Win.Spread.SheetView
        Me.myfp2 = New FarPoint.Win.Spread.FpSpread
        Me.myfps2 = New FarPoint.Win.Spread.SheetView
        Me.myfp3 = New FarPoint.Win.Spread.FpSpread
        Me.myfps3 = New FarPoint.Win.Spread.SheetView
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.tbYear11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMonth11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbYear12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMonth12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.tbYear21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMonth21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbYear22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMonth22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.gb시산표조건.SuspendLayout()
        Me.gb대차대조표조건.SuspendLayout()
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfps2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfp3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfps3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tbYear11)
        Me.GroupBox1.Controls.Add(Me.tbMonth11)
        Me.GroupBox1.Controls.Add(Me.tbYear12)
        Me.GroupBox1.Controls.Add(Me.tbMonth12)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 64)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "월선택#1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(128, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "~"
        '
        'tbYear11
        '
        Me.tbYear11.Font = New System.Drawing.Font("새굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear11.Location = New System.Drawing.Point(16, 24)
        Me.tbYear11.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.tbYear11.Minimum = New Decimal(New Integer() {1996, 0, 0, 0})
        Me.tbYear11.Name = "tbYear11"
        Me.tbYear11.ReadOnly = True
        Me.tbYear11.Size = New System.Drawing.Size(64, 26)
        Me.tbYear11.TabIndex = 26
        Me.tbYear11.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'tbMonth11
        '
        Me.tbMonth11.Font = New System.Drawing.Font("새굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMonth11.Location = New System.Drawing.Point(80, 24)
        Me.tbMonth11.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.tbMonth11.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbMonth11.Name = "tbMonth11"
        Me.tbMonth11.ReadOnly = True
        Me.tbMonth11.Size = New System.Drawing.Size(40, 26)
        Me.tbMonth11.TabIndex = 29
        Me.tbMonth11.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tbYear12
        '
        Me.tbYear12.Font = New System.Drawing.Font("새굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear12.Location = New System.Drawing.Point(152, 24)
        Me.tbYear12.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.tbYear12.Minimum = New Decimal(New Integer() {1996, 0, 0, 0})
        Me.tbYear12.Name = "tbYear12"
        Me.tbYear12.ReadOnly = True
        Me.tbYear12.Size = New System.Drawing.Size(64, 26)
        Me.tbYear12.TabIndex = 28
        Me.tbYear12.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'tbMonth12
        '
        Me.tbMonth12.Font = New System.Drawing.Font("새굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMonth12.Location = New System.Drawing.Point(216, 24)
        Me.tbMonth12.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.tbMonth12.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbMonth12.Name = "tbMonth12"
        Me.tbMonth12.ReadOnly = True
        Me.tbMonth12.Size = New System.Drawing.Size(40, 26)
        Me.tbMonth12.TabIndex = 30
        Me.tbMonth12.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.tbYear21)
        Me.GroupBox2.Controls.Add(Me.tbMonth21)
        Me.GroupBox2.Controls.Add(Me.tbYear22)
        Me.GroupBox2.Controls.Add(Me.tbMonth22)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 64)
        Me.GroupBox2.TabIndex = 31
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "월선택#2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(128, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "~"
        '
        'tbYear21
        '
        Me.tbYear21.Font = New System.Drawing.Font("새굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear21.Location = New System.Drawing.Point(16, 24)
        Me.tbYear21.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.tbYear21.Minimum = New Decimal(New Integer() {1996, 0, 0, 0})
        Me.tbYear21.Name = "tbYear21"
        Me.tbYear21.ReadOnly = True
        Me.tbYear21.Size = New System.Drawing.Size(64, 26)
        Me.tbYear21.TabIndex = 26
        Me.tbYear21.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'tbMonth21
        '
        Me.tbMonth21.Font = New System.Drawing.Font("새굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMonth21.Location = New System.Drawing.Point(80, 24)
        Me.tbMonth21.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.tbMonth21.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbMonth21.Name = "tbMonth21"
        Me.tbMonth21.ReadOnly = True
        Me.tbMonth21.Size = New System.Drawing.Size(40, 26)
        Me.tbMonth21.TabIndex = 29
        Me.tbMonth21.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tbYear22
        '
        Me.tbYear22.Font = New System.Drawing.Font("새굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear22.Location = New System.Drawing.Point(152, 24)
        Me.tbYear22.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.tbYear22.Minimum = New Decimal(New Integer() {1996, 0, 0, 0})
        Me.tbYear22.Name = "tbYear22"
        Me.tbYear22.ReadOnly = True
        Me.tbYear22.Size = New System.Drawing.Size(64, 26)
        Me.tbYear22.TabIndex = 28
        Me.tbYear22.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'tbMonth22
        '
        Me.tbMonth22.Font = New System.Drawing.Font("새굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMonth22.Location = New System.Drawing.Point(216, 24)
        Me.tbMonth22.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.tbMonth22.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbMonth22.Name = "tbMonth22"
        Me.tbMonth22.ReadOnly = True
        Me.tbMonth22.Size = New System.Drawing.Size(40, 26)
        Me.tbMonth22.TabIndex = 30
        Me.tbMonth22.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rd제조원가명세서)
        Me.GroupBox3.Controls.Add(Me.rd손익계산서)
        Me.GroupBox3.Controls.Add(Me.rd대차대조표)
        Me.GroupBox3.Controls.Add(Me.rd시산표)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 160)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(136, 165)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "재무재표선택"
        '
        'rd제조원가명세서
        '
        Me.rd제조원가명세서.Location = New System.Drawing.Point(16, 125)
        Me.rd제조원가명세서.Name = "rd제조원가명세서"
        Me.rd제조원가명세서.Size = New System.Drawing.Size(112, 24)
        Me.rd제조원가명세서.TabIndex = 3
        Me.rd제조원가명세서.Text = "제조원가명세서"
        '
        'rd손익계산서
        '
        Me.rd손익계산서.Location = New System.Drawing.Point(16, 90)
        Me.rd손익계산서.Name = "rd손익계산서"
        Me.rd손익계산서.Size = New System.Drawing.Size(112, 24)
        Me.rd손익계산서.TabIndex = 2
        Me.rd손익계산서.Text = "손익계산서"
        '
        'rd대차대조표
        '
        Me.rd대차대조표.Location = New System.Drawing.Point(16, 58)
        Me.rd대차대조표.Name = "rd대차대조표"
        Me.rd대차대조표.Size = New System.Drawing.Size(112, 24)
        Me.rd대차대조표.TabIndex = 1
        Me.rd대차대조표.Text = "대차대조표"
        '
        'rd시산표
        '
        Me.rd시산표.Location = New System.Drawing.Point(16, 24)
        Me.rd시산표.Name = "rd시산표"
        Me.rd시산표.Size = New System.Drawing.Size(112, 24)
        Me.rd시산표.TabIndex = 0
        Me.rd시산표.Text = "시산표"
        '
        'gb시산표조건
        '
        Me.gb시산표조건.Controls.Add(Me.ck소계)
        Me.gb시산표조건.Location = New System.Drawing.Point(152, 160)
        Me.gb시산표조건.Name = "gb시산표조건"
        Me.gb시산표조건.Size = New System.Drawing.Size(128, 56)
        Me.gb시산표조건.TabIndex = 35
        Me.gb시산표조건.TabStop = False
        Me.gb시산표조건.Text = "시산표 조건"
        '
        'ck소계
        '
        Me.ck소계.Checked = True
        Me.ck소계.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck소계.Location = New System.Drawing.Point(8, 24)
        Me.ck소계.Name = "ck소계"
        Me.ck소계.Size = New System.Drawing.Size(104, 24)
        Me.ck소계.TabIndex = 0
        Me.ck소계.Text = "소계 출력"
        '
        'gb대차대조표조건
        '
        Me.gb대차대조표조건.Controls.Add(Me.ck재무상태표)
        Me.gb대차대조표조건.Controls.Add(Me.rd보고식)
        Me.gb대차대조표조건.Controls.Add(Me.rd계정식)
        Me.gb대차대조표조건.Location = New System.Drawing.Point(152, 224)
        Me.gb대차대조표조건.Name = "gb대차대조표조건"
        Me.gb대차대조표조건.Size = New System.Drawing.Size(128, 101)
        Me.gb대차대조표조건.TabIndex = 36
        Me.gb대차대조표조건.TabStop = False
        Me.gb대차대조표조건.Text = "대차대조표 조건"
        '
        'ck재무상태표
        '
        Me.ck재무상태표.Location = New System.Drawing.Point(8, 70)
        Me.ck재무상태표.Name = "ck재무상태표"
        Me.ck재무상태표.Size = New System.Drawing.Size(120, 24)
        Me.ck재무상태표.TabIndex = 2
        Me.ck재무상태표.Text = "재무상태표 출력"
        '
        'rd보고식
        '
        Me.rd보고식.Location = New System.Drawing.Point(8, 40)
        Me.rd보고식.Name = "rd보고식"
        Me.rd보고식.Size = New System.Drawing.Size(104, 24)
        Me.rd보고식.TabIndex = 1
        Me.rd보고식.Text = "보고식 출력"
        '
        'rd계정식
        '
        Me.rd계정식.Checked = True
        Me.rd계정식.Location = New System.Drawing.Point(8, 17)
        Me.rd계정식.Name = "rd계정식"
        Me.rd계정식.Size = New System.Drawing.Size(104, 24)
        Me.rd계정식.TabIndex = 0
        Me.rd계정식.TabStop = True
        Me.rd계정식.Text = "계정식 출력"
        '
        'myfp
        '
        Me.myfp.AccessibleDescription = ""
        Me.myfp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myfp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myfp.Font = New System.Drawing.Font("새굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myfp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myfp.Location = New System.Drawing.Point(296, 248)
        Me.myfp.Name = "myfp"
        Me.myfp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myfp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myfps})
        Me.myfp.Size = New System.Drawing.Size(288, 56)
        Me.myfp.TabIndex = 96
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("새굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myfp.TextTipAppearance = TipAppearance1
        Me.myfp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'myfps
        '
        Me.myfps.Reset()
        Me.myfps.SheetName = "Sheet1"
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myfps.ColumnCount = 7
        Me.myfps.ColumnHeader.RowCount = 2
        Me.myfps.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myfps.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.myfps.AutoUpdateNotes = True
        Me.myfps.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 3
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Value = "대출"
        Me.myfps.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 3).Value = "증감"
        Me.myfps.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 3
        Me.myfps.ColumnHeader.Cells.Get(0, 4).Value = "대변"
        Me.myfps.ColumnHeader.Cells.Get(1, 0).Value = "전기"
        Me.myfps.ColumnHeader.Cells.Get(1, 1).Value = "증가"
        Me.myfps.ColumnHeader.Cells.Get(1, 2).Value = "발생"
        Me.myfps.ColumnHeader.Cells.Get(1, 3).Value = "감소"
        Me.myfps.ColumnHeader.Cells.Get(1, 4).Value = "발생"
        Me.myfps.ColumnHeader.Cells.Get(1, 5).Value = "감소"
        Me.myfps.ColumnHeader.Cells.Get(1, 6).Value = "잔액"
        Me.myfps.RowHeader.Columns.Default.Resizable = True
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'myfp2
        '
        Me.myfp2.AccessibleDescription = ""
        Me.myfp2.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myfp2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myfp2.Font = New System.Drawing.Font("새굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myfp2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myfp2.Location = New System.Drawing.Point(296, 176)
        Me.myfp2.Name = "myfp2"
        Me.myfp2.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myfp2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myfps2})
        Me.myfp2.Size = New System.Drawing.Size(288, 56)
        Me.myfp2.TabIndex = 97
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("새굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myfp2.TextTipAppearance = TipAppearance2
        Me.myfp2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'myfps2
        '
        Me.myfps2.Reset()
        Me.myfps2.SheetName = "Sheet1"
        Me.myfps2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myfps2.ColumnCount = 5
        Me.myfps2.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myfps2.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.myfps2.AutoUpdateNotes = True
        Me.myfps2.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps2.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.myfps2.ColumnHeader.Cells.Get(0, 0).Value = "전기"
        Me.myfps2.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 2
        Me.myfps2.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps2.ColumnHeader.Cells.Get(0, 1).Value = "대차변"
        Me.myfps2.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 2
        Me.myfps2.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps2.ColumnHeader.Cells.Get(0, 3).Value = "대차대"
        Me.myfps2.ColumnHeader.Cells.Get(0, 4).Value = "잔액"
        Me.myfps2.Columns.Get(0).Label = "과목"
        Me.myfps2.Columns.Get(0).Width = 112.0!
        Me.myfps2.RowHeader.Columns.Default.Resizable = True
        Me.myfps2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'myfp3
        '
        Me.myfp3.AccessibleDescription = ""
        Me.myfp3.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myfp3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myfp3.Font = New System.Drawing.Font("새굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myfp3.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myfp3.Location = New System.Drawing.Point(296, 112)
        Me.myfp3.Name = "myfp3"
        Me.myfp3.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myfp3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myfps3})
        Me.myfp3.Size = New System.Drawing.Size(288, 56)
        Me.myfp3.TabIndex = 98
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("새굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myfp3.TextTipAppearance = TipAppearance3
        Me.myfp3.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'myfps3
        '
        Me.myfps3.Reset()
        Me.myfps3.SheetName = "Sheet1"
        Me.myfps3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myfps3.ColumnCount = 6
        Me.myfps3.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myfps3.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.myfps3.AutoUpdateNotes = True
        Me.myfps3.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps3.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.myfps3.ColumnHeader.Cells.Get(0, 0).Value = "수입"
        Me.myfps3.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 2
        Me.myfps3.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps3.ColumnHeader.Cells.Get(0, 1).Value = "직접재료원가"
        Me.myfps3.ColumnHeader.Cells.Get(0, 3).Value = "과목"
        Me.myfps3.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 2
        Me.myfps3.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps3.ColumnHeader.Cells.Get(0, 4).Value = "지출"
        Me.myfps3.ColumnHeader.Cells.Get(0, 5).Value = "금액"
        Me.myfps3.Columns.Get(0).Label = "과목"
        Me.myfps3.Columns.Get(0).Width = 83.0!
        Me.myfps3.Columns.Get(3).Label = "과목"
        Me.myfps3.Columns.Get(3).Width = 83.0!
        Me.myfps3.RowHeader.Columns.Default.Resizable = True
        Me.myfps3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(296, 64)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(120, 48)
        Me.bt취소.TabIndex = 112
        Me.bt취소.Text = "닫기"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(296, 16)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 48)
        Me.bt인쇄.TabIndex = 111
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'HABGE
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(426, 337)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb시산표조건)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gb대차대조표조건)
        Me.Controls.Add(Me.myfp)
        Me.Controls.Add(Me.myfp2)
        Me.Controls.Add(Me.myfp3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "HABGE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "재무재표조회(HABGE)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.tbYear11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMonth11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbYear12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMonth12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.tbYear21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMonth21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbYear22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMonth22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.gb시산표조건.ResumeLayout(False)
        Me.gb대차대조표조건.ResumeLayout(False)
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfps2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfp3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfps3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
