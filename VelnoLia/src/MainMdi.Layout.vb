<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainMdi
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainMdi))
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.ctm최대화면으로시작 = New System.Windows.Forms.MenuItem()
        Me.ctm즐겨찾기아이콘표시 = New System.Windows.Forms.MenuItem()
        Me.bt전월 = New System.Windows.Forms.Button()
        Me.tb메모 = New System.Windows.Forms.TextBox()
        Me.Fp달력 = New FarPoint.Win.Spread.FpSpread()
        Me.Fps달력 = New FarPoint.Win.Spread.SheetView()
        Me.Fp = New FarPoint.Win.Spread.FpSpread()
        Me.fps = New FarPoint.Win.Spread.SheetView()
        Me.bt메뉴 = New System.Windows.Forms.Button()
        Me.lb현재기온 = New System.Windows.Forms.Label()
        Me.bt오늘로 = New System.Windows.Forms.Button()
        Me.lb요일 = New System.Windows.Forms.Label()
        Me.lb음력 = New System.Windows.Forms.Label()
        Me.lb오늘날짜 = New System.Windows.Forms.Label()
        Me.bt다음달 = New System.Windows.Forms.Button()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.lb기념일 = New System.Windows.Forms.Label()
        Me.pn내비 = New System.Windows.Forms.Panel()
        Me.pn즐겨찾기 = New System.Windows.Forms.Panel()
        Me.lb25년전통 = New System.Windows.Forms.Label()
        Me.fp즐겨찾기 = New FarPoint.Win.Spread.FpSpread()
        Me.fp즐겨찾기S = New FarPoint.Win.Spread.SheetView()
        Me.pn즐겨찾기하단광고 = New System.Windows.Forms.Panel()
        Me.bt즐겨찾기쇼핑몰 = New System.Windows.Forms.Button()
        Me.bt즐겨찾기충전 = New System.Windows.Forms.Button()
        Me.lb즐겨찾기 = New System.Windows.Forms.Label()
        Me.pn일정 = New System.Windows.Forms.Panel()
        Me.pb현재날씨 = New System.Windows.Forms.PictureBox()
        Me.lb사용회사 = New System.Windows.Forms.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pn로고 = New System.Windows.Forms.Panel()
        Me.web우하단배너 = New System.Windows.Forms.WebBrowser()
        Me.pb제품 = New System.Windows.Forms.PictureBox()
        Me.bt즐겨찾기이동끝 = New System.Windows.Forms.Button()
        Me.Fp환율pn = New System.Windows.Forms.Panel()
        Me.bt환율위젯닫기 = New System.Windows.Forms.Button()
        Me.Fp환율 = New FarPoint.Win.Spread.FpSpread()
        Me.Fp환율S = New FarPoint.Win.Spread.SheetView()
        Me.bt날씨주간pn = New System.Windows.Forms.Panel()
        Me.bt날씨위젯닫기 = New System.Windows.Forms.Button()
        Me.cb지역 = New System.Windows.Forms.ComboBox()
        Me.pn오늘내일 = New System.Windows.Forms.Panel()
        Me.pbx날씨 = New System.Windows.Forms.PictureBox()
        Me.bt날씨주간 = New System.Windows.Forms.Button()
        Me.bt날씨pn = New System.Windows.Forms.Panel()
        Me.bt날씨 = New System.Windows.Forms.Button()
        Me.lb경고2 = New System.Windows.Forms.Label()
        Me.lb경고1 = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lb데모 = New System.Windows.Forms.Label()
        Me.pb메인 = New System.Windows.Forms.PictureBox()
        Me.ct바탕화면메뉴 = New System.Windows.Forms.ContextMenu()
        Me.ctm초보가이드 = New System.Windows.Forms.MenuItem()
        Me.ctm전자계산서안내 = New System.Windows.Forms.MenuItem()
        Me.ctm즐겨찾기도움말 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.ctm즐겨찾기메뉴표시 = New System.Windows.Forms.MenuItem()
        Me.ctm즐겨찾기고정 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.ctm즐겨찾기아이콘1개삭제 = New System.Windows.Forms.MenuItem()
        Me.ctm즐겨찾기아이콘이름변경 = New System.Windows.Forms.MenuItem()
        Me.ctm즐겨찾기메뉴이동드래그 = New System.Windows.Forms.MenuItem()
        Me.ctm즐겨찾기아이콘폰트검정색바탕 = New System.Windows.Forms.MenuItem()
        Me.ctm즐겨찾기아이콘폰트흰색바탕 = New System.Windows.Forms.MenuItem()
        Me.ctm즐겨찾기아이콘제목바탕색불투명 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.ctm날씨정보표시 = New System.Windows.Forms.MenuItem()
        Me.ctm환율정보표시 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.ctm메뉴스타일_표준메뉴MDI = New System.Windows.Forms.MenuItem()
        Me.ctm메뉴스타일_표준메뉴넓은독립창 = New System.Windows.Forms.MenuItem()
        Me.ctm메뉴스타일_간편메뉴 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.ctm추억의아이콘 = New System.Windows.Forms.MenuItem()
        Me.ctm현재아이콘 = New System.Windows.Forms.MenuItem()
        Me.ctm추억의아이콘2006 = New System.Windows.Forms.MenuItem()
        Me.ctm추억의아이콘2016 = New System.Windows.Forms.MenuItem()
        Me.ctm메인메뉴글씨체 = New System.Windows.Forms.MenuItem()
        Me.ctm메인메뉴간단표시 = New System.Windows.Forms.MenuItem()
        Me.ctm바탕색변경 = New System.Windows.Forms.MenuItem()
        Me.ctm바탕색변경0 = New System.Windows.Forms.MenuItem()
        Me.ctm바탕색변경1 = New System.Windows.Forms.MenuItem()
        Me.ctm바탕색변경2 = New System.Windows.Forms.MenuItem()
        Me.ctm바탕색변경3 = New System.Windows.Forms.MenuItem()
        Me.ctm아이콘메뉴 = New System.Windows.Forms.MenuItem()
        Me.ctm아이콘메뉴필수항목만 = New System.Windows.Forms.MenuItem()
        Me.ctm메인화면항상보이기 = New System.Windows.Forms.MenuItem()
        Me.ctm메인화면최대최소화방지 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.ctm일정입력 = New System.Windows.Forms.MenuItem()
        Me.ctm쪽지추가 = New System.Windows.Forms.MenuItem()
        Me.ctm쪽지관리 = New System.Windows.Forms.MenuItem()
        Me.ctm새로고침 = New System.Windows.Forms.MenuItem()
        Me.ctm취소 = New System.Windows.Forms.MenuItem()
        Me.bt더미 = New System.Windows.Forms.Button()
        Me.ctm날씨지역선택표시 = New System.Windows.Forms.MenuItem()
        Me.ctm날씨환율색상변경 = New System.Windows.Forms.MenuItem()
        Me.ct즐겨찾기제거 = New System.Windows.Forms.ContextMenu()
        Me.ctm즐겨찾기제거 = New System.Windows.Forms.MenuItem()
        Me.ctm위로이동 = New System.Windows.Forms.MenuItem()
        Me.ctm아래로이동 = New System.Windows.Forms.MenuItem()
        Me.ctm맨위로 = New System.Windows.Forms.MenuItem()
        Me.ctm맨아래로 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.ctm즐겨찾기초기화 = New System.Windows.Forms.MenuItem()
        Me.ctm즐겨찾기기본값 = New System.Windows.Forms.MenuItem()
        Me.ctm즐겨찾기이동잠금 = New System.Windows.Forms.MenuItem()
        Me.tm_500ms = New System.Windows.Forms.Timer(Me.components)
        Me.small이미지 = New System.Windows.Forms.ImageList(Me.components)
        Me.imgs공지 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FontDlg = New System.Windows.Forms.FontDialog()
        CType(Me.Fp달력, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fps달력, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn내비.SuspendLayout()
        Me.pn즐겨찾기.SuspendLayout()
        CType(Me.fp즐겨찾기, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp즐겨찾기S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn일정.SuspendLayout()
        CType(Me.pb현재날씨, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn로고.SuspendLayout()
        CType(Me.pb제품, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fp환율pn.SuspendLayout()
        CType(Me.Fp환율, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp환율S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bt날씨주간pn.SuspendLayout()
        Me.pn오늘내일.SuspendLayout()
        CType(Me.pbx날씨, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bt날씨pn.SuspendLayout()
        CType(Me.pb메인, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 35
        Me.MenuItem6.Text = "-"
        '
        'ctm최대화면으로시작
        '
        Me.ctm최대화면으로시작.Index = 30
        Me.ctm최대화면으로시작.Text = "최대화면으로 시작하기"
        '
        'ctm즐겨찾기아이콘표시
        '
        Me.ctm즐겨찾기아이콘표시.Index = 7
        Me.ctm즐겨찾기아이콘표시.Text = "숨기기"
        '
        'bt전월
        '
        Me.bt전월.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전월.Location = New System.Drawing.Point(3, 50)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(19, 24)
        Me.bt전월.TabIndex = 176
        Me.bt전월.Text = "◀"
        Me.ToolTip1.SetToolTip(Me.bt전월, "전월로 달력 이동")
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'tb메모
        '
        Me.tb메모.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb메모.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tb메모.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb메모.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb메모.Location = New System.Drawing.Point(3, 306)
        Me.tb메모.Multiline = True
        Me.tb메모.Name = "tb메모"
        Me.tb메모.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb메모.Size = New System.Drawing.Size(180, 50)
        Me.tb메모.TabIndex = 180
        Me.tb메모.Text = "일정 및 전달사항 간단메모기능"
        '
        'Fp달력
        '
        Me.Fp달력.AccessibleDescription = "sheet, Sheet1, Row 0, Column 0"
        Me.Fp달력.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp달력.BackColor = System.Drawing.SystemColors.Control
        Me.Fp달력.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp달력.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp달력.Location = New System.Drawing.Point(3, 75)
        Me.Fp달력.Name = "Fp달력"
        Me.Fp달력.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps달력})
        Me.Fp달력.Size = New System.Drawing.Size(180, 126)
        Me.Fp달력.TabIndex = 174
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp달력.TextTipAppearance = TipAppearance2
        Me.Fp달력.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'Fps달력
        '
        Me.Fps달력.Reset()
        Me.Fps달력.SheetName = "Sheet1"
        Me.Fps달력.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps달력.ColumnCount = 7
        Me.Fps달력.RowCount = 6
        Me.Fps달력.AutoUpdateNotes = True
        Me.Fps달력.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fps달력.ColumnHeader.DefaultStyle.Locked = False
        Me.Fps달력.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.Fps달력.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fps달력.Columns.Get(0).Width = 25.0!
        Me.Fps달력.Columns.Get(1).Width = 25.0!
        Me.Fps달력.Columns.Get(2).Width = 25.0!
        Me.Fps달력.Columns.Get(3).Width = 25.0!
        Me.Fps달력.Columns.Get(4).Width = 25.0!
        Me.Fps달력.Columns.Get(5).Width = 25.0!
        Me.Fps달력.Columns.Get(6).Width = 25.0!
        Me.Fps달력.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fps달력.DefaultStyle.Locked = False
        Me.Fps달력.DefaultStyle.Parent = "DataAreaDefault"
        Me.Fps달력.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fps달력.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.Fps달력.RowHeader.Columns.Default.Resizable = False
        Me.Fps달력.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fps달력.RowHeader.DefaultStyle.Locked = False
        Me.Fps달력.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.Fps달력.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fps달력.RowHeader.Visible = False
        Me.Fps달력.Rows.Get(0).Height = 17.0!
        Me.Fps달력.Rows.Get(1).Height = 17.0!
        Me.Fps달력.Rows.Get(2).Height = 17.0!
        Me.Fps달력.Rows.Get(3).Height = 17.0!
        Me.Fps달력.Rows.Get(4).Height = 17.0!
        Me.Fps달력.Rows.Get(5).Height = 17.0!
        Me.Fps달력.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = "sheet, Sheet1, Row 0, Column 0"
        Me.Fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.BackColor = System.Drawing.Color.Transparent
        Me.Fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp.Location = New System.Drawing.Point(3, 247)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps})
        Me.Fp.Size = New System.Drawing.Size(180, 56)
        Me.Fp.TabIndex = 173
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        Me.Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps
        '
        Me.fps.Reset()
        Me.fps.SheetName = "Sheet1"
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps.ColumnCount = 2
        Me.fps.RowCount = 10
        Me.fps.AutoUpdateNotes = True
        Me.fps.ColumnHeader.Visible = False
        Me.fps.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.fps.DefaultStyle.Locked = False
        Me.fps.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps.RowHeader.Columns.Default.Resizable = False
        Me.fps.RowHeader.Visible = False
        Me.fps.Rows.Default.Height = 17.0!
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt메뉴
        '
        Me.bt메뉴.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt메뉴.BackColor = System.Drawing.Color.Transparent
        Me.bt메뉴.Image = CType(resources.GetObject("bt메뉴.Image"), System.Drawing.Image)
        Me.bt메뉴.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.bt메뉴.Location = New System.Drawing.Point(158, 50)
        Me.bt메뉴.Name = "bt메뉴"
        Me.bt메뉴.Size = New System.Drawing.Size(24, 24)
        Me.bt메뉴.TabIndex = 183
        Me.bt메뉴.TabStop = False
        Me.bt메뉴.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt메뉴, "주메뉴(Ctrl+M)")
        Me.bt메뉴.UseVisualStyleBackColor = False
        '
        'lb현재기온
        '
        Me.lb현재기온.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb현재기온.BackColor = System.Drawing.Color.Transparent
        Me.lb현재기온.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lb현재기온.ForeColor = System.Drawing.Color.Black
        Me.lb현재기온.Location = New System.Drawing.Point(108, 203)
        Me.lb현재기온.Name = "lb현재기온"
        Me.lb현재기온.Size = New System.Drawing.Size(50, 21)
        Me.lb현재기온.TabIndex = 21
        Me.lb현재기온.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt오늘로
        '
        Me.bt오늘로.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt오늘로.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt오늘로.Image = CType(resources.GetObject("bt오늘로.Image"), System.Drawing.Image)
        Me.bt오늘로.Location = New System.Drawing.Point(116, 50)
        Me.bt오늘로.Name = "bt오늘로"
        Me.bt오늘로.Size = New System.Drawing.Size(23, 24)
        Me.bt오늘로.TabIndex = 182
        Me.ToolTip1.SetToolTip(Me.bt오늘로, "오늘(Today)가기 Ctrl+T")
        Me.bt오늘로.UseVisualStyleBackColor = True
        '
        'lb요일
        '
        Me.lb요일.AutoSize = True
        Me.lb요일.BackColor = System.Drawing.Color.Transparent
        Me.lb요일.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb요일.ForeColor = System.Drawing.Color.Black
        Me.lb요일.Location = New System.Drawing.Point(49, 206)
        Me.lb요일.Name = "lb요일"
        Me.lb요일.Size = New System.Drawing.Size(31, 17)
        Me.lb요일.TabIndex = 179
        Me.lb요일.Text = "수요일"
        '
        'lb음력
        '
        Me.lb음력.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb음력.BackColor = System.Drawing.Color.Transparent
        Me.lb음력.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb음력.ForeColor = System.Drawing.Color.DimGray
        Me.lb음력.Location = New System.Drawing.Point(87, 229)
        Me.lb음력.Name = "lb음력"
        Me.lb음력.Size = New System.Drawing.Size(100, 15)
        Me.lb음력.TabIndex = 172
        Me.lb음력.Text = "2006년 01월 18일"
        Me.lb음력.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb오늘날짜
        '
        Me.lb오늘날짜.AutoSize = True
        Me.lb오늘날짜.BackColor = System.Drawing.Color.Transparent
        Me.lb오늘날짜.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb오늘날짜.ForeColor = System.Drawing.Color.Black
        Me.lb오늘날짜.Location = New System.Drawing.Point(3, 203)
        Me.lb오늘날짜.Name = "lb오늘날짜"
        Me.lb오늘날짜.Size = New System.Drawing.Size(50, 21)
        Me.lb오늘날짜.TabIndex = 178
        Me.lb오늘날짜.Text = "15"
        '
        'bt다음달
        '
        Me.bt다음달.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt다음달.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt다음달.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt다음달.Location = New System.Drawing.Point(139, 50)
        Me.bt다음달.Name = "bt다음달"
        Me.bt다음달.Size = New System.Drawing.Size(19, 24)
        Me.bt다음달.TabIndex = 177
        Me.bt다음달.Text = "▶"
        Me.ToolTip1.SetToolTip(Me.bt다음달, "다음달로 달력 이동")
        Me.bt다음달.UseVisualStyleBackColor = True
        '
        'dt1
        '
        Me.dt1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarFont = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.WhiteSmoke
        Me.dt1.CalendarTitleBackColor = System.Drawing.Color.WhiteSmoke
        Me.dt1.CustomFormat = "yyyy-MM-dd"
        Me.dt1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(24, 50)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(91, 23)
        Me.dt1.TabIndex = 175
        '
        'lb기념일
        '
        Me.lb기념일.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb기념일.AutoSize = True
        Me.lb기념일.BackColor = System.Drawing.Color.Transparent
        Me.lb기념일.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb기념일.ForeColor = System.Drawing.Color.Black
        Me.lb기념일.Location = New System.Drawing.Point(3, 228)
        Me.lb기념일.Name = "lb기념일"
        Me.lb기념일.Size = New System.Drawing.Size(43, 15)
        Me.lb기념일.TabIndex = 23
        Me.lb기념일.Text = "기념일"
        '
        'pn내비
        '
        Me.pn내비.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pn내비.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pn내비.Controls.Add(Me.pn즐겨찾기)
        Me.pn내비.Controls.Add(Me.pn일정)
        Me.pn내비.Dock = System.Windows.Forms.DockStyle.Left
        Me.pn내비.Location = New System.Drawing.Point(0, 0)
        Me.pn내비.MaximumSize = New System.Drawing.Size(250, 0)
        Me.pn내비.MinimumSize = New System.Drawing.Size(188, 0)
        Me.pn내비.Name = "pn내비"
        Me.pn내비.Size = New System.Drawing.Size(188, 552)
        Me.pn내비.TabIndex = 0
        '
        'pn즐겨찾기
        '
        Me.pn즐겨찾기.BackColor = System.Drawing.Color.Transparent
        Me.pn즐겨찾기.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn즐겨찾기.Controls.Add(Me.lb25년전통)
        Me.pn즐겨찾기.Controls.Add(Me.fp즐겨찾기)
        Me.pn즐겨찾기.Controls.Add(Me.pn즐겨찾기하단광고)
        Me.pn즐겨찾기.Controls.Add(Me.bt즐겨찾기쇼핑몰)
        Me.pn즐겨찾기.Controls.Add(Me.bt즐겨찾기충전)
        Me.pn즐겨찾기.Controls.Add(Me.lb즐겨찾기)
        Me.pn즐겨찾기.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn즐겨찾기.Location = New System.Drawing.Point(0, 361)
        Me.pn즐겨찾기.Name = "pn즐겨찾기"
        Me.pn즐겨찾기.Size = New System.Drawing.Size(188, 191)
        Me.pn즐겨찾기.TabIndex = 195
        '
        'lb25년전통
        '
        Me.lb25년전통.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb25년전통.Location = New System.Drawing.Point(3, 120)
        Me.lb25년전통.Name = "lb25년전통"
        Me.lb25년전통.Size = New System.Drawing.Size(185, 15)
        Me.lb25년전통.TabIndex = 195
        Me.lb25년전통.Text = "25년 전통 한국 기업"
        Me.lb25년전통.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fp즐겨찾기
        '
        Me.fp즐겨찾기.AccessibleDescription = "sheet, Sheet1, Row 0, Column 0"
        Me.fp즐겨찾기.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp즐겨찾기.BackColor = System.Drawing.SystemColors.Control
        Me.fp즐겨찾기.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp즐겨찾기.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fp즐겨찾기.Location = New System.Drawing.Point(3, 29)
        Me.fp즐겨찾기.Name = "fp즐겨찾기"
        Me.fp즐겨찾기.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp즐겨찾기S})
        Me.fp즐겨찾기.Size = New System.Drawing.Size(180, 85)
        Me.fp즐겨찾기.TabIndex = 189
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp즐겨찾기.TextTipAppearance = TipAppearance3
        Me.fp즐겨찾기.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fp즐겨찾기S
        '
        Me.fp즐겨찾기S.Reset()
        Me.fp즐겨찾기S.SheetName = "Sheet1"
        Me.fp즐겨찾기S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fp즐겨찾기S.ColumnCount = 1
        Me.fp즐겨찾기S.RowCount = 1
        Me.fp즐겨찾기S.AutoUpdateNotes = True
        Me.fp즐겨찾기S.ColumnHeader.Visible = False
        Me.fp즐겨찾기S.Columns.Get(0).Width = 193.0!
        Me.fp즐겨찾기S.RowHeader.Columns.Default.Resizable = False
        Me.fp즐겨찾기S.RowHeader.Visible = False
        Me.fp즐겨찾기S.Rows.Default.Height = 17.0!
        Me.fp즐겨찾기S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pn즐겨찾기하단광고
        '
        Me.pn즐겨찾기하단광고.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pn즐겨찾기하단광고.BackgroundImage = CType(resources.GetObject("pn즐겨찾기하단광고.BackgroundImage"), System.Drawing.Image)
        Me.pn즐겨찾기하단광고.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pn즐겨찾기하단광고.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pn즐겨찾기하단광고.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pn즐겨찾기하단광고.Location = New System.Drawing.Point(0, 135)
        Me.pn즐겨찾기하단광고.Name = "pn즐겨찾기하단광고"
        Me.pn즐겨찾기하단광고.Size = New System.Drawing.Size(186, 54)
        Me.pn즐겨찾기하단광고.TabIndex = 195
        '
        'bt즐겨찾기쇼핑몰
        '
        Me.bt즐겨찾기쇼핑몰.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt즐겨찾기쇼핑몰.BackColor = System.Drawing.Color.Transparent
        Me.bt즐겨찾기쇼핑몰.BackgroundImage = CType(resources.GetObject("bt즐겨찾기쇼핑몰.BackgroundImage"), System.Drawing.Image)
        Me.bt즐겨찾기쇼핑몰.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt즐겨찾기쇼핑몰.FlatAppearance.BorderSize = 0
        Me.bt즐겨찾기쇼핑몰.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt즐겨찾기쇼핑몰.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt즐겨찾기쇼핑몰.Location = New System.Drawing.Point(135, 5)
        Me.bt즐겨찾기쇼핑몰.Name = "bt즐겨찾기쇼핑몰"
        Me.bt즐겨찾기쇼핑몰.Size = New System.Drawing.Size(20, 20)
        Me.bt즐겨찾기쇼핑몰.TabIndex = 190
        Me.bt즐겨찾기쇼핑몰.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt즐겨찾기쇼핑몰, "e-뉴스 쇼핑몰로 출발")
        Me.bt즐겨찾기쇼핑몰.UseVisualStyleBackColor = False
        '
        'bt즐겨찾기충전
        '
        Me.bt즐겨찾기충전.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt즐겨찾기충전.BackColor = System.Drawing.Color.Transparent
        Me.bt즐겨찾기충전.BackgroundImage = CType(resources.GetObject("bt즐겨찾기충전.BackgroundImage"), System.Drawing.Image)
        Me.bt즐겨찾기충전.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt즐겨찾기충전.FlatAppearance.BorderSize = 0
        Me.bt즐겨찾기충전.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt즐겨찾기충전.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt즐겨찾기충전.Location = New System.Drawing.Point(161, 5)
        Me.bt즐겨찾기충전.Name = "bt즐겨찾기충전"
        Me.bt즐겨찾기충전.Size = New System.Drawing.Size(20, 20)
        Me.bt즐겨찾기충전.TabIndex = 189
        Me.bt즐겨찾기충전.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt즐겨찾기충전, "e-뉴스 충전소로 출발")
        Me.bt즐겨찾기충전.UseVisualStyleBackColor = False
        '
        'lb즐겨찾기
        '
        Me.lb즐겨찾기.AutoSize = True
        Me.lb즐겨찾기.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb즐겨찾기.ForeColor = System.Drawing.Color.Black
        Me.lb즐겨찾기.Location = New System.Drawing.Point(5, 4)
        Me.lb즐겨찾기.Name = "lb즐겨찾기"
        Me.lb즐겨찾기.Size = New System.Drawing.Size(69, 20)
        Me.lb즐겨찾기.TabIndex = 189
        Me.lb즐겨찾기.Text = "즐겨찾기"
        '
        'pn일정
        '
        Me.pn일정.BackColor = System.Drawing.Color.Transparent
        Me.pn일정.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn일정.Controls.Add(Me.lb기념일)
        Me.pn일정.Controls.Add(Me.pb현재날씨)
        Me.pn일정.Controls.Add(Me.Fp달력)
        Me.pn일정.Controls.Add(Me.bt전월)
        Me.pn일정.Controls.Add(Me.bt오늘로)
        Me.pn일정.Controls.Add(Me.lb요일)
        Me.pn일정.Controls.Add(Me.lb현재기온)
        Me.pn일정.Controls.Add(Me.dt1)
        Me.pn일정.Controls.Add(Me.tb메모)
        Me.pn일정.Controls.Add(Me.bt메뉴)
        Me.pn일정.Controls.Add(Me.bt다음달)
        Me.pn일정.Controls.Add(Me.lb오늘날짜)
        Me.pn일정.Controls.Add(Me.Fp)
        Me.pn일정.Controls.Add(Me.lb사용회사)
        Me.pn일정.Controls.Add(Me.lb음력)
        Me.pn일정.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn일정.Location = New System.Drawing.Point(0, 0)
        Me.pn일정.Name = "pn일정"
        Me.pn일정.Size = New System.Drawing.Size(188, 361)
        Me.pn일정.TabIndex = 187
        '
        'pb현재날씨
        '
        Me.pb현재날씨.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb현재날씨.BackColor = System.Drawing.Color.Transparent
        Me.pb현재날씨.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pb현재날씨.Location = New System.Drawing.Point(155, 201)
        Me.pb현재날씨.Name = "pb현재날씨"
        Me.pb현재날씨.Size = New System.Drawing.Size(31, 28)
        Me.pb현재날씨.TabIndex = 195
        Me.pb현재날씨.TabStop = False
        '
        'lb사용회사
        '
        Me.lb사용회사.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb사용회사.BackColor = System.Drawing.Color.Transparent
        Me.lb사용회사.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb사용회사.Location = New System.Drawing.Point(0, 0)
        Me.lb사용회사.Name = "lb사용회사"
        Me.lb사용회사.Size = New System.Drawing.Size(186, 47)
        Me.lb사용회사.TabIndex = 196
        Me.lb사용회사.Text = "사업장 : (주)예시정보"
        Me.lb사용회사.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(188, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 552)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'pn로고
        '
        Me.pn로고.Controls.Add(Me.web우하단배너)
        Me.pn로고.Controls.Add(Me.pb제품)
        Me.pn로고.Controls.Add(Me.bt즐겨찾기이동끝)
        Me.pn로고.Controls.Add(Me.Fp환율pn)
        Me.pn로고.Controls.Add(Me.bt날씨주간pn)
        Me.pn로고.Controls.Add(Me.bt날씨pn)
        Me.pn로고.Controls.Add(Me.lb경고2)
        Me.pn로고.Controls.Add(Me.lb경고1)
        Me.pn로고.Controls.Add(Me.LinkLabel5)
        Me.pn로고.Controls.Add(Me.LinkLabel4)
        Me.pn로고.Controls.Add(Me.LinkLabel3)
        Me.pn로고.Controls.Add(Me.LinkLabel2)
        Me.pn로고.Controls.Add(Me.LinkLabel1)
        Me.pn로고.Controls.Add(Me.lb데모)
        Me.pn로고.Controls.Add(Me.pb메인)
        Me.pn로고.Controls.Add(Me.bt더미)
        Me.pn로고.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn로고.Location = New System.Drawing.Point(192, 0)
        Me.pn로고.Name = "pn로고"
        Me.pn로고.Size = New System.Drawing.Size(1134, 552)
        Me.pn로고.TabIndex = 2
        '
        'web우하단배너
        '
        Me.web우하단배너.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.web우하단배너.IsWebBrowserContextMenuEnabled = False
        Me.web우하단배너.Location = New System.Drawing.Point(885, 472)
        Me.web우하단배너.MinimumSize = New System.Drawing.Size(20, 20)
        Me.web우하단배너.Name = "web우하단배너"
        Me.web우하단배너.ScrollBarsEnabled = False
        Me.web우하단배너.Size = New System.Drawing.Size(248, 80)
        Me.web우하단배너.TabIndex = 195
        Me.web우하단배너.Visible = False
        '
        'pb제품
        '
        Me.pb제품.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb제품.Image = CType(resources.GetObject("pb제품.Image"), System.Drawing.Image)
        Me.pb제품.Location = New System.Drawing.Point(886, 472)
        Me.pb제품.Name = "pb제품"
        Me.pb제품.Size = New System.Drawing.Size(248, 80)
        Me.pb제품.TabIndex = 26
        Me.pb제품.TabStop = False
        Me.pb제품.Visible = False
        '
        'bt즐겨찾기이동끝
        '
        Me.bt즐겨찾기이동끝.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt즐겨찾기이동끝.BackColor = System.Drawing.Color.Blue
        Me.bt즐겨찾기이동끝.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt즐겨찾기이동끝.ForeColor = System.Drawing.Color.White
        Me.bt즐겨찾기이동끝.Location = New System.Drawing.Point(877, 462)
        Me.bt즐겨찾기이동끝.Name = "bt즐겨찾기이동끝"
        Me.bt즐겨찾기이동끝.Size = New System.Drawing.Size(263, 90)
        Me.bt즐겨찾기이동끝.TabIndex = 35
        Me.bt즐겨찾기이동끝.Text = "☎ 즐겨찾기 틈새 배너광고신청" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       : ☎ 000-000-0000 [예시정보]"
        Me.bt즐겨찾기이동끝.UseVisualStyleBackColor = False
        Me.bt즐겨찾기이동끝.Visible = False
        '
        'Fp환율pn
        '
        Me.Fp환율pn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp환율pn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp환율pn.Controls.Add(Me.bt환율위젯닫기)
        Me.Fp환율pn.Controls.Add(Me.Fp환율)
        Me.Fp환율pn.Location = New System.Drawing.Point(885, 233)
        Me.Fp환율pn.Name = "Fp환율pn"
        Me.Fp환율pn.Size = New System.Drawing.Size(252, 204)
        Me.Fp환율pn.TabIndex = 194
        '
        'bt환율위젯닫기
        '
        Me.bt환율위젯닫기.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt환율위젯닫기.BackgroundImage = My.Resources.Resources.delete16
        Me.bt환율위젯닫기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt환율위젯닫기.FlatAppearance.BorderSize = 0
        Me.bt환율위젯닫기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt환율위젯닫기.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt환율위젯닫기.ForeColor = System.Drawing.Color.Gray
        Me.bt환율위젯닫기.Location = New System.Drawing.Point(232, 3)
        Me.bt환율위젯닫기.Name = "bt환율위젯닫기"
        Me.bt환율위젯닫기.Size = New System.Drawing.Size(18, 18)
        Me.bt환율위젯닫기.TabIndex = 190
        Me.bt환율위젯닫기.TabStop = False
        Me.bt환율위젯닫기.UseVisualStyleBackColor = False
        '
        'Fp환율
        '
        Me.Fp환율.AccessibleDescription = "sheet, Sheet1, Row 0, Column 0"
        Me.Fp환율.BackColor = System.Drawing.Color.Transparent
        Me.Fp환율.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fp환율.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fp환율.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp환율.Location = New System.Drawing.Point(0, 0)
        Me.Fp환율.Name = "Fp환율"
        Me.Fp환율.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp환율S})
        Me.Fp환율.Size = New System.Drawing.Size(250, 202)
        Me.Fp환율.TabIndex = 189
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp환율.TextTipAppearance = TipAppearance4
        Me.Fp환율.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'Fp환율S
        '
        Me.Fp환율S.Reset()
        Me.Fp환율S.SheetName = "Sheet1"
        Me.Fp환율S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp환율S.ColumnCount = 7
        Me.Fp환율S.RowCount = 10
        Me.Fp환율S.AutoUpdateNotes = True
        Me.Fp환율S.ColumnHeader.Cells.Get(0, 0).Value = "통화명"
        Me.Fp환율S.ColumnHeader.Cells.Get(0, 1).Value = "매입"
        Me.Fp환율S.ColumnHeader.Cells.Get(0, 2).Value = "매도"
        Me.Fp환율S.ColumnHeader.Cells.Get(0, 3).Value = "송금보냄"
        Me.Fp환율S.ColumnHeader.Cells.Get(0, 4).Value = "송금받음"
        Me.Fp환율S.ColumnHeader.Cells.Get(0, 5).Value = "AUD"
        Me.Fp환율S.ColumnHeader.Cells.Get(0, 6).Value = "CAD"
        Me.Fp환율S.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Fp환율S.ColumnHeader.DefaultStyle.Locked = False
        Me.Fp환율S.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.Fp환율S.Columns.Get(0).Label = "통화명"
        Me.Fp환율S.Columns.Get(0).Width = 104.0!
        Me.Fp환율S.Columns.Get(1).Label = "매입"
        Me.Fp환율S.Columns.Get(1).Width = 49.0!
        Me.Fp환율S.Columns.Get(2).Label = "매도"
        Me.Fp환율S.Columns.Get(2).Width = 49.0!
        Me.Fp환율S.Columns.Get(3).Label = "송금보냄"
        Me.Fp환율S.Columns.Get(3).Width = 49.0!
        Me.Fp환율S.Columns.Get(4).Label = "송금받음"
        Me.Fp환율S.Columns.Get(4).Width = 49.0!
        Me.Fp환율S.Columns.Get(5).Label = "AUD"
        Me.Fp환율S.Columns.Get(5).Width = 49.0!
        Me.Fp환율S.Columns.Get(6).Label = "CAD"
        Me.Fp환율S.Columns.Get(6).Width = 49.0!
        Me.Fp환율S.DefaultStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Fp환율S.DefaultStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp환율S.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp환율S.DefaultStyle.Locked = False
        Me.Fp환율S.DefaultStyle.Parent = "DataAreaDefault"
        Me.Fp환율S.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp환율S.FrozenRowCount = 2
        Me.Fp환율S.RowHeader.Columns.Default.Resizable = False
        Me.Fp환율S.RowHeader.Visible = False
        Me.Fp환율S.Rows.Default.Height = 17.0!
        Me.Fp환율S.Rows.Get(0).Height = 15.0!
        Me.Fp환율S.Rows.Get(1).Height = 15.0!
        Me.Fp환율S.Rows.Get(2).Height = 15.0!
        Me.Fp환율S.Rows.Get(3).Height = 15.0!
        Me.Fp환율S.Rows.Get(4).Height = 15.0!
        Me.Fp환율S.Rows.Get(5).Height = 15.0!
        Me.Fp환율S.Rows.Get(6).Height = 15.0!
        Me.Fp환율S.Rows.Get(7).Height = 15.0!
        Me.Fp환율S.Rows.Get(8).Height = 15.0!
        Me.Fp환율S.Rows.Get(9).Height = 15.0!
        Me.Fp환율S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Fp환율.SetViewportTopRow(0, 2)
        Me.Fp환율.SetActiveViewport(-1, 0)
        '
        'bt날씨주간pn
        '
        Me.bt날씨주간pn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt날씨주간pn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt날씨주간pn.Controls.Add(Me.bt날씨위젯닫기)
        Me.bt날씨주간pn.Controls.Add(Me.cb지역)
        Me.bt날씨주간pn.Controls.Add(Me.pn오늘내일)
        Me.bt날씨주간pn.Controls.Add(Me.bt날씨주간)
        Me.bt날씨주간pn.Location = New System.Drawing.Point(885, 40)
        Me.bt날씨주간pn.Name = "bt날씨주간pn"
        Me.bt날씨주간pn.Size = New System.Drawing.Size(252, 190)
        Me.bt날씨주간pn.TabIndex = 193
        '
        'bt날씨위젯닫기
        '
        Me.bt날씨위젯닫기.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt날씨위젯닫기.BackgroundImage = My.Resources.Resources.delete16
        Me.bt날씨위젯닫기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt날씨위젯닫기.FlatAppearance.BorderSize = 0
        Me.bt날씨위젯닫기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt날씨위젯닫기.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt날씨위젯닫기.ForeColor = System.Drawing.Color.Gray
        Me.bt날씨위젯닫기.Location = New System.Drawing.Point(232, 172)
        Me.bt날씨위젯닫기.Name = "bt날씨위젯닫기"
        Me.bt날씨위젯닫기.Size = New System.Drawing.Size(18, 18)
        Me.bt날씨위젯닫기.TabIndex = 189
        Me.bt날씨위젯닫기.TabStop = False
        Me.bt날씨위젯닫기.UseVisualStyleBackColor = False
        '
        'cb지역
        '
        Me.cb지역.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb지역.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb지역.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb지역.Items.AddRange(New Object() {"   "})
        Me.cb지역.Location = New System.Drawing.Point(1, 167)
        Me.cb지역.Name = "cb지역"
        Me.cb지역.Size = New System.Drawing.Size(60, 20)
        Me.cb지역.TabIndex = 186
        Me.cb지역.TabStop = False
        '
        'pn오늘내일
        '
        Me.pn오늘내일.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pn오늘내일.Controls.Add(Me.pbx날씨)
        Me.pn오늘내일.Location = New System.Drawing.Point(0, 0)
        Me.pn오늘내일.Name = "pn오늘내일"
        Me.pn오늘내일.Size = New System.Drawing.Size(247, 173)
        Me.pn오늘내일.TabIndex = 190
        '
        'pbx날씨
        '
        Me.pbx날씨.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbx날씨.Location = New System.Drawing.Point(0, 0)
        Me.pbx날씨.Name = "pbx날씨"
        Me.pbx날씨.Size = New System.Drawing.Size(247, 173)
        Me.pbx날씨.TabIndex = 0
        Me.pbx날씨.TabStop = False
        '
        'bt날씨주간
        '
        Me.bt날씨주간.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt날씨주간.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bt날씨주간.FlatAppearance.BorderSize = 0
        Me.bt날씨주간.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt날씨주간.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.bt날씨주간.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.bt날씨주간.Location = New System.Drawing.Point(0, 0)
        Me.bt날씨주간.Name = "bt날씨주간"
        Me.bt날씨주간.Size = New System.Drawing.Size(250, 188)
        Me.bt날씨주간.TabIndex = 188
        Me.bt날씨주간.Text = "Button13"
        Me.bt날씨주간.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt날씨주간.UseVisualStyleBackColor = False
        '
        'bt날씨pn
        '
        Me.bt날씨pn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt날씨pn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt날씨pn.Controls.Add(Me.bt날씨)
        Me.bt날씨pn.Location = New System.Drawing.Point(885, 3)
        Me.bt날씨pn.Name = "bt날씨pn"
        Me.bt날씨pn.Size = New System.Drawing.Size(252, 38)
        Me.bt날씨pn.TabIndex = 192
        '
        'bt날씨
        '
        Me.bt날씨.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt날씨.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt날씨.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bt날씨.FlatAppearance.BorderSize = 0
        Me.bt날씨.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt날씨.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt날씨.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt날씨.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.bt날씨.Location = New System.Drawing.Point(0, 0)
        Me.bt날씨.Name = "bt날씨"
        Me.bt날씨.Size = New System.Drawing.Size(250, 36)
        Me.bt날씨.TabIndex = 185
        Me.bt날씨.Text = "날짜를 클릭하면, 주간 날씨가 나타납니다."
        Me.bt날씨.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt날씨.UseVisualStyleBackColor = False
        '
        'lb경고2
        '
        Me.lb경고2.AutoSize = True
        Me.lb경고2.BackColor = System.Drawing.Color.Transparent
        Me.lb경고2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb경고2.ForeColor = System.Drawing.Color.DarkOrange
        Me.lb경고2.Location = New System.Drawing.Point(30, 35)
        Me.lb경고2.Name = "lb경고2"
        Me.lb경고2.Size = New System.Drawing.Size(51, 16)
        Me.lb경고2.TabIndex = 191
        Me.lb경고2.Text = "경고2"
        '
        'lb경고1
        '
        Me.lb경고1.AutoSize = True
        Me.lb경고1.BackColor = System.Drawing.Color.Transparent
        Me.lb경고1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb경고1.ForeColor = System.Drawing.Color.DarkOrange
        Me.lb경고1.Location = New System.Drawing.Point(30, 15)
        Me.lb경고1.Name = "lb경고1"
        Me.lb경고1.Size = New System.Drawing.Size(51, 16)
        Me.lb경고1.TabIndex = 190
        Me.lb경고1.Text = "경고1"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel5.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel5.LinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel5.Location = New System.Drawing.Point(347, 531)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(43, 13)
        Me.LinkLabel5.TabIndex = 27
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "♠ 더보기.."
        Me.LinkLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LinkLabel5.Visible = False
        '
        'LinkLabel4
        '
        Me.LinkLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel4.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel4.Location = New System.Drawing.Point(0, 531)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(336, 12)
        Me.LinkLabel4.TabIndex = 4
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "● 가나외국어교실 - 000-0000-0000,000-0000-0000"
        Me.LinkLabel4.Visible = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel3.Location = New System.Drawing.Point(0, 514)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(379, 17)
        Me.LinkLabel3.TabIndex = 3
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "● 예시경비 - 000-0000-0000, 000-000-0000"
        Me.LinkLabel3.Visible = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel2.Location = New System.Drawing.Point(0, 497)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(379, 17)
        Me.LinkLabel2.TabIndex = 2
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "● 예시공인중개사 - 000-000-0000, 000-000-0000"
        Me.LinkLabel2.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.Image = CType(resources.GetObject("LinkLabel1.Image"), System.Drawing.Image)
        Me.LinkLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.Location = New System.Drawing.Point(0, 480)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(379, 17)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "● KT-골드참 e-뉴스 사용자 - 가입문의 : 000-000-0000"
        Me.LinkLabel1.Visible = False
        '
        'lb데모
        '
        Me.lb데모.AutoSize = True
        Me.lb데모.BackColor = System.Drawing.Color.Transparent
        Me.lb데모.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb데모.ForeColor = System.Drawing.Color.DarkOrange
        Me.lb데모.Location = New System.Drawing.Point(23, 8)
        Me.lb데모.Name = "lb데모"
        Me.lb데모.Size = New System.Drawing.Size(472, 16)
        Me.lb데모.TabIndex = 25
        Me.lb데모.Text = "알림사항 : 시간내서 재방문합니다. 얼마나 바뀌었을까요? Ctrl+F9 예언돌리기"
        '
        'pb메인
        '
        Me.pb메인.ContextMenu = Me.ct바탕화면메뉴
        Me.pb메인.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pb메인.Image = CType(resources.GetObject("pb메인.Image"), System.Drawing.Image)
        Me.pb메인.Location = New System.Drawing.Point(0, 0)
        Me.pb메인.Name = "pb메인"
        Me.pb메인.Size = New System.Drawing.Size(1134, 552)
        Me.pb메인.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb메인.TabIndex = 23
        Me.pb메인.TabStop = False
        '
        'ct바탕화면메뉴
        '
        Me.ct바탕화면메뉴.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm초보가이드, Me.ctm전자계산서안내, Me.ctm즐겨찾기도움말, Me.MenuItem1, Me.ctm즐겨찾기메뉴표시, Me.ctm즐겨찾기고정, Me.MenuItem7, Me.ctm즐겨찾기아이콘표시, Me.ctm즐겨찾기아이콘1개삭제, Me.ctm즐겨찾기아이콘이름변경, Me.ctm즐겨찾기메뉴이동드래그, Me.ctm즐겨찾기아이콘폰트검정색바탕, Me.ctm즐겨찾기아이콘폰트흰색바탕, Me.ctm즐겨찾기아이콘제목바탕색불투명, Me.MenuItem4, Me.ctm날씨정보표시, Me.ctm환율정보표시, Me.MenuItem5, Me.ctm메뉴스타일_표준메뉴MDI, Me.ctm메뉴스타일_표준메뉴넓은독립창, Me.ctm메뉴스타일_간편메뉴, Me.MenuItem8, Me.ctm추억의아이콘, Me.ctm메인메뉴글씨체, Me.ctm메인메뉴간단표시, Me.ctm바탕색변경, Me.ctm아이콘메뉴, Me.ctm아이콘메뉴필수항목만, Me.ctm메인화면항상보이기, Me.ctm메인화면최대최소화방지, Me.ctm최대화면으로시작, Me.MenuItem2, Me.ctm일정입력, Me.ctm쪽지추가, Me.ctm쪽지관리, Me.MenuItem6, Me.ctm새로고침, Me.ctm취소})
        '
        'ctm초보가이드
        '
        Me.ctm초보가이드.Index = 0
        Me.ctm초보가이드.Text = "초보가이드"
        '
        'ctm전자계산서안내
        '
        Me.ctm전자계산서안내.Index = 1
        Me.ctm전자계산서안내.Text = "☎전자계산서 여부 확인(KT-Gold-1588-9371)"
        '
        'ctm즐겨찾기도움말
        '
        Me.ctm즐겨찾기도움말.Index = 2
        Me.ctm즐겨찾기도움말.Text = "즐겨찾기도움말"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "-"
        '
        'ctm즐겨찾기메뉴표시
        '
        Me.ctm즐겨찾기메뉴표시.Index = 4
        Me.ctm즐겨찾기메뉴표시.Text = "보이기"
        '
        'ctm즐겨찾기고정
        '
        Me.ctm즐겨찾기고정.Index = 5
        Me.ctm즐겨찾기고정.Text = "바탕화면에 고정"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 6
        Me.MenuItem7.Text = "-"
        '
        'ctm즐겨찾기아이콘1개삭제
        '
        Me.ctm즐겨찾기아이콘1개삭제.Index = 8
        Me.ctm즐겨찾기아이콘1개삭제.Text = "아이콘 1개 제거"
        '
        'ctm즐겨찾기아이콘이름변경
        '
        Me.ctm즐겨찾기아이콘이름변경.Index = 9
        Me.ctm즐겨찾기아이콘이름변경.Text = "아이콘 이름변경(이름만)"
        '
        'ctm즐겨찾기메뉴이동드래그
        '
        Me.ctm즐겨찾기메뉴이동드래그.Index = 10
        Me.ctm즐겨찾기메뉴이동드래그.Text = "메뉴이동 : 드래그&끌어놓기"
        Me.ctm즐겨찾기메뉴이동드래그.Visible = False
        '
        'ctm즐겨찾기아이콘폰트검정색바탕
        '
        Me.ctm즐겨찾기아이콘폰트검정색바탕.Index = 11
        Me.ctm즐겨찾기아이콘폰트검정색바탕.Text = "아이콘 이름 검정포스트잇"
        '
        'ctm즐겨찾기아이콘폰트흰색바탕
        '
        Me.ctm즐겨찾기아이콘폰트흰색바탕.Index = 12
        Me.ctm즐겨찾기아이콘폰트흰색바탕.Text = "아이콘 이름 흰색포스트잇"
        '
        'ctm즐겨찾기아이콘제목바탕색불투명
        '
        Me.ctm즐겨찾기아이콘제목바탕색불투명.Index = 13
        Me.ctm즐겨찾기아이콘제목바탕색불투명.Text = "아이콘 이름/배경 불투명화"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 14
        Me.MenuItem4.Text = "-"
        '
        'ctm날씨정보표시
        '
        Me.ctm날씨정보표시.Index = 15
        Me.ctm날씨정보표시.Text = "날씨정보표시"
        '
        'ctm환율정보표시
        '
        Me.ctm환율정보표시.Index = 16
        Me.ctm환율정보표시.Text = "환율정보표시"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 17
        Me.MenuItem5.Text = "-"
        '
        'ctm메뉴스타일_표준메뉴MDI
        '
        Me.ctm메뉴스타일_표준메뉴MDI.Index = 18
        Me.ctm메뉴스타일_표준메뉴MDI.Text = "표준메뉴형 (MDI프로그램)"
        '
        'ctm메뉴스타일_표준메뉴넓은독립창
        '
        Me.ctm메뉴스타일_표준메뉴넓은독립창.Index = 19
        Me.ctm메뉴스타일_표준메뉴넓은독립창.Text = "표준메뉴형 (넓은독립창)"
        '
        'ctm메뉴스타일_간편메뉴
        '
        Me.ctm메뉴스타일_간편메뉴.Index = 20
        Me.ctm메뉴스타일_간편메뉴.Text = "간편메뉴 (버튼_신/구별경영정보팀)"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 21
        Me.MenuItem8.Text = "바탕화면 아이콘모양/글씨체/배경색"
        '
        'ctm추억의아이콘
        '
        Me.ctm추억의아이콘.Index = 22
        Me.ctm추억의아이콘.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm현재아이콘, Me.ctm추억의아이콘2006, Me.ctm추억의아이콘2016})
        Me.ctm추억의아이콘.Text = "아이콘 모양(우버전 5.0/6.0./7.0)"
        '
        'ctm현재아이콘
        '
        Me.ctm현재아이콘.Index = 0
        Me.ctm현재아이콘.Text = "현재아이콘 (버전 8.0/2007~2008)"
        '
        'ctm추억의아이콘2006
        '
        Me.ctm추억의아이콘2006.Index = 1
        Me.ctm추억의아이콘2006.Text = "추억의아이콘 (버전 6.0/20006)"
        '
        'ctm추억의아이콘2016
        '
        Me.ctm추억의아이콘2016.Index = 2
        Me.ctm추억의아이콘2016.Text = "추억의아이콘 (버전 7.0/2008)"
        '
        'ctm메인메뉴글씨체
        '
        Me.ctm메인메뉴글씨체.Index = 23
        Me.ctm메인메뉴글씨체.Text = "바탕화면 글씨체변경"
        '
        'ctm메인메뉴간단표시
        '
        Me.ctm메인메뉴간단표시.Index = 24
        Me.ctm메인메뉴간단표시.Text = "메인메뉴 간단표시"
        '
        'ctm바탕색변경
        '
        Me.ctm바탕색변경.Index = 25
        Me.ctm바탕색변경.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm바탕색변경0, Me.ctm바탕색변경1, Me.ctm바탕색변경2, Me.ctm바탕색변경3})
        Me.ctm바탕색변경.Text = "바탕색변경(적용안됨0!!)"
        '
        'ctm바탕색변경0
        '
        Me.ctm바탕색변경0.Index = 0
        Me.ctm바탕색변경0.Text = "(기본색)직접적용방식"
        '
        'ctm바탕색변경1
        '
        Me.ctm바탕색변경1.Index = 1
        Me.ctm바탕색변경1.Text = "바탕색1"
        '
        'ctm바탕색변경2
        '
        Me.ctm바탕색변경2.Index = 2
        Me.ctm바탕색변경2.Text = "바탕색2"
        '
        'ctm바탕색변경3
        '
        Me.ctm바탕색변경3.Index = 3
        Me.ctm바탕색변경3.Text = "바탕색3(일명 세콰이어)"
        '
        'ctm아이콘메뉴
        '
        Me.ctm아이콘메뉴.Index = 26
        Me.ctm아이콘메뉴.Text = "아이콘 보이기/숨기기"
        '
        'ctm아이콘메뉴필수항목만
        '
        Me.ctm아이콘메뉴필수항목만.Index = 27
        Me.ctm아이콘메뉴필수항목만.Text = "아이콘 보이기/숨기기 메뉴"
        '
        'ctm메인화면항상보이기
        '
        Me.ctm메인화면항상보이기.Index = 28
        Me.ctm메인화면항상보이기.Text = "메인화면 최상위특권(항상보이기)"
        '
        'ctm메인화면최대최소화방지
        '
        Me.ctm메인화면최대최소화방지.Index = 29
        Me.ctm메인화면최대최소화방지.Text = "메인화면 최대/최소화 방지"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 31
        Me.MenuItem2.Text = "메인화면 특수모드 기능."
        '
        'ctm일정입력
        '
        Me.ctm일정입력.Index = 32
        Me.ctm일정입력.Text = "일정전달사항(임시기능)"
        '
        'ctm쪽지추가
        '
        Me.ctm쪽지추가.Index = 33
        Me.ctm쪽지추가.Text = "쪽지추가"
        '
        'ctm쪽지관리
        '
        Me.ctm쪽지관리.Index = 34
        Me.ctm쪽지관리.Text = "쪽지관리/즉각주성"
        '
        'ctm새로고침
        '
        Me.ctm새로고침.Index = 36
        Me.ctm새로고침.Text = "새로고침"
        '
        'ctm취소
        '
        Me.ctm취소.Index = 37
        Me.ctm취소.Text = "취소"
        '
        'bt더미
        '
        Me.bt더미.Location = New System.Drawing.Point(948, 518)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(25, 17)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = "더미"
        Me.bt더미.UseVisualStyleBackColor = True
        '
        'ctm날씨지역선택표시
        '
        Me.ctm날씨지역선택표시.Index = -1
        Me.ctm날씨지역선택표시.Text = ""
        '
        'ctm날씨환율색상변경
        '
        Me.ctm날씨환율색상변경.Index = -1
        Me.ctm날씨환율색상변경.Text = ""
        '
        'ct즐겨찾기제거
        '
        Me.ct즐겨찾기제거.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm즐겨찾기제거, Me.ctm위로이동, Me.ctm아래로이동, Me.ctm맨위로, Me.ctm맨아래로, Me.MenuItem3, Me.ctm즐겨찾기초기화, Me.ctm즐겨찾기기본값, Me.ctm즐겨찾기이동잠금})
        '
        'ctm즐겨찾기제거
        '
        Me.ctm즐겨찾기제거.Index = 0
        Me.ctm즐겨찾기제거.Text = "제거"
        '
        'ctm위로이동
        '
        Me.ctm위로이동.Index = 1
        Me.ctm위로이동.Text = "위로"
        '
        'ctm아래로이동
        '
        Me.ctm아래로이동.Index = 2
        Me.ctm아래로이동.Text = "아래로"
        '
        'ctm맨위로
        '
        Me.ctm맨위로.Index = 3
        Me.ctm맨위로.Text = "맨위로"
        '
        'ctm맨아래로
        '
        Me.ctm맨아래로.Index = 4
        Me.ctm맨아래로.Text = "맨아래로"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 5
        Me.MenuItem3.Text = "-"
        '
        'ctm즐겨찾기초기화
        '
        Me.ctm즐겨찾기초기화.Index = 6
        Me.ctm즐겨찾기초기화.Text = "초기화"
        '
        'ctm즐겨찾기기본값
        '
        Me.ctm즐겨찾기기본값.Index = 7
        Me.ctm즐겨찾기기본값.Text = "기본값"
        '
        'ctm즐겨찾기이동잠금
        '
        Me.ctm즐겨찾기이동잠금.Index = 8
        Me.ctm즐겨찾기이동잠금.Text = "이동잠금"
        '
        'tm_500ms
        '
        Me.tm_500ms.Interval = 500
        '
        'small이미지
        '
        Me.small이미지.ImageStream = CType(resources.GetObject("small이미지.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.small이미지.TransparentColor = System.Drawing.Color.Empty
        Me.small이미지.Images.SetKeyName(0, "")
        Me.small이미지.Images.SetKeyName(1, "")
        Me.small이미지.Images.SetKeyName(2, "")
        Me.small이미지.Images.SetKeyName(3, "")
        Me.small이미지.Images.SetKeyName(4, "")
        Me.small이미지.Images.SetKeyName(5, "")
        Me.small이미지.Images.SetKeyName(6, "")
        Me.small이미지.Images.SetKeyName(7, "")
        Me.small이미지.Images.SetKeyName(8, "")
        Me.small이미지.Images.SetKeyName(9, "")
        '
        'imgs공지
        '
        Me.imgs공지.ImageStream = CType(resources.GetObject("imgs공지.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgs공지.TransparentColor = System.Drawing.Color.Empty
        Me.imgs공지.Images.SetKeyName(0, "Document03.ico")
        Me.imgs공지.Images.SetKeyName(1, "knob_note.bmp")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 10
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.ReshowDelay = 2
        '
        'MainMdi
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1326, 552)
        Me.ControlBox = False
        Me.Controls.Add(Me.pn로고)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.pn내비)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainMdi"
        CType(Me.Fp달력, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fps달력, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn내비.ResumeLayout(False)
        Me.pn즐겨찾기.ResumeLayout(False)
        Me.pn즐겨찾기.PerformLayout()
        CType(Me.fp즐겨찾기, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp즐겨찾기S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn일정.ResumeLayout(False)
        Me.pn일정.PerformLayout()
        CType(Me.pb현재날씨, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn로고.ResumeLayout(False)
        Me.pn로고.PerformLayout()
        CType(Me.pb제품, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fp환율pn.ResumeLayout(False)
        CType(Me.Fp환율, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp환율S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bt날씨주간pn.ResumeLayout(False)
        Me.pn오늘내일.ResumeLayout(False)
        CType(Me.pbx날씨, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bt날씨pn.ResumeLayout(False)
        CType(Me.pb메인, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
