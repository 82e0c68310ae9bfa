<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeskQnaIntel
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lstItem As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpPart As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lstPart As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm품목원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목추가 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm중간문자검색 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm공란보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm제외품목보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm제외복구 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm양식변경 As System.Windows.Forms.MenuItem
    Friend WithEvents pn전체 As System.Windows.Forms.Panel
    Friend WithEvents pn대분류 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pn품목 As System.Windows.Forms.Panel
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근판매현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다중선택비우기 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm특수코드보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목처리법 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm바코드인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다중선택모드 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm지점재고조회 As System.Windows.Forms.MenuItem
    Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents ctm폰트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목연간거래현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 대분류명인쇄ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 대분류제외복구ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm재료별제품소속현황 As System.Windows.Forms.MenuItem
    Friend WithEvents tb답변내용 As System.Windows.Forms.TextBox
    Friend WithEvents ck답변검색 As System.Windows.Forms.CheckBox
    Friend WithEvents ck질문검색 As System.Windows.Forms.CheckBox
    Friend WithEvents ckFAQ검색 As System.Windows.Forms.CheckBox
    Friend WithEvents ckAND As System.Windows.Forms.CheckBox
    Friend WithEvents bt상세설명 As System.Windows.Forms.Button
    Friend WithEvents bt전체선택 As System.Windows.Forms.Button
    Friend WithEvents tb단어 As System.Windows.Forms.TextBox
    Friend WithEvents bt제외단어등록 As System.Windows.Forms.Button
    Friend WithEvents bt단어삭제 As System.Windows.Forms.Button
    Friend WithEvents ck사전모드 As System.Windows.Forms.CheckBox
    Friend WithEvents tb치환단어 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt중요단어등록 As System.Windows.Forms.Button
    Friend WithEvents bt수정 As System.Windows.Forms.Button
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeskQnaIntel))
        Me.bt확인 = New System.Windows.Forms.Button
        Me.FpItem = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm품목원장 = New System.Windows.Forms.MenuItem
        Me.ctm품목최근거래 = New System.Windows.Forms.MenuItem
        Me.ctm최근판매현황 = New System.Windows.Forms.MenuItem
        Me.ctm품목연간거래현황 = New System.Windows.Forms.MenuItem
        Me.ctm재료별제품소속현황 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm품목수정 = New System.Windows.Forms.MenuItem
        Me.ctm품목추가 = New System.Windows.Forms.MenuItem
        Me.ctm품목조회 = New System.Windows.Forms.MenuItem
        Me.ctm품목삭제 = New System.Windows.Forms.MenuItem
        Me.ctm제외복구 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ctm중간문자검색 = New System.Windows.Forms.MenuItem
        Me.ctm공란보기 = New System.Windows.Forms.MenuItem
        Me.ctm제외품목보기 = New System.Windows.Forms.MenuItem
        Me.ctm특수코드보기 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.ctm양식변경 = New System.Windows.Forms.MenuItem
        Me.ctm품목처리법 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.ctm다중선택모드 = New System.Windows.Forms.MenuItem
        Me.ctm다중선택비우기 = New System.Windows.Forms.MenuItem
        Me.ctm바코드인쇄 = New System.Windows.Forms.MenuItem
        Me.ctm지점재고조회 = New System.Windows.Forms.MenuItem
        Me.ctm폰트 = New System.Windows.Forms.MenuItem
        Me.lstItem = New FarPoint.Win.Spread.SheetView
        Me.FpPart = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.대분류명인쇄ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.대분류제외복구ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lstPart = New FarPoint.Win.Spread.SheetView
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pn전체 = New System.Windows.Forms.Panel
        Me.pn품목 = New System.Windows.Forms.Panel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pn대분류 = New System.Windows.Forms.Panel
        Me.bt검색 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FontDlg = New System.Windows.Forms.FontDialog
        Me.tb답변내용 = New System.Windows.Forms.TextBox
        Me.ck답변검색 = New System.Windows.Forms.CheckBox
        Me.ck질문검색 = New System.Windows.Forms.CheckBox
        Me.ckFAQ검색 = New System.Windows.Forms.CheckBox
        Me.ckAND = New System.Windows.Forms.CheckBox
        Me.bt상세설명 = New System.Windows.Forms.Button
        Me.bt전체선택 = New System.Windows.Forms.Button
        Me.tb단어 = New System.Windows.Forms.TextBox
        Me.bt제외단어등록 = New System.Windows.Forms.Button
        Me.bt단어삭제 = New System.Windows.Forms.Button
        Me.ck사전모드 = New System.Windows.Forms.CheckBox
        Me.tb치환단어 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.bt중요단어등록 = New System.Windows.Forms.Button
        Me.bt수정 = New System.Windows.Forms.Button
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn전체.SuspendLayout()
        Me.pn품목.SuspendLayout()
        Me.pn대분류.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Image = CType(resources.GetObject("bt확인.Image"), System.Drawing.Image)
        Me.bt확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt확인.Location = New System.Drawing.Point(826, 522)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(96, 33)
        Me.bt확인.TabIndex = 2
        Me.bt확인.Text = "확  인"
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = "dd"
        Me.FpItem.ContextMenu = Me.ContextMenu1
        Me.FpItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpItem.Location = New System.Drawing.Point(0, 0)
        Me.FpItem.Name = "FpItem"
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstItem})
        Me.FpItem.Size = New System.Drawing.Size(725, 452)
        Me.FpItem.TabIndex = 1
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm품목원장, Me.ctm품목최근거래, Me.ctm최근판매현황, Me.ctm품목연간거래현황, Me.ctm재료별제품소속현황, Me.MenuItem1, Me.ctm품목수정, Me.ctm품목추가, Me.ctm품목조회, Me.ctm품목삭제, Me.ctm제외복구, Me.MenuItem2, Me.ctm중간문자검색, Me.ctm공란보기, Me.ctm제외품목보기, Me.ctm특수코드보기, Me.MenuItem5, Me.ctm양식변경, Me.ctm품목처리법, Me.MenuItem3, Me.ctm다중선택모드, Me.ctm다중선택비우기, Me.ctm바코드인쇄, Me.ctm지점재고조회, Me.ctm폰트})
        '
        'ctm품목원장
        '
        Me.ctm품목원장.Index = 0
        Me.ctm품목원장.Text = "거래현황"
        '
        'ctm품목최근거래
        '
        Me.ctm품목최근거래.Index = 1
        Me.ctm품목최근거래.Text = "최근거래이력"
        '
        'ctm최근판매현황
        '
        Me.ctm최근판매현황.Index = 2
        Me.ctm최근판매현황.Text = "소비자 판매현황"
        '
        'ctm품목연간거래현황
        '
        Me.ctm품목연간거래현황.Index = 3
        Me.ctm품목연간거래현황.Text = "연간 거래현황"
        '
        'ctm재료별제품소속현황
        '
        Me.ctm재료별제품소속현황.Index = 4
        Me.ctm재료별제품소속현황.Text = "재료별 제품소속현황"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 5
        Me.MenuItem1.Text = "-"
        '
        'ctm품목수정
        '
        Me.ctm품목수정.Index = 6
        Me.ctm품목수정.Text = "수정"
        '
        'ctm품목추가
        '
        Me.ctm품목추가.Index = 7
        Me.ctm품목추가.Text = "추가"
        '
        'ctm품목조회
        '
        Me.ctm품목조회.Index = 8
        Me.ctm품목조회.Text = "조회"
        '
        'ctm품목삭제
        '
        Me.ctm품목삭제.Index = 9
        Me.ctm품목삭제.Text = "삭제"
        '
        'ctm제외복구
        '
        Me.ctm제외복구.Index = 10
        Me.ctm제외복구.Text = "제외복구"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 11
        Me.MenuItem2.Text = "-"
        '
        'ctm중간문자검색
        '
        Me.ctm중간문자검색.Index = 12
        Me.ctm중간문자검색.Text = "중간문자검색"
        '
        'ctm공란보기
        '
        Me.ctm공란보기.Index = 13
        Me.ctm공란보기.Text = "빈 칸 보기"
        '
        'ctm제외품목보기
        '
        Me.ctm제외품목보기.Index = 14
        Me.ctm제외품목보기.Text = "제외된 품목 보기"
        '
        'ctm특수코드보기
        '
        Me.ctm특수코드보기.Index = 15
        Me.ctm특수코드보기.Text = "특수코드 보기"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 16
        Me.MenuItem5.Text = "-"
        '
        'ctm양식변경
        '
        Me.ctm양식변경.Index = 17
        Me.ctm양식변경.Text = "양식변경"
        '
        'ctm품목처리법
        '
        Me.ctm품목처리법.Index = 18
        Me.ctm품목처리법.Text = "품목처리법"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 19
        Me.MenuItem3.Text = "----------"
        '
        'ctm다중선택모드
        '
        Me.ctm다중선택모드.Index = 20
        Me.ctm다중선택모드.Text = "다중선택모드 토글"
        '
        'ctm다중선택비우기
        '
        Me.ctm다중선택비우기.Index = 21
        Me.ctm다중선택비우기.Text = "다중선택 비우기"
        '
        'ctm바코드인쇄
        '
        Me.ctm바코드인쇄.Index = 22
        Me.ctm바코드인쇄.Text = "바코드 인쇄"
        '
        'ctm지점재고조회
        '
        Me.ctm지점재고조회.Index = 23
        Me.ctm지점재고조회.Text = "지점별 재고조회"
        '
        'ctm폰트
        '
        Me.ctm폰트.Index = 24
        Me.ctm폰트.Text = "폰트"
        '
        'lstItem
        '
        Me.lstItem.Reset()
        Me.lstItem.SheetName = "표준"
        '  Formula synchronization enabled
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstItem.ColumnCount = 7
        Me.lstItem.RowCount = 10
        Me.lstItem.AutoUpdateNotes = True
        Me.lstItem.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.lstItem.ColumnHeader.Cells.Get(0, 1).Value = "질문내용"
        Me.lstItem.ColumnHeader.Cells.Get(0, 2).Value = "질문번호"
        Me.lstItem.ColumnHeader.Cells.Get(0, 3).Value = "질문일자"
        Me.lstItem.ColumnHeader.Cells.Get(0, 4).Value = "회원명"
        Me.lstItem.ColumnHeader.Cells.Get(0, 5).Value = "답변여부"
        Me.lstItem.ColumnHeader.Cells.Get(0, 6).Value = "조정"
        Me.lstItem.RowHeader.Columns.Default.Resizable = False
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'FpPart
        '
        Me.FpPart.AccessibleDescription = "dd"
        Me.FpPart.BackColor = System.Drawing.SystemColors.Control
        Me.FpPart.ContextMenuStrip = Me.ContextMenuStrip1
        Me.FpPart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpPart.Location = New System.Drawing.Point(0, 0)
        Me.FpPart.Name = "FpPart"
        Me.FpPart.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstPart})
        Me.FpPart.Size = New System.Drawing.Size(200, 452)
        Me.FpPart.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.대분류명인쇄ToolStripMenuItem, Me.대분류제외복구ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip_BunCategory"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(168, 48)
        '
        '대분류명인쇄ToolStripMenuItem
        '
        Me.대분류명인쇄ToolStripMenuItem.Image = CType(resources.GetObject("대분류명인쇄ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.대분류명인쇄ToolStripMenuItem.Name = "대분류명인쇄ToolStripMenuItem"
        Me.대분류명인쇄ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.대분류명인쇄ToolStripMenuItem.Text = "대분류명 인쇄"
        '
        '대분류제외복구ToolStripMenuItem
        '
        Me.대분류제외복구ToolStripMenuItem.Name = "대분류제외복구ToolStripMenuItem"
        Me.대분류제외복구ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.대분류제외복구ToolStripMenuItem.Text = "제외, 내주문 해지"
        '
        'lstPart
        '
        Me.lstPart.Reset()
        Me.lstPart.SheetName = "표준"
        '  Formula synchronization enabled
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstPart.ColumnCount = 3
        Me.lstPart.RowCount = 10
        Me.lstPart.AutoUpdateNotes = True
        Me.lstPart.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.lstPart.ColumnHeader.Cells.Get(0, 1).Value = "그룹명"
        Me.lstPart.ColumnHeader.Cells.Get(0, 2).Value = "대분류명"
        Me.lstPart.Columns.Get(0).Width = 1.0!
        Me.lstPart.Columns.Get(1).Label = "순번"
        Me.lstPart.Columns.Get(1).Width = 48.0!
        Me.lstPart.Columns.Get(2).Label = "대분류명"
        Me.lstPart.Columns.Get(2).Width = 137.0!
        Me.lstPart.RowHeader.Columns.Default.Resizable = False
        Me.lstPart.RowHeader.Visible = False
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'pn전체
        '
        Me.pn전체.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn전체.Controls.Add(Me.pn품목)
        Me.pn전체.Controls.Add(Me.Splitter1)
        Me.pn전체.Controls.Add(Me.pn대분류)
        Me.pn전체.Location = New System.Drawing.Point(0, 0)
        Me.pn전체.Name = "pn전체"
        Me.pn전체.Size = New System.Drawing.Size(928, 452)
        Me.pn전체.TabIndex = 0
        '
        'pn품목
        '
        Me.pn품목.Controls.Add(Me.FpItem)
        Me.pn품목.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn품목.Location = New System.Drawing.Point(203, 0)
        Me.pn품목.Name = "pn품목"
        Me.pn품목.Size = New System.Drawing.Size(725, 452)
        Me.pn품목.TabIndex = 2
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(200, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 452)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'pn대분류
        '
        Me.pn대분류.Controls.Add(Me.FpPart)
        Me.pn대분류.Dock = System.Windows.Forms.DockStyle.Left
        Me.pn대분류.Location = New System.Drawing.Point(0, 0)
        Me.pn대분류.Name = "pn대분류"
        Me.pn대분류.Size = New System.Drawing.Size(200, 452)
        Me.pn대분류.TabIndex = 0
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(203, 500)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(75, 55)
        Me.bt검색.TabIndex = 72
        Me.bt검색.Text = "검색"
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'tb답변내용
        '
        Me.tb답변내용.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb답변내용.Location = New System.Drawing.Point(362, 458)
        Me.tb답변내용.Multiline = True
        Me.tb답변내용.Name = "tb답변내용"
        Me.tb답변내용.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb답변내용.Size = New System.Drawing.Size(458, 97)
        Me.tb답변내용.TabIndex = 59
        '
        'ck답변검색
        '
        Me.ck답변검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck답변검색.AutoSize = True
        Me.ck답변검색.Checked = True
        Me.ck답변검색.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck답변검색.Location = New System.Drawing.Point(284, 486)
        Me.ck답변검색.Name = "ck답변검색"
        Me.ck답변검색.Size = New System.Drawing.Size(72, 16)
        Me.ck답변검색.TabIndex = 73
        Me.ck답변검색.Text = "답변검색"
        Me.ck답변검색.UseVisualStyleBackColor = True
        '
        'ck질문검색
        '
        Me.ck질문검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck질문검색.AutoSize = True
        Me.ck질문검색.Location = New System.Drawing.Point(284, 508)
        Me.ck질문검색.Name = "ck질문검색"
        Me.ck질문검색.Size = New System.Drawing.Size(72, 16)
        Me.ck질문검색.TabIndex = 74
        Me.ck질문검색.Text = "질문검색"
        Me.ck질문검색.UseVisualStyleBackColor = True
        '
        'ckFAQ검색
        '
        Me.ckFAQ검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ckFAQ검색.AutoSize = True
        Me.ckFAQ검색.Checked = True
        Me.ckFAQ검색.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckFAQ검색.Location = New System.Drawing.Point(284, 462)
        Me.ckFAQ검색.Name = "ckFAQ검색"
        Me.ckFAQ검색.Size = New System.Drawing.Size(72, 16)
        Me.ckFAQ검색.TabIndex = 75
        Me.ckFAQ검색.Text = "FAQ검색"
        Me.ckFAQ검색.UseVisualStyleBackColor = True
        '
        'ckAND
        '
        Me.ckAND.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ckAND.AutoSize = True
        Me.ckAND.Checked = True
        Me.ckAND.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAND.Location = New System.Drawing.Point(284, 535)
        Me.ckAND.Name = "ckAND"
        Me.ckAND.Size = New System.Drawing.Size(49, 16)
        Me.ckAND.TabIndex = 76
        Me.ckAND.Text = "AND"
        Me.ckAND.UseVisualStyleBackColor = True
        '
        'bt상세설명
        '
        Me.bt상세설명.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt상세설명.ForeColor = System.Drawing.Color.OrangeRed
        Me.bt상세설명.Image = CType(resources.GetObject("bt상세설명.Image"), System.Drawing.Image)
        Me.bt상세설명.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt상세설명.Location = New System.Drawing.Point(826, 458)
        Me.bt상세설명.Name = "bt상세설명"
        Me.bt상세설명.Size = New System.Drawing.Size(96, 26)
        Me.bt상세설명.TabIndex = 99
        Me.bt상세설명.TabStop = False
        Me.bt상세설명.Text = "상세설명"
        '
        'bt전체선택
        '
        Me.bt전체선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt전체선택.Location = New System.Drawing.Point(203, 460)
        Me.bt전체선택.Name = "bt전체선택"
        Me.bt전체선택.Size = New System.Drawing.Size(42, 34)
        Me.bt전체선택.TabIndex = 100
        Me.bt전체선택.Text = "전체" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "선택"
        Me.bt전체선택.UseVisualStyleBackColor = True
        '
        'tb단어
        '
        Me.tb단어.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb단어.Location = New System.Drawing.Point(12, 479)
        Me.tb단어.Name = "tb단어"
        Me.tb단어.Size = New System.Drawing.Size(89, 21)
        Me.tb단어.TabIndex = 101
        '
        'bt제외단어등록
        '
        Me.bt제외단어등록.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt제외단어등록.Location = New System.Drawing.Point(12, 503)
        Me.bt제외단어등록.Name = "bt제외단어등록"
        Me.bt제외단어등록.Size = New System.Drawing.Size(89, 24)
        Me.bt제외단어등록.TabIndex = 102
        Me.bt제외단어등록.Text = "제외단어등록"
        Me.bt제외단어등록.UseVisualStyleBackColor = True
        '
        'bt단어삭제
        '
        Me.bt단어삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt단어삭제.Location = New System.Drawing.Point(12, 530)
        Me.bt단어삭제.Name = "bt단어삭제"
        Me.bt단어삭제.Size = New System.Drawing.Size(89, 24)
        Me.bt단어삭제.TabIndex = 103
        Me.bt단어삭제.Text = "단어삭제"
        Me.bt단어삭제.UseVisualStyleBackColor = True
        '
        'ck사전모드
        '
        Me.ck사전모드.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck사전모드.AutoSize = True
        Me.ck사전모드.Location = New System.Drawing.Point(125, 535)
        Me.ck사전모드.Name = "ck사전모드"
        Me.ck사전모드.Size = New System.Drawing.Size(72, 16)
        Me.ck사전모드.TabIndex = 104
        Me.ck사전모드.Text = "사전모드"
        Me.ck사전모드.UseVisualStyleBackColor = True
        '
        'tb치환단어
        '
        Me.tb치환단어.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb치환단어.ForeColor = System.Drawing.Color.Red
        Me.tb치환단어.Location = New System.Drawing.Point(120, 479)
        Me.tb치환단어.Name = "tb치환단어"
        Me.tb치환단어.Size = New System.Drawing.Size(76, 21)
        Me.tb치환단어.TabIndex = 105
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(101, 484)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 107
        Me.Label1.Text = "=>"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(119, 465)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "글자수"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 465)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "제외용"
        '
        'bt중요단어등록
        '
        Me.bt중요단어등록.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt중요단어등록.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt중요단어등록.Location = New System.Drawing.Point(107, 503)
        Me.bt중요단어등록.Name = "bt중요단어등록"
        Me.bt중요단어등록.Size = New System.Drawing.Size(89, 24)
        Me.bt중요단어등록.TabIndex = 110
        Me.bt중요단어등록.Text = "중요단어등록"
        Me.bt중요단어등록.UseVisualStyleBackColor = True
        '
        'bt수정
        '
        Me.bt수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt수정.Image = CType(resources.GetObject("bt수정.Image"), System.Drawing.Image)
        Me.bt수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수정.Location = New System.Drawing.Point(826, 487)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(96, 32)
        Me.bt수정.TabIndex = 111
        Me.bt수정.Text = "수  정"
        '
        'DeskQnaIntel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(928, 558)
        Me.Controls.Add(Me.bt수정)
        Me.Controls.Add(Me.bt중요단어등록)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb치환단어)
        Me.Controls.Add(Me.ck사전모드)
        Me.Controls.Add(Me.bt단어삭제)
        Me.Controls.Add(Me.bt전체선택)
        Me.Controls.Add(Me.bt제외단어등록)
        Me.Controls.Add(Me.tb단어)
        Me.Controls.Add(Me.bt상세설명)
        Me.Controls.Add(Me.pn전체)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.ckAND)
        Me.Controls.Add(Me.ck질문검색)
        Me.Controls.Add(Me.tb답변내용)
        Me.Controls.Add(Me.ckFAQ검색)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.ck답변검색)
        Me.Controls.Add(Me.Label1)
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "DeskQnaIntel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QNA 지능형검색"
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn전체.ResumeLayout(False)
        Me.pn품목.ResumeLayout(False)
        Me.pn대분류.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
