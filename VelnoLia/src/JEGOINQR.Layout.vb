Option Strict Off
Option Explicit On
Imports dzn
Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread.CellType
Partial Public Class JEGOINQR
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JEGOINQR))
        Dim TextTipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt품목조회 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt품목추가 = New System.Windows.Forms.Button
        Me.bt품목수정 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.FpItem = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm품목원장 = New System.Windows.Forms.MenuItem
        Me.ctm품목최근거래 = New System.Windows.Forms.MenuItem
        Me.ctm최근판매현황 = New System.Windows.Forms.MenuItem
        Me.ctm품목연간거래현황 = New System.Windows.Forms.MenuItem
        Me.ctm발주현황 = New System.Windows.Forms.MenuItem
        Me.ctm수주현황 = New System.Windows.Forms.MenuItem
        Me.ctmLOT조회 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm품목수정 = New System.Windows.Forms.MenuItem
        Me.ctm품목추가 = New System.Windows.Forms.MenuItem
        Me.ctm품목조회 = New System.Windows.Forms.MenuItem
        Me.ctm품목삭제 = New System.Windows.Forms.MenuItem
        Me.ctm제외복구 = New System.Windows.Forms.MenuItem
        Me.ctm품목복사본만들기 = New System.Windows.Forms.MenuItem
        Me.ctm품목코드합병 = New System.Windows.Forms.MenuItem
        Me.ctm품목사진보기 = New System.Windows.Forms.MenuItem
        Me.ctm클라우드이미지관리 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.ctm중간문자검색 = New System.Windows.Forms.MenuItem
        Me.ctm공란보기 = New System.Windows.Forms.MenuItem
        Me.ctm제외품목보기 = New System.Windows.Forms.MenuItem
        Me.ctm특수코드보기 = New System.Windows.Forms.MenuItem
        Me.ctm다중선택시순서기억 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ctm양식변경 = New System.Windows.Forms.MenuItem
        Me.ctm품목처리법 = New System.Windows.Forms.MenuItem
        Me.ctm확인 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.ctm다중선택모드 = New System.Windows.Forms.MenuItem
        Me.ctm다중선택비우기 = New System.Windows.Forms.MenuItem
        Me.ctm바코드인쇄 = New System.Windows.Forms.MenuItem
        Me.ctm인쇄 = New System.Windows.Forms.MenuItem
        Me.ctm지점재고조회 = New System.Windows.Forms.MenuItem
        Me.ctm폰트 = New System.Windows.Forms.MenuItem
        Me.ctm출력대분류선택 = New System.Windows.Forms.MenuItem
        Me.lstItem = New FarPoint.Win.Spread.SheetView
        Me.tb규격 = New System.Windows.Forms.TextBox
        Me.bt검색 = New System.Windows.Forms.Button
        Me.cb검색 = New System.Windows.Forms.ComboBox
        Me.tb품명 = New System.Windows.Forms.TextBox
        Me.lb주검색 = New System.Windows.Forms.Label
        Me.lb보조검색 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.bt다시읽기 = New System.Windows.Forms.Button
        Me.bt더미 = New System.Windows.Forms.Button
        Me.FontDlg = New System.Windows.Forms.FontDialog
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.bt검색법도움말 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ck재고일자적용 = New System.Windows.Forms.CheckBox
        Me.bt최근거래 = New System.Windows.Forms.Button
        Me.bt위로 = New System.Windows.Forms.Button
        Me.bt아래로 = New System.Windows.Forms.Button
        Me.ck거래품목만보기 = New System.Windows.Forms.CheckBox
        Me.ck결과내재검색 = New System.Windows.Forms.CheckBox
        Me.ck거래품목굵게표시 = New System.Windows.Forms.CheckBox
        Me.ct최근검색처 = New System.Windows.Forms.ContextMenu
        Me.ctm최근검색1 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색2 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색3 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색4 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색5 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색6 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색7 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색8 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색9 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색10 = New System.Windows.Forms.MenuItem
        Me.bt과거검색이력 = New System.Windows.Forms.Button
        Me.bt거래품목제외 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dt재고일자 = New System.Windows.Forms.DateTimePicker
        Me.bt거래일괄마킹 = New System.Windows.Forms.Button
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt품목조회
        '
        Me.bt품목조회.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt품목조회.BackColor = System.Drawing.Color.Transparent
        Me.bt품목조회.Image = CType(resources.GetObject("bt품목조회.Image"), System.Drawing.Image)
        Me.bt품목조회.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt품목조회.Location = New System.Drawing.Point(679, 354)
        Me.bt품목조회.Name = "bt품목조회"
        Me.bt품목조회.Size = New System.Drawing.Size(82, 40)
        Me.bt품목조회.TabIndex = 78
        Me.bt품목조회.Text = "조회(F8)"
        Me.bt품목조회.UseVisualStyleBackColor = False
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Image = CType(resources.GetObject("bt확인.Image"), System.Drawing.Image)
        Me.bt확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt확인.Location = New System.Drawing.Point(843, 314)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(82, 80)
        Me.bt확인.TabIndex = 3
        Me.bt확인.Text = "확인(O)"
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'bt품목추가
        '
        Me.bt품목추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt품목추가.BackColor = System.Drawing.Color.Transparent
        Me.bt품목추가.Image = CType(resources.GetObject("bt품목추가.Image"), System.Drawing.Image)
        Me.bt품목추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt품목추가.Location = New System.Drawing.Point(761, 314)
        Me.bt품목추가.Name = "bt품목추가"
        Me.bt품목추가.Size = New System.Drawing.Size(82, 40)
        Me.bt품목추가.TabIndex = 76
        Me.bt품목추가.Text = "추가(F3)"
        Me.bt품목추가.UseVisualStyleBackColor = False
        '
        'bt품목수정
        '
        Me.bt품목수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt품목수정.BackColor = System.Drawing.Color.Transparent
        Me.bt품목수정.Image = CType(resources.GetObject("bt품목수정.Image"), System.Drawing.Image)
        Me.bt품목수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt품목수정.Location = New System.Drawing.Point(679, 314)
        Me.bt품목수정.Name = "bt품목수정"
        Me.bt품목수정.Size = New System.Drawing.Size(82, 40)
        Me.bt품목수정.TabIndex = 75
        Me.bt품목수정.Text = "수정(F2)"
        Me.bt품목수정.UseVisualStyleBackColor = False
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(761, 354)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(82, 40)
        Me.bt삭제.TabIndex = 73
        Me.bt삭제.Text = "삭제(F7)"
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = "FpItem, Sheet1, Row 0, Column 0, "
        Me.FpItem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FpItem.ContextMenu = Me.ContextMenu1
        Me.FpItem.Location = New System.Drawing.Point(0, 0)
        Me.FpItem.Name = "FpItem"
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstItem})
        Me.FpItem.Size = New System.Drawing.Size(930, 306)
        Me.FpItem.TabIndex = 0
        TextTipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TextTipAppearance3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TextTipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = TextTipAppearance3
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm품목원장, Me.ctm품목최근거래, Me.ctm최근판매현황, Me.ctm품목연간거래현황, Me.ctm발주현황, Me.ctm수주현황, Me.ctmLOT조회, Me.MenuItem1, Me.ctm품목수정, Me.ctm품목추가, Me.ctm품목조회, Me.ctm품목삭제, Me.ctm제외복구, Me.ctm품목복사본만들기, Me.ctm품목코드합병, Me.ctm품목사진보기, Me.ctm클라우드이미지관리, Me.MenuItem7, Me.ctm중간문자검색, Me.ctm공란보기, Me.ctm제외품목보기, Me.ctm특수코드보기, Me.ctm다중선택시순서기억, Me.MenuItem2, Me.ctm양식변경, Me.ctm품목처리법, Me.ctm확인, Me.MenuItem3, Me.ctm다중선택모드, Me.ctm다중선택비우기, Me.ctm바코드인쇄, Me.ctm인쇄, Me.ctm지점재고조회, Me.ctm폰트, Me.ctm출력대분류선택})
        '
        'ctm품목원장
        '
        Me.ctm품목원장.Index = 0
        Me.ctm품목원장.Text = "품목거래원장"
        '
        'ctm품목최근거래
        '
        Me.ctm품목최근거래.Index = 1
        Me.ctm품목최근거래.Text = "품목별 최근 거래처"
        '
        'ctm최근판매현황
        '
        Me.ctm최근판매현황.Index = 2
        Me.ctm최근판매현황.Text = "품목별 최근 매출처"
        '
        'ctm품목연간거래현황
        '
        Me.ctm품목연간거래현황.Index = 3
        Me.ctm품목연간거래현황.Text = "품목별 연간 거래현황"
        '
        'ctm발주현황
        '
        Me.ctm발주현황.Index = 4
        Me.ctm발주현황.Text = "발주지연 품목현황"
        '
        'ctm수주현황
        '
        Me.ctm수주현황.Index = 5
        Me.ctm수주현황.Text = "품목별 수주현황"
        '
        'ctmLOT조회
        '
        Me.ctmLOT조회.Index = 6
        Me.ctmLOT조회.Text = "품목별 LOT조회"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 7
        Me.MenuItem1.Text = "-"
        '
        'ctm품목수정
        '
        Me.ctm품목수정.Index = 8
        Me.ctm품목수정.Text = "수정"
        '
        'ctm품목추가
        '
        Me.ctm품목추가.Index = 9
        Me.ctm품목추가.Text = "추가"
        '
        'ctm품목조회
        '
        Me.ctm품목조회.Index = 10
        Me.ctm품목조회.Text = "조회"
        '
        'ctm품목삭제
        '
        Me.ctm품목삭제.Index = 11
        Me.ctm품목삭제.Text = "삭제"
        '
        'ctm제외복구
        '
        Me.ctm제외복구.Index = 12
        Me.ctm제외복구.Text = "제외복구"
        '
        'ctm품목복사본만들기
        '
        Me.ctm품목복사본만들기.Index = 13
        Me.ctm품목복사본만들기.Text = "복사본 만들기"
        '
        'ctm품목코드합병
        '
        Me.ctm품목코드합병.Index = 14
        Me.ctm품목코드합병.Text = "품목코드 합병하기"
        '
        'ctm품목사진보기
        '
        Me.ctm품목사진보기.Index = 15
        Me.ctm품목사진보기.Text = "사진보기(로컬)"
        '
        'ctm클라우드이미지관리
        '
        Me.ctm클라우드이미지관리.Index = 16
        Me.ctm클라우드이미지관리.Text = "클라우드 이미지 관리"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 17
        Me.MenuItem7.Text = "-"
        '
        'ctm중간문자검색
        '
        Me.ctm중간문자검색.Index = 18
        Me.ctm중간문자검색.Text = "문자열 중간검색"
        '
        'ctm공란보기
        '
        Me.ctm공란보기.Index = 19
        Me.ctm공란보기.Text = "공란 삭제 순서보기"
        '
        'ctm제외품목보기
        '
        Me.ctm제외품목보기.Index = 20
        Me.ctm제외품목보기.Text = "제외된 품목도 보기"
        '
        'ctm특수코드보기
        '
        Me.ctm특수코드보기.Index = 21
        Me.ctm특수코드보기.Text = "특수코드 보기 제외"
        '
        'ctm다중선택시순서기억
        '
        Me.ctm다중선택시순서기억.Index = 22
        Me.ctm다중선택시순서기억.Text = "다중선택시 순서기억"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 23
        Me.MenuItem2.Text = "-"
        '
        'ctm양식변경
        '
        Me.ctm양식변경.Index = 24
        Me.ctm양식변경.Text = "양식변경"
        '
        'ctm품목처리법
        '
        Me.ctm품목처리법.Index = 25
        Me.ctm품목처리법.Text = "품목셋팅 및 가이드"
        '
        'ctm확인
        '
        Me.ctm확인.Index = 26
        Me.ctm확인.Text = "실사재고항목(+)적용"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 27
        Me.MenuItem3.Text = "-"
        '
        'ctm다중선택모드
        '
        Me.ctm다중선택모드.Index = 28
        Me.ctm다중선택모드.Text = "다중선택모드(CTL+)"
        '
        'ctm다중선택비우기
        '
        Me.ctm다중선택비우기.Index = 29
        Me.ctm다중선택비우기.Text = "다중선택 비우기"
        '
        'ctm바코드인쇄
        '
        Me.ctm바코드인쇄.Index = 30
        Me.ctm바코드인쇄.Text = "바코드인쇄"
        '
        'ctm인쇄
        '
        Me.ctm인쇄.Index = 31
        Me.ctm인쇄.Text = "인쇄"
        '
        'ctm지점재고조회
        '
        Me.ctm지점재고조회.Index = 32
        Me.ctm지점재고조회.Text = "지점간 재고보유 조회"
        '
        'ctm폰트
        '
        Me.ctm폰트.Index = 33
        Me.ctm폰트.Text = "폰트변경"
        '
        'ctm출력대분류선택
        '
        Me.ctm출력대분류선택.Index = 34
        Me.ctm출력대분류선택.Text = "출력대분류 선택"
        '
        'lstItem
        '
        Me.lstItem.Reset()
        Me.lstItem.SheetName = "Sheet1"
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstItem.ColumnCount = 7
        Me.lstItem.RowCount = 0
        Me.lstItem.AutoUpdateNotes = True
        Me.lstItem.ColumnHeader.Cells.Get(0, 0).Value = "품목코드"
        Me.lstItem.ColumnHeader.Cells.Get(0, 1).Value = "품목명"
        Me.lstItem.ColumnHeader.Cells.Get(0, 2).Value = "규격"
        Me.lstItem.ColumnHeader.Cells.Get(0, 3).Value = "재고"
        Me.lstItem.ColumnHeader.Cells.Get(0, 4).Value = "적정재고"
        Me.lstItem.ColumnHeader.Cells.Get(0, 5).Value = "처리법"
        Me.lstItem.ColumnHeader.Cells.Get(0, 6).Value = "처리수량"
        Me.lstItem.RowHeader.Columns.Default.Resizable = False
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb규격
        '
        Me.tb규격.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb규격.BackColor = System.Drawing.SystemColors.Window
        Me.tb규격.Location = New System.Drawing.Point(76, 338)
        Me.tb규격.Name = "tb규격"
        Me.tb규격.Size = New System.Drawing.Size(96, 21)
        Me.tb규격.TabIndex = 2
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(176, 312)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(64, 48)
        Me.bt검색.TabIndex = 89
        Me.bt검색.Text = "검색(F6)"
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'cb검색
        '
        Me.cb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb검색.BackColor = System.Drawing.SystemColors.Window
        Me.cb검색.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb검색.Location = New System.Drawing.Point(8, 370)
        Me.cb검색.MaxDropDownItems = 25
        Me.cb검색.Name = "cb검색"
        Me.cb검색.Size = New System.Drawing.Size(200, 20)
        Me.cb검색.TabIndex = 93
        '
        'tb품명
        '
        Me.tb품명.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb품명.BackColor = System.Drawing.SystemColors.Window
        Me.tb품명.Location = New System.Drawing.Point(76, 314)
        Me.tb품명.Name = "tb품명"
        Me.tb품명.Size = New System.Drawing.Size(96, 21)
        Me.tb품명.TabIndex = 1
        '
        'lb주검색
        '
        Me.lb주검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb주검색.AutoSize = True
        Me.lb주검색.Location = New System.Drawing.Point(8, 319)
        Me.lb주검색.Name = "lb주검색"
        Me.lb주검색.Size = New System.Drawing.Size(41, 12)
        Me.lb주검색.TabIndex = 96
        Me.lb주검색.Text = "1차검색"
        Me.lb주검색.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lb보조검색
        '
        Me.lb보조검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb보조검색.AutoSize = True
        Me.lb보조검색.Location = New System.Drawing.Point(8, 343)
        Me.lb보조검색.Name = "lb보조검색"
        Me.lb보조검색.Size = New System.Drawing.Size(53, 12)
        Me.lb보조검색.TabIndex = 97
        Me.lb보조검색.Text = "보조검색"
        Me.lb보조검색.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(248, 367)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 32)
        Me.Label3.TabIndex = 100
        Me.Label3.Text = "거래일자기준"
        '
        'bt다시읽기
        '
        Me.bt다시읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt다시읽기.BackColor = System.Drawing.Color.Transparent
        Me.bt다시읽기.Image = CType(resources.GetObject("bt다시읽기.Image"), System.Drawing.Image)
        Me.bt다시읽기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt다시읽기.Location = New System.Drawing.Point(597, 314)
        Me.bt다시읽기.Name = "bt다시읽기"
        Me.bt다시읽기.Size = New System.Drawing.Size(82, 40)
        Me.bt다시읽기.TabIndex = 101
        Me.bt다시읽기.Text = "다시읽기(F9)"
        Me.bt다시읽기.UseVisualStyleBackColor = False
        '
        'bt더미
        '
        Me.bt더미.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt더미.Location = New System.Drawing.Point(342, 368)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(42, 23)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = "더미"
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(390, 368)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(26, 24)
        Me.bt도움말.TabIndex = 158
        Me.bt도움말.TabStop = False
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt도움말, "조회실패시 도움말을 누르세요")
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'bt검색법도움말
        '
        Me.bt검색법도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색법도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt검색법도움말.Image = CType(resources.GetObject("bt검색법도움말.Image"), System.Drawing.Image)
        Me.bt검색법도움말.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.bt검색법도움말.Location = New System.Drawing.Point(213, 368)
        Me.bt검색법도움말.Name = "bt검색법도움말"
        Me.bt검색법도움말.Size = New System.Drawing.Size(26, 24)
        Me.bt검색법도움말.TabIndex = 161
        Me.bt검색법도움말.TabStop = False
        Me.bt검색법도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt검색법도움말, "문자열 중간검색/시작검색 방법")
        Me.bt검색법도움말.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'ck재고일자적용
        '
        Me.ck재고일자적용.AutoSize = True
        Me.ck재고일자적용.Location = New System.Drawing.Point(8, 21)
        Me.ck재고일자적용.Name = "ck재고일자적용"
        Me.ck재고일자적용.Size = New System.Drawing.Size(15, 14)
        Me.ck재고일자적용.TabIndex = 93
        Me.ToolTip1.SetToolTip(Me.ck재고일자적용, "체크시 해당일자로 거래기준 재고 조회")
        '
        'bt최근거래
        '
        Me.bt최근거래.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt최근거래.BackColor = System.Drawing.Color.Transparent
        Me.bt최근거래.Image = CType(resources.GetObject("bt최근거래.Image"), System.Drawing.Image)
        Me.bt최근거래.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt최근거래.Location = New System.Drawing.Point(597, 354)
        Me.bt최근거래.Name = "bt최근거래"
        Me.bt최근거래.Size = New System.Drawing.Size(82, 40)
        Me.bt최근거래.TabIndex = 162
        Me.bt최근거래.Text = "최근거래"
        Me.bt최근거래.UseVisualStyleBackColor = False
        '
        'bt위로
        '
        Me.bt위로.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt위로.BackColor = System.Drawing.Color.Transparent
        Me.bt위로.Font = New System.Drawing.Font("맑은 고딕", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt위로.Location = New System.Drawing.Point(557, 314)
        Me.bt위로.Name = "bt위로"
        Me.bt위로.Size = New System.Drawing.Size(40, 40)
        Me.bt위로.TabIndex = 163
        Me.bt위로.Text = "↑"
        Me.bt위로.UseVisualStyleBackColor = False
        '
        'bt아래로
        '
        Me.bt아래로.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt아래로.BackColor = System.Drawing.Color.Transparent
        Me.bt아래로.Font = New System.Drawing.Font("맑은 고딕", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt아래로.Location = New System.Drawing.Point(557, 354)
        Me.bt아래로.Name = "bt아래로"
        Me.bt아래로.Size = New System.Drawing.Size(40, 40)
        Me.bt아래로.TabIndex = 164
        Me.bt아래로.Text = "↓"
        Me.bt아래로.UseVisualStyleBackColor = False
        '
        'ck거래품목만보기
        '
        Me.ck거래품목만보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck거래품목만보기.Location = New System.Drawing.Point(246, 313)
        Me.ck거래품목만보기.Name = "ck거래품목만보기"
        Me.ck거래품목만보기.Size = New System.Drawing.Size(112, 15)
        Me.ck거래품목만보기.TabIndex = 165
        Me.ck거래품목만보기.Text = "최근거래품목만보기"
        '
        'ck결과내재검색
        '
        Me.ck결과내재검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck결과내재검색.Location = New System.Drawing.Point(246, 346)
        Me.ck결과내재검색.Name = "ck결과내재검색"
        Me.ck결과내재검색.Size = New System.Drawing.Size(112, 15)
        Me.ck결과내재검색.TabIndex = 166
        Me.ck결과내재검색.Text = "결과내에서검색"
        '
        'ck거래품목굵게표시
        '
        Me.ck거래품목굵게표시.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck거래품목굵게표시.Location = New System.Drawing.Point(246, 330)
        Me.ck거래품목굵게표시.Name = "ck거래품목굵게표시"
        Me.ck거래품목굵게표시.Size = New System.Drawing.Size(127, 15)
        Me.ck거래품목굵게표시.TabIndex = 167
        Me.ck거래품목굵게표시.Text = "거래품목 굵게 표시"
        '
        'ct최근검색처
        '
        Me.ct최근검색처.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm최근검색1, Me.ctm최근검색2, Me.ctm최근검색3, Me.ctm최근검색4, Me.ctm최근검색5, Me.ctm최근검색6, Me.ctm최근검색7, Me.ctm최근검색8, Me.ctm최근검색9, Me.ctm최근검색10})
        '
        'ctm최근검색1
        '
        Me.ctm최근검색1.Checked = True
        Me.ctm최근검색1.Index = 0
        Me.ctm최근검색1.Text = "1..."
        '
        'ctm최근검색2
        '
        Me.ctm최근검색2.Index = 1
        Me.ctm최근검색2.Text = "2..."
        '
        'ctm최근검색3
        '
        Me.ctm최근검색3.Index = 2
        Me.ctm최근검색3.Text = "3..."
        '
        'ctm최근검색4
        '
        Me.ctm최근검색4.Index = 3
        Me.ctm최근검색4.Text = "4..."
        '
        'ctm최근검색5
        '
        Me.ctm최근검색5.Index = 4
        Me.ctm최근검색5.Text = "5..."
        '
        'ctm최근검색6
        '
        Me.ctm최근검색6.Index = 5
        Me.ctm최근검색6.Text = "6..."
        '
        'ctm최근검색7
        '
        Me.ctm최근검색7.Index = 6
        Me.ctm최근검색7.Text = "7..."
        '
        'ctm최근검색8
        '
        Me.ctm최근검색8.Index = 7
        Me.ctm최근검색8.Text = "8..."
        '
        'ctm최근검색9
        '
        Me.ctm최근검색9.Index = 8
        Me.ctm최근검색9.Text = "9..."
        '
        'ctm최근검색10
        '
        Me.ctm최근검색10.Index = 9
        Me.ctm최근검색10.Text = "10..."
        '
        'bt과거검색이력
        '
        Me.bt과거검색이력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt과거검색이력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt과거검색이력.Location = New System.Drawing.Point(51, 313)
        Me.bt과거검색이력.Name = "bt과거검색이력"
        Me.bt과거검색이력.Size = New System.Drawing.Size(20, 22)
        Me.bt과거검색이력.TabIndex = 168
        Me.bt과거검색이력.Text = "ˇ"
        '
        'bt거래품목제외
        '
        Me.bt거래품목제외.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt거래품목제외.AutoSize = True
        Me.bt거래품목제외.Location = New System.Drawing.Point(362, 307)
        Me.bt거래품목제외.Name = "bt거래품목제외"
        Me.bt거래품목제외.Size = New System.Drawing.Size(87, 22)
        Me.bt거래품목제외.TabIndex = 169
        Me.bt거래품목제외.Text = "거래일괄제외"
        Me.bt거래품목제외.UseVisualStyleBackColor = True
        Me.bt거래품목제외.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ck재고일자적용)
        Me.GroupBox1.Controls.Add(Me.dt재고일자)
        Me.GroupBox1.Location = New System.Drawing.Point(422, 352)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(128, 41)
        Me.GroupBox1.TabIndex = 170
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "재고일자"
        '
        'dt재고일자
        '
        Me.dt재고일자.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt재고일자.CustomFormat = "yyyy년 M월 d일 dddd"
        Me.dt재고일자.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt재고일자.Location = New System.Drawing.Point(28, 17)
        Me.dt재고일자.Name = "dt재고일자"
        Me.dt재고일자.Size = New System.Drawing.Size(91, 21)
        Me.dt재고일자.TabIndex = 92
        '
        'bt거래일괄마킹
        '
        Me.bt거래일괄마킹.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt거래일괄마킹.AutoSize = True
        Me.bt거래일괄마킹.Location = New System.Drawing.Point(362, 329)
        Me.bt거래일괄마킹.Name = "bt거래일괄마킹"
        Me.bt거래일괄마킹.Size = New System.Drawing.Size(87, 22)
        Me.bt거래일괄마킹.TabIndex = 171
        Me.bt거래일괄마킹.Text = "거래일괄마킹"
        Me.bt거래일괄마킹.UseVisualStyleBackColor = True
        '
        'JEGOINQR
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(930, 400)
        Me.Controls.Add(Me.bt거래일괄마킹)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt거래품목제외)
        Me.Controls.Add(Me.ck거래품목굵게표시)
        Me.Controls.Add(Me.ck결과내재검색)
        Me.Controls.Add(Me.ck거래품목만보기)
        Me.Controls.Add(Me.bt아래로)
        Me.Controls.Add(Me.bt위로)
        Me.Controls.Add(Me.bt최근거래)
        Me.Controls.Add(Me.bt검색법도움말)
        Me.Controls.Add(Me.bt더미)
        Me.Controls.Add(Me.bt다시읽기)
        Me.Controls.Add(Me.lb보조검색)
        Me.Controls.Add(Me.lb주검색)
        Me.Controls.Add(Me.tb품명)
        Me.Controls.Add(Me.tb규격)
        Me.Controls.Add(Me.bt품목조회)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.bt품목추가)
        Me.Controls.Add(Me.bt품목수정)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.cb검색)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.FpItem)
        Me.Controls.Add(Me.bt과거검색이력)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(544, 300)
        Me.Name = "JEGOINQR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "재고조회"
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
