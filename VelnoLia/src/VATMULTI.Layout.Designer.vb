Partial Public Class VATMULTI
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents cb출력조건 As System.Windows.Forms.ComboBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lb에서 As System.Windows.Forms.Label
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents ck특정거래처 As System.Windows.Forms.CheckBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents ck특정사원 As System.Windows.Forms.CheckBox
    Friend WithEvents bt사원 As System.Windows.Forms.Button
    Friend WithEvents tb사원 As System.Windows.Forms.TextBox
    Friend WithEvents ck작성일지정 As System.Windows.Forms.CheckBox
    Friend WithEvents dt발행일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ck품목별합산처리 As System.Windows.Forms.CheckBox
    Friend WithEvents ck총액나누기 As System.Windows.Forms.CheckBox
    Friend WithEvents cb정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents bt정렬 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm수량합계표시 As System.Windows.Forms.MenuItem
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents lb합계 As System.Windows.Forms.Label
    Friend WithEvents FpDB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpsDB As FarPoint.Win.Spread.SheetView
    Friend WithEvents ck외한줄발행 As System.Windows.Forms.CheckBox
    Friend WithEvents ck사원별집계 As System.Windows.Forms.CheckBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents gb집계방법1 As System.Windows.Forms.GroupBox
    Friend WithEvents rd전표번호별 As System.Windows.Forms.RadioButton
    Friend WithEvents rd일별 As System.Windows.Forms.RadioButton
    Friend WithEvents rd기간별 As System.Windows.Forms.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VATMULTI))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.cb출력조건 = New System.Windows.Forms.ComboBox()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.lb에서 = New System.Windows.Forms.Label()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.ck특정거래처 = New System.Windows.Forms.CheckBox()
        Me.bt거래처 = New System.Windows.Forms.Button()
        Me.tb거래처 = New System.Windows.Forms.TextBox()
        Me.ck특정사원 = New System.Windows.Forms.CheckBox()
        Me.bt사원 = New System.Windows.Forms.Button()
        Me.tb사원 = New System.Windows.Forms.TextBox()
        Me.ck작성일지정 = New System.Windows.Forms.CheckBox()
        Me.dt발행일 = New System.Windows.Forms.DateTimePicker()
        Me.ck품목별합산처리 = New System.Windows.Forms.CheckBox()
        Me.ck총액나누기 = New System.Windows.Forms.CheckBox()
        Me.cb정렬 = New System.Windows.Forms.ComboBox()
        Me.bt정렬 = New System.Windows.Forms.Button()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Fp = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.ctm수량합계표시 = New System.Windows.Forms.MenuItem()
        Me.ctm합계금액0표시 = New System.Windows.Forms.MenuItem()
        Me.FpS = New FarPoint.Win.Spread.SheetView()
        Me.lb합계 = New System.Windows.Forms.Label()
        Me.FpDB = New FarPoint.Win.Spread.FpSpread()
        Me.FpsDB = New FarPoint.Win.Spread.SheetView()
        Me.ck외한줄발행 = New System.Windows.Forms.CheckBox()
        Me.ck사원별집계 = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gb집계방법1 = New System.Windows.Forms.GroupBox()
        Me.rd전표번호별 = New System.Windows.Forms.RadioButton()
        Me.rd일별 = New System.Windows.Forms.RadioButton()
        Me.rd기간별 = New System.Windows.Forms.RadioButton()
        Me.ck발행완료보기 = New System.Windows.Forms.CheckBox()
        Me.ck금액직접수정 = New System.Windows.Forms.CheckBox()
        Me.bt출력대분류 = New System.Windows.Forms.Button()
        Me.bt공급자등록 = New System.Windows.Forms.Button()
        Me.bt도움말 = New System.Windows.Forms.Button()
        Me.bt전자계산서 = New System.Windows.Forms.Button()
        Me.ck미발행체크 = New System.Windows.Forms.CheckBox()
        Me.bt복수거래처사원검색 = New System.Windows.Forms.Button()
        Me.ck카드장부포함 = New System.Windows.Forms.CheckBox()
        Me.lb합계선택 = New System.Windows.Forms.Label()
        Me.cb품목합산처리 = New System.Windows.Forms.ComboBox()
        Me.gb집계방법2 = New System.Windows.Forms.GroupBox()
        Me.rd관리코드 = New System.Windows.Forms.RadioButton()
        Me.rd거래코드 = New System.Windows.Forms.RadioButton()
        Me.rd사업번호 = New System.Windows.Forms.RadioButton()
        Me.ck자동검색 = New System.Windows.Forms.CheckBox()
        Me.ckVATOff상호제외 = New System.Windows.Forms.CheckBox()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpsDB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb집계방법1.SuspendLayout()
        Me.gb집계방법2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cb출력조건
        '
        Me.cb출력조건.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb출력조건.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb출력조건.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb출력조건.Location = New System.Drawing.Point(88, 199)
        Me.cb출력조건.Name = ""
        Me.cb출력조건.Size = New System.Drawing.Size(174, 20)
        Me.cb출력조건.TabIndex = 76
        '
        'dt2
        '
        Me.dt2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt2.CustomFormat = ""
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(205, 167)
        Me.dt2.Name = ""
        Me.dt2.Size = New System.Drawing.Size(93, 21)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = ""
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(88, 167)
        Me.dt1.Name = ""
        Me.dt1.Size = New System.Drawing.Size(93, 21)
        Me.dt1.TabIndex = 51
        '
        'lb에서
        '
        Me.lb에서.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb에서.AutoSize = True
        Me.lb에서.Location = New System.Drawing.Point(186, 170)
        Me.lb에서.Name = ""
        Me.lb에서.Size = New System.Drawing.Size(17, 12)
        Me.lb에서.TabIndex = 57
        Me.lb에서.Text = ""
        Me.lb에서.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(853, 214)
        Me.bt취소.Name = ""
        Me.bt취소.Size = New System.Drawing.Size(80, 44)
        Me.bt취소.TabIndex = 62
        Me.bt취소.Text = ""
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(853, 166)
        Me.bt인쇄.Name = ""
        Me.bt인쇄.Size = New System.Drawing.Size(80, 44)
        Me.bt인쇄.TabIndex = 63
        Me.bt인쇄.Text = ""
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'ck특정거래처
        '
        Me.ck특정거래처.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck특정거래처.Location = New System.Drawing.Point(8, 231)
        Me.ck특정거래처.Name = ""
        Me.ck특정거래처.Size = New System.Drawing.Size(88, 24)
        Me.ck특정거래처.TabIndex = 66
        Me.ck특정거래처.Text = ""
        '
        'bt거래처
        '
        Me.bt거래처.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt거래처.BackColor = System.Drawing.Color.Transparent
        Me.bt거래처.Location = New System.Drawing.Point(91, 231)
        Me.bt거래처.Name = ""
        Me.bt거래처.Size = New System.Drawing.Size(80, 24)
        Me.bt거래처.TabIndex = 54
        Me.bt거래처.Text = ""
        Me.bt거래처.UseVisualStyleBackColor = False
        '
        'tb거래처
        '
        Me.tb거래처.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(174, 232)
        Me.tb거래처.Name = ""
        Me.tb거래처.Size = New System.Drawing.Size(88, 21)
        Me.tb거래처.TabIndex = 0
        '
        'ck특정사원
        '
        Me.ck특정사원.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck특정사원.Enabled = False
        Me.ck특정사원.Location = New System.Drawing.Point(8, 263)
        Me.ck특정사원.Name = ""
        Me.ck특정사원.Size = New System.Drawing.Size(80, 24)
        Me.ck특정사원.TabIndex = 69
        Me.ck특정사원.Text = ""
        '
        'bt사원
        '
        Me.bt사원.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt사원.BackColor = System.Drawing.Color.Transparent
        Me.bt사원.Enabled = False
        Me.bt사원.Location = New System.Drawing.Point(91, 263)
        Me.bt사원.Name = ""
        Me.bt사원.Size = New System.Drawing.Size(80, 24)
        Me.bt사원.TabIndex = 68
        Me.bt사원.Text = ""
        Me.bt사원.UseVisualStyleBackColor = False
        '
        'tb사원
        '
        Me.tb사원.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb사원.Enabled = False
        Me.tb사원.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사원.Location = New System.Drawing.Point(174, 264)
        Me.tb사원.Name = ""
        Me.tb사원.Size = New System.Drawing.Size(88, 21)
        Me.tb사원.TabIndex = 67
        '
        'ck작성일지정
        '
        Me.ck작성일지정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck작성일지정.AutoSize = True
        Me.ck작성일지정.Location = New System.Drawing.Point(304, 203)
        Me.ck작성일지정.Name = ""
        Me.ck작성일지정.Size = New System.Drawing.Size(84, 16)
        Me.ck작성일지정.TabIndex = 70
        Me.ck작성일지정.Text = ""
        '
        'dt발행일
        '
        Me.dt발행일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt발행일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt발행일.CustomFormat = ""
        Me.dt발행일.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt발행일.Location = New System.Drawing.Point(394, 200)
        Me.dt발행일.Name = ""
        Me.dt발행일.Size = New System.Drawing.Size(126, 21)
        Me.dt발행일.TabIndex = 58
        '
        'ck품목별합산처리
        '
        Me.ck품목별합산처리.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck품목별합산처리.Location = New System.Drawing.Point(304, 240)
        Me.ck품목별합산처리.Name = ""
        Me.ck품목별합산처리.Size = New System.Drawing.Size(110, 16)
        Me.ck품목별합산처리.TabIndex = 71
        Me.ck품목별합산처리.Text = ""
        '
        'ck총액나누기
        '
        Me.ck총액나누기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck총액나누기.Checked = True
        Me.ck총액나누기.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck총액나누기.Location = New System.Drawing.Point(424, 224)
        Me.ck총액나누기.Name = ""
        Me.ck총액나누기.Size = New System.Drawing.Size(110, 16)
        Me.ck총액나누기.TabIndex = 72
        Me.ck총액나누기.Text = ""
        '
        'cb정렬
        '
        Me.cb정렬.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb정렬.Location = New System.Drawing.Point(821, 262)
        Me.cb정렬.Name = ""
        Me.cb정렬.Size = New System.Drawing.Size(112, 20)
        Me.cb정렬.TabIndex = 77
        '
        'bt정렬
        '
        Me.bt정렬.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt정렬.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt정렬.Location = New System.Drawing.Point(774, 262)
        Me.bt정렬.Name = ""
        Me.bt정렬.Size = New System.Drawing.Size(39, 24)
        Me.bt정렬.TabIndex = 78
        Me.bt정렬.Text = ""
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.ForeColor = System.Drawing.Color.Blue
        Me.bt검색.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(8, 167)
        Me.bt검색.Name = ""
        Me.bt검색.Size = New System.Drawing.Size(72, 24)
        Me.bt검색.TabIndex = 79
        Me.bt검색.Text = ""
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(8, 199)
        Me.Button3.Name = ""
        Me.Button3.Size = New System.Drawing.Size(72, 24)
        Me.Button3.TabIndex = 80
        Me.Button3.Text = ""
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.ContextMenu = Me.ContextMenu1
        Me.Fp.Location = New System.Drawing.Point(-1, 0)
        Me.Fp.Name = ""
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(943, 159)
        Me.Fp.TabIndex = 81
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm수량합계표시, Me.ctm합계금액0표시})
        '
        'ctm수량합계표시
        '
        Me.ctm수량합계표시.Index = 0
        Me.ctm수량합계표시.Text = ""
        Me.ctm수량합계표시.Visible = False
        '
        'ctm합계금액0표시
        '
        Me.ctm합계금액0표시.Checked = True
        Me.ctm합계금액0표시.Index = 1
        Me.ctm합계금액0표시.Text = ""
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = ""
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.ColumnCount = 5
        Me.FpS.RowCount = 5
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.RowHeader.Columns.Default.Resizable = False
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lb합계
        '
        Me.lb합계.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb합계.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb합계.ForeColor = System.Drawing.Color.Blue
        Me.lb합계.Location = New System.Drawing.Point(424, 165)
        Me.lb합계.Name = ""
        Me.lb합계.Size = New System.Drawing.Size(293, 12)
        Me.lb합계.TabIndex = 82
        Me.lb합계.Text = ""
        '
        'FpDB
        '
        Me.FpDB.AccessibleDescription = ""
        Me.FpDB.Location = New System.Drawing.Point(8, 0)
        Me.FpDB.Name = ""
        Me.FpDB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpsDB})
        Me.FpDB.Size = New System.Drawing.Size(888, 128)
        Me.FpDB.TabIndex = 83
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpDB.TextTipAppearance = TipAppearance2
        '
        'FpsDB
        '
        Me.FpsDB.Reset()
        Me.FpsDB.SheetName = ""
        Me.FpsDB.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpsDB.ColumnCount = 5
        Me.FpsDB.RowCount = 5
        Me.FpsDB.AutoUpdateNotes = True
        Me.FpsDB.DefaultStyle.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpsDB.DefaultStyle.Locked = False
        Me.FpsDB.DefaultStyle.Parent = ""
        Me.FpsDB.RowHeader.Columns.Default.Resizable = False
        Me.FpsDB.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ck외한줄발행
        '
        Me.ck외한줄발행.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck외한줄발행.Checked = True
        Me.ck외한줄발행.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck외한줄발행.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck외한줄발행.Location = New System.Drawing.Point(304, 222)
        Me.ck외한줄발행.Name = ""
        Me.ck외한줄발행.Size = New System.Drawing.Size(110, 16)
        Me.ck외한줄발행.TabIndex = 84
        Me.ck외한줄발행.Text = ""
        '
        'ck사원별집계
        '
        Me.ck사원별집계.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck사원별집계.Enabled = False
        Me.ck사원별집계.Location = New System.Drawing.Point(424, 241)
        Me.ck사원별집계.Name = ""
        Me.ck사원별집계.Size = New System.Drawing.Size(110, 16)
        Me.ck사원별집계.TabIndex = 86
        Me.ck사원별집계.Text = ""
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'gb집계방법1
        '
        Me.gb집계방법1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb집계방법1.Controls.Add(Me.rd전표번호별)
        Me.gb집계방법1.Controls.Add(Me.rd일별)
        Me.gb집계방법1.Controls.Add(Me.rd기간별)
        Me.gb집계방법1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gb집계방법1.Location = New System.Drawing.Point(526, 199)
        Me.gb집계방법1.Name = ""
        Me.gb집계방법1.Size = New System.Drawing.Size(101, 88)
        Me.gb집계방법1.TabIndex = 88
        Me.gb집계방법1.TabStop = False
        Me.gb집계방법1.Text = ""
        '
        'rd전표번호별
        '
        Me.rd전표번호별.Location = New System.Drawing.Point(10, 58)
        Me.rd전표번호별.Name = ""
        Me.rd전표번호별.Size = New System.Drawing.Size(85, 24)
        Me.rd전표번호별.TabIndex = 2
        Me.rd전표번호별.Text = ""
        '
        'rd일별
        '
        Me.rd일별.Location = New System.Drawing.Point(10, 36)
        Me.rd일별.Name = ""
        Me.rd일별.Size = New System.Drawing.Size(80, 24)
        Me.rd일별.TabIndex = 1
        Me.rd일별.Text = ""
        '
        'rd기간별
        '
        Me.rd기간별.Checked = True
        Me.rd기간별.Location = New System.Drawing.Point(10, 16)
        Me.rd기간별.Name = ""
        Me.rd기간별.Size = New System.Drawing.Size(80, 24)
        Me.rd기간별.TabIndex = 0
        Me.rd기간별.TabStop = True
        Me.rd기간별.Text = ""
        '
        'ck발행완료보기
        '
        Me.ck발행완료보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck발행완료보기.ForeColor = System.Drawing.Color.Blue
        Me.ck발행완료보기.Location = New System.Drawing.Point(304, 257)
        Me.ck발행완료보기.Name = ""
        Me.ck발행완료보기.Size = New System.Drawing.Size(110, 16)
        Me.ck발행완료보기.TabIndex = 89
        Me.ck발행완료보기.Text = ""
        '
        'ck금액직접수정
        '
        Me.ck금액직접수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck금액직접수정.Location = New System.Drawing.Point(424, 258)
        Me.ck금액직접수정.Name = ""
        Me.ck금액직접수정.Size = New System.Drawing.Size(96, 16)
        Me.ck금액직접수정.TabIndex = 90
        Me.ck금액직접수정.Text = ""
        '
        'bt출력대분류
        '
        Me.bt출력대분류.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt출력대분류.BackColor = System.Drawing.Color.Transparent
        Me.bt출력대분류.Location = New System.Drawing.Point(725, 166)
        Me.bt출력대분류.Name = ""
        Me.bt출력대분류.Size = New System.Drawing.Size(120, 28)
        Me.bt출력대분류.TabIndex = 91
        Me.bt출력대분류.Text = ""
        Me.bt출력대분류.UseVisualStyleBackColor = False
        '
        'bt공급자등록
        '
        Me.bt공급자등록.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt공급자등록.BackColor = System.Drawing.Color.Transparent
        Me.bt공급자등록.Location = New System.Drawing.Point(725, 198)
        Me.bt공급자등록.Name = ""
        Me.bt공급자등록.Size = New System.Drawing.Size(120, 28)
        Me.bt공급자등록.TabIndex = 92
        Me.bt공급자등록.Text = ""
        Me.bt공급자등록.UseVisualStyleBackColor = False
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt도움말.Location = New System.Drawing.Point(725, 262)
        Me.bt도움말.Name = ""
        Me.bt도움말.Size = New System.Drawing.Size(25, 24)
        Me.bt도움말.TabIndex = 160
        Me.bt도움말.TabStop = False
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'bt전자계산서
        '
        Me.bt전자계산서.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전자계산서.BackColor = System.Drawing.Color.Transparent
        Me.bt전자계산서.ForeColor = System.Drawing.Color.Blue
        Me.bt전자계산서.Location = New System.Drawing.Point(725, 230)
        Me.bt전자계산서.Name = ""
        Me.bt전자계산서.Size = New System.Drawing.Size(120, 28)
        Me.bt전자계산서.TabIndex = 161
        Me.bt전자계산서.Text = ""
        Me.bt전자계산서.UseVisualStyleBackColor = False
        '
        'ck미발행체크
        '
        Me.ck미발행체크.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck미발행체크.Checked = True
        Me.ck미발행체크.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck미발행체크.Location = New System.Drawing.Point(304, 274)
        Me.ck미발행체크.Name = ""
        Me.ck미발행체크.Size = New System.Drawing.Size(104, 16)
        Me.ck미발행체크.TabIndex = 162
        Me.ck미발행체크.Text = ""
        '
        'bt복수거래처사원검색
        '
        Me.bt복수거래처사원검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt복수거래처사원검색.BackColor = System.Drawing.Color.Transparent
        Me.bt복수거래처사원검색.Location = New System.Drawing.Point(268, 232)
        Me.bt복수거래처사원검색.Name = ""
        Me.bt복수거래처사원검색.Size = New System.Drawing.Size(30, 56)
        Me.bt복수거래처사원검색.TabIndex = 163
        Me.bt복수거래처사원검색.Text = ""
        Me.bt복수거래처사원검색.UseVisualStyleBackColor = False
        '
        'ck카드장부포함
        '
        Me.ck카드장부포함.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck카드장부포함.ForeColor = System.Drawing.Color.Red
        Me.ck카드장부포함.Location = New System.Drawing.Point(424, 274)
        Me.ck카드장부포함.Name = ""
        Me.ck카드장부포함.Size = New System.Drawing.Size(96, 16)
        Me.ck카드장부포함.TabIndex = 164
        Me.ck카드장부포함.Text = ""
        '
        'lb합계선택
        '
        Me.lb합계선택.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb합계선택.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb합계선택.ForeColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.lb합계선택.Location = New System.Drawing.Point(424, 180)
        Me.lb합계선택.Name = ""
        Me.lb합계선택.Size = New System.Drawing.Size(293, 12)
        Me.lb합계선택.TabIndex = 165
        Me.lb합계선택.Text = ""
        '
        'cb품목합산처리
        '
        Me.cb품목합산처리.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb품목합산처리.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목합산처리.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb품목합산처리.Items.AddRange(New Object() {"", ""})
        Me.cb품목합산처리.Location = New System.Drawing.Point(321, 236)
        Me.cb품목합산처리.Name = ""
        Me.cb품목합산처리.Size = New System.Drawing.Size(96, 20)
        Me.cb품목합산처리.TabIndex = 166
        '
        'gb집계방법2
        '
        Me.gb집계방법2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb집계방법2.Controls.Add(Me.rd관리코드)
        Me.gb집계방법2.Controls.Add(Me.rd거래코드)
        Me.gb집계방법2.Controls.Add(Me.rd사업번호)
        Me.gb집계방법2.Location = New System.Drawing.Point(633, 199)
        Me.gb집계방법2.Name = ""
        Me.gb집계방법2.Size = New System.Drawing.Size(86, 88)
        Me.gb집계방법2.TabIndex = 167
        Me.gb집계방법2.TabStop = False
        Me.gb집계방법2.Text = ""
        '
        'rd관리코드
        '
        Me.rd관리코드.AutoSize = True
        Me.rd관리코드.Location = New System.Drawing.Point(8, 64)
        Me.rd관리코드.Name = ""
        Me.rd관리코드.Size = New System.Drawing.Size(71, 16)
        Me.rd관리코드.TabIndex = 2
        Me.rd관리코드.Text = ""
        '
        'rd거래코드
        '
        Me.rd거래코드.AutoSize = True
        Me.rd거래코드.Checked = True
        Me.rd거래코드.Location = New System.Drawing.Point(8, 23)
        Me.rd거래코드.Name = ""
        Me.rd거래코드.Size = New System.Drawing.Size(71, 16)
        Me.rd거래코드.TabIndex = 1
        Me.rd거래코드.TabStop = True
        Me.rd거래코드.Text = ""
        '
        'rd사업번호
        '
        Me.rd사업번호.AutoSize = True
        Me.rd사업번호.Location = New System.Drawing.Point(8, 43)
        Me.rd사업번호.Name = ""
        Me.rd사업번호.Size = New System.Drawing.Size(71, 16)
        Me.rd사업번호.TabIndex = 0
        Me.rd사업번호.Text = ""
        '
        'ck자동검색
        '
        Me.ck자동검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck자동검색.AutoSize = True
        Me.ck자동검색.Location = New System.Drawing.Point(304, 167)
        Me.ck자동검색.Name = ""
        Me.ck자동검색.Size = New System.Drawing.Size(72, 16)
        Me.ck자동검색.TabIndex = 168
        Me.ck자동검색.Text = ""
        '
        'ckVATOff상호제외
        '
        Me.ckVATOff상호제외.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ckVATOff상호제외.AutoSize = True
        Me.ckVATOff상호제외.Location = New System.Drawing.Point(304, 185)
        Me.ckVATOff상호제외.Name = ""
        Me.ckVATOff상호제외.Size = New System.Drawing.Size(119, 16)
        Me.ckVATOff상호제외.TabIndex = 169
        Me.ckVATOff상호제외.Text = ""
        '
        'VATMULTI
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(941, 292)
        Me.Controls.Add(Me.dt발행일)
        Me.Controls.Add(Me.ckVATOff상호제외)
        Me.Controls.Add(Me.ck자동검색)
        Me.Controls.Add(Me.gb집계방법2)
        Me.Controls.Add(Me.cb품목합산처리)
        Me.Controls.Add(Me.lb합계선택)
        Me.Controls.Add(Me.ck카드장부포함)
        Me.Controls.Add(Me.bt복수거래처사원검색)
        Me.Controls.Add(Me.ck미발행체크)
        Me.Controls.Add(Me.bt전자계산서)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.bt공급자등록)
        Me.Controls.Add(Me.bt출력대분류)
        Me.Controls.Add(Me.ck금액직접수정)
        Me.Controls.Add(Me.ck발행완료보기)
        Me.Controls.Add(Me.gb집계방법1)
        Me.Controls.Add(Me.ck사원별집계)
        Me.Controls.Add(Me.ck외한줄발행)
        Me.Controls.Add(Me.tb사원)
        Me.Controls.Add(Me.tb거래처)
        Me.Controls.Add(Me.lb에서)
        Me.Controls.Add(Me.ck총액나누기)
        Me.Controls.Add(Me.FpDB)
        Me.Controls.Add(Me.Fp)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.bt정렬)
        Me.Controls.Add(Me.ck품목별합산처리)
        Me.Controls.Add(Me.ck작성일지정)
        Me.Controls.Add(Me.ck특정사원)
        Me.Controls.Add(Me.bt사원)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt거래처)
        Me.Controls.Add(Me.cb정렬)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.dt2)
        Me.Controls.Add(Me.cb출력조건)
        Me.Controls.Add(Me.lb합계)
        Me.Controls.Add(Me.ck특정거래처)
        Me.Icon = CType(resources.GetObject(""), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(957, 250)
        Me.Name = ""
        Me.Text = ""
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpsDB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb집계방법1.ResumeLayout(False)
        Me.gb집계방법2.ResumeLayout(False)
        Me.gb집계방법2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
