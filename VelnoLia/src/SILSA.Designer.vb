Partial Public Class SILSA
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

    '주의: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SILSA))
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.lb대분류명 = New System.Windows.Forms.Label
        Me.lb대분류코드 = New System.Windows.Forms.Label
        Me.Fps대분류 = New FarPoint.Win.Spread.SheetView
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu
        Me.ctm품목원장 = New System.Windows.Forms.MenuItem
        Me.ctm품목최근거래 = New System.Windows.Forms.MenuItem
        Me.ctm최근판매현황 = New System.Windows.Forms.MenuItem
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.Fp대분류 = New FarPoint.Win.Spread.FpSpread
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.up이월연도 = New System.Windows.Forms.NumericUpDown
        Me.cb지점 = New System.Windows.Forms.ComboBox
        Me.rd지점 = New System.Windows.Forms.RadioButton
        Me.rd본사 = New System.Windows.Forms.RadioButton
        Me.lb거래처코드 = New System.Windows.Forms.Label
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.bt실사처리 = New System.Windows.Forms.Button
        Me.cmPDA = New System.Windows.Forms.ContextMenu
        Me.ctmPDA수신자료확인 = New System.Windows.Forms.MenuItem
        Me.ctmPDA변환 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.Fp외부 = New FarPoint.Win.Spread.FpSpread
        Me.Fp외부S = New FarPoint.Win.Spread.SheetView
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.rd전체품목처리 = New System.Windows.Forms.RadioButton
        Me.rd대분류별처리 = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.ck제외품목보기 = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.bt자료호출 = New System.Windows.Forms.Button
        Me.bt전표발행 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt반복 = New System.Windows.Forms.Button
        Me.bt품목검색 = New System.Windows.Forms.Button
        Me.tb품명 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cm핸디터미널 = New System.Windows.Forms.ContextMenu
        Me.ctm핸디터미널수신 = New System.Windows.Forms.MenuItem
        Me.ctm핸디터미널변환 = New System.Windows.Forms.MenuItem
        Me.cm실사초기화 = New System.Windows.Forms.ContextMenu
        Me.ctm현재고복사 = New System.Windows.Forms.MenuItem
        Me.ctm현재고복사0 = New System.Windows.Forms.MenuItem
        Me.ctm제로 = New System.Windows.Forms.MenuItem
        Me.ctm현재고반영 = New System.Windows.Forms.MenuItem
        Me.ctm로트재고초기화0처리 = New System.Windows.Forms.MenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb검색 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.bt불러오기 = New System.Windows.Forms.Button
        Me.cb장비선택 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lb대분류명
        '
        Me.lb대분류명.BackColor = System.Drawing.Color.White
        Me.lb대분류명.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb대분류명.ForeColor = System.Drawing.Color.Gray
        Me.lb대분류명.Location = New System.Drawing.Point(57, 21)
        Me.lb대분류명.Name = "lb대분류명"
        Me.lb대분류명.Size = New System.Drawing.Size(86, 34)
        Me.lb대분류명.TabIndex = 88
        Me.lb대분류명.Text = "."
        Me.lb대분류명.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb대분류코드
        '
        Me.lb대분류코드.AutoSize = True
        Me.lb대분류코드.BackColor = System.Drawing.Color.White
        Me.lb대분류코드.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb대분류코드.ForeColor = System.Drawing.Color.Gray
        Me.lb대분류코드.Location = New System.Drawing.Point(17, 31)
        Me.lb대분류코드.Name = "lb대분류코드"
        Me.lb대분류코드.Size = New System.Drawing.Size(31, 15)
        Me.lb대분류코드.TabIndex = 87
        Me.lb대분류코드.Text = "001"
        Me.lb대분류코드.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Fps대분류
        '
        Me.Fps대분류.Reset()
        Me.Fps대분류.SheetName = "Sheet1"
        Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps대분류.ColumnCount = 16
        Me.Fps대분류.AutoUpdateNotes = True
        Me.Fps대분류.DefaultStyle.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fps대분류.DefaultStyle.Locked = False
        Me.Fps대분류.DefaultStyle.Parent = "NormalDate"
        CType(Me.Fps대분류.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1"
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.ContextMenu = Me.ContextMenu2
        Me.fp.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(250, 8)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(729, 221)
        Me.fp.TabIndex = 84
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm품목원장, Me.ctm품목최근거래, Me.ctm최근판매현황})
        '
        'ctm품목원장
        '
        Me.ctm품목원장.Index = 0
        Me.ctm품목원장.Text = "품목원장 조회"
        '
        'ctm품목최근거래
        '
        Me.ctm품목최근거래.Index = 1
        Me.ctm품목최근거래.Text = "선택된 품목의 거래처별 거래내역 조회"
        '
        'ctm최근판매현황
        '
        Me.ctm최근판매현황.Index = 2
        Me.ctm최근판매현황.Text = "선택된 품목의 최근 판매현황 조회"
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 16
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.DefaultStyle.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpS.DefaultStyle.Locked = False
        Me.fpS.DefaultStyle.Parent = "NormalDate"
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Fp대분류
        '
        Me.Fp대분류.AccessibleDescription = "Fp대분류, Sheet1"
        Me.Fp대분류.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp대분류.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp대분류.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp대분류.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp대분류.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp대분류.Location = New System.Drawing.Point(10, 8)
        Me.Fp대분류.Name = "Fp대분류"
        Me.Fp대분류.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp대분류.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps대분류})
        Me.Fp대분류.Size = New System.Drawing.Size(232, 221)
        Me.Fp대분류.TabIndex = 85
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp대분류.TextTipAppearance = TipAppearance2
        Me.Fp대분류.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(165, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 15)
        Me.Label11.TabIndex = 162
        Me.Label11.Text = "2006년 01월 31일"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(165, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 15)
        Me.Label12.TabIndex = 161
        Me.Label12.Text = "2006년 01월 01일"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(165, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(134, 15)
        Me.Label13.TabIndex = 160
        Me.Label13.Text = "거래일자"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(345, 159)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "이월년도"
        Me.Label1.Visible = False
        '
        'up이월연도
        '
        Me.up이월연도.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.up이월연도.Enabled = False
        Me.up이월연도.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up이월연도.Location = New System.Drawing.Point(399, 154)
        Me.up이월연도.Maximum = New Decimal(New Integer() {2006, 0, 0, 0})
        Me.up이월연도.Name = "up이월연도"
        Me.up이월연도.Size = New System.Drawing.Size(52, 23)
        Me.up이월연도.TabIndex = 84
        Me.up이월연도.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.up이월연도.Visible = False
        '
        'cb지점
        '
        Me.cb지점.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb지점.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb지점.Location = New System.Drawing.Point(158, 155)
        Me.cb지점.Name = "cb지점"
        Me.cb지점.Size = New System.Drawing.Size(195, 20)
        Me.cb지점.TabIndex = 82
        '
        'rd지점
        '
        Me.rd지점.BackColor = System.Drawing.Color.White
        Me.rd지점.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd지점.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.rd지점.Location = New System.Drawing.Point(182, 105)
        Me.rd지점.Name = "rd지점"
        Me.rd지점.Size = New System.Drawing.Size(80, 24)
        Me.rd지점.TabIndex = 81
        Me.rd지점.Text = "지점"
        Me.rd지점.UseVisualStyleBackColor = False
        '
        'rd본사
        '
        Me.rd본사.BackColor = System.Drawing.Color.White
        Me.rd본사.Checked = True
        Me.rd본사.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd본사.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.rd본사.Location = New System.Drawing.Point(182, 80)
        Me.rd본사.Name = "rd본사"
        Me.rd본사.Size = New System.Drawing.Size(80, 24)
        Me.rd본사.TabIndex = 80
        Me.rd본사.TabStop = True
        Me.rd본사.Text = "본사"
        Me.rd본사.UseVisualStyleBackColor = False
        '
        'lb거래처코드
        '
        Me.lb거래처코드.AutoSize = True
        Me.lb거래처코드.BackColor = System.Drawing.Color.White
        Me.lb거래처코드.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb거래처코드.ForeColor = System.Drawing.Color.Gray
        Me.lb거래처코드.Location = New System.Drawing.Point(179, 132)
        Me.lb거래처코드.Name = "lb거래처코드"
        Me.lb거래처코드.Size = New System.Drawing.Size(77, 15)
        Me.lb거래처코드.TabIndex = 78
        Me.lb거래처코드.Text = "지점 코드명"
        '
        'dt1
        '
        Me.dt1.CalendarFont = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.dt1.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.dt1.CalendarTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.dt1.CalendarTrailingForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.dt1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(326, 100)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(119, 23)
        Me.dt1.TabIndex = 89
        '
        'bt실사처리
        '
        Me.bt실사처리.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.bt실사처리.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt실사처리.ContextMenu = Me.cmPDA
        Me.bt실사처리.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt실사처리.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.bt실사처리.FlatAppearance.BorderSize = 0
        Me.bt실사처리.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt실사처리.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt실사처리.ForeColor = System.Drawing.Color.White
        Me.bt실사처리.Location = New System.Drawing.Point(490, 114)
        Me.bt실사처리.Name = "bt실사처리"
        Me.bt실사처리.Size = New System.Drawing.Size(118, 51)
        Me.bt실사처리.TabIndex = 91
        Me.bt실사처리.Text = "지점재고" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "실사처리"
        Me.bt실사처리.UseVisualStyleBackColor = False
        '
        'cmPDA
        '
        Me.cmPDA.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctmPDA수신자료확인, Me.ctmPDA변환, Me.MenuItem4})
        '
        'ctmPDA수신자료확인
        '
        Me.ctmPDA수신자료확인.Index = 0
        Me.ctmPDA수신자료확인.Text = "PDA 수신자료 통합작업처리"
        '
        'ctmPDA변환
        '
        Me.ctmPDA변환.Index = 1
        Me.ctmPDA변환.Text = "NEW PDA 변환"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "로트재고초기화 0처리"
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.White
        Me.bt도움말.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt도움말.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt도움말.FlatAppearance.BorderSize = 0
        Me.bt도움말.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt도움말.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt도움말.ForeColor = System.Drawing.Color.Black
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.Location = New System.Drawing.Point(931, 7)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(32, 24)
        Me.bt도움말.TabIndex = 155
        Me.bt도움말.TabStop = False
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt도움말, "사용자 설명서")
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'Fp외부
        '
        Me.Fp외부.AccessibleDescription = "Fp외부, Sheet1"
        Me.Fp외부.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp외부.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp외부.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp외부.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Location = New System.Drawing.Point(442, 129)
        Me.Fp외부.Name = "Fp외부"
        Me.Fp외부.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp외부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp외부S})
        Me.Fp외부.Size = New System.Drawing.Size(33, 18)
        Me.Fp외부.TabIndex = 166
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp외부.TextTipAppearance = TipAppearance3
        Me.Fp외부.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Visible = False
        '
        'Fp외부S
        '
        Me.Fp외부S.Reset()
        Me.Fp외부S.SheetName = "Sheet1"
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp외부S.ColumnCount = 16
        Me.Fp외부S.AutoUpdateNotes = True
        Me.Fp외부S.DefaultStyle.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부S.DefaultStyle.Locked = False
        Me.Fp외부S.DefaultStyle.Parent = "NormalDate"
        CType(Me.Fp외부S.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(14, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(122, 15)
        Me.Label10.TabIndex = 158
        Me.Label10.Text = "2020년 04월 23일"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(14, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(126, 15)
        Me.Label9.TabIndex = 157
        Me.Label9.Text = "2020년 04월 01일"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(14, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 15)
        Me.Label8.TabIndex = 156
        Me.Label8.Text = "거래일자"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rd전체품목처리
        '
        Me.rd전체품목처리.AutoSize = True
        Me.rd전체품목처리.BackColor = System.Drawing.Color.White
        Me.rd전체품목처리.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd전체품목처리.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.rd전체품목처리.Location = New System.Drawing.Point(4, 52)
        Me.rd전체품목처리.Name = "rd전체품목처리"
        Me.rd전체품목처리.Size = New System.Drawing.Size(97, 19)
        Me.rd전체품목처리.TabIndex = 87
        Me.rd전체품목처리.Text = "전체품목처리"
        Me.rd전체품목처리.UseVisualStyleBackColor = False
        '
        'rd대분류별처리
        '
        Me.rd대분류별처리.AutoSize = True
        Me.rd대분류별처리.BackColor = System.Drawing.Color.White
        Me.rd대분류별처리.Checked = True
        Me.rd대분류별처리.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd대분류별처리.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.rd대분류별처리.Location = New System.Drawing.Point(3, 3)
        Me.rd대분류별처리.Name = "rd대분류별처리"
        Me.rd대분류별처리.Size = New System.Drawing.Size(97, 19)
        Me.rd대분류별처리.TabIndex = 86
        Me.rd대분류별처리.TabStop = True
        Me.rd대분류별처리.Text = "대분류별처리"
        Me.rd대분류별처리.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(323, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 15)
        Me.Label14.TabIndex = 162
        Me.Label14.Text = "2006년 01월"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(323, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(115, 15)
        Me.Label15.TabIndex = 161
        Me.Label15.Text = "2006년 01월 01일"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(323, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(126, 15)
        Me.Label16.TabIndex = 160
        Me.Label16.Text = "결산년도(마감년도)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ck제외품목보기
        '
        Me.ck제외품목보기.AutoSize = True
        Me.ck제외품목보기.BackColor = System.Drawing.Color.White
        Me.ck제외품목보기.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck제외품목보기.ForeColor = System.Drawing.Color.Black
        Me.ck제외품목보기.Location = New System.Drawing.Point(338, 133)
        Me.ck제외품목보기.Name = "ck제외품목보기"
        Me.ck제외품목보기.Size = New System.Drawing.Size(98, 19)
        Me.ck제외품목보기.TabIndex = 91
        Me.ck제외품목보기.Text = "제외품목보기"
        Me.ck제외품목보기.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(482, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(134, 15)
        Me.Label17.TabIndex = 166
        Me.Label17.Text = "조회 종료 년/월"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(482, 29)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(122, 15)
        Me.Label18.TabIndex = 165
        Me.Label18.Text = "조회 시작 년/월"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(482, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(138, 15)
        Me.Label19.TabIndex = 164
        Me.Label19.Text = "조회 종료 일자"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt자료호출
        '
        Me.bt자료호출.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.bt자료호출.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt자료호출.ContextMenu = Me.cmPDA
        Me.bt자료호출.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt자료호출.FlatAppearance.BorderSize = 0
        Me.bt자료호출.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt자료호출.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt자료호출.ForeColor = System.Drawing.Color.White
        Me.bt자료호출.Location = New System.Drawing.Point(491, 73)
        Me.bt자료호출.Name = "bt자료호출"
        Me.bt자료호출.Size = New System.Drawing.Size(118, 24)
        Me.bt자료호출.TabIndex = 92
        Me.bt자료호출.Text = "자료호출"
        Me.bt자료호출.UseVisualStyleBackColor = False
        '
        'bt전표발행
        '
        Me.bt전표발행.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.bt전표발행.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt전표발행.ContextMenu = Me.cmPDA
        Me.bt전표발행.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt전표발행.FlatAppearance.BorderSize = 0
        Me.bt전표발행.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전표발행.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전표발행.ForeColor = System.Drawing.Color.White
        Me.bt전표발행.Location = New System.Drawing.Point(872, 47)
        Me.bt전표발행.Name = "bt전표발행"
        Me.bt전표발행.Size = New System.Drawing.Size(82, 79)
        Me.bt전표발행.TabIndex = 91
        Me.bt전표발행.Text = "엑셀로 저장"
        Me.bt전표발행.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt인쇄.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt인쇄.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt인쇄.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt인쇄.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(872, 139)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(82, 24)
        Me.bt인쇄.TabIndex = 168
        Me.bt인쇄.Text = "인쇄하기"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'bt반복
        '
        Me.bt반복.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.bt반복.BackgroundImage = CType(resources.GetObject("bt반복.BackgroundImage"), System.Drawing.Image)
        Me.bt반복.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt반복.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt반복.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt반복.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.bt반복.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.bt반복.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt반복.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt반복.ForeColor = System.Drawing.Color.Black
        Me.bt반복.Location = New System.Drawing.Point(795, 96)
        Me.bt반복.Name = "bt반복"
        Me.bt반복.Size = New System.Drawing.Size(29, 22)
        Me.bt반복.TabIndex = 136
        Me.ToolTip1.SetToolTip(Me.bt반복, "취소")
        Me.bt반복.UseVisualStyleBackColor = False
        '
        'bt품목검색
        '
        Me.bt품목검색.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.bt품목검색.BackgroundImage = CType(resources.GetObject("bt품목검색.BackgroundImage"), System.Drawing.Image)
        Me.bt품목검색.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt품목검색.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt품목검색.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt품목검색.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.bt품목검색.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.bt품목검색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt품목검색.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt품목검색.Location = New System.Drawing.Point(771, 96)
        Me.bt품목검색.Name = "bt품목검색"
        Me.bt품목검색.Size = New System.Drawing.Size(26, 22)
        Me.bt품목검색.TabIndex = 134
        Me.bt품목검색.TabStop = False
        Me.ToolTip1.SetToolTip(Me.bt품목검색, "품목검색도움창")
        Me.bt품목검색.UseVisualStyleBackColor = False
        '
        'tb품명
        '
        Me.tb품명.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb품명.Location = New System.Drawing.Point(654, 96)
        Me.tb품명.Name = "tb품명"
        Me.tb품명.Size = New System.Drawing.Size(118, 22)
        Me.tb품명.TabIndex = 135
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(651, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 47)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "※ 본사 코드로만 조회하면" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   지점 코드에 본사 거래코드는 제외됩니다." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cm핸디터미널
        '
        Me.cm핸디터미널.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm핸디터미널수신, Me.ctm핸디터미널변환})
        '
        'ctm핸디터미널수신
        '
        Me.ctm핸디터미널수신.Index = 0
        Me.ctm핸디터미널수신.Text = "핸디터미널 수신자료 통합작업처리"
        '
        'ctm핸디터미널변환
        '
        Me.ctm핸디터미널변환.Index = 1
        Me.ctm핸디터미널변환.Text = "신 핸디터미널 변환"
        '
        'cm실사초기화
        '
        Me.cm실사초기화.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm현재고복사, Me.ctm현재고복사0, Me.ctm제로, Me.ctm현재고반영, Me.ctm로트재고초기화0처리})
        '
        'ctm현재고복사
        '
        Me.ctm현재고복사.Index = 0
        Me.ctm현재고복사.Text = "현재고 복사(0제외항목)"
        '
        'ctm현재고복사0
        '
        Me.ctm현재고복사0.Index = 1
        Me.ctm현재고복사0.Text = "현재고 복사(0포함항목)"
        '
        'ctm제로
        '
        Me.ctm제로.Index = 2
        Me.ctm제로.Text = "제로로  변환(0 포함항목)"
        '
        'ctm현재고반영
        '
        Me.ctm현재고반영.Index = 3
        Me.ctm현재고반영.Text = "실사수불입력처리후 마감재고 반영"
        '
        'ctm로트재고초기화0처리
        '
        Me.ctm로트재고초기화0처리.Index = 4
        Me.ctm로트재고초기화0처리.Text = "입력 로트 단위 재고 0처리"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cb검색)
        Me.Panel1.Controls.Add(Me.bt도움말)
        Me.Panel1.Controls.Add(Me.bt인쇄)
        Me.Panel1.Controls.Add(Me.up이월연도)
        Me.Panel1.Controls.Add(Me.Fp외부)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.bt불러오기)
        Me.Panel1.Controls.Add(Me.cb장비선택)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.bt전표발행)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.bt반복)
        Me.Panel1.Controls.Add(Me.bt품목검색)
        Me.Panel1.Controls.Add(Me.tb품명)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.bt자료호출)
        Me.Panel1.Controls.Add(Me.bt실사처리)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.ck제외품목보기)
        Me.Panel1.Controls.Add(Me.dt1)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.lb거래처코드)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.cb지점)
        Me.Panel1.Controls.Add(Me.rd본사)
        Me.Panel1.Controls.Add(Me.rd지점)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(8, 235)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(972, 182)
        Me.Panel1.TabIndex = 170
        '
        'cb검색
        '
        Me.cb검색.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb검색.Location = New System.Drawing.Point(654, 73)
        Me.cb검색.MaxDropDownItems = 20
        Me.cb검색.Name = "cb검색"
        Me.cb검색.Size = New System.Drawing.Size(96, 20)
        Me.cb검색.TabIndex = 176
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(323, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 17)
        Me.Label6.TabIndex = 171
        Me.Label6.Text = "전표코드"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(140, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 32)
        Me.Label3.TabIndex = 161
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.lb대분류명)
        Me.Panel2.Controls.Add(Me.rd대분류별처리)
        Me.Panel2.Controls.Add(Me.rd전체품목처리)
        Me.Panel2.Controls.Add(Me.lb대분류코드)
        Me.Panel2.Location = New System.Drawing.Point(5, 80)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(147, 81)
        Me.Panel2.TabIndex = 175
        '
        'bt불러오기
        '
        Me.bt불러오기.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.bt불러오기.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt불러오기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt불러오기.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt불러오기.FlatAppearance.BorderSize = 0
        Me.bt불러오기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt불러오기.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt불러오기.ForeColor = System.Drawing.Color.White
        Me.bt불러오기.Location = New System.Drawing.Point(758, 142)
        Me.bt불러오기.Name = "bt불러오기"
        Me.bt불러오기.Size = New System.Drawing.Size(66, 25)
        Me.bt불러오기.TabIndex = 171
        Me.bt불러오기.Text = "불러오기"
        Me.bt불러오기.UseVisualStyleBackColor = False
        '
        'cb장비선택
        '
        Me.cb장비선택.BackColor = System.Drawing.Color.White
        Me.cb장비선택.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb장비선택.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb장비선택.ForeColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.cb장비선택.Items.AddRange(New Object() {"운영05전", "운영등록(응급팀)", "LGU세연테크", "LG세연테크"})
        Me.cb장비선택.Location = New System.Drawing.Point(656, 144)
        Me.cb장비선택.Name = "cb장비선택"
        Me.cb장비선택.Size = New System.Drawing.Size(93, 23)
        Me.cb장비선택.TabIndex = 171
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.Location = New System.Drawing.Point(831, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 32)
        Me.Label5.TabIndex = 174
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(864, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 21)
        Me.Label4.TabIndex = 171
        Me.Label4.Text = "사용자정보"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.White
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Image = CType(resources.GetObject("Label25.Image"), System.Drawing.Image)
        Me.Label25.Location = New System.Drawing.Point(615, 80)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 32)
        Me.Label25.TabIndex = 173
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.White
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Image = CType(resources.GetObject("Label24.Image"), System.Drawing.Image)
        Me.Label24.Location = New System.Drawing.Point(451, 80)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 32)
        Me.Label24.TabIndex = 172
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Image = CType(resources.GetObject("Label23.Image"), System.Drawing.Image)
        Me.Label23.Location = New System.Drawing.Point(286, 81)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 32)
        Me.Label23.TabIndex = 171
        '
        'SILSA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 425)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.Fp대분류)
        Me.MinimumSize = New System.Drawing.Size(1000, 464)
        Me.Name = "SILSA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "품목별거래내역"
        CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

#End Region

End Class
