Imports System.Net.Sockets
Imports System.Threading
Imports System.Math
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Net.Json
Partial Public Class XMEMO
    Inherits System.Windows.Forms.Form

#Region "Designer"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XMEMO))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Me.fp대화 = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.공개ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.팝업ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.화면고정ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.간단한화면ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.fps대화 = New FarPoint.Win.Spread.SheetView
        Me.bt읽기 = New System.Windows.Forms.Button
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.bt검색 = New System.Windows.Forms.Button
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt추가 = New System.Windows.Forms.Button
        Me.bt수정 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.tm_1sec갱신요청 = New System.Windows.Forms.Timer(Me.components)
        Me.bt대화창 = New System.Windows.Forms.Button
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.pn메인 = New System.Windows.Forms.Panel
        Me.pn바틈 = New System.Windows.Forms.Panel
        Me.Fp개인메모 = New FarPoint.Win.Spread.FpSpread
        Me.Fps개인메모 = New FarPoint.Win.Spread.SheetView
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pn탑 = New System.Windows.Forms.Panel
        Me.sp왼쪽 = New System.Windows.Forms.Splitter
        Me.pn왼쪽 = New System.Windows.Forms.Panel
        Me.Fp접속자 = New FarPoint.Win.Spread.FpSpread
        Me.Fp접속자S = New FarPoint.Win.Spread.SheetView
        Me.bt전체초대 = New System.Windows.Forms.Button
        Me.bt초대 = New System.Windows.Forms.Button
        Me.bt그룹초대 = New System.Windows.Forms.Button
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ck자동실행 = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        CType(Me.fp대화, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.fps대화, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn메인.SuspendLayout()
        Me.pn바틈.SuspendLayout()
        CType(Me.Fp개인메모, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fps개인메모, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn탑.SuspendLayout()
        Me.pn왼쪽.SuspendLayout()
        CType(Me.Fp접속자, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp접속자S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'fp대화
        '
        Me.fp대화.AccessibleDescription = "fp대화"
        Me.fp대화.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp대화.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp대화.ContextMenuStrip = Me.ContextMenuStrip1
        Me.fp대화.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp대화.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp대화.Location = New System.Drawing.Point(0, 0)
        Me.fp대화.Name = "Fp대화"
        Me.fp대화.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp대화.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps대화})
        Me.fp대화.Size = New System.Drawing.Size(616, 199)
        Me.fp대화.TabIndex = 36
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp대화.TextTipAppearance = TipAppearance1
        Me.fp대화.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.공개ToolStripMenuItem, Me.팝업ToolStripMenuItem, Me.화면고정ToolStripMenuItem, Me.간단한화면ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(135, 92)
        '
        '공개ToolStripMenuItem
        '
        Me.공개ToolStripMenuItem.Name = "공개ToolStripMenuItem"
        Me.공개ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.공개ToolStripMenuItem.Text = "공개"
        '
        '팝업ToolStripMenuItem
        '
        Me.팝업ToolStripMenuItem.Name = "팝업ToolStripMenuItem"
        Me.팝업ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.팝업ToolStripMenuItem.Text = "팝업(상단보기)"
        '
        '화면고정ToolStripMenuItem
        '
        Me.화면고정ToolStripMenuItem.Name = "화면고정ToolStripMenuItem"
        Me.화면고정ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.화면고정ToolStripMenuItem.Text = "화면고정"
        '
        '간단한화면ToolStripMenuItem
        '
        Me.간단한화면ToolStripMenuItem.Name = "간단한화면ToolStripMenuItem"
        Me.간단한화면ToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.간단한화면ToolStripMenuItem.Text = "간단한화면"
        '
        'fps대화
        '
        Me.fps대화.Reset()
        Me.fps대화.SheetName = "Sheet1"
        Me.fps대화.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps대화.ColumnCount = 13
        Me.fps대화.RowCount = 10
        Me.fps대화.AutoUpdateNotes = True
        Me.fps대화.RowHeader.Columns.Default.Resizable = False
        Me.fps대화.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt읽기
        '
        Me.bt읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt읽기.BackColor = System.Drawing.Color.Transparent
        Me.bt읽기.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt읽기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt읽기.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt읽기.FlatAppearance.BorderSize = 0
        Me.bt읽기.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt읽기.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt읽기.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt읽기.Image = CType(resources.GetObject("bt읽기.Image"), System.Drawing.Image)
        Me.bt읽기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt읽기.Location = New System.Drawing.Point(274, 446)
        Me.bt읽기.Name = "bt읽기"
        Me.bt읽기.Size = New System.Drawing.Size(130, 35)
        Me.bt읽기.TabIndex = 81
        Me.bt읽기.Text = "선택한것 모두 읽기  "
        Me.bt읽기.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt읽기.UseVisualStyleBackColor = False
        '
        'dt1
        '
        Me.dt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt1.Location = New System.Drawing.Point(156, 454)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(99, 23)
        Me.dt1.TabIndex = 79
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(255, 456)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 17)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "~"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.White
        Me.bt검색.FlatAppearance.BorderSize = 0
        Me.bt검색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt검색.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(192, 8)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(29, 25)
        Me.bt검색.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.bt검색, "검색")
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb검색.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(19, 13)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(167, 16)
        Me.tb검색.TabIndex = 1
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt종료.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt종료.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt종료.FlatAppearance.BorderSize = 0
        Me.bt종료.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt종료.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt종료.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(662, 446)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(100, 35)
        Me.bt종료.TabIndex = 4
        Me.bt종료.Text = "종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt추가
        '
        Me.bt추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt추가.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bt추가.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bt추가.FlatAppearance.BorderSize = 0
        Me.bt추가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt추가.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt추가.ForeColor = System.Drawing.Color.White
        Me.bt추가.Image = CType(resources.GetObject("bt추가.Image"), System.Drawing.Image)
        Me.bt추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt추가.Location = New System.Drawing.Point(520, 0)
        Me.bt추가.Name = "bt추가"
        Me.bt추가.Size = New System.Drawing.Size(80, 49)
        Me.bt추가.TabIndex = 0
        Me.bt추가.Text = "추가"
        Me.bt추가.UseVisualStyleBackColor = False
        '
        'bt수정
        '
        Me.bt수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt수정.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bt수정.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bt수정.FlatAppearance.BorderSize = 0
        Me.bt수정.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt수정.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt수정.ForeColor = System.Drawing.Color.White
        Me.bt수정.Image = CType(resources.GetObject("bt수정.Image"), System.Drawing.Image)
        Me.bt수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수정.Location = New System.Drawing.Point(606, 1)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(80, 49)
        Me.bt수정.TabIndex = 1
        Me.bt수정.Text = "수정"
        Me.bt수정.UseVisualStyleBackColor = False
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bt삭제.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bt삭제.FlatAppearance.BorderSize = 0
        Me.bt삭제.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt삭제.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt삭제.ForeColor = System.Drawing.Color.White
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(692, 1)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(80, 49)
        Me.bt삭제.TabIndex = 2
        Me.bt삭제.Text = "삭제"
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt인쇄.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt인쇄.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt인쇄.FlatAppearance.BorderSize = 0
        Me.bt인쇄.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(450, 446)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(100, 35)
        Me.bt인쇄.TabIndex = 70
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        Me.bt인쇄.Visible = False
        '
        'tm_1sec갱신요청
        '
        Me.tm_1sec갱신요청.Interval = 1000
        '
        'bt대화창
        '
        Me.bt대화창.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt대화창.BackColor = System.Drawing.Color.Transparent
        Me.bt대화창.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt대화창.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt대화창.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt대화창.FlatAppearance.BorderSize = 0
        Me.bt대화창.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt대화창.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt대화창.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt대화창.Image = CType(resources.GetObject("bt대화창.Image"), System.Drawing.Image)
        Me.bt대화창.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt대화창.Location = New System.Drawing.Point(556, 446)
        Me.bt대화창.Name = "bt대화창"
        Me.bt대화창.Size = New System.Drawing.Size(100, 35)
        Me.bt대화창.TabIndex = 71
        Me.bt대화창.Text = "대화창"
        Me.bt대화창.UseVisualStyleBackColor = False
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt도움말.FlatAppearance.BorderSize = 0
        Me.bt도움말.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.bt도움말.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.bt도움말.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.bt도움말.Location = New System.Drawing.Point(12, 455)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(26, 24)
        Me.bt도움말.TabIndex = 161
        Me.bt도움말.TabStop = False
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'pn메인
        '
        Me.pn메인.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn메인.Controls.Add(Me.pn바틈)
        Me.pn메인.Controls.Add(Me.Splitter1)
        Me.pn메인.Controls.Add(Me.pn탑)
        Me.pn메인.Controls.Add(Me.sp왼쪽)
        Me.pn메인.Controls.Add(Me.pn왼쪽)
        Me.pn메인.Location = New System.Drawing.Point(-2, 83)
        Me.pn메인.Name = "pn메인"
        Me.pn메인.Size = New System.Drawing.Size(777, 356)
        Me.pn메인.TabIndex = 162
        '
        'pn바틈
        '
        Me.pn바틈.Controls.Add(Me.Fp개인메모)
        Me.pn바틈.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn바틈.Location = New System.Drawing.Point(161, 202)
        Me.pn바틈.Name = "pn바틈"
        Me.pn바틈.Size = New System.Drawing.Size(616, 154)
        Me.pn바틈.TabIndex = 41
        '
        'Fp개인메모
        '
        Me.Fp개인메모.AccessibleDescription = "fp대화"
        Me.Fp개인메모.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp개인메모.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp개인메모.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Fp개인메모.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fp개인메모.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp개인메모.Location = New System.Drawing.Point(0, 0)
        Me.Fp개인메모.Name = "Fp개인메모"
        Me.Fp개인메모.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp개인메모.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps개인메모})
        Me.Fp개인메모.Size = New System.Drawing.Size(616, 154)
        Me.Fp개인메모.TabIndex = 37
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp개인메모.TextTipAppearance = TipAppearance2
        Me.Fp개인메모.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Fps개인메모
        '
        Me.Fps개인메모.Reset()
        Me.Fps개인메모.SheetName = "Sheet1"
        Me.Fps개인메모.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps개인메모.ColumnCount = 13
        Me.Fps개인메모.RowCount = 10
        Me.Fps개인메모.AutoUpdateNotes = True
        Me.Fps개인메모.RowHeader.Columns.Default.Resizable = False
        Me.Fps개인메모.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Splitter1
        '
        Me.Splitter1.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(161, 199)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(616, 3)
        Me.Splitter1.TabIndex = 40
        Me.Splitter1.TabStop = False
        '
        'pn탑
        '
        Me.pn탑.Controls.Add(Me.fp대화)
        Me.pn탑.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn탑.Location = New System.Drawing.Point(161, 0)
        Me.pn탑.Name = "pn탑"
        Me.pn탑.Size = New System.Drawing.Size(616, 199)
        Me.pn탑.TabIndex = 39
        '
        'sp왼쪽
        '
        Me.sp왼쪽.Enabled = False
        Me.sp왼쪽.Location = New System.Drawing.Point(158, 0)
        Me.sp왼쪽.Name = "sp왼쪽"
        Me.sp왼쪽.Size = New System.Drawing.Size(3, 356)
        Me.sp왼쪽.TabIndex = 38
        Me.sp왼쪽.TabStop = False
        '
        'pn왼쪽
        '
        Me.pn왼쪽.Controls.Add(Me.Fp접속자)
        Me.pn왼쪽.Dock = System.Windows.Forms.DockStyle.Left
        Me.pn왼쪽.Location = New System.Drawing.Point(0, 0)
        Me.pn왼쪽.Name = "pn왼쪽"
        Me.pn왼쪽.Size = New System.Drawing.Size(158, 356)
        Me.pn왼쪽.TabIndex = 37
        '
        'Fp접속자
        '
        Me.Fp접속자.AccessibleDescription = "Fp접속자"
        Me.Fp접속자.BackColor = System.Drawing.SystemColors.Control
        Me.Fp접속자.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fp접속자.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp접속자.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp접속자.Location = New System.Drawing.Point(0, 0)
        Me.Fp접속자.Name = "Fp접속자"
        Me.Fp접속자.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp접속자S})
        Me.Fp접속자.Size = New System.Drawing.Size(158, 356)
        Me.Fp접속자.TabIndex = 162
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp접속자.TextTipAppearance = TipAppearance3
        '
        'Fp접속자S
        '
        Me.Fp접속자S.Reset()
        Me.Fp접속자S.SheetName = "Sheet1"
        Me.Fp접속자S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp접속자S.ColumnCount = 3
        Me.Fp접속자S.RowCount = 1
        Me.Fp접속자S.AutoUpdateNotes = True
        Me.Fp접속자S.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.Fp접속자S.ColumnHeader.Cells.Get(0, 1).Value = "이름"
        Me.Fp접속자S.ColumnHeader.Cells.Get(0, 2).Value = "아이디"
        Me.Fp접속자S.Columns.Get(0).CellType = CheckBoxCellType2
        Me.Fp접속자S.Columns.Get(0).Label = ""
        Me.Fp접속자S.Columns.Get(0).Width = 20.0!
        Me.Fp접속자S.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.Fp접속자S.Columns.Get(1).Label = "이름"
        Me.Fp접속자S.Columns.Get(1).Locked = True
        Me.Fp접속자S.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp접속자S.Columns.Get(1).Width = 114.0!
        Me.Fp접속자S.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.Fp접속자S.Columns.Get(2).Label = "아이디"
        Me.Fp접속자S.Columns.Get(2).Locked = True
        Me.Fp접속자S.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp접속자S.Columns.Get(2).Visible = False
        Me.Fp접속자S.Columns.Get(2).Width = 234.0!
        Me.Fp접속자S.RowHeader.Columns.Default.Resizable = False
        Me.Fp접속자S.RowHeader.Visible = False
        Me.Fp접속자S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt전체초대
        '
        Me.bt전체초대.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전체초대.BackColor = System.Drawing.Color.Transparent
        Me.bt전체초대.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bt전체초대.FlatAppearance.BorderSize = 0
        Me.bt전체초대.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전체초대.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전체초대.Image = CType(resources.GetObject("bt전체초대.Image"), System.Drawing.Image)
        Me.bt전체초대.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전체초대.Location = New System.Drawing.Point(689, -1)
        Me.bt전체초대.Name = "bt전체초대"
        Me.bt전체초대.Size = New System.Drawing.Size(87, 35)
        Me.bt전체초대.TabIndex = 177
        Me.bt전체초대.Text = "전체 초대   "
        Me.bt전체초대.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt전체초대.UseVisualStyleBackColor = False
        '
        'bt초대
        '
        Me.bt초대.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt초대.BackColor = System.Drawing.Color.Transparent
        Me.bt초대.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bt초대.FlatAppearance.BorderSize = 0
        Me.bt초대.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt초대.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt초대.Image = CType(resources.GetObject("bt초대.Image"), System.Drawing.Image)
        Me.bt초대.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt초대.Location = New System.Drawing.Point(519, -2)
        Me.bt초대.Name = "bt초대"
        Me.bt초대.Size = New System.Drawing.Size(67, 36)
        Me.bt초대.TabIndex = 176
        Me.bt초대.Text = "초대  "
        Me.bt초대.UseVisualStyleBackColor = False
        '
        'bt그룹초대
        '
        Me.bt그룹초대.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt그룹초대.BackColor = System.Drawing.Color.Transparent
        Me.bt그룹초대.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bt그룹초대.FlatAppearance.BorderSize = 0
        Me.bt그룹초대.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt그룹초대.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt그룹초대.Image = CType(resources.GetObject("bt그룹초대.Image"), System.Drawing.Image)
        Me.bt그룹초대.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt그룹초대.Location = New System.Drawing.Point(594, -2)
        Me.bt그룹초대.Name = "bt그룹초대"
        Me.bt그룹초대.Size = New System.Drawing.Size(85, 36)
        Me.bt그룹초대.TabIndex = 178
        Me.bt그룹초대.Text = "그룹초대   "
        Me.bt그룹초대.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt그룹초대.UseVisualStyleBackColor = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "BusyBee"
        '
        'ck자동실행
        '
        Me.ck자동실행.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck자동실행.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck자동실행.ForeColor = System.Drawing.Color.Black
        Me.ck자동실행.Location = New System.Drawing.Point(61, 455)
        Me.ck자동실행.Name = "ck자동실행"
        Me.ck자동실행.Size = New System.Drawing.Size(74, 24)
        Me.ck자동실행.TabIndex = 179
        Me.ck자동실행.Text = "자동실행"
        Me.ToolTip1.SetToolTip(Me.ck자동실행, "자동실행에 체크되어있으면 윈도우가 실행될때 같이 실행됩니다. ")
        Me.ck자동실행.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.bt삭제)
        Me.Panel1.Controls.Add(Me.bt수정)
        Me.Panel1.Controls.Add(Me.bt추가)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(774, 49)
        Me.Panel1.TabIndex = 180
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.tb검색)
        Me.Panel3.Controls.Add(Me.bt검색)
        Me.Panel3.Location = New System.Drawing.Point(175, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(234, 40)
        Me.Panel3.TabIndex = 37
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(159, 49)
        Me.Button1.TabIndex = 163
        Me.Button1.Text = "*  BusyBee 3.1 *"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.bt그룹초대)
        Me.Panel2.Controls.Add(Me.bt초대)
        Me.Panel2.Controls.Add(Me.bt전체초대)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 49)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(774, 34)
        Me.Panel2.TabIndex = 181
        '
        'XMEMO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(774, 489)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt대화창)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt읽기)
        Me.Controls.Add(Me.ck자동실행)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.pn메인)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.Label5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(737, 250)
        Me.Name = "XMEMO"
        Me.Text = "Busybee"
        CType(Me.fp대화, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.fps대화, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn메인.ResumeLayout(False)
        Me.pn바틈.ResumeLayout(False)
        CType(Me.Fp개인메모, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fps개인메모, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn탑.ResumeLayout(False)
        Me.pn왼쪽.ResumeLayout(False)
        CType(Me.Fp접속자, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp접속자S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
