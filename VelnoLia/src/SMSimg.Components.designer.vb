Partial Public Class SMSimg
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMSimg))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.tb휴대폰번호 = New System.Windows.Forms.TextBox
        Me.tb전달내용 = New System.Windows.Forms.TextBox
        Me.tb발신전화콜백 = New System.Windows.Forms.TextBox
        Me.Timer2 = New System.Windows.Forms.Timer(components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.bt1건미리보기 = New System.Windows.Forms.Button
        Me.bt번호추가 = New System.Windows.Forms.Button
        Me.tb수신처메모 = New System.Windows.Forms.TextBox
        Me.tb비고사항메모 = New System.Windows.Forms.TextBox
        Me.bt가변항목미리보기 = New System.Windows.Forms.Button
        Me.bt목록저장 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt상세설명 = New System.Windows.Forms.Button
        Me.bt복수번호추가 = New System.Windows.Forms.Button
        Me.Fp외부 = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm수정 = New System.Windows.Forms.MenuItem
        Me.ctm추가 = New System.Windows.Forms.MenuItem
        Me.ctm조회 = New System.Windows.Forms.MenuItem
        Me.ctm거래처원장 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm매출입력 = New System.Windows.Forms.MenuItem
        Me.ctm주문입력 = New System.Windows.Forms.MenuItem
        Me.ctm예비용 = New System.Windows.Forms.MenuItem
        Me.Fp외부S = New FarPoint.Win.Spread.SheetView
        Me.bt스프레드복사 = New System.Windows.Forms.Button
        Me.bt스프레드저장 = New System.Windows.Forms.Button
        Me.bt엑셀파일호출 = New System.Windows.Forms.Button
        Me.bt목록호출 = New System.Windows.Forms.Button
        Me.bt충전 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt다시쓰기 = New System.Windows.Forms.Button
        Me.bt발송내역 = New System.Windows.Forms.Button
        Me.lb글자수 = New System.Windows.Forms.Label
        Me.tm로그인100 = New System.Windows.Forms.Timer(Me.components)
        Me.Fp메시지 = New FarPoint.Win.Spread.FpSpread
        Me.Fp메시지S = New FarPoint.Win.Spread.SheetView
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt문자일괄발송 = New System.Windows.Forms.Button
        Me.bt발송 = New System.Windows.Forms.Button
        Me.lb송신건수 = New System.Windows.Forms.Label
        Me.ct목록호출 = New System.Windows.Forms.ContextMenu
        Me.ctm자체주소록불러오기 = New System.Windows.Forms.MenuItem
        Me.ctm엑셀파일불러오기 = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ck일괄발송목록 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.dt예약일시 = New System.Windows.Forms.DateTimePicker
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp메시지, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp메시지S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tb휴대폰번호
        '
        Me.tb휴대폰번호.BackColor = System.Drawing.Color.White
        Me.tb휴대폰번호.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb휴대폰번호.Font = New System.Drawing.Font("Progress5", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb휴대폰번호.Location = New System.Drawing.Point(73, 458)
        Me.tb휴대폰번호.Name = "Progress6"
        Me.tb휴대폰번호.Size = New System.Drawing.Size(106, 20)
        Me.tb휴대폰번호.TabIndex = 0
        Me.tb휴대폰번호.Text = "Progress7"
        '
        'tb전달내용
        '
        Me.tb전달내용.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tb전달내용.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb전달내용.Font = New System.Drawing.Font("Progress8", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb전달내용.ForeColor = System.Drawing.Color.Black
        Me.tb전달내용.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb전달내용.Location = New System.Drawing.Point(43, 237)
        Me.tb전달내용.Multiline = True
        Me.tb전달내용.Name = "Name1"
        Me.tb전달내용.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb전달내용.Size = New System.Drawing.Size(181, 126)
        Me.tb전달내용.TabIndex = 3
        Me.tb전달내용.Text = "Progress10"
        '
        'tb발신전화콜백
        '
        Me.tb발신전화콜백.BackColor = System.Drawing.Color.White
        Me.tb발신전화콜백.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb발신전화콜백.Font = New System.Drawing.Font("Progress11", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb발신전화콜백.Location = New System.Drawing.Point(74, 493)
        Me.tb발신전화콜백.Name = "Name2"
        Me.tb발신전화콜백.ReadOnly = True
        Me.tb발신전화콜백.Size = New System.Drawing.Size(105, 20)
        Me.tb발신전화콜백.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tb발신전화콜백, "Text1")
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 250
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 15000
        Me.ToolTip1.InitialDelay = 5
        Me.ToolTip1.ReshowDelay = 100
        '
        'bt1건미리보기
        '
        Me.bt1건미리보기.BackColor = System.Drawing.Color.Transparent
        Me.bt1건미리보기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt1건미리보기.FlatAppearance.BorderSize = 0
        Me.bt1건미리보기.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt1건미리보기.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt1건미리보기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt1건미리보기.Location = New System.Drawing.Point(135, 64)
        Me.bt1건미리보기.Name = "Name3"
        Me.bt1건미리보기.Size = New System.Drawing.Size(91, 36)
        Me.bt1건미리보기.TabIndex = 81
        Me.ToolTip1.SetToolTip(Me.bt1건미리보기, "Text2")
        Me.bt1건미리보기.UseVisualStyleBackColor = False
        '
        'bt번호추가
        '
        Me.bt번호추가.AutoSize = True
        Me.bt번호추가.BackColor = System.Drawing.Color.Transparent
        Me.bt번호추가.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt번호추가.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt번호추가.FlatAppearance.BorderSize = 0
        Me.bt번호추가.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt번호추가.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt번호추가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt번호추가.Font = New System.Drawing.Font("Progress12", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt번호추가.ForeColor = System.Drawing.Color.Black
        Me.bt번호추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt번호추가.Location = New System.Drawing.Point(186, 454)
        Me.bt번호추가.Name = "Name4"
        Me.bt번호추가.Size = New System.Drawing.Size(75, 30)
        Me.bt번호추가.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.bt번호추가, "Text3")
        Me.bt번호추가.UseVisualStyleBackColor = False
        '
        'tb수신처메모
        '
        Me.tb수신처메모.BackColor = System.Drawing.Color.White
        Me.tb수신처메모.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb수신처메모.Font = New System.Drawing.Font("Progress13", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb수신처메모.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb수신처메모.Location = New System.Drawing.Point(304, 500)
        Me.tb수신처메모.Name = "Name5"
        Me.tb수신처메모.Size = New System.Drawing.Size(99, 18)
        Me.tb수신처메모.TabIndex = 1
        Me.tb수신처메모.Text = "Progress14"
        Me.ToolTip1.SetToolTip(Me.tb수신처메모, "Text4")
        '
        'tb비고사항메모
        '
        Me.tb비고사항메모.BackColor = System.Drawing.Color.White
        Me.tb비고사항메모.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb비고사항메모.Font = New System.Drawing.Font("Progress15", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb비고사항메모.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb비고사항메모.Location = New System.Drawing.Point(419, 500)
        Me.tb비고사항메모.Name = "Name6"
        Me.tb비고사항메모.Size = New System.Drawing.Size(101, 18)
        Me.tb비고사항메모.TabIndex = 2
        Me.tb비고사항메모.Text = "Progress16"
        Me.ToolTip1.SetToolTip(Me.tb비고사항메모, "Text5")
        '
        'bt가변항목미리보기
        '
        Me.bt가변항목미리보기.BackColor = System.Drawing.Color.Transparent
        Me.bt가변항목미리보기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt가변항목미리보기.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt가변항목미리보기.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt가변항목미리보기.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt가변항목미리보기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt가변항목미리보기.Font = New System.Drawing.Font("Progress17", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt가변항목미리보기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt가변항목미리보기.Location = New System.Drawing.Point(347, 8)
        Me.bt가변항목미리보기.Name = "Name7"
        Me.bt가변항목미리보기.Size = New System.Drawing.Size(52, 52)
        Me.bt가변항목미리보기.TabIndex = 76
        Me.bt가변항목미리보기.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt가변항목미리보기, "Text6")
        Me.bt가변항목미리보기.UseVisualStyleBackColor = False
        '
        'bt목록저장
        '
        Me.bt목록저장.BackColor = System.Drawing.Color.Transparent
        Me.bt목록저장.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt목록저장.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt목록저장.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt목록저장.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt목록저장.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt목록저장.Font = New System.Drawing.Font("Progress18", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt목록저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt목록저장.Location = New System.Drawing.Point(224, 8)
        Me.bt목록저장.Name = "Name8"
        Me.bt목록저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt목록저장.Size = New System.Drawing.Size(52, 52)
        Me.bt목록저장.TabIndex = 77
        Me.bt목록저장.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt목록저장, "Text7")
        Me.bt목록저장.UseVisualStyleBackColor = False
        '
        'bt삭제
        '
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt삭제.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt삭제.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt삭제.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt삭제.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt삭제.Font = New System.Drawing.Font("Progress19", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(287, 8)
        Me.bt삭제.Name = "Name9"
        Me.bt삭제.Size = New System.Drawing.Size(52, 52)
        Me.bt삭제.TabIndex = 79
        Me.bt삭제.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt삭제, "Text8")
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'bt상세설명
        '
        Me.bt상세설명.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt상세설명.AutoSize = True
        Me.bt상세설명.BackColor = System.Drawing.Color.Transparent
        Me.bt상세설명.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt상세설명.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.bt상세설명.FlatAppearance.BorderSize = 0
        Me.bt상세설명.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt상세설명.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt상세설명.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt상세설명.Font = New System.Drawing.Font("Progress20", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt상세설명.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt상세설명.Location = New System.Drawing.Point(474, 4)
        Me.bt상세설명.Name = "Name10"
        Me.bt상세설명.Size = New System.Drawing.Size(24, 30)
        Me.bt상세설명.TabIndex = 99
        Me.bt상세설명.TabStop = False
        Me.bt상세설명.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt상세설명, "Text9")
        Me.bt상세설명.UseVisualStyleBackColor = False
        '
        'bt복수번호추가
        '
        Me.bt복수번호추가.BackColor = System.Drawing.Color.Transparent
        Me.bt복수번호추가.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt복수번호추가.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt복수번호추가.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt복수번호추가.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt복수번호추가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt복수번호추가.Font = New System.Drawing.Font("Progress21", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt복수번호추가.ForeColor = System.Drawing.Color.Black
        Me.bt복수번호추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt복수번호추가.Location = New System.Drawing.Point(3, 8)
        Me.bt복수번호추가.Name = "Name11"
        Me.bt복수번호추가.Size = New System.Drawing.Size(70, 52)
        Me.bt복수번호추가.TabIndex = 175
        Me.ToolTip1.SetToolTip(Me.bt복수번호추가, "Text10")
        Me.bt복수번호추가.UseVisualStyleBackColor = False
        '
        'Fp외부
        '
        Me.Fp외부.AccessibleDescription = "Text11"
        Me.Fp외부.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp외부.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp외부.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp외부.ContextMenu = Me.ContextMenu1
        Me.Fp외부.Font = New System.Drawing.Font("Progress22", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Location = New System.Drawing.Point(3, -36)
        Me.Fp외부.Name = "Name12"
        Me.Fp외부.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp외부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp외부S})
        Me.Fp외부.Size = New System.Drawing.Size(28, 30)
        Me.Fp외부.TabIndex = 176
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Progress23", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp외부.TextTipAppearance = TipAppearance2
        Me.ToolTip1.SetToolTip(Me.Fp외부, "Text12")
        Me.Fp외부.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Visible = False
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm수정, Me.ctm추가, Me.ctm조회, Me.ctm거래처원장, Me.MenuItem1, Me.ctm매출입력, Me.ctm주문입력, Me.ctm예비용})
        '
        'ctm수정
        '
        Me.ctm수정.Index = 0
        Me.ctm수정.Text = "Progress24"
        '
        'ctm추가
        '
        Me.ctm추가.Index = 1
        Me.ctm추가.Text = "Progress25"
        '
        'ctm조회
        '
        Me.ctm조회.Index = 2
        Me.ctm조회.Text = "Progress26"
        '
        'ctm거래처원장
        '
        Me.ctm거래처원장.Index = 3
        Me.ctm거래처원장.Text = "Progress27"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Text = "Progress28"
        '
        'ctm매출입력
        '
        Me.ctm매출입력.Index = 5
        Me.ctm매출입력.Text = "Progress29"
        '
        'ctm주문입력
        '
        Me.ctm주문입력.Index = 6
        Me.ctm주문입력.Text = "Progress30"
        '
        'ctm예비용
        '
        Me.ctm예비용.Index = 7
        Me.ctm예비용.Text = "Progress31"
        '
        'Fp외부S
        '
        Me.Fp외부S.Reset()
        Me.Fp외부S.SheetName = "Name13"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp외부S.ColumnCount = 20
        Me.Fp외부S.RowCount = 0
        Me.Fp외부S.AutoUpdateNotes = True
        Me.Fp외부S.DefaultStyle.Font = New System.Drawing.Font("Progress32", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부S.DefaultStyle.Locked = False
        Me.Fp외부S.DefaultStyle.Parent = "Name14"
        CType(Me.Fp외부S.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        '  Formulas and custom names must be saved with R1C1 reference style
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt스프레드복사
        '
        Me.bt스프레드복사.BackColor = System.Drawing.Color.Transparent
        Me.bt스프레드복사.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt스프레드복사.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.bt스프레드복사.FlatAppearance.BorderSize = 0
        Me.bt스프레드복사.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt스프레드복사.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt스프레드복사.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt스프레드복사.Font = New System.Drawing.Font("Progress33", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt스프레드복사.Location = New System.Drawing.Point(250, 234)
        Me.bt스프레드복사.Name = "Name15"
        Me.bt스프레드복사.Size = New System.Drawing.Size(52, 34)
        Me.bt스프레드복사.TabIndex = 177
        Me.ToolTip1.SetToolTip(Me.bt스프레드복사, "Text13")
        Me.bt스프레드복사.UseVisualStyleBackColor = False
        '
        'bt스프레드저장
        '
        Me.bt스프레드저장.BackColor = System.Drawing.Color.Transparent
        Me.bt스프레드저장.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt스프레드저장.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.bt스프레드저장.FlatAppearance.BorderSize = 0
        Me.bt스프레드저장.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt스프레드저장.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt스프레드저장.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt스프레드저장.Font = New System.Drawing.Font("Progress34", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt스프레드저장.Location = New System.Drawing.Point(250, 308)
        Me.bt스프레드저장.Name = "Name16"
        Me.bt스프레드저장.Size = New System.Drawing.Size(55, 35)
        Me.bt스프레드저장.TabIndex = 178
        Me.ToolTip1.SetToolTip(Me.bt스프레드저장, "Text14")
        Me.bt스프레드저장.UseVisualStyleBackColor = False
        '
        'bt엑셀파일호출
        '
        Me.bt엑셀파일호출.BackColor = System.Drawing.Color.Transparent
        Me.bt엑셀파일호출.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt엑셀파일호출.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt엑셀파일호출.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt엑셀파일호출.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt엑셀파일호출.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt엑셀파일호출.Font = New System.Drawing.Font("Progress35", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt엑셀파일호출.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt엑셀파일호출.Location = New System.Drawing.Point(79, 8)
        Me.bt엑셀파일호출.Name = "Name17"
        Me.bt엑셀파일호출.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt엑셀파일호출.Size = New System.Drawing.Size(71, 52)
        Me.bt엑셀파일호출.TabIndex = 176
        Me.ToolTip1.SetToolTip(Me.bt엑셀파일호출, "Text15")
        Me.bt엑셀파일호출.UseVisualStyleBackColor = False
        '
        'bt목록호출
        '
        Me.bt목록호출.BackColor = System.Drawing.Color.Transparent
        Me.bt목록호출.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt목록호출.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt목록호출.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt목록호출.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt목록호출.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt목록호출.Font = New System.Drawing.Font("Progress36", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt목록호출.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt목록호출.Location = New System.Drawing.Point(156, 8)
        Me.bt목록호출.Name = "Name18"
        Me.bt목록호출.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt목록호출.Size = New System.Drawing.Size(62, 52)
        Me.bt목록호출.TabIndex = 177
        Me.bt목록호출.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt목록호출, "Text16")
        Me.bt목록호출.UseVisualStyleBackColor = False
        '
        'bt충전
        '
        Me.bt충전.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt충전.AutoSize = True
        Me.bt충전.BackColor = System.Drawing.Color.Transparent
        Me.bt충전.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt충전.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.bt충전.FlatAppearance.BorderSize = 0
        Me.bt충전.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt충전.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt충전.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt충전.Font = New System.Drawing.Font("Progress37", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt충전.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt충전.Location = New System.Drawing.Point(414, 5)
        Me.bt충전.Name = "Name19"
        Me.bt충전.Size = New System.Drawing.Size(56, 30)
        Me.bt충전.TabIndex = 182
        Me.bt충전.TabStop = False
        Me.bt충전.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt충전, "Text17")
        Me.bt충전.UseVisualStyleBackColor = False
        '
        'bt종료
        '
        Me.bt종료.AutoSize = True
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt종료.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.bt종료.FlatAppearance.BorderSize = 0
        Me.bt종료.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt종료.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt종료.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt종료.Font = New System.Drawing.Font("Progress38", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt종료.ForeColor = System.Drawing.Color.White
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(505, 4)
        Me.bt종료.Name = "Name20"
        Me.bt종료.Size = New System.Drawing.Size(24, 30)
        Me.bt종료.TabIndex = 171
        Me.ToolTip1.SetToolTip(Me.bt종료, "Text18")
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt다시쓰기
        '
        Me.bt다시쓰기.BackColor = System.Drawing.Color.Transparent
        Me.bt다시쓰기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt다시쓰기.FlatAppearance.BorderSize = 0
        Me.bt다시쓰기.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt다시쓰기.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt다시쓰기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt다시쓰기.Location = New System.Drawing.Point(31, 64)
        Me.bt다시쓰기.Name = "Name21"
        Me.bt다시쓰기.Size = New System.Drawing.Size(84, 36)
        Me.bt다시쓰기.TabIndex = 120
        Me.bt다시쓰기.UseVisualStyleBackColor = False
        '
        'bt발송내역
        '
        Me.bt발송내역.AutoSize = True
        Me.bt발송내역.BackColor = System.Drawing.Color.Transparent
        Me.bt발송내역.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt발송내역.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.bt발송내역.FlatAppearance.BorderSize = 0
        Me.bt발송내역.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt발송내역.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt발송내역.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt발송내역.Font = New System.Drawing.Font("Progress39", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt발송내역.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt발송내역.Location = New System.Drawing.Point(304, 4)
        Me.bt발송내역.Name = "Name22"
        Me.bt발송내역.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt발송내역.Size = New System.Drawing.Size(104, 31)
        Me.bt발송내역.TabIndex = 179
        Me.bt발송내역.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt발송내역.UseVisualStyleBackColor = False
        '
        'lb글자수
        '
        Me.lb글자수.BackColor = System.Drawing.Color.Transparent
        Me.lb글자수.Font = New System.Drawing.Font("Progress40", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb글자수.Location = New System.Drawing.Point(144, 189)
        Me.lb글자수.Name = "Name23"
        Me.lb글자수.Size = New System.Drawing.Size(64, 14)
        Me.lb글자수.TabIndex = 82
        Me.lb글자수.Text = "Progress41"
        Me.lb글자수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tm로그인100
        '
        Me.tm로그인100.Enabled = True
        '
        'Fp메시지
        '
        Me.Fp메시지.AccessibleDescription = "Text19"
        Me.Fp메시지.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp메시지.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp메시지.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp메시지.Location = New System.Drawing.Point(318, 178)
        Me.Fp메시지.Name = "Name24"
        Me.Fp메시지.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp메시지.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp메시지S})
        Me.Fp메시지.Size = New System.Drawing.Size(190, 262)
        Me.Fp메시지.TabIndex = 60
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Progress42", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp메시지.TextTipAppearance = TipAppearance1
        Me.Fp메시지.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Fp메시지S
        '
        Me.Fp메시지S.Reset()
        Me.Fp메시지S.SheetName = "Name25"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp메시지S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp메시지S.ColumnCount = 5
        Me.Fp메시지S.RowCount = 99
        Me.Fp메시지S.AutoUpdateNotes = True
        TextCellType1.MaxLength = 4000
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.Fp메시지S.DefaultStyle.CellType = TextCellType1
        Me.Fp메시지S.DefaultStyle.Locked = False
        Me.Fp메시지S.DefaultStyle.Parent = "Name26"
        CType(Me.Fp메시지S.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        '  Formulas and custom names must be saved with R1C1 reference style
        Me.Fp메시지S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fp
        '
        Me.fp.AccessibleDescription = "Text20"
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(13, 119)
        Me.fp.Name = "Name27"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(404, 439)
        Me.fp.TabIndex = 38
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Progress43", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance3
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Name28"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 5
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.DefaultStyle.Font = New System.Drawing.Font("Progress44", 9.0!)
        Me.fpS.DefaultStyle.Locked = False
        Me.fpS.DefaultStyle.Parent = "Name29"
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        '  Formulas and custom names must be saved with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt문자일괄발송
        '
        Me.bt문자일괄발송.AutoSize = True
        Me.bt문자일괄발송.BackColor = System.Drawing.Color.Transparent
        Me.bt문자일괄발송.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt문자일괄발송.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt문자일괄발송.FlatAppearance.BorderSize = 0
        Me.bt문자일괄발송.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt문자일괄발송.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt문자일괄발송.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt문자일괄발송.Font = New System.Drawing.Font("Progress45", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt문자일괄발송.ForeColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.bt문자일괄발송.Location = New System.Drawing.Point(117, 389)
        Me.bt문자일괄발송.Name = "Name30"
        Me.bt문자일괄발송.Size = New System.Drawing.Size(93, 37)
        Me.bt문자일괄발송.TabIndex = 117
        Me.bt문자일괄발송.UseVisualStyleBackColor = False
        '
        'bt발송
        '
        Me.bt발송.AutoSize = True
        Me.bt발송.BackColor = System.Drawing.Color.Transparent
        Me.bt발송.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt발송.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt발송.FlatAppearance.BorderSize = 0
        Me.bt발송.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt발송.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt발송.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt발송.Font = New System.Drawing.Font("Progress46", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt발송.ForeColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.bt발송.Location = New System.Drawing.Point(33, 389)
        Me.bt발송.Name = "Name31"
        Me.bt발송.Size = New System.Drawing.Size(73, 37)
        Me.bt발송.TabIndex = 116
        Me.bt발송.UseVisualStyleBackColor = False
        '
        'lb송신건수
        '
        Me.lb송신건수.AutoSize = True
        Me.lb송신건수.BackColor = System.Drawing.Color.Transparent
        Me.lb송신건수.Font = New System.Drawing.Font("Progress47", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb송신건수.ForeColor = System.Drawing.Color.White
        Me.lb송신건수.Location = New System.Drawing.Point(145, 11)
        Me.lb송신건수.Name = "Name32"
        Me.lb송신건수.Size = New System.Drawing.Size(28, 17)
        Me.lb송신건수.TabIndex = 121
        Me.lb송신건수.Text = "Text21"
        Me.lb송신건수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ct목록호출
        '
        Me.ct목록호출.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm자체주소록불러오기, Me.ctm엑셀파일불러오기})
        '
        'ctm자체주소록불러오기
        '
        Me.ctm자체주소록불러오기.Index = 0
        Me.ctm자체주소록불러오기.Text = "Progress48"
        '
        'ctm엑셀파일불러오기
        '
        Me.ctm엑셀파일불러오기.Index = 1
        Me.ctm엑셀파일불러오기.Text = "Progress49"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Name33"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.bt충전)
        Me.Panel1.Controls.Add(Me.ck일괄발송목록)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.tb전달내용)
        Me.Panel1.Controls.Add(Me.bt번호추가)
        Me.Panel1.Controls.Add(Me.bt상세설명)
        Me.Panel1.Controls.Add(Me.Fp외부)
        Me.Panel1.Controls.Add(Me.bt종료)
        Me.Panel1.Controls.Add(Me.bt발송내역)
        Me.Panel1.Controls.Add(Me.tb비고사항메모)
        Me.Panel1.Controls.Add(Me.lb글자수)
        Me.Panel1.Controls.Add(Me.bt스프레드저장)
        Me.Panel1.Controls.Add(Me.tb수신처메모)
        Me.Panel1.Controls.Add(Me.lb송신건수)
        Me.Panel1.Controls.Add(Me.bt다시쓰기)
        Me.Panel1.Controls.Add(Me.bt스프레드복사)
        Me.Panel1.Controls.Add(Me.bt1건미리보기)
        Me.Panel1.Controls.Add(Me.bt문자일괄발송)
        Me.Panel1.Controls.Add(Me.Fp메시지)
        Me.Panel1.Controls.Add(Me.tb휴대폰번호)
        Me.Panel1.Controls.Add(Me.bt발송)
        Me.Panel1.Controls.Add(Me.tb발신전화콜백)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Name34"
        Me.Panel1.Size = New System.Drawing.Size(535, 536)
        Me.Panel1.TabIndex = 180
        '
        'ck일괄발송목록
        '
        Me.ck일괄발송목록.AutoSize = True
        Me.ck일괄발송목록.Font = New System.Drawing.Font("Progress50", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck일괄발송목록.Location = New System.Drawing.Point(378, 50)
        Me.ck일괄발송목록.Name = "Name35"
        Me.ck일괄발송목록.Size = New System.Drawing.Size(130, 19)
        Me.ck일괄발송목록.TabIndex = 181
        Me.ck일괄발송목록.Text = "Text22"
        Me.ck일괄발송목록.UseVisualStyleBackColor = True
        Me.ck일괄발송목록.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Progress51", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(42, 13)
        Me.Label1.Name = "Name36"
        Me.Label1.Size = New System.Drawing.Size(85, 15)
        Me.Label1.TabIndex = 180
        Me.Label1.Text = "Text23"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.fp)
        Me.Panel2.Location = New System.Drawing.Point(535, 0)
        Me.Panel2.Name = "Name37"
        Me.Panel2.Size = New System.Drawing.Size(436, 570)
        Me.Panel2.TabIndex = 181
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Name38"), System.Drawing.Image)
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.bt복수번호추가)
        Me.Panel3.Controls.Add(Me.bt목록호출)
        Me.Panel3.Controls.Add(Me.bt목록저장)
        Me.Panel3.Controls.Add(Me.bt엑셀파일호출)
        Me.Panel3.Controls.Add(Me.bt삭제)
        Me.Panel3.Controls.Add(Me.bt가변항목미리보기)
        Me.Panel3.Location = New System.Drawing.Point(13, 43)
        Me.Panel3.Name = "Name39"
        Me.Panel3.Size = New System.Drawing.Size(406, 66)
        Me.Panel3.TabIndex = 178
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 546)
        Me.Label2.Name = "Name40"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 182
        Me.Label2.Text = "Text24"
        '
        'dt예약일시
        '
        Me.dt예약일시.Checked = False
        Me.dt예약일시.CustomFormat = "Text25"
        Me.dt예약일시.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt예약일시.Location = New System.Drawing.Point(71, 542)
        Me.dt예약일시.Name = "Name41"
        Me.dt예약일시.ShowCheckBox = True
        Me.dt예약일시.ShowUpDown = True
        Me.dt예약일시.Size = New System.Drawing.Size(169, 21)
        Me.dt예약일시.TabIndex = 183
        '
        'SMSimg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(962, 569)
        Me.Controls.Add(Me.dt예약일시)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("Name42"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(978, 574)
        Me.Name = "Name43"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Progress52"
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp메시지, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp메시지S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
