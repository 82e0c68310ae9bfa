Partial Class XORDER
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XORDER))
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.bt수정 = New System.Windows.Forms.Button
        Me.bt추가 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.gb검색 = New System.Windows.Forms.GroupBox
        Me.bt검색 = New System.Windows.Forms.Button
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.cb정렬 = New System.Windows.Forms.ComboBox
        Me.bt읽기 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.bt공란삭제 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm강제완료번호일괄 = New System.Windows.Forms.MenuItem
        Me.ctm강제완료라인별 = New System.Windows.Forms.MenuItem
        Me.ctm완료된내역숨기기 = New System.Windows.Forms.MenuItem
        Me.ctm전표에서다시불러오기 = New System.Windows.Forms.MenuItem
        Me.ctm온라인주문신청알림 = New System.Windows.Forms.MenuItem
        Me.ctm온라인주문신청알림0 = New System.Windows.Forms.MenuItem
        Me.ctm온라인주문신청알림1 = New System.Windows.Forms.MenuItem
        Me.ctm온라인주문신청알림2 = New System.Windows.Forms.MenuItem
        Me.ctm적요수정 = New System.Windows.Forms.MenuItem
        Me.ctm거래처수정 = New System.Windows.Forms.MenuItem
        Me.ctm검색기간기억 = New System.Windows.Forms.MenuItem
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt발주등록 = New System.Windows.Forms.Button
        Me.bt매출등록 = New System.Windows.Forms.Button
        Me.ck건별조회 = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.FpGTIT = New FarPoint.Win.Spread.FpSpread
        Me.FpGTITS = New FarPoint.Win.Spread.SheetView
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cb온라인수주 = New System.Windows.Forms.ComboBox
        Me.tm온라인주문신청 = New System.Windows.Forms.Timer(Me.components)
        Me.gb검색.SuspendLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.FpGTIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpGTITS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt수정
        '
        Me.bt수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt수정.BackColor = System.Drawing.Color.Transparent
        Me.bt수정.Image = CType(resources.GetObject("bt수정.Image"), System.Drawing.Image)
        Me.bt수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수정.Location = New System.Drawing.Point(405, 149)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(80, 33)
        Me.bt수정.TabIndex = 54
        Me.bt수정.Text = "수정"
        Me.bt수정.UseVisualStyleBackColor = False
        '
        'bt추가
        '
        Me.bt추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt추가.BackColor = System.Drawing.Color.Transparent
        Me.bt추가.Image = CType(resources.GetObject("bt추가.Image"), System.Drawing.Image)
        Me.bt추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt추가.Location = New System.Drawing.Point(319, 149)
        Me.bt추가.Name = "bt추가"
        Me.bt추가.Size = New System.Drawing.Size(80, 33)
        Me.bt추가.TabIndex = 53
        Me.bt추가.Text = "추가"
        Me.bt추가.UseVisualStyleBackColor = False
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(491, 149)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(80, 33)
        Me.bt삭제.TabIndex = 55
        Me.bt삭제.Text = "삭제"
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'gb검색
        '
        Me.gb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb검색.Controls.Add(Me.bt검색)
        Me.gb검색.Controls.Add(Me.tb검색)
        Me.gb검색.Controls.Add(Me.cb정렬)
        Me.gb검색.Controls.Add(Me.bt읽기)
        Me.gb검색.Controls.Add(Me.dt2)
        Me.gb검색.Controls.Add(Me.dt1)
        Me.gb검색.Controls.Add(Me.Label5)
        Me.gb검색.Location = New System.Drawing.Point(5, 93)
        Me.gb검색.Name = "gb검색"
        Me.gb검색.Size = New System.Drawing.Size(308, 91)
        Me.gb검색.TabIndex = 50
        Me.gb검색.TabStop = False
        Me.gb검색.Text = "조회조건설정"
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(224, 51)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(72, 32)
        Me.bt검색.TabIndex = 39
        Me.bt검색.Text = "검색"
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.Location = New System.Drawing.Point(133, 56)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(83, 21)
        Me.tb검색.TabIndex = 38
        '
        'cb정렬
        '
        Me.cb정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb정렬.Location = New System.Drawing.Point(8, 56)
        Me.cb정렬.Name = "cb정렬"
        Me.cb정렬.Size = New System.Drawing.Size(118, 20)
        Me.cb정렬.TabIndex = 37
        '
        'bt읽기
        '
        Me.bt읽기.BackColor = System.Drawing.Color.Transparent
        Me.bt읽기.Image = CType(resources.GetObject("bt읽기.Image"), System.Drawing.Image)
        Me.bt읽기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt읽기.Location = New System.Drawing.Point(224, 15)
        Me.bt읽기.Name = "bt읽기"
        Me.bt읽기.Size = New System.Drawing.Size(72, 32)
        Me.bt읽기.TabIndex = 78
        Me.bt읽기.Text = "읽기"
        Me.bt읽기.UseVisualStyleBackColor = False
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt2.Location = New System.Drawing.Point(120, 20)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(96, 21)
        Me.dt2.TabIndex = 76
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt1.Location = New System.Drawing.Point(8, 20)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(96, 21)
        Me.dt1.TabIndex = 75
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(104, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 13)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "∼"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt공란삭제
        '
        Me.bt공란삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt공란삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt공란삭제.Image = CType(resources.GetObject("bt공란삭제.Image"), System.Drawing.Image)
        Me.bt공란삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt공란삭제.Location = New System.Drawing.Point(577, 149)
        Me.bt공란삭제.Name = "bt공란삭제"
        Me.bt공란삭제.Size = New System.Drawing.Size(22, 33)
        Me.bt공란삭제.TabIndex = 73
        Me.bt공란삭제.Text = "공"
        Me.ToolTip1.SetToolTip(Me.bt공란삭제, "공란 삭제")
        Me.bt공란삭제.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(617, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 32)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "| 완료 | 건은 발주등록, 매출등록, 내역수정,삭제가 불가능 합니다 "
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, "
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.ContextMenu = Me.ContextMenu1
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 0)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(838, 84)
        Me.fp.TabIndex = 49
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance4
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm강제완료번호일괄, Me.ctm강제완료라인별, Me.ctm완료된내역숨기기, Me.ctm전표에서다시불러오기, Me.ctm온라인주문신청알림, Me.ctm적요수정, Me.ctm거래처수정, Me.ctm검색기간기억})
        '
        'ctm강제완료번호일괄
        '
        Me.ctm강제완료번호일괄.Index = 0
        Me.ctm강제완료번호일괄.Text = "강제완료번호일괄"
        '
        'ctm강제완료라인별
        '
        Me.ctm강제완료라인별.Index = 1
        Me.ctm강제완료라인별.Text = "강제완료라인별"
        '
        'ctm완료된내역숨기기
        '
        Me.ctm완료된내역숨기기.Index = 2
        Me.ctm완료된내역숨기기.Text = "완료된내역숨기기"
        '
        'ctm전표에서다시불러오기
        '
        Me.ctm전표에서다시불러오기.Index = 3
        Me.ctm전표에서다시불러오기.Text = "전표에서다시불러오기"
        '
        'ctm온라인주문신청알림
        '
        Me.ctm온라인주문신청알림.Index = 4
        Me.ctm온라인주문신청알림.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm온라인주문신청알림0, Me.ctm온라인주문신청알림1, Me.ctm온라인주문신청알림2})
        Me.ctm온라인주문신청알림.Text = "온라인주문신청알림"
        '
        'ctm온라인주문신청알림0
        '
        Me.ctm온라인주문신청알림0.Index = 0
        Me.ctm온라인주문신청알림0.Text = "확인돼지않았음"
        '
        'ctm온라인주문신청알림1
        '
        Me.ctm온라인주문신청알림1.Index = 1
        Me.ctm온라인주문신청알림1.Text = "확인하였음"
        '
        'ctm온라인주문신청알림2
        '
        Me.ctm온라인주문신청알림2.Index = 2
        Me.ctm온라인주문신청알림2.Text = "온라인주문사용하지않음"
        '
        'ctm적요수정
        '
        Me.ctm적요수정.Index = 5
        Me.ctm적요수정.Text = "적요수정"
        '
        'ctm거래처수정
        '
        Me.ctm거래처수정.Index = 6
        Me.ctm거래처수정.Text = "거래처수정"
        '
        'ctm검색기간기억
        '
        Me.ctm검색기간기억.Index = 7
        Me.ctm검색기간기억.Text = "검색기간기억하기"
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        '데이터 모델의 기본값을 설정합니다.
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.DefaultStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpS.DefaultStyle.Locked = False
        Me.fpS.DefaultStyle.Parent = "DataAreaDefault"
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(726, 134)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(100, 48)
        Me.bt종료.TabIndex = 51
        Me.bt종료.Text = "종료[ESC]"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(617, 134)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(100, 48)
        Me.bt인쇄.TabIndex = 70
        Me.bt인쇄.Text = "인쇄(F11)"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 5
        Me.ToolTip1.ReshowDelay = 50
        '
        'bt발주등록
        '
        Me.bt발주등록.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt발주등록.BackColor = System.Drawing.Color.Transparent
        Me.bt발주등록.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt발주등록.Image = CType(resources.GetObject("bt발주등록.Image"), System.Drawing.Image)
        Me.bt발주등록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt발주등록.Location = New System.Drawing.Point(319, 102)
        Me.bt발주등록.Name = "bt발주등록"
        Me.bt발주등록.Size = New System.Drawing.Size(80, 40)
        Me.bt발주등록.TabIndex = 72
        Me.bt발주등록.Text = "발주등록"
        Me.bt발주등록.UseVisualStyleBackColor = False
        '
        'bt매출등록
        '
        Me.bt매출등록.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt매출등록.BackColor = System.Drawing.Color.Transparent
        Me.bt매출등록.ForeColor = System.Drawing.Color.Green
        Me.bt매출등록.Image = CType(resources.GetObject("bt매출등록.Image"), System.Drawing.Image)
        Me.bt매출등록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt매출등록.Location = New System.Drawing.Point(405, 102)
        Me.bt매출등록.Name = "bt매출등록"
        Me.bt매출등록.Size = New System.Drawing.Size(80, 40)
        Me.bt매출등록.TabIndex = 74
        Me.bt매출등록.Text = "매출등록"
        Me.bt매출등록.UseVisualStyleBackColor = False
        '
        'ck건별조회
        '
        Me.ck건별조회.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck건별조회.AutoSize = True
        Me.ck건별조회.ForeColor = System.Drawing.Color.Black
        Me.ck건별조회.Location = New System.Drawing.Point(491, 128)
        Me.ck건별조회.Name = "ck건별조회"
        Me.ck건별조회.Size = New System.Drawing.Size(72, 16)
        Me.ck건별조회.TabIndex = 75
        Me.ck건별조회.Text = "건별조회"
        Me.ck건별조회.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FpGTIT)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(838, 70)
        Me.Panel1.TabIndex = 76
        '
        'FpGTIT
        '
        Me.FpGTIT.AccessibleDescription = "Sheet1, Row 0, Column 0, "
        Me.FpGTIT.BackColor = System.Drawing.Color.AntiqueWhite
        Me.FpGTIT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FpGTIT.ContextMenu = Me.ContextMenu1
        Me.FpGTIT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpGTIT.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpGTIT.Location = New System.Drawing.Point(0, 0)
        Me.FpGTIT.Name = "FpGTIT"
        Me.FpGTIT.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.FpGTIT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpGTITS})
        Me.FpGTIT.Size = New System.Drawing.Size(838, 70)
        Me.FpGTIT.TabIndex = 76
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpGTIT.TextTipAppearance = TipAppearance5
        Me.FpGTIT.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpGTITS
        '
        Me.FpGTITS.Reset()
        Me.FpGTITS.SheetName = "Sheet1"
        '데이터 모델의 기본값을 설정합니다.
        Me.FpGTITS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpGTITS.ColumnCount = 13
        Me.FpGTITS.RowCount = 10
        Me.FpGTITS.AutoUpdateNotes = True
        Me.FpGTITS.DefaultStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpGTITS.DefaultStyle.Locked = False
        Me.FpGTITS.DefaultStyle.Parent = "DataAreaDefault"
        Me.FpGTITS.RowHeader.Columns.Default.Resizable = False
        Me.FpGTITS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 70)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(838, 3)
        Me.Splitter1.TabIndex = 77
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb온라인수주)
        Me.Panel2.Controls.Add(Me.fp)
        Me.Panel2.Controls.Add(Me.bt매출등록)
        Me.Panel2.Controls.Add(Me.gb검색)
        Me.Panel2.Controls.Add(Me.ck건별조회)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.bt수정)
        Me.Panel2.Controls.Add(Me.bt발주등록)
        Me.Panel2.Controls.Add(Me.bt공란삭제)
        Me.Panel2.Controls.Add(Me.bt인쇄)
        Me.Panel2.Controls.Add(Me.bt종료)
        Me.Panel2.Controls.Add(Me.bt추가)
        Me.Panel2.Controls.Add(Me.bt삭제)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 73)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(838, 188)
        Me.Panel2.TabIndex = 78
        '
        'cb온라인수주
        '
        Me.cb온라인수주.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb온라인수주.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb온라인수주.Items.AddRange(New Object() {"미확인 온라인 주문", "미확인 온라인 샘플신청", "미처리 온라인 수주내역"})
        Me.cb온라인수주.Location = New System.Drawing.Point(491, 102)
        Me.cb온라인수주.Name = "cb온라인수주"
        Me.cb온라인수주.Size = New System.Drawing.Size(80, 20)
        Me.cb온라인수주.TabIndex = 79
        '
        'tm온라인주문신청
        '
        Me.tm온라인주문신청.Interval = 60000
        '
        'XORDER
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(838, 261)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "XORDER"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "수주등록"
        Me.gb검색.ResumeLayout(False)
        Me.gb검색.PerformLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.FpGTIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpGTITS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
