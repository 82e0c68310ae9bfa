Partial Class GitaSuper
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents pn전체 As System.Windows.Forms.Panel
    Friend WithEvents pn품목 As System.Windows.Forms.Panel
    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pn대분류 As System.Windows.Forms.Panel
    Friend WithEvents FpPart As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lstItem As FarPoint.Win.Spread.SheetView
    Friend WithEvents lstPart As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt메뉴바탕색 As System.Windows.Forms.Button
    Friend WithEvents bt프린터지정 As System.Windows.Forms.Button
    Friend WithEvents bt적용 As System.Windows.Forms.Button
    Friend WithEvents btDefault As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm일반양식 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래명세표 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm세금계산서 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm기타 As System.Windows.Forms.MenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents cb아이디 As System.Windows.Forms.ComboBox
    Friend WithEvents ck아이디별 As System.Windows.Forms.CheckBox
    Friend WithEvents bt복사읽기 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctm일반화면색상변경 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm거래처구분색상변경 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm여신한도일괄계산 As System.Windows.Forms.MenuItem
    Friend WithEvents bt계좌조회환경 As System.Windows.Forms.Button
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm원격전송정보 As System.Windows.Forms.MenuItem
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lb검색열지우기 As System.Windows.Forms.Label
    Friend WithEvents ctm원격전송정보2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm약관동의 As System.Windows.Forms.MenuItem
    Friend WithEvents bt붙여넣기 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GitaSuper))
        Me.pn전체 = New System.Windows.Forms.Panel()
        Me.pn품목 = New System.Windows.Forms.Panel()
        Me.FpItem = New FarPoint.Win.Spread.FpSpread()
        Me.lstItem = New FarPoint.Win.Spread.SheetView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pn대분류 = New System.Windows.Forms.Panel()
        Me.FpPart = New FarPoint.Win.Spread.FpSpread()
        Me.lstPart = New FarPoint.Win.Spread.SheetView()
        Me.bt메뉴바탕색 = New System.Windows.Forms.Button()
        Me.bt프린터지정 = New System.Windows.Forms.Button()
        Me.bt적용 = New System.Windows.Forms.Button()
        Me.btDefault = New System.Windows.Forms.Button()
        Me.bt확인 = New System.Windows.Forms.Button()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.ctm일반양식 = New System.Windows.Forms.MenuItem()
        Me.ctm거래명세표 = New System.Windows.Forms.MenuItem()
        Me.ctm세금계산서 = New System.Windows.Forms.MenuItem()
        Me.ctm기타 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.ctm원격전송정보 = New System.Windows.Forms.MenuItem()
        Me.ctm원격전송정보2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.ctm여신한도일괄계산 = New System.Windows.Forms.MenuItem()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.cb아이디 = New System.Windows.Forms.ComboBox()
        Me.ck아이디별 = New System.Windows.Forms.CheckBox()
        Me.bt복사읽기 = New System.Windows.Forms.Button()
        Me.bt붙여넣기 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctm일반화면색상변경 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm거래처구분색상변경 = New System.Windows.Forms.ToolStripMenuItem()
        Me.bt계좌조회환경 = New System.Windows.Forms.Button()
        Me.tb검색 = New System.Windows.Forms.TextBox()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lb검색열지우기 = New System.Windows.Forms.Label()
        Me.ctm약관동의 = New System.Windows.Forms.MenuItem()
        Me.pn전체.SuspendLayout()
        Me.pn품목.SuspendLayout()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn대분류.SuspendLayout()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pn전체
        '
        Me.pn전체.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pn전체.Controls.Add(Me.pn품목)
        Me.pn전체.Controls.Add(Me.Splitter1)
        Me.pn전체.Controls.Add(Me.pn대분류)
        Me.pn전체.Location = New System.Drawing.Point(0, 0)
        Me.pn전체.Name = "pn전체"
        Me.pn전체.Size = New System.Drawing.Size(739, 356)
        Me.pn전체.TabIndex = 0
        '
        'pn품목
        '
        Me.pn품목.Controls.Add(Me.FpItem)
        Me.pn품목.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn품목.Location = New System.Drawing.Point(203, 0)
        Me.pn품목.Name = "pn품목"
        Me.pn품목.Size = New System.Drawing.Size(536, 356)
        Me.pn품목.TabIndex = 0
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = ""
        Me.FpItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpItem.Location = New System.Drawing.Point(0, 0)
        Me.FpItem.Name = "FpItem"
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstItem})
        Me.FpItem.Size = New System.Drawing.Size(536, 356)
        Me.FpItem.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = TipAppearance1
        '
        'lstItem
        '
        Me.lstItem.Reset()
        Me.lstItem.SheetName = "Sheet1"
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstItem.ColumnCount = 5
        Me.lstItem.RowCount = 10
        Me.lstItem.AutoUpdateNotes = True
        Me.lstItem.ColumnHeader.Cells.Get(0, 0).Value = "순번"
        Me.lstItem.ColumnHeader.Cells.Get(0, 1).Value = "선택사항"
        Me.lstItem.ColumnHeader.Cells.Get(0, 2).Value = "선택사항"
        Me.lstItem.ColumnHeader.Cells.Get(0, 3).Value = "선택사항"
        Me.lstItem.ColumnHeader.Cells.Get(0, 4).Value = "순번"
        Me.lstItem.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Green
        Me.lstItem.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.lstItem.ColumnHeader.DefaultStyle.Locked = False
        Me.lstItem.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        CheckBoxCellType1.TextTrue = "사용안함"
        Me.lstItem.Columns.Get(0).CellType = CheckBoxCellType1
        Me.lstItem.Columns.Get(0).Label = "사용안함"
        Me.lstItem.Columns.Get(0).Width = 68.0!
        Me.lstItem.Columns.Get(2).Label = "선택사항"
        Me.lstItem.Columns.Get(2).Width = 70.0!
        Me.lstItem.RowHeader.Columns.Default.Resizable = False
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(200, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 356)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'pn대분류
        '
        Me.pn대분류.Controls.Add(Me.FpPart)
        Me.pn대분류.Dock = System.Windows.Forms.DockStyle.Left
        Me.pn대분류.Location = New System.Drawing.Point(0, 0)
        Me.pn대분류.Name = "pn대분류"
        Me.pn대분류.Size = New System.Drawing.Size(200, 356)
        Me.pn대분류.TabIndex = 1
        '
        'FpPart
        '
        Me.FpPart.AccessibleDescription = ""
        Me.FpPart.BackColor = System.Drawing.SystemColors.Control
        Me.FpPart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpPart.Location = New System.Drawing.Point(0, 0)
        Me.FpPart.Name = "FpPart"
        Me.FpPart.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstPart})
        Me.FpPart.Size = New System.Drawing.Size(200, 356)
        Me.FpPart.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpPart.TextTipAppearance = TipAppearance2
        '
        'lstPart
        '
        Me.lstPart.Reset()
        Me.lstPart.SheetName = "Sheet1"
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstPart.ColumnCount = 1
        Me.lstPart.RowCount = 11
        Me.lstPart.AutoUpdateNotes = True
        Me.lstPart.Cells.Get(0, 0).Value = "기    본"
        Me.lstPart.Cells.Get(1, 0).Value = "금액단위"
        Me.lstPart.Cells.Get(2, 0).Value = "원화화폐단위"
        Me.lstPart.Cells.Get(3, 0).Value = "수량단위"
        Me.lstPart.Cells.Get(4, 0).Value = "주문"
        Me.lstPart.Cells.Get(5, 0).Value = "재고"
        Me.lstPart.Cells.Get(6, 0).Value = "마감결산"
        Me.lstPart.Cells.Get(7, 0).Value = "가격"
        Me.lstPart.Cells.Get(8, 0).ForeColor = System.Drawing.Color.Blue
        Me.lstPart.Cells.Get(8, 0).Value = "거래처관리"
        Me.lstPart.Cells.Get(9, 0).Value = "온라인주문"
        Me.lstPart.Cells.Get(10, 0).Value = "기타"
        Me.lstPart.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.lstPart.ColumnHeader.Cells.Get(0, 0).Value = "s"
        Me.lstPart.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Green
        Me.lstPart.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.lstPart.ColumnHeader.DefaultStyle.Locked = False
        Me.lstPart.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.lstPart.Columns.Get(0).CellType = TextCellType1
        Me.lstPart.Columns.Get(0).Label = "설정분류"
        Me.lstPart.Columns.Get(0).Width = 312.0!
        Me.lstPart.DefaultStyle.CellType = TextCellType2
        Me.lstPart.DefaultStyle.Locked = False
        Me.lstPart.DefaultStyle.Parent = "DataAreaDefault"
        Me.lstPart.RowHeader.Columns.Default.Resizable = False
        Me.lstPart.RowHeader.Visible = False
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt메뉴바탕색
        '
        Me.bt메뉴바탕색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt메뉴바탕색.BackColor = System.Drawing.Color.Transparent
        Me.bt메뉴바탕색.Location = New System.Drawing.Point(673, 358)
        Me.bt메뉴바탕색.Name = "bt메뉴바탕색"
        Me.bt메뉴바탕색.Size = New System.Drawing.Size(64, 40)
        Me.bt메뉴바탕색.TabIndex = 1
        Me.bt메뉴바탕색.Text = "화면배경"
        Me.bt메뉴바탕색.UseVisualStyleBackColor = False
        '
        'bt프린터지정
        '
        Me.bt프린터지정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt프린터지정.BackColor = System.Drawing.Color.Transparent
        Me.bt프린터지정.Location = New System.Drawing.Point(609, 358)
        Me.bt프린터지정.Name = "bt프린터지정"
        Me.bt프린터지정.Size = New System.Drawing.Size(64, 40)
        Me.bt프린터지정.TabIndex = 1
        Me.bt프린터지정.Text = "출력양식관리"
        Me.bt프린터지정.UseVisualStyleBackColor = False
        '
        'bt적용
        '
        Me.bt적용.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt적용.BackColor = System.Drawing.Color.Transparent
        Me.bt적용.Location = New System.Drawing.Point(609, 399)
        Me.bt적용.Name = "bt적용"
        Me.bt적용.Size = New System.Drawing.Size(64, 40)
        Me.bt적용.TabIndex = 3
        Me.bt적용.Text = "적      용"
        Me.bt적용.UseVisualStyleBackColor = False
        '
        'btDefault
        '
        Me.btDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btDefault.BackColor = System.Drawing.Color.Transparent
        Me.btDefault.Location = New System.Drawing.Point(545, 399)
        Me.btDefault.Name = "btDefault"
        Me.btDefault.Size = New System.Drawing.Size(64, 40)
        Me.btDefault.TabIndex = 2
        Me.btDefault.Text = "Default로" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "모두 되돌리기"
        Me.btDefault.UseVisualStyleBackColor = False
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Location = New System.Drawing.Point(673, 399)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(64, 40)
        Me.bt확인.TabIndex = 4
        Me.bt확인.Text = "확      인"
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm일반양식, Me.ctm거래명세표, Me.ctm세금계산서, Me.ctm기타, Me.MenuItem2, Me.ctm원격전송정보, Me.ctm원격전송정보2, Me.ctm약관동의, Me.MenuItem1, Me.ctm여신한도일괄계산})
        '
        'ctm일반양식
        '
        Me.ctm일반양식.Index = 0
        Me.ctm일반양식.Text = "일반양식 관리"
        '
        'ctm거래명세표
        '
        Me.ctm거래명세표.Index = 1
        Me.ctm거래명세표.Text = "거래명세표 서식 관리"
        '
        'ctm세금계산서
        '
        Me.ctm세금계산서.Index = 2
        Me.ctm세금계산서.Text = "공급받는자용 세금계산서 출력 관리"
        '
        'ctm기타
        '
        Me.ctm기타.Index = 3
        Me.ctm기타.Text = "기타"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.Text = "- 원격전송정보보기"
        '
        'ctm원격전송정보
        '
        Me.ctm원격전송정보.Index = 5
        Me.ctm원격전송정보.Text = "● 원격전송정보"
        '
        'ctm원격전송정보2
        '
        Me.ctm원격전송정보2.Index = 6
        Me.ctm원격전송정보2.Text = "● 원격전송정보"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 8
        Me.MenuItem1.Text = "-"
        '
        'ctm여신한도일괄계산
        '
        Me.ctm여신한도일괄계산.Index = 9
        Me.ctm여신한도일괄계산.Text = "연동자료 업데이트(SQL)"
        '
        'cb아이디
        '
        Me.cb아이디.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb아이디.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb아이디.Enabled = False
        Me.cb아이디.Location = New System.Drawing.Point(8, 370)
        Me.cb아이디.MaxDropDownItems = 20
        Me.cb아이디.Name = "cb아이디"
        Me.cb아이디.Size = New System.Drawing.Size(128, 20)
        Me.cb아이디.TabIndex = 74
        '
        'ck아이디별
        '
        Me.ck아이디별.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck아이디별.Location = New System.Drawing.Point(143, 364)
        Me.ck아이디별.Name = "ck아이디별"
        Me.ck아이디별.Size = New System.Drawing.Size(48, 32)
        Me.ck아이디별.TabIndex = 75
        Me.ck아이디별.Text = "아이디별"
        '
        'bt복사읽기
        '
        Me.bt복사읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt복사읽기.BackColor = System.Drawing.Color.Transparent
        Me.bt복사읽기.Location = New System.Drawing.Point(8, 399)
        Me.bt복사읽기.Name = "bt복사읽기"
        Me.bt복사읽기.Size = New System.Drawing.Size(64, 40)
        Me.bt복사읽기.TabIndex = 76
        Me.bt복사읽기.Text = "원본ID " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "자료읽기"
        Me.bt복사읽기.UseVisualStyleBackColor = False
        Me.bt복사읽기.Visible = False
        '
        'bt붙여넣기
        '
        Me.bt붙여넣기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt붙여넣기.BackColor = System.Drawing.Color.Transparent
        Me.bt붙여넣기.Location = New System.Drawing.Point(72, 399)
        Me.bt붙여넣기.Name = "bt붙여넣기"
        Me.bt붙여넣기.Size = New System.Drawing.Size(64, 40)
        Me.bt붙여넣기.TabIndex = 77
        Me.bt붙여넣기.Text = "지정ID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "붙여넣기"
        Me.bt붙여넣기.UseVisualStyleBackColor = False
        Me.bt붙여넣기.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm일반화면색상변경, Me.ctm거래처구분색상변경})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(201, 48)
        '
        'ctm일반화면색상변경
        '
        Me.ctm일반화면색상변경.Name = "ctm일반화면색상변경"
        Me.ctm일반화면색상변경.Size = New System.Drawing.Size(200, 22)
        Me.ctm일반화면색상변경.Text = "일반화면색상변경"
        '
        'ctm거래처구분색상변경
        '
        Me.ctm거래처구분색상변경.Name = "ctm거래처구분색상변경"
        Me.ctm거래처구분색상변경.Size = New System.Drawing.Size(200, 22)
        Me.ctm거래처구분색상변경.Text = "거래처구분설정 색상변경"
        '
        'bt계좌조회환경
        '
        Me.bt계좌조회환경.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt계좌조회환경.BackColor = System.Drawing.Color.Transparent
        Me.bt계좌조회환경.Location = New System.Drawing.Point(545, 358)
        Me.bt계좌조회환경.Name = "bt계좌조회환경"
        Me.bt계좌조회환경.Size = New System.Drawing.Size(64, 40)
        Me.bt계좌조회환경.TabIndex = 78
        Me.bt계좌조회환경.Text = "계좌정보" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "설정"
        Me.bt계좌조회환경.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb검색.BackColor = System.Drawing.SystemColors.Window
        Me.tb검색.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb검색.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(6, 24)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(117, 16)
        Me.tb검색.TabIndex = 92
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Silver
        Me.bt검색.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt검색.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt검색.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt검색.FlatAppearance.BorderSize = 0
        Me.bt검색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt검색.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(127, 19)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(28, 26)
        Me.bt검색.TabIndex = 93
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lb검색열지우기)
        Me.GroupBox1.Controls.Add(Me.tb검색)
        Me.GroupBox1.Controls.Add(Me.bt검색)
        Me.GroupBox1.Location = New System.Drawing.Point(203, 365)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(162, 57)
        Me.GroupBox1.TabIndex = 94
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "항목찾기"
        '
        'lb검색열지우기
        '
        Me.lb검색열지우기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb검색열지우기.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lb검색열지우기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lb검색열지우기.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb검색열지우기.Image = My.Resources.Resources.delete16
        Me.lb검색열지우기.Location = New System.Drawing.Point(107, 24)
        Me.lb검색열지우기.Name = "lb검색열지우기"
        Me.lb검색열지우기.Size = New System.Drawing.Size(16, 16)
        Me.lb검색열지우기.TabIndex = 193
        '
        'ctm약관동의
        '
        Me.ctm약관동의.Index = 7
        Me.ctm약관동의.Text = "약관동의"
        '
        'GitaSuper
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(739, 440)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt계좌조회환경)
        Me.Controls.Add(Me.bt붙여넣기)
        Me.Controls.Add(Me.ck아이디별)
        Me.Controls.Add(Me.bt복사읽기)
        Me.Controls.Add(Me.cb아이디)
        Me.Controls.Add(Me.bt적용)
        Me.Controls.Add(Me.bt메뉴바탕색)
        Me.Controls.Add(Me.bt프린터지정)
        Me.Controls.Add(Me.btDefault)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.pn전체)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(656, 256)
        Me.Name = "GitaSuper"
        Me.Text = "시스템 전체 환경 설정"
        Me.pn전체.ResumeLayout(False)
        Me.pn품목.ResumeLayout(False)
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn대분류.ResumeLayout(False)
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
