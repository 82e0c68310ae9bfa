Partial Public Class Desk전자충전관리 : Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Private components As System.ComponentModel.IContainer
    Friend WithEvents ct팝업메뉴 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm계좌조회 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm제외보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm충전완료제외 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm새로고침후수동갱신 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단문FAQ As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처지정해제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm상호검색 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm상호수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm용지주문서인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm입금검색 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm입금취소 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm팩스상호등록 As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt매출전표 As System.Windows.Forms.Button
    Friend WithEvents bt전자계산서 As System.Windows.Forms.Button
    Friend WithEvents tb메일 As System.Windows.Forms.TextBox
    Friend WithEvents tb휴대폰 As System.Windows.Forms.TextBox
    Friend WithEvents bt휴대폰 As System.Windows.Forms.Button
    Friend WithEvents bt메일 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents imgDN As System.Windows.Forms.Button
    Friend WithEvents bt충전 As System.Windows.Forms.Button
    Friend WithEvents imgUP As System.Windows.Forms.Button
    Friend WithEvents tb질문업체정보 As System.Windows.Forms.TextBox
    Friend WithEvents fpAI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpAIS As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb질문업체 As System.Windows.Forms.TextBox
    Friend WithEvents cb자주사용 As System.Windows.Forms.ComboBox
    Friend WithEvents tb답변자 As System.Windows.Forms.TextBox
    Friend WithEvents tb답변 As System.Windows.Forms.TextBox
    Friend WithEvents tb질문 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents bt수정답하기 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt추가답하기 As System.Windows.Forms.Button
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents ck자동갱신 As System.Windows.Forms.CheckBox
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt서비스등록 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents i평가아이콘 As System.Windows.Forms.ImageList
    Friend WithEvents bt입금확인 As System.Windows.Forms.Button
    Friend WithEvents tm1Sec As System.Windows.Forms.Timer
    Friend WithEvents bt기타메뉴 As System.Windows.Forms.Button
    Friend WithEvents bt거래처수정 As System.Windows.Forms.Button
    Friend WithEvents bt승인리스트 As System.Windows.Forms.Button
    Friend WithEvents bt가상주문 As System.Windows.Forms.Button
    Friend WithEvents tm1000ms컨트롤 As System.Windows.Forms.Timer
    Friend WithEvents gb입력 As System.Windows.Forms.GroupBox
    Friend WithEvents bt저장보내기 As System.Windows.Forms.Button
    Public WithEvents Fp계좌조회 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp계좌조회S As FarPoint.Win.Spread.SheetView
    Public WithEvents bt입금선택 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Desk전자충전관리))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt저장보내기 = New System.Windows.Forms.Button
        Me.gb입력 = New System.Windows.Forms.GroupBox
        Me.lb질문일자 = New System.Windows.Forms.Label
        Me.Fp계좌조회 = New FarPoint.Win.Spread.FpSpread
        Me.Fp계좌조회S = New FarPoint.Win.Spread.SheetView
        Me.bt입금선택 = New System.Windows.Forms.Button
        Me.ct팝업메뉴 = New System.Windows.Forms.ContextMenu
        Me.ctm계좌조회 = New System.Windows.Forms.MenuItem
        Me.ctm입금검색 = New System.Windows.Forms.MenuItem
        Me.ctm입금취소 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm제외보기 = New System.Windows.Forms.MenuItem
        Me.ctm충전완료제외 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.ctm새로고침후수동갱신 = New System.Windows.Forms.MenuItem
        Me.ctm단문FAQ = New System.Windows.Forms.MenuItem
        Me.ctm삭제 = New System.Windows.Forms.MenuItem
        Me.ctm거래처지정해제 = New System.Windows.Forms.MenuItem
        Me.ctm상호검색 = New System.Windows.Forms.MenuItem
        Me.ctm상호수정 = New System.Windows.Forms.MenuItem
        Me.ctm용지주문서인쇄 = New System.Windows.Forms.MenuItem
        Me.ctm팩스상호등록 = New System.Windows.Forms.MenuItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt매출전표 = New System.Windows.Forms.Button
        Me.bt전자계산서 = New System.Windows.Forms.Button
        Me.tb메일 = New System.Windows.Forms.TextBox
        Me.tb휴대폰 = New System.Windows.Forms.TextBox
        Me.bt휴대폰 = New System.Windows.Forms.Button
        Me.bt메일 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.imgDN = New System.Windows.Forms.Button
        Me.bt충전 = New System.Windows.Forms.Button
        Me.imgUP = New System.Windows.Forms.Button
        Me.tb질문업체정보 = New System.Windows.Forms.TextBox
        Me.fpAI = New FarPoint.Win.Spread.FpSpread
        Me.fpAIS = New FarPoint.Win.Spread.SheetView
        Me.tb질문업체 = New System.Windows.Forms.TextBox
        Me.cb자주사용 = New System.Windows.Forms.ComboBox
        Me.tb답변자 = New System.Windows.Forms.TextBox
        Me.tb답변 = New System.Windows.Forms.TextBox
        Me.tb질문 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt전일 = New System.Windows.Forms.Button
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.lb안내 = New System.Windows.Forms.Label
        Me.bt수정답하기 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt추가답하기 = New System.Windows.Forms.Button
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.ck자동갱신 = New System.Windows.Forms.CheckBox
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.bt서비스등록 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt검색 = New System.Windows.Forms.Button
        Me.i평가아이콘 = New System.Windows.Forms.ImageList(Me.components)
        Me.bt입금확인 = New System.Windows.Forms.Button
        Me.tm1Sec = New System.Windows.Forms.Timer(Me.components)
        Me.bt기타메뉴 = New System.Windows.Forms.Button
        Me.bt거래처수정 = New System.Windows.Forms.Button
        Me.bt승인리스트 = New System.Windows.Forms.Button
        Me.bt가상주문 = New System.Windows.Forms.Button
        Me.tm1000ms컨트롤 = New System.Windows.Forms.Timer(Me.components)
        Me.bt검색지우기 = New System.Windows.Forms.Button
        Me.gb입력.SuspendLayout()
        CType(Me.Fp계좌조회, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp계좌조회S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpAI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpAIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt저장보내기
        '
        Me.bt저장보내기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장보내기.ForeColor = System.Drawing.Color.Red
        Me.bt저장보내기.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt저장보내기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장보내기.Location = New System.Drawing.Point(927, 306)
        Me.bt저장보내기.Name = ""
        Me.bt저장보내기.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장보내기.Size = New System.Drawing.Size(80, 32)
        Me.bt저장보내기.TabIndex = 95
        Me.bt저장보내기.Text = ""
        '
        'gb입력
        '
        Me.gb입력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb입력.Controls.Add(Me.lb질문일자)
        Me.gb입력.Controls.Add(Me.Fp계좌조회)
        Me.gb입력.Controls.Add(Me.bt입금선택)
        Me.gb입력.Controls.Add(Me.Label2)
        Me.gb입력.Controls.Add(Me.bt매출전표)
        Me.gb입력.Controls.Add(Me.bt전자계산서)
        Me.gb입력.Controls.Add(Me.tb메일)
        Me.gb입력.Controls.Add(Me.tb휴대폰)
        Me.gb입력.Controls.Add(Me.bt휴대폰)
        Me.gb입력.Controls.Add(Me.bt메일)
        Me.gb입력.Controls.Add(Me.Button1)
        Me.gb입력.Controls.Add(Me.imgDN)
        Me.gb입력.Controls.Add(Me.bt충전)
        Me.gb입력.Controls.Add(Me.imgUP)
        Me.gb입력.Controls.Add(Me.tb질문업체정보)
        Me.gb입력.Controls.Add(Me.fpAI)
        Me.gb입력.Controls.Add(Me.tb질문업체)
        Me.gb입력.Controls.Add(Me.cb자주사용)
        Me.gb입력.Controls.Add(Me.tb답변자)
        Me.gb입력.Controls.Add(Me.tb답변)
        Me.gb입력.Controls.Add(Me.tb질문)
        Me.gb입력.Controls.Add(Me.Label3)
        Me.gb입력.Controls.Add(Me.Label1)
        Me.gb입력.ForeColor = System.Drawing.Color.Black
        Me.gb입력.Location = New System.Drawing.Point(5, 138)
        Me.gb입력.Name = ""
        Me.gb입력.Size = New System.Drawing.Size(918, 319)
        Me.gb입력.TabIndex = 89
        Me.gb입력.TabStop = False
        Me.gb입력.Text = ""
        '
        'lb질문일자
        '
        Me.lb질문일자.AutoSize = True
        Me.lb질문일자.Location = New System.Drawing.Point(9, 19)
        Me.lb질문일자.Name = ""
        Me.lb질문일자.Size = New System.Drawing.Size(53, 12)
        Me.lb질문일자.TabIndex = 195
        Me.lb질문일자.Text = ""
        Me.lb질문일자.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Fp계좌조회
        '
        Me.Fp계좌조회.AccessibleDescription = ""
        Me.Fp계좌조회.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp계좌조회.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp계좌조회.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp계좌조회.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp계좌조회.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.Fp계좌조회.Location = New System.Drawing.Point(230, 178)
        Me.Fp계좌조회.Name = ""
        Me.Fp계좌조회.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp계좌조회.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp계좌조회S})
        Me.Fp계좌조회.Size = New System.Drawing.Size(318, 135)
        Me.Fp계좌조회.TabIndex = 194
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp계좌조회.TextTipAppearance = TipAppearance1
        '
        'Fp계좌조회S
        '
        Me.Fp계좌조회S.Reset()
        Me.Fp계좌조회S.SheetName = ""
        Me.Fp계좌조회S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp계좌조회S.ColumnCount = 3
        Me.Fp계좌조회S.RowCount = 0
        Me.Fp계좌조회S.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.Fp계좌조회S.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.Fp계좌조회S.AutoUpdateNotes = True
        Me.Fp계좌조회S.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.Fp계좌조회S.ColumnHeader.Cells.Get(0, 1).Value = ""
        Me.Fp계좌조회S.ColumnHeader.Cells.Get(0, 2).Value = ""
        Me.Fp계좌조회S.Columns.Get(0).Label = ""
        Me.Fp계좌조회S.Columns.Get(0).Width = 65.0!
        Me.Fp계좌조회S.Columns.Get(1).Label = ""
        Me.Fp계좌조회S.Columns.Get(1).Width = 67.0!
        Me.Fp계좌조회S.Columns.Get(2).Label = ""
        Me.Fp계좌조회S.Columns.Get(2).Width = 77.0!
        Me.Fp계좌조회S.DefaultStyle.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp계좌조회S.DefaultStyle.Locked = False
        Me.Fp계좌조회S.DefaultStyle.Parent = ""
        Me.Fp계좌조회S.RowHeader.Columns.Default.Resizable = False
        Me.Fp계좌조회S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt입금선택
        '
        Me.bt입금선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt입금선택.ContextMenu = Me.ct팝업메뉴
        Me.bt입금선택.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt입금선택.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt입금선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt입금선택.Location = New System.Drawing.Point(554, 280)
        Me.bt입금선택.Name = ""
        Me.bt입금선택.Size = New System.Drawing.Size(66, 32)
        Me.bt입금선택.TabIndex = 193
        Me.bt입금선택.Text = ""
        '
        'ct팝업메뉴
        '
        Me.ct팝업메뉴.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm계좌조회, Me.ctm입금검색, Me.ctm입금취소, Me.MenuItem1, Me.ctm제외보기, Me.ctm충전완료제외, Me.MenuItem3, Me.ctm새로고침후수동갱신, Me.ctm단문FAQ, Me.ctm삭제, Me.ctm거래처지정해제, Me.ctm상호검색, Me.ctm상호수정, Me.ctm용지주문서인쇄, Me.ctm팩스상호등록})
        '
        'ctm계좌조회
        '
        Me.ctm계좌조회.Index = 0
        Me.ctm계좌조회.Text = ""
        '
        'ctm입금검색
        '
        Me.ctm입금검색.Index = 1
        Me.ctm입금검색.Text = ""
        '
        'ctm입금취소
        '
        Me.ctm입금취소.Index = 2
        Me.ctm입금취소.Text = ""
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = ""
        '
        'ctm제외보기
        '
        Me.ctm제외보기.Index = 4
        Me.ctm제외보기.Text = ""
        '
        'ctm충전완료제외
        '
        Me.ctm충전완료제외.Index = 5
        Me.ctm충전완료제외.Text = ""
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 6
        Me.MenuItem3.Text = ""
        '
        'ctm새로고침후수동갱신
        '
        Me.ctm새로고침후수동갱신.Index = 7
        Me.ctm새로고침후수동갱신.Text = ""
        '
        'ctm단문FAQ
        '
        Me.ctm단문FAQ.Index = 8
        Me.ctm단문FAQ.Text = ""
        Me.ctm단문FAQ.Visible = False
        '
        'ctm삭제
        '
        Me.ctm삭제.Index = 9
        Me.ctm삭제.Text = ""
        '
        'ctm거래처지정해제
        '
        Me.ctm거래처지정해제.Index = 10
        Me.ctm거래처지정해제.Text = ""
        '
        'ctm상호검색
        '
        Me.ctm상호검색.Index = 11
        Me.ctm상호검색.Text = ""
        '
        'ctm상호수정
        '
        Me.ctm상호수정.Index = 12
        Me.ctm상호수정.Text = ""
        '
        'ctm용지주문서인쇄
        '
        Me.ctm용지주문서인쇄.Index = 13
        Me.ctm용지주문서인쇄.Text = ""
        '
        'ctm팩스상호등록
        '
        Me.ctm팩스상호등록.Index = 14
        Me.ctm팩스상호등록.Text = ""
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(625, 290)
        Me.Label2.Name = ""
        Me.Label2.Size = New System.Drawing.Size(16, 14)
        Me.Label2.TabIndex = 192
        Me.Label2.Text = ""
        '
        'bt매출전표
        '
        Me.bt매출전표.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt매출전표.ContextMenu = Me.ct팝업메뉴
        Me.bt매출전표.Enabled = False
        Me.bt매출전표.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt매출전표.ForeColor = System.Drawing.Color.DeepPink
        Me.bt매출전표.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt매출전표.Location = New System.Drawing.Point(740, 280)
        Me.bt매출전표.Name = ""
        Me.bt매출전표.Size = New System.Drawing.Size(69, 32)
        Me.bt매출전표.TabIndex = 187
        Me.bt매출전표.Text = ""
        '
        'bt전자계산서
        '
        Me.bt전자계산서.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt전자계산서.ContextMenu = Me.ct팝업메뉴
        Me.bt전자계산서.Enabled = False
        Me.bt전자계산서.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전자계산서.ForeColor = System.Drawing.Color.Red
        Me.bt전자계산서.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전자계산서.Location = New System.Drawing.Point(835, 280)
        Me.bt전자계산서.Name = ""
        Me.bt전자계산서.Size = New System.Drawing.Size(78, 32)
        Me.bt전자계산서.TabIndex = 186
        Me.bt전자계산서.Text = ""
        '
        'tb메일
        '
        Me.tb메일.ForeColor = System.Drawing.Color.Red
        Me.tb메일.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb메일.Location = New System.Drawing.Point(49, 236)
        Me.tb메일.Name = ""
        Me.tb메일.ReadOnly = True
        Me.tb메일.Size = New System.Drawing.Size(120, 21)
        Me.tb메일.TabIndex = 177
        '
        'tb휴대폰
        '
        Me.tb휴대폰.ForeColor = System.Drawing.Color.Red
        Me.tb휴대폰.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb휴대폰.Location = New System.Drawing.Point(49, 265)
        Me.tb휴대폰.Name = ""
        Me.tb휴대폰.ReadOnly = True
        Me.tb휴대폰.Size = New System.Drawing.Size(120, 21)
        Me.tb휴대폰.TabIndex = 176
        '
        'bt휴대폰
        '
        Me.bt휴대폰.BackColor = System.Drawing.SystemColors.Control
        Me.bt휴대폰.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt휴대폰.Location = New System.Drawing.Point(7, 264)
        Me.bt휴대폰.Name = ""
        Me.bt휴대폰.Size = New System.Drawing.Size(38, 23)
        Me.bt휴대폰.TabIndex = 175
        Me.bt휴대폰.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt휴대폰, "")
        Me.bt휴대폰.UseVisualStyleBackColor = False
        '
        'bt메일
        '
        Me.bt메일.BackColor = System.Drawing.SystemColors.Control
        Me.bt메일.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt메일.Location = New System.Drawing.Point(8, 234)
        Me.bt메일.Name = ""
        Me.bt메일.Size = New System.Drawing.Size(38, 23)
        Me.bt메일.TabIndex = 174
        Me.bt메일.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt메일, "")
        Me.bt메일.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.ContextMenu = Me.ct팝업메뉴
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(642, 174)
        Me.Button1.Name = ""
        Me.Button1.Size = New System.Drawing.Size(23, 32)
        Me.Button1.TabIndex = 181
        Me.Button1.Text = ""
        Me.ToolTip1.SetToolTip(Me.Button1, "")
        Me.Button1.Visible = False
        '
        'imgDN
        '
        Me.imgDN.Location = New System.Drawing.Point(175, 264)
        Me.imgDN.Name = ""
        Me.imgDN.Size = New System.Drawing.Size(47, 23)
        Me.imgDN.TabIndex = 170
        Me.imgDN.Text = ""
        Me.imgDN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt충전
        '
        Me.bt충전.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt충전.ContextMenu = Me.ct팝업메뉴
        Me.bt충전.Enabled = False
        Me.bt충전.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt충전.ForeColor = System.Drawing.Color.Blue
        Me.bt충전.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt충전.Location = New System.Drawing.Point(644, 280)
        Me.bt충전.Name = ""
        Me.bt충전.Size = New System.Drawing.Size(69, 32)
        Me.bt충전.TabIndex = 178
        Me.bt충전.Text = ""
        '
        'imgUP
        '
        Me.imgUP.Location = New System.Drawing.Point(175, 236)
        Me.imgUP.Name = ""
        Me.imgUP.Size = New System.Drawing.Size(47, 23)
        Me.imgUP.TabIndex = 169
        Me.imgUP.Text = ""
        Me.imgUP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb질문업체정보
        '
        Me.tb질문업체정보.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.tb질문업체정보.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb질문업체정보.Location = New System.Drawing.Point(230, 16)
        Me.tb질문업체정보.Name = ""
        Me.tb질문업체정보.ReadOnly = True
        Me.tb질문업체정보.Size = New System.Drawing.Size(161, 21)
        Me.tb질문업체정보.TabIndex = 168
        '
        'fpAI
        '
        Me.fpAI.AccessibleDescription = ""
        Me.fpAI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fpAI.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fpAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpAI.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpAI.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.fpAI.Location = New System.Drawing.Point(554, 16)
        Me.fpAI.Name = ""
        Me.fpAI.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fpAI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpAIS})
        Me.fpAI.Size = New System.Drawing.Size(358, 261)
        Me.fpAI.TabIndex = 111
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fpAI.TextTipAppearance = TipAppearance2
        '
        'fpAIS
        '
        Me.fpAIS.Reset()
        Me.fpAIS.SheetName = ""
        Me.fpAIS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpAIS.ColumnCount = 2
        Me.fpAIS.RowCount = 0
        Me.fpAIS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.fpAIS.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.fpAIS.AutoUpdateNotes = True
        Me.fpAIS.Columns.Get(0).Width = 69.0!
        Me.fpAIS.Columns.Get(1).Width = 259.0!
        Me.fpAIS.DefaultStyle.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpAIS.DefaultStyle.Locked = False
        Me.fpAIS.DefaultStyle.Parent = ""
        Me.fpAIS.RowHeader.Columns.Default.Resizable = False
        Me.fpAIS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb질문업체
        '
        Me.tb질문업체.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.tb질문업체.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb질문업체.Location = New System.Drawing.Point(106, 16)
        Me.tb질문업체.Name = ""
        Me.tb질문업체.ReadOnly = True
        Me.tb질문업체.Size = New System.Drawing.Size(118, 21)
        Me.tb질문업체.TabIndex = 167
        '
        'cb자주사용
        '
        Me.cb자주사용.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb자주사용.Location = New System.Drawing.Point(6, 292)
        Me.cb자주사용.MaxDropDownItems = 40
        Me.cb자주사용.Name = ""
        Me.cb자주사용.Size = New System.Drawing.Size(216, 20)
        Me.cb자주사용.TabIndex = 87
        '
        'tb답변자
        '
        Me.tb답변자.BackColor = System.Drawing.Color.LightBlue
        Me.tb답변자.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb답변자.Location = New System.Drawing.Point(397, 16)
        Me.tb답변자.Name = ""
        Me.tb답변자.Size = New System.Drawing.Size(151, 21)
        Me.tb답변자.TabIndex = 86
        '
        'tb답변
        '
        Me.tb답변.AcceptsReturn = True
        Me.tb답변.BackColor = System.Drawing.Color.LightBlue
        Me.tb답변.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb답변.Location = New System.Drawing.Point(230, 40)
        Me.tb답변.Multiline = True
        Me.tb답변.Name = ""
        Me.tb답변.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb답변.Size = New System.Drawing.Size(318, 132)
        Me.tb답변.TabIndex = 84
        '
        'tb질문
        '
        Me.tb질문.AcceptsReturn = True
        Me.tb질문.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.tb질문.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb질문.Location = New System.Drawing.Point(8, 40)
        Me.tb질문.Multiline = True
        Me.tb질문.Name = ""
        Me.tb질문.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb질문.Size = New System.Drawing.Size(216, 190)
        Me.tb질문.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(719, 290)
        Me.Label3.Name = ""
        Me.Label3.Size = New System.Drawing.Size(16, 14)
        Me.Label3.TabIndex = 188
        Me.Label3.Text = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(814, 290)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(16, 14)
        Me.Label1.TabIndex = 189
        Me.Label1.Text = ""
        '
        'bt전일
        '
        Me.bt전일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전일.ContextMenu = Me.ct팝업메뉴
        Me.bt전일.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전일.Location = New System.Drawing.Point(974, 372)
        Me.bt전일.Name = ""
        Me.bt전일.Size = New System.Drawing.Size(18, 22)
        Me.bt전일.TabIndex = 182
        Me.bt전일.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt전일, "")
        '
        'dt1
        '
        Me.dt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = ""
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(995, 373)
        Me.dt1.Name = ""
        Me.dt1.Size = New System.Drawing.Size(92, 21)
        Me.dt1.TabIndex = 97
        '
        'lb안내
        '
        Me.lb안내.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb안내.Location = New System.Drawing.Point(929, 397)
        Me.lb안내.Name = ""
        Me.lb안내.Size = New System.Drawing.Size(165, 63)
        Me.lb안내.TabIndex = 179
        Me.lb안내.Text = ""
        Me.lb안내.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt수정답하기
        '
        Me.bt수정답하기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt수정답하기.ForeColor = System.Drawing.Color.Blue
        Me.bt수정답하기.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt수정답하기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수정답하기.Location = New System.Drawing.Point(927, 274)
        Me.bt수정답하기.Name = ""
        Me.bt수정답하기.Size = New System.Drawing.Size(80, 32)
        Me.bt수정답하기.TabIndex = 93
        Me.bt수정답하기.Text = ""
        Me.bt수정답하기.UseVisualStyleBackColor = False
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(927, 338)
        Me.bt종료.Name = ""
        Me.bt종료.Size = New System.Drawing.Size(80, 32)
        Me.bt종료.TabIndex = 91
        Me.bt종료.Text = ""
        '
        'bt추가답하기
        '
        Me.bt추가답하기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt추가답하기.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt추가답하기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt추가답하기.Location = New System.Drawing.Point(927, 242)
        Me.bt추가답하기.Name = ""
        Me.bt추가답하기.Size = New System.Drawing.Size(80, 32)
        Me.bt추가답하기.TabIndex = 92
        Me.bt추가답하기.Text = ""
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.ForeColor = System.Drawing.Color.Black
        Me.bt새로고침.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt새로고침.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt새로고침.Location = New System.Drawing.Point(927, 178)
        Me.bt새로고침.Name = ""
        Me.bt새로고침.Size = New System.Drawing.Size(80, 32)
        Me.bt새로고침.TabIndex = 97
        Me.bt새로고침.Text = ""
        '
        'ck자동갱신
        '
        Me.ck자동갱신.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck자동갱신.AutoSize = True
        Me.ck자동갱신.Location = New System.Drawing.Point(929, 162)
        Me.ck자동갱신.Name = ""
        Me.ck자동갱신.Size = New System.Drawing.Size(72, 16)
        Me.ck자동갱신.TabIndex = 98
        Me.ck자동갱신.Text = ""
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb검색.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(929, 137)
        Me.tb검색.Name = ""
        Me.tb검색.Size = New System.Drawing.Size(87, 21)
        Me.tb검색.TabIndex = 89
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = ""
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 8
        Me.fpS.RowCount = 10
        Me.fpS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.fpS.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.DefaultStyle.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpS.DefaultStyle.Locked = False
        Me.fpS.DefaultStyle.Parent = ""
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 0)
        Me.fp.Name = ""
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(1094, 132)
        Me.fp.TabIndex = 0
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance3
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'bt서비스등록
        '
        Me.bt서비스등록.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt서비스등록.ContextMenu = Me.ct팝업메뉴
        Me.bt서비스등록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt서비스등록.Location = New System.Drawing.Point(1007, 178)
        Me.bt서비스등록.Name = ""
        Me.bt서비스등록.Size = New System.Drawing.Size(80, 32)
        Me.bt서비스등록.TabIndex = 102
        Me.bt서비스등록.Text = ""
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 50
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.ReshowDelay = 10
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(1033, 134)
        Me.bt검색.Name = ""
        Me.bt검색.Size = New System.Drawing.Size(54, 27)
        Me.bt검색.TabIndex = 109
        Me.bt검색.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt검색, "")
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'i평가아이콘
        '
        Me.i평가아이콘.ImageStream = CType(resources.GetObject("i평가아이콘.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.i평가아이콘.TransparentColor = System.Drawing.Color.Transparent
        Me.i평가아이콘.Images.SetKeyName(0, "")
        Me.i평가아이콘.Images.SetKeyName(1, "")
        Me.i평가아이콘.Images.SetKeyName(2, "")
        Me.i평가아이콘.Images.SetKeyName(3, "")
        Me.i평가아이콘.Images.SetKeyName(4, "")
        Me.i평가아이콘.Images.SetKeyName(5, "")
        '
        'bt입금확인
        '
        Me.bt입금확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt입금확인.ContextMenu = Me.ct팝업메뉴
        Me.bt입금확인.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt입금확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt입금확인.Location = New System.Drawing.Point(1007, 210)
        Me.bt입금확인.Name = ""
        Me.bt입금확인.Size = New System.Drawing.Size(80, 32)
        Me.bt입금확인.TabIndex = 108
        Me.bt입금확인.Text = ""
        '
        'tm1Sec
        '
        Me.tm1Sec.Interval = 1000
        '
        'bt기타메뉴
        '
        Me.bt기타메뉴.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt기타메뉴.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt기타메뉴.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt기타메뉴.Location = New System.Drawing.Point(927, 210)
        Me.bt기타메뉴.Name = ""
        Me.bt기타메뉴.Size = New System.Drawing.Size(80, 32)
        Me.bt기타메뉴.TabIndex = 110
        Me.bt기타메뉴.Text = ""
        '
        'bt거래처수정
        '
        Me.bt거래처수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt거래처수정.ContextMenu = Me.ct팝업메뉴
        Me.bt거래처수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt거래처수정.Location = New System.Drawing.Point(1007, 242)
        Me.bt거래처수정.Name = ""
        Me.bt거래처수정.Size = New System.Drawing.Size(80, 32)
        Me.bt거래처수정.TabIndex = 182
        Me.bt거래처수정.Text = ""
        '
        'bt승인리스트
        '
        Me.bt승인리스트.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인리스트.ContextMenu = Me.ct팝업메뉴
        Me.bt승인리스트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt승인리스트.Location = New System.Drawing.Point(1007, 274)
        Me.bt승인리스트.Name = ""
        Me.bt승인리스트.Size = New System.Drawing.Size(80, 32)
        Me.bt승인리스트.TabIndex = 183
        Me.bt승인리스트.Text = ""
        Me.bt승인리스트.Visible = False
        '
        'bt가상주문
        '
        Me.bt가상주문.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt가상주문.ContextMenu = Me.ct팝업메뉴
        Me.bt가상주문.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt가상주문.Location = New System.Drawing.Point(1007, 306)
        Me.bt가상주문.Name = ""
        Me.bt가상주문.Size = New System.Drawing.Size(80, 32)
        Me.bt가상주문.TabIndex = 184
        Me.bt가상주문.Text = ""
        '
        'tm1000ms컨트롤
        '
        Me.tm1000ms컨트롤.Enabled = True
        Me.tm1000ms컨트롤.Interval = 1000
        '
        'bt검색지우기
        '
        Me.bt검색지우기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색지우기.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검색지우기.Location = New System.Drawing.Point(1019, 138)
        Me.bt검색지우기.Name = ""
        Me.bt검색지우기.Size = New System.Drawing.Size(14, 21)
        Me.bt검색지우기.TabIndex = 185
        Me.bt검색지우기.Text = ""
        Me.bt검색지우기.UseVisualStyleBackColor = True
        '
        'Desk전자충전관리
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1094, 461)
        Me.Controls.Add(Me.bt검색지우기)
        Me.Controls.Add(Me.bt가상주문)
        Me.Controls.Add(Me.bt승인리스트)
        Me.Controls.Add(Me.bt거래처수정)
        Me.Controls.Add(Me.bt기타메뉴)
        Me.Controls.Add(Me.bt전일)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.bt입금확인)
        Me.Controls.Add(Me.bt서비스등록)
        Me.Controls.Add(Me.bt수정답하기)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.bt추가답하기)
        Me.Controls.Add(Me.bt새로고침)
        Me.Controls.Add(Me.ck자동갱신)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.bt저장보내기)
        Me.Controls.Add(Me.gb입력)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.dt1)
        Me.Icon = CType(resources.GetObject(""), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1110, 500)
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.gb입력.ResumeLayout(False)
        Me.gb입력.PerformLayout()
        CType(Me.Fp계좌조회, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp계좌조회S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpAI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpAIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
    Friend WithEvents lb질문일자 As System.Windows.Forms.Label
    Friend WithEvents bt검색지우기 As System.Windows.Forms.Button
End Class
