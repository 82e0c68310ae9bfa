<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PassLevel
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PassLevel))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.tb아이디추가 = New System.Windows.Forms.TextBox()
        Me.bt아이디추가 = New System.Windows.Forms.Button()
        Me.btID삭제 = New System.Windows.Forms.Button()
        Me.bt모두선택 = New System.Windows.Forms.Button()
        Me.bt모두해제 = New System.Windows.Forms.Button()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.bt확인 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt패스워드삭제 = New System.Windows.Forms.Button()
        Me.bt전표로그초기화 = New System.Windows.Forms.Button()
        Me.bt권한복사 = New System.Windows.Forms.Button()
        Me.bt권한붙여넣기 = New System.Windows.Forms.Button()
        Me.gb지점고정 = New System.Windows.Forms.GroupBox()
        Me.ck지점전체 = New System.Windows.Forms.CheckBox()
        Me.cb지점 = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt웹적용 = New System.Windows.Forms.Button()
        Me.bt메신저 = New System.Windows.Forms.Button()
        Me.bt로그인허용PC지정 = New System.Windows.Forms.Button()
        Me.bt강제종료 = New System.Windows.Forms.Button()
        Me.bt도움말 = New System.Windows.Forms.Button()
        Me.FpItem = New FarPoint.Win.Spread.FpSpread()
        Me.lstItem = New FarPoint.Win.Spread.SheetView()
        Me.FpPart = New FarPoint.Win.Spread.FpSpread()
        Me.lstPart = New FarPoint.Win.Spread.SheetView()
        Me.tb초기화패스워드 = New System.Windows.Forms.TextBox()
        Me.tb웹아이디 = New System.Windows.Forms.TextBox()
        Me.gb사원고정 = New System.Windows.Forms.GroupBox()
        Me.cb사원고정 = New System.Windows.Forms.ComboBox()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.tb검색 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gb복수공급자고정 = New System.Windows.Forms.GroupBox()
        Me.ck복수공급자전체 = New System.Windows.Forms.CheckBox()
        Me.cb복수공급자선택 = New System.Windows.Forms.ComboBox()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.gb지점고정.SuspendLayout()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb사원고정.SuspendLayout()
        Me.gb복수공급자고정.SuspendLayout()
        Me.SuspendLayout()
        '
        'tb아이디추가
        '
        Me.tb아이디추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb아이디추가.BackColor = System.Drawing.Color.Aquamarine
        Me.tb아이디추가.Location = New System.Drawing.Point(8, 446)
        Me.tb아이디추가.Name = "tb아이디추가"
        Me.tb아이디추가.Size = New System.Drawing.Size(107, 21)
        Me.tb아이디추가.TabIndex = 61
        '
        'bt아이디추가
        '
        Me.bt아이디추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt아이디추가.BackColor = System.Drawing.Color.Transparent
        Me.bt아이디추가.Location = New System.Drawing.Point(121, 439)
        Me.bt아이디추가.Name = "bt아이디추가"
        Me.bt아이디추가.Size = New System.Drawing.Size(98, 32)
        Me.bt아이디추가.TabIndex = 60
        Me.bt아이디추가.Text = ""
        Me.bt아이디추가.UseVisualStyleBackColor = False
        '
        'btID삭제
        '
        Me.btID삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btID삭제.BackColor = System.Drawing.Color.Transparent
        Me.btID삭제.Location = New System.Drawing.Point(225, 515)
        Me.btID삭제.Name = "btID삭제"
        Me.btID삭제.Size = New System.Drawing.Size(61, 32)
        Me.btID삭제.TabIndex = 62
        Me.btID삭제.Text = ""
        Me.btID삭제.UseVisualStyleBackColor = False
        '
        'bt모두선택
        '
        Me.bt모두선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt모두선택.BackColor = System.Drawing.Color.Transparent
        Me.bt모두선택.Location = New System.Drawing.Point(225, 439)
        Me.bt모두선택.Name = "bt모두선택"
        Me.bt모두선택.Size = New System.Drawing.Size(61, 32)
        Me.bt모두선택.TabIndex = 63
        Me.bt모두선택.Text = ""
        Me.bt모두선택.UseVisualStyleBackColor = False
        '
        'bt모두해제
        '
        Me.bt모두해제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt모두해제.BackColor = System.Drawing.Color.Transparent
        Me.bt모두해제.Location = New System.Drawing.Point(288, 439)
        Me.bt모두해제.Name = "bt모두해제"
        Me.bt모두해제.Size = New System.Drawing.Size(61, 32)
        Me.bt모두해제.TabIndex = 64
        Me.bt모두해제.Text = ""
        Me.bt모두해제.UseVisualStyleBackColor = False
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.Location = New System.Drawing.Point(806, 442)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(80, 40)
        Me.bt저장.TabIndex = 65
        Me.bt저장.Text = ""
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Location = New System.Drawing.Point(806, 488)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(80, 40)
        Me.bt확인.TabIndex = 66
        Me.bt확인.Text = ""
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(716, 532)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 16)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt패스워드삭제
        '
        Me.bt패스워드삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt패스워드삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt패스워드삭제.Location = New System.Drawing.Point(121, 477)
        Me.bt패스워드삭제.Name = "bt패스워드삭제"
        Me.bt패스워드삭제.Size = New System.Drawing.Size(98, 32)
        Me.bt패스워드삭제.TabIndex = 68
        Me.bt패스워드삭제.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt패스워드삭제, "")
        Me.bt패스워드삭제.UseVisualStyleBackColor = False
        '
        'bt전표로그초기화
        '
        Me.bt전표로그초기화.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt전표로그초기화.BackColor = System.Drawing.Color.Transparent
        Me.bt전표로그초기화.Location = New System.Drawing.Point(353, 515)
        Me.bt전표로그초기화.Name = "bt전표로그초기화"
        Me.bt전표로그초기화.Size = New System.Drawing.Size(120, 32)
        Me.bt전표로그초기화.TabIndex = 69
        Me.bt전표로그초기화.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt전표로그초기화, "")
        Me.bt전표로그초기화.UseVisualStyleBackColor = False
        '
        'bt권한복사
        '
        Me.bt권한복사.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt권한복사.BackColor = System.Drawing.Color.Transparent
        Me.bt권한복사.Location = New System.Drawing.Point(225, 477)
        Me.bt권한복사.Name = "bt권한복사"
        Me.bt권한복사.Size = New System.Drawing.Size(124, 32)
        Me.bt권한복사.TabIndex = 70
        Me.bt권한복사.Text = ""
        Me.bt권한복사.UseVisualStyleBackColor = False
        '
        'bt권한붙여넣기
        '
        Me.bt권한붙여넣기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt권한붙여넣기.BackColor = System.Drawing.Color.Transparent
        Me.bt권한붙여넣기.Location = New System.Drawing.Point(353, 477)
        Me.bt권한붙여넣기.Name = "bt권한붙여넣기"
        Me.bt권한붙여넣기.Size = New System.Drawing.Size(120, 32)
        Me.bt권한붙여넣기.TabIndex = 71
        Me.bt권한붙여넣기.Text = ""
        Me.bt권한붙여넣기.UseVisualStyleBackColor = False
        '
        'gb지점고정
        '
        Me.gb지점고정.Controls.Add(Me.ck지점전체)
        Me.gb지점고정.Controls.Add(Me.cb지점)
        Me.gb지점고정.Location = New System.Drawing.Point(479, 453)
        Me.gb지점고정.Name = "gb지점고정"
        Me.gb지점고정.Size = New System.Drawing.Size(231, 43)
        Me.gb지점고정.TabIndex = 72
        Me.gb지점고정.TabStop = False
        Me.gb지점고정.Text = ""
        '
        'ck지점전체
        '
        Me.ck지점전체.BackColor = System.Drawing.Color.Transparent
        Me.ck지점전체.Location = New System.Drawing.Point(179, 17)
        Me.ck지점전체.Name = "ck지점전체"
        Me.ck지점전체.Size = New System.Drawing.Size(48, 18)
        Me.ck지점전체.TabIndex = 129
        Me.ck지점전체.Text = ""
        Me.ck지점전체.UseVisualStyleBackColor = False
        '
        'cb지점
        '
        Me.cb지점.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb지점.Location = New System.Drawing.Point(5, 16)
        Me.cb지점.MaxDropDownItems = 20
        Me.cb지점.Name = "cb지점"
        Me.cb지점.Size = New System.Drawing.Size(168, 20)
        Me.cb지점.TabIndex = 73
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.ReshowDelay = 100
        '
        'bt웹적용
        '
        Me.bt웹적용.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt웹적용.BackColor = System.Drawing.Color.Transparent
        Me.bt웹적용.Location = New System.Drawing.Point(121, 515)
        Me.bt웹적용.Name = "bt웹적용"
        Me.bt웹적용.Size = New System.Drawing.Size(98, 32)
        Me.bt웹적용.TabIndex = 162
        Me.bt웹적용.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt웹적용, "")
        Me.bt웹적용.UseVisualStyleBackColor = False
        '
        'bt메신저
        '
        Me.bt메신저.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt메신저.BackColor = System.Drawing.Color.Transparent
        Me.bt메신저.Location = New System.Drawing.Point(142, 462)
        Me.bt메신저.Name = "bt메신저"
        Me.bt메신저.Size = New System.Drawing.Size(49, 32)
        Me.bt메신저.TabIndex = 168
        Me.bt메신저.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt메신저, "")
        Me.bt메신저.UseVisualStyleBackColor = False
        Me.bt메신저.Visible = False
        '
        'bt로그인허용PC지정
        '
        Me.bt로그인허용PC지정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt로그인허용PC지정.BackColor = System.Drawing.Color.Transparent
        Me.bt로그인허용PC지정.Location = New System.Drawing.Point(716, 442)
        Me.bt로그인허용PC지정.Name = "bt로그인허용PC지정"
        Me.bt로그인허용PC지정.Size = New System.Drawing.Size(80, 40)
        Me.bt로그인허용PC지정.TabIndex = 73
        Me.bt로그인허용PC지정.Text = ""
        Me.bt로그인허용PC지정.UseVisualStyleBackColor = False
        '
        'bt강제종료
        '
        Me.bt강제종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt강제종료.BackColor = System.Drawing.Color.Transparent
        Me.bt강제종료.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt강제종료.Location = New System.Drawing.Point(716, 488)
        Me.bt강제종료.Name = "bt강제종료"
        Me.bt강제종료.Size = New System.Drawing.Size(80, 40)
        Me.bt강제종료.TabIndex = 74
        Me.bt강제종료.Text = ""
        Me.bt강제종료.UseVisualStyleBackColor = False
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(288, 515)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(61, 33)
        Me.bt도움말.TabIndex = 158
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = ""
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = ""
        Me.FpItem.BackColor = System.Drawing.SystemColors.Control
        Me.FpItem.Location = New System.Drawing.Point(225, 8)
        Me.FpItem.Name = "FpItem"
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstItem})
        Me.FpItem.Size = New System.Drawing.Size(661, 387)
        Me.FpItem.TabIndex = 159
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = TipAppearance1
        '
        'lstItem
        '
        Me.lstItem.Reset()
        Me.lstItem.SheetName = "Sheet1"
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstItem.ColumnCount = 4
        Me.lstItem.RowCount = 10
        Me.lstItem.AutoUpdateNotes = True
        Me.lstItem.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.lstItem.ColumnHeader.Cells.Get(0, 1).Value = ""
        Me.lstItem.ColumnHeader.Cells.Get(0, 2).Value = ""
        Me.lstItem.ColumnHeader.Cells.Get(0, 3).Value = ""
        Me.lstItem.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.lstItem.Columns.Get(0).Label = ""
        Me.lstItem.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.lstItem.Columns.Get(0).Width = 34.0!
        Me.lstItem.Columns.Get(1).CellType = TextCellType1
        Me.lstItem.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.lstItem.Columns.Get(1).Label = ""
        Me.lstItem.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.lstItem.Columns.Get(1).Width = 35.0!
        Me.lstItem.Columns.Get(2).CellType = TextCellType2
        Me.lstItem.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.lstItem.Columns.Get(2).Label = ""
        Me.lstItem.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.lstItem.Columns.Get(2).Width = 130.0!
        Me.lstItem.Columns.Get(3).CellType = TextCellType3
        Me.lstItem.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.lstItem.Columns.Get(3).Label = ""
        Me.lstItem.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.lstItem.Columns.Get(3).Width = 450.0!
        Me.lstItem.RowHeader.Columns.Default.Resizable = False
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'FpPart
        '
        Me.FpPart.AccessibleDescription = ""
        Me.FpPart.BackColor = System.Drawing.SystemColors.Control
        Me.FpPart.Location = New System.Drawing.Point(8, 8)
        Me.FpPart.Name = "FpPart"
        Me.FpPart.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstPart})
        Me.FpPart.Size = New System.Drawing.Size(211, 422)
        Me.FpPart.TabIndex = 160
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpPart.TextTipAppearance = TipAppearance2
        '
        'lstPart
        '
        Me.lstPart.Reset()
        Me.lstPart.SheetName = "Sheet1"
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstPart.ColumnCount = 2
        Me.lstPart.RowCount = 10
        Me.lstPart.AutoUpdateNotes = True
        Me.lstPart.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.lstPart.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.lstPart.ColumnHeader.Cells.Get(0, 1).Value = ""
        Me.lstPart.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.lstPart.Columns.Get(0).Label = ""
        Me.lstPart.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.lstPart.Columns.Get(0).Width = 35.0!
        Me.lstPart.Columns.Get(1).CellType = TextCellType4
        Me.lstPart.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.lstPart.Columns.Get(1).Label = ""
        Me.lstPart.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.lstPart.Columns.Get(1).Width = 165.0!
        Me.lstPart.RowHeader.Columns.Default.Resizable = False
        Me.lstPart.RowHeader.Visible = False
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb초기화패스워드
        '
        Me.tb초기화패스워드.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb초기화패스워드.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tb초기화패스워드.Location = New System.Drawing.Point(8, 482)
        Me.tb초기화패스워드.Name = "tb초기화패스워드"
        Me.tb초기화패스워드.Size = New System.Drawing.Size(107, 21)
        Me.tb초기화패스워드.TabIndex = 161
        Me.tb초기화패스워드.Text = ""
        '
        'tb웹아이디
        '
        Me.tb웹아이디.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb웹아이디.Location = New System.Drawing.Point(8, 520)
        Me.tb웹아이디.Name = "tb웹아이디"
        Me.tb웹아이디.Size = New System.Drawing.Size(107, 21)
        Me.tb웹아이디.TabIndex = 163
        '
        'gb사원고정
        '
        Me.gb사원고정.Controls.Add(Me.cb사원고정)
        Me.gb사원고정.Location = New System.Drawing.Point(479, 505)
        Me.gb사원고정.Name = "gb사원고정"
        Me.gb사원고정.Size = New System.Drawing.Size(231, 42)
        Me.gb사원고정.TabIndex = 164
        Me.gb사원고정.TabStop = False
        Me.gb사원고정.Text = ""
        '
        'cb사원고정
        '
        Me.cb사원고정.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사원고정.Location = New System.Drawing.Point(5, 16)
        Me.cb사원고정.MaxDropDownItems = 20
        Me.cb사원고정.Name = "cb사원고정"
        Me.cb사원고정.Size = New System.Drawing.Size(168, 20)
        Me.cb사원고정.TabIndex = 73
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(353, 401)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(120, 32)
        Me.bt검색.TabIndex = 166
        Me.bt검색.Text = ""
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb검색.BackColor = System.Drawing.Color.LawnGreen
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(227, 408)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(122, 21)
        Me.tb검색.TabIndex = 165
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(716, 401)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(166, 38)
        Me.Label2.TabIndex = 167
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb복수공급자고정
        '
        Me.gb복수공급자고정.Controls.Add(Me.ck복수공급자전체)
        Me.gb복수공급자고정.Controls.Add(Me.cb복수공급자선택)
        Me.gb복수공급자고정.Location = New System.Drawing.Point(479, 403)
        Me.gb복수공급자고정.Name = "gb복수공급자고정"
        Me.gb복수공급자고정.Size = New System.Drawing.Size(231, 43)
        Me.gb복수공급자고정.TabIndex = 130
        Me.gb복수공급자고정.TabStop = False
        Me.gb복수공급자고정.Text = ""
        '
        'ck복수공급자전체
        '
        Me.ck복수공급자전체.BackColor = System.Drawing.Color.Transparent
        Me.ck복수공급자전체.Location = New System.Drawing.Point(179, 17)
        Me.ck복수공급자전체.Name = "ck복수공급자전체"
        Me.ck복수공급자전체.Size = New System.Drawing.Size(48, 18)
        Me.ck복수공급자전체.TabIndex = 129
        Me.ck복수공급자전체.Text = ""
        Me.ck복수공급자전체.UseVisualStyleBackColor = False
        '
        'cb복수공급자선택
        '
        Me.cb복수공급자선택.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb복수공급자선택.Location = New System.Drawing.Point(5, 16)
        Me.cb복수공급자선택.MaxDropDownItems = 20
        Me.cb복수공급자선택.Name = "cb복수공급자선택"
        Me.cb복수공급자선택.Size = New System.Drawing.Size(168, 20)
        Me.cb복수공급자선택.TabIndex = 73
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(355, 439)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(118, 32)
        Me.bt인쇄.TabIndex = 169
        Me.bt인쇄.Text = ""
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'PassLevel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(894, 560)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb복수공급자고정)
        Me.Controls.Add(Me.bt메신저)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.gb사원고정)
        Me.Controls.Add(Me.tb웹아이디)
        Me.Controls.Add(Me.bt웹적용)
        Me.Controls.Add(Me.tb초기화패스워드)
        Me.Controls.Add(Me.FpPart)
        Me.Controls.Add(Me.FpItem)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.bt강제종료)
        Me.Controls.Add(Me.bt로그인허용PC지정)
        Me.Controls.Add(Me.gb지점고정)
        Me.Controls.Add(Me.bt권한붙여넣기)
        Me.Controls.Add(Me.bt권한복사)
        Me.Controls.Add(Me.bt전표로그초기화)
        Me.Controls.Add(Me.bt패스워드삭제)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb아이디추가)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.bt모두해제)
        Me.Controls.Add(Me.bt모두선택)
        Me.Controls.Add(Me.btID삭제)
        Me.Controls.Add(Me.bt아이디추가)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "PassLevel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.gb지점고정.ResumeLayout(False)
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb사원고정.ResumeLayout(False)
        Me.gb복수공급자고정.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tb아이디추가 As System.Windows.Forms.TextBox
    Friend WithEvents bt아이디추가 As System.Windows.Forms.Button
    Friend WithEvents btID삭제 As System.Windows.Forms.Button
    Friend WithEvents bt모두선택 As System.Windows.Forms.Button
    Friend WithEvents bt모두해제 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt패스워드삭제 As System.Windows.Forms.Button
    Friend WithEvents bt전표로그초기화 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt권한복사 As System.Windows.Forms.Button
    Friend WithEvents bt권한붙여넣기 As System.Windows.Forms.Button
    Friend WithEvents cb지점 As System.Windows.Forms.ComboBox
    Friend WithEvents gb지점고정 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt로그인허용PC지정 As System.Windows.Forms.Button
    Friend WithEvents bt강제종료 As System.Windows.Forms.Button
    Friend WithEvents ck지점전체 As System.Windows.Forms.CheckBox
    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lstItem As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpPart As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lstPart As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb초기화패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents tb웹아이디 As System.Windows.Forms.TextBox
    Friend WithEvents bt웹적용 As System.Windows.Forms.Button
    Friend WithEvents gb사원고정 As System.Windows.Forms.GroupBox
    Friend WithEvents cb사원고정 As System.Windows.Forms.ComboBox
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt메신저 As System.Windows.Forms.Button
    Friend WithEvents gb복수공급자고정 As System.Windows.Forms.GroupBox
    Friend WithEvents ck복수공급자전체 As System.Windows.Forms.CheckBox
    Friend WithEvents cb복수공급자선택 As System.Windows.Forms.ComboBox
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
End Class
