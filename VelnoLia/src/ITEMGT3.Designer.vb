<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ITEMGT3
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ITEMGT3))
        Me.bt부품복사 = New System.Windows.Forms.Button()
        Me.bt전체해제 = New System.Windows.Forms.Button()
        Me.tb제조원가 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.tb제조경비 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.bt제외 = New System.Windows.Forms.Button()
        Me.bt추가 = New System.Windows.Forms.Button()
        Me.cb대분류 = New System.Windows.Forms.ComboBox()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ck입고가저장 = New System.Windows.Forms.CheckBox()
        Me.ck전체검색 = New System.Windows.Forms.CheckBox()
        Me.bt삽입 = New System.Windows.Forms.Button()
        Me.bt위 = New System.Windows.Forms.Button()
        Me.bt아래 = New System.Windows.Forms.Button()
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.Fp대분류 = New FarPoint.Win.Spread.FpSpread()
        Me.Fps대분류 = New FarPoint.Win.Spread.SheetView()
        Me.bt재계산 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tb품명 = New System.Windows.Forms.TextBox()
        Me.tb규격 = New System.Windows.Forms.TextBox()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.cb검색 = New System.Windows.Forms.ComboBox()
        Me.pn전체 = New System.Windows.Forms.Panel()
        Me.pn품목 = New System.Windows.Forms.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pn대분류 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tb소요량계 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb다중BOM = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tb명칭변경 = New System.Windows.Forms.TextBox()
        Me.bt기본호출 = New System.Windows.Forms.Button()
        Me.tb제조수량 = New System.Windows.Forms.TextBox()
        Me.lb제조수량 = New System.Windows.Forms.Label()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn전체.SuspendLayout()
        Me.pn품목.SuspendLayout()
        Me.pn대분류.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt부품복사
        '
        Me.bt부품복사.BackColor = System.Drawing.Color.Transparent
        Me.bt부품복사.Location = New System.Drawing.Point(2, 3)
        Me.bt부품복사.Name = "bt부품복사"
        Me.bt부품복사.Size = New System.Drawing.Size(40, 36)
        Me.bt부품복사.TabIndex = 78
        Me.bt부품복사.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt부품복사, "")
        Me.bt부품복사.UseVisualStyleBackColor = False
        '
        'bt전체해제
        '
        Me.bt전체해제.BackColor = System.Drawing.Color.Transparent
        Me.bt전체해제.Location = New System.Drawing.Point(2, 255)
        Me.bt전체해제.Name = "bt전체해제"
        Me.bt전체해제.Size = New System.Drawing.Size(40, 36)
        Me.bt전체해제.TabIndex = 76
        Me.bt전체해제.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt전체해제, "")
        Me.bt전체해제.UseVisualStyleBackColor = False
        '
        'tb제조원가
        '
        Me.tb제조원가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb제조원가.Location = New System.Drawing.Point(397, 525)
        Me.tb제조원가.Name = "tb제조원가"
        Me.tb제조원가.ReadOnly = True
        Me.tb제조원가.Size = New System.Drawing.Size(128, 21)
        Me.tb제조원가.TabIndex = 73
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(333, 528)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(53, 12)
        Me.Label35.TabIndex = 72
        Me.Label35.Text = ""
        '
        'tb제조경비
        '
        Me.tb제조경비.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb제조경비.Location = New System.Drawing.Point(397, 500)
        Me.tb제조경비.Name = "tb제조경비"
        Me.tb제조경비.Size = New System.Drawing.Size(128, 21)
        Me.tb제조경비.TabIndex = 71
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(333, 504)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(53, 12)
        Me.Label34.TabIndex = 70
        Me.Label34.Text = ""
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(605, 13)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(285, 12)
        Me.Label33.TabIndex = 69
        Me.Label33.Text = ""
        '
        'bt제외
        '
        Me.bt제외.BackColor = System.Drawing.Color.Transparent
        Me.bt제외.Location = New System.Drawing.Point(2, 213)
        Me.bt제외.Name = "bt제외"
        Me.bt제외.Size = New System.Drawing.Size(40, 36)
        Me.bt제외.TabIndex = 68
        Me.bt제외.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt제외, "")
        Me.bt제외.UseVisualStyleBackColor = False
        '
        'bt추가
        '
        Me.bt추가.BackColor = System.Drawing.Color.Transparent
        Me.bt추가.Location = New System.Drawing.Point(2, 45)
        Me.bt추가.Name = "bt추가"
        Me.bt추가.Size = New System.Drawing.Size(40, 36)
        Me.bt추가.TabIndex = 66
        Me.bt추가.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt추가, "")
        Me.bt추가.UseVisualStyleBackColor = False
        '
        'cb대분류
        '
        Me.cb대분류.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb대분류.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb대분류.ItemHeight = 12
        Me.cb대분류.Location = New System.Drawing.Point(8, 39)
        Me.cb대분류.MaxDropDownItems = 30
        Me.cb대분류.Name = "cb대분류"
        Me.cb대분류.Size = New System.Drawing.Size(208, 20)
        Me.cb대분류.TabIndex = 64
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Location = New System.Drawing.Point(777, 541)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(116, 40)
        Me.bt취소.TabIndex = 3
        Me.bt취소.TabStop = False
        Me.bt취소.Text = ""
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.Location = New System.Drawing.Point(777, 497)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(116, 40)
        Me.bt저장.TabIndex = 2
        Me.bt저장.TabStop = False
        Me.bt저장.Text = ""
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(8, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 23)
        Me.Button1.TabIndex = 79
        Me.Button1.Text = ""
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ck입고가저장
        '
        Me.ck입고가저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck입고가저장.AutoSize = True
        Me.ck입고가저장.Checked = True
        Me.ck입고가저장.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck입고가저장.Location = New System.Drawing.Point(607, 524)
        Me.ck입고가저장.Name = "ck입고가저장"
        Me.ck입고가저장.Size = New System.Drawing.Size(120, 16)
        Me.ck입고가저장.TabIndex = 80
        Me.ck입고가저장.Text = ""
        '
        'ck전체검색
        '
        Me.ck전체검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck전체검색.Checked = True
        Me.ck전체검색.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck전체검색.Location = New System.Drawing.Point(12, 500)
        Me.ck전체검색.Name = "ck전체검색"
        Me.ck전체검색.Size = New System.Drawing.Size(74, 23)
        Me.ck전체검색.TabIndex = 81
        Me.ck전체검색.Text = ""
        '
        'bt삽입
        '
        Me.bt삽입.BackColor = System.Drawing.Color.Transparent
        Me.bt삽입.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt삽입.Location = New System.Drawing.Point(2, 87)
        Me.bt삽입.Name = "bt삽입"
        Me.bt삽입.Size = New System.Drawing.Size(40, 36)
        Me.bt삽입.TabIndex = 83
        Me.bt삽입.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt삽입, "")
        Me.bt삽입.UseVisualStyleBackColor = False
        '
        'bt위
        '
        Me.bt위.BackColor = System.Drawing.Color.Transparent
        Me.bt위.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt위.Location = New System.Drawing.Point(2, 129)
        Me.bt위.Name = "bt위"
        Me.bt위.Size = New System.Drawing.Size(40, 36)
        Me.bt위.TabIndex = 84
        Me.bt위.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt위, "")
        Me.bt위.UseVisualStyleBackColor = False
        '
        'bt아래
        '
        Me.bt아래.BackColor = System.Drawing.Color.Transparent
        Me.bt아래.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt아래.Location = New System.Drawing.Point(2, 171)
        Me.bt아래.Name = "bt아래"
        Me.bt아래.Size = New System.Drawing.Size(40, 36)
        Me.bt아래.TabIndex = 85
        Me.bt아래.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt아래, "")
        Me.bt아래.UseVisualStyleBackColor = False
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(48, 3)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(524, 422)
        Me.fp.TabIndex = 87
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = ""
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 9
        Me.fpS.RowCount = 0
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 1).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 2).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 3).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 4).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 5).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 6).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 7).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 8).Value = ""
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Fp대분류
        '
        Me.Fp대분류.AccessibleDescription = ""
        Me.Fp대분류.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp대분류.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fp대분류.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp대분류.Location = New System.Drawing.Point(0, 0)
        Me.Fp대분류.Name = "Fp대분류"
        Me.Fp대분류.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp대분류.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps대분류})
        Me.Fp대분류.Size = New System.Drawing.Size(324, 425)
        Me.Fp대분류.TabIndex = 88
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp대분류.TextTipAppearance = TipAppearance2
        '
        'Fps대분류
        '
        Me.Fps대분류.Reset()
        Me.Fps대분류.SheetName = ""
        Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps대분류.ColumnCount = 4
        Me.Fps대분류.RowCount = 0
        Me.Fps대분류.AutoUpdateNotes = True
        Me.Fps대분류.RowHeader.Columns.Default.Resizable = False
        Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt재계산
        '
        Me.bt재계산.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt재계산.BackColor = System.Drawing.Color.Transparent
        Me.bt재계산.Location = New System.Drawing.Point(529, 523)
        Me.bt재계산.Name = "bt재계산"
        Me.bt재계산.Size = New System.Drawing.Size(72, 24)
        Me.bt재계산.TabIndex = 89
        Me.bt재계산.Text = ""
        Me.bt재계산.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(91, 528)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = ""
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(91, 504)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 101
        Me.Label4.Text = ""
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb품명
        '
        Me.tb품명.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb품명.BackColor = System.Drawing.SystemColors.Window
        Me.tb품명.Location = New System.Drawing.Point(155, 499)
        Me.tb품명.Name = "tb품명"
        Me.tb품명.Size = New System.Drawing.Size(96, 21)
        Me.tb품명.TabIndex = 98
        '
        'tb규격
        '
        Me.tb규격.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb규격.BackColor = System.Drawing.SystemColors.Window
        Me.tb규격.Location = New System.Drawing.Point(155, 523)
        Me.tb규격.Name = "tb규격"
        Me.tb규격.Size = New System.Drawing.Size(96, 21)
        Me.tb규격.TabIndex = 99
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(259, 497)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(63, 48)
        Me.bt검색.TabIndex = 100
        Me.bt검색.Text = ""
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'cb검색
        '
        Me.cb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb검색.BackColor = System.Drawing.SystemColors.Window
        Me.cb검색.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb검색.Location = New System.Drawing.Point(12, 551)
        Me.cb검색.MaxDropDownItems = 20
        Me.cb검색.Name = "cb검색"
        Me.cb검색.Size = New System.Drawing.Size(239, 20)
        Me.cb검색.TabIndex = 103
        '
        'pn전체
        '
        Me.pn전체.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn전체.Controls.Add(Me.pn품목)
        Me.pn전체.Controls.Add(Me.Splitter1)
        Me.pn전체.Controls.Add(Me.pn대분류)
        Me.pn전체.Location = New System.Drawing.Point(-2, 65)
        Me.pn전체.Name = "pn전체"
        Me.pn전체.Size = New System.Drawing.Size(899, 425)
        Me.pn전체.TabIndex = 104
        '
        'pn품목
        '
        Me.pn품목.Controls.Add(Me.fp)
        Me.pn품목.Controls.Add(Me.bt부품복사)
        Me.pn품목.Controls.Add(Me.bt삽입)
        Me.pn품목.Controls.Add(Me.bt위)
        Me.pn품목.Controls.Add(Me.bt아래)
        Me.pn품목.Controls.Add(Me.bt제외)
        Me.pn품목.Controls.Add(Me.bt전체해제)
        Me.pn품목.Controls.Add(Me.bt추가)
        Me.pn품목.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn품목.Location = New System.Drawing.Point(327, 0)
        Me.pn품목.Name = "pn품목"
        Me.pn품목.Size = New System.Drawing.Size(572, 425)
        Me.pn품목.TabIndex = 2
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(324, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 425)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'pn대분류
        '
        Me.pn대분류.Controls.Add(Me.Fp대분류)
        Me.pn대분류.Dock = System.Windows.Forms.DockStyle.Left
        Me.pn대분류.Location = New System.Drawing.Point(0, 0)
        Me.pn대분류.Name = "pn대분류"
        Me.pn대분류.Size = New System.Drawing.Size(324, 425)
        Me.pn대분류.TabIndex = 0
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 5
        Me.ToolTip1.ReshowDelay = 100
        '
        'tb소요량계
        '
        Me.tb소요량계.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb소요량계.Location = New System.Drawing.Point(397, 550)
        Me.tb소요량계.Name = "tb소요량계"
        Me.tb소요량계.ReadOnly = True
        Me.tb소요량계.Size = New System.Drawing.Size(128, 21)
        Me.tb소요량계.TabIndex = 106
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(333, 553)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 105
        Me.Label1.Text = ""
        '
        'cb다중BOM
        '
        Me.cb다중BOM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb다중BOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb다중BOM.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb다중BOM.ItemHeight = 12
        Me.cb다중BOM.Items.AddRange(New Object() {"", "", "", "", ""})
        Me.cb다중BOM.Location = New System.Drawing.Point(395, 35)
        Me.cb다중BOM.MaxDropDownItems = 30
        Me.cb다중BOM.Name = "cb다중BOM"
        Me.cb다중BOM.Size = New System.Drawing.Size(121, 20)
        Me.cb다중BOM.TabIndex = 107
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(335, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 12)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(521, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 109
        Me.Label5.Text = ""
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb명칭변경
        '
        Me.tb명칭변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb명칭변경.Location = New System.Drawing.Point(576, 35)
        Me.tb명칭변경.Name = "tb명칭변경"
        Me.tb명칭변경.Size = New System.Drawing.Size(115, 21)
        Me.tb명칭변경.TabIndex = 110
        '
        'bt기본호출
        '
        Me.bt기본호출.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt기본호출.BackColor = System.Drawing.Color.Transparent
        Me.bt기본호출.Location = New System.Drawing.Point(697, 33)
        Me.bt기본호출.Name = "bt기본호출"
        Me.bt기본호출.Size = New System.Drawing.Size(72, 24)
        Me.bt기본호출.TabIndex = 111
        Me.bt기본호출.Text = ""
        Me.bt기본호출.UseVisualStyleBackColor = False
        '
        'tb제조수량
        '
        Me.tb제조수량.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb제조수량.Location = New System.Drawing.Point(829, 35)
        Me.tb제조수량.Name = "tb제조수량"
        Me.tb제조수량.Size = New System.Drawing.Size(66, 21)
        Me.tb제조수량.TabIndex = 113
        '
        'lb제조수량
        '
        Me.lb제조수량.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb제조수량.AutoSize = True
        Me.lb제조수량.Location = New System.Drawing.Point(773, 39)
        Me.lb제조수량.Name = "lb제조수량"
        Me.lb제조수량.Size = New System.Drawing.Size(53, 12)
        Me.lb제조수량.TabIndex = 112
        Me.lb제조수량.Text = ""
        Me.lb제조수량.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ITEMGT3
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(898, 585)
        Me.Controls.Add(Me.tb제조수량)
        Me.Controls.Add(Me.lb제조수량)
        Me.Controls.Add(Me.bt기본호출)
        Me.Controls.Add(Me.tb명칭변경)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb다중BOM)
        Me.Controls.Add(Me.tb소요량계)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb검색)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tb품명)
        Me.Controls.Add(Me.tb규격)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.bt재계산)
        Me.Controls.Add(Me.ck입고가저장)
        Me.Controls.Add(Me.tb제조원가)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.tb제조경비)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.ck전체검색)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.cb대분류)
        Me.Controls.Add(Me.pn전체)
        Me.MinimizeBox = False
        Me.Name = "ITEMGT3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn전체.ResumeLayout(False)
        Me.pn품목.ResumeLayout(False)
        Me.pn대분류.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bt부품복사 As System.Windows.Forms.Button
    Friend WithEvents bt전체해제 As System.Windows.Forms.Button
    Friend WithEvents tb제조원가 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents tb제조경비 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents bt제외 As System.Windows.Forms.Button
    Friend WithEvents bt추가 As System.Windows.Forms.Button
    Friend WithEvents cb대분류 As System.Windows.Forms.ComboBox
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ck입고가저장 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전체검색 As System.Windows.Forms.CheckBox
    Friend WithEvents bt위 As System.Windows.Forms.Button
    Friend WithEvents bt아래 As System.Windows.Forms.Button
    Friend WithEvents bt삽입 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp대분류 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fps대분류 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb품명 As System.Windows.Forms.TextBox
    Friend WithEvents tb규격 As System.Windows.Forms.TextBox
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents cb검색 As System.Windows.Forms.ComboBox
    Friend WithEvents pn전체 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pn대분류 As System.Windows.Forms.Panel
    Friend WithEvents pn품목 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tb소요량계 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb다중BOM As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tb명칭변경 As System.Windows.Forms.TextBox
    Friend WithEvents bt기본호출 As System.Windows.Forms.Button
    Friend WithEvents tb제조수량 As System.Windows.Forms.TextBox
    Friend WithEvents lb제조수량 As System.Windows.Forms.Label
    Friend WithEvents bt재계산 As System.Windows.Forms.Button
End Class
