Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model


Partial Public Class frmDM
	Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDM))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim Culture_ko_KR As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ko-KR", False)
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.FpS2 = New FarPoint.Win.Spread.SheetView
        Me.Fp전체여백S = New FarPoint.Win.Spread.SheetView
        Me.Fp낱개여백S = New FarPoint.Win.Spread.SheetView
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.bt액셀출력 = New System.Windows.Forms.Button
        Me.bt주소록저장 = New System.Windows.Forms.Button
        Me.bt주소록열기 = New System.Windows.Forms.Button
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.Label4 = New System.Windows.Forms.Label
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.lb검색갯수 = New System.Windows.Forms.Label
        Me.bt검색결과삭제 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.bt개별추가 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Fp시작위치 = New FarPoint.Win.Spread.FpSpread
        Me.Fp시작위치S = New FarPoint.Win.Spread.SheetView
        Me.gb출력범위 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
        Me.lb전체출력 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.kind시작 = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.kind끝 = New System.Windows.Forms.NumericUpDown
        Me.gb출력조건 = New System.Windows.Forms.GroupBox
        Me.ck전자계산서발행건제외 = New System.Windows.Forms.CheckBox
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.rd계산서 = New System.Windows.Forms.RadioButton
        Me.rd미지급금 = New System.Windows.Forms.RadioButton
        Me.rd미수금 = New System.Windows.Forms.RadioButton
        Me.rd전체거래처 = New System.Windows.Forms.RadioButton
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.bt검색 = New System.Windows.Forms.Button
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.bt인쇄대상확인 = New System.Windows.Forms.Button
        Me.bt거래검색 = New System.Windows.Forms.Button
        Me.Fp거래 = New FarPoint.Win.Spread.FpSpread
        Me.Fp거래S = New FarPoint.Win.Spread.SheetView
        Me.bt종료 = New System.Windows.Forms.Button
        Me.Fp2 = New FarPoint.Win.Spread.FpSpread
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lb이미지 = New System.Windows.Forms.Label
        Me.tbDM이미지내용 = New System.Windows.Forms.TextBox
        Me.lb라벨 = New System.Windows.Forms.Label
        Me.tbDM라벨내용 = New System.Windows.Forms.TextBox
        Me.bt수신자폰트 = New System.Windows.Forms.Button
        Me.bt우편번호폰트 = New System.Windows.Forms.Button
        Me.bt기본폰트 = New System.Windows.Forms.Button
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.Fp전체여백 = New FarPoint.Win.Spread.FpSpread
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt디폴트 = New System.Windows.Forms.Button
        Me.bt테스트인쇄 = New System.Windows.Forms.Button
        Me.Fp낱개여백 = New FarPoint.Win.Spread.FpSpread
        Me.FontDlg = New System.Windows.Forms.FontDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.FpS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp전체여백S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp낱개여백S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Fp시작위치, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp시작위치S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb출력범위.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.kind시작, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kind끝, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb출력조건.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.Fp거래, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp거래S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Fp전체여백, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp낱개여백, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FpS2
        '
        Me.FpS2.Reset()
        Me.FpS2.SheetName = "DM"
        '여기에 시트 정보를 초기화합니다.
        Me.FpS2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS2.ColumnCount = 13
        Me.FpS2.RowCount = 10
        Me.FpS2.AutoUpdateNotes = True
        Me.FpS2.RowHeader.Columns.Default.Resizable = False
        Me.FpS2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Fp전체여백S
        '
        Me.Fp전체여백S.Reset()
        Me.Fp전체여백S.SheetName = "전체여백"
        '여기에 시트 정보를 초기화합니다.
        Me.Fp전체여백S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp전체여백S.ColumnCount = 3
        Me.Fp전체여백S.RowCount = 8
        Me.Fp전체여백S.AutoUpdateNotes = True
        Me.Fp전체여백S.Cells.Get(0, 0).ColumnSpan = 3
        Me.Fp전체여백S.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Red
        Me.Fp전체여백S.Cells.Get(0, 0).Value = "전체 여백관리"
        TextCellType1.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown
        Me.Fp전체여백S.Cells.Get(1, 0).CellType = TextCellType1
        Me.Fp전체여백S.Cells.Get(1, 0).ForeColor = System.Drawing.Color.Red
        Me.Fp전체여백S.Cells.Get(1, 0).RowSpan = 7
        Me.Fp전체여백S.Cells.Get(1, 0).Value = "방향"
        Me.Fp전체여백S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.Fp전체여백S.Columns.Get(0).Width = 31.0!
        Me.Fp전체여백S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.Fp전체여백S.RowHeader.Columns.Default.Resizable = False
        Me.Fp전체여백S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.Fp전체여백S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Fp낱개여백S
        '
        Me.Fp낱개여백S.Reset()
        Me.Fp낱개여백S.SheetName = "낱개"
        '여기에 시트 정보를 초기화합니다.
        Me.Fp낱개여백S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp낱개여백S.ColumnCount = 1
        Me.Fp낱개여백S.RowCount = 5
        Me.Fp낱개여백S.AutoUpdateNotes = True
        Me.Fp낱개여백S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.Fp낱개여백S.Columns.Get(0).Width = 206.0!
        Me.Fp낱개여백S.RowHeader.Columns.Default.Resizable = False
        Me.Fp낱개여백S.Rows.Get(1).Height = 49.0!
        Me.Fp낱개여백S.Rows.Get(2).Height = 23.0!
        Me.Fp낱개여백S.Rows.Get(3).Height = 21.0!
        Me.Fp낱개여백S.Rows.Get(4).Height = 12.0!
        Me.Fp낱개여백S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet3"
        '여기에 시트 정보를 초기화합니다.
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(976, 560)
        Me.TabControl1.TabIndex = 20
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Khaki
        Me.TabPage1.Controls.Add(Me.bt액셀출력)
        Me.TabPage1.Controls.Add(Me.bt주소록저장)
        Me.TabPage1.Controls.Add(Me.bt주소록열기)
        Me.TabPage1.Controls.Add(Me.bt도움말)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.fp)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.bt인쇄)
        Me.TabPage1.Controls.Add(Me.TabControl2)
        Me.TabPage1.Controls.Add(Me.bt종료)
        Me.TabPage1.Controls.Add(Me.Fp2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(968, 534)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "DM 발송관리"
        '
        'bt액셀출력
        '
        Me.bt액셀출력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt액셀출력.BackColor = System.Drawing.Color.Transparent
        Me.bt액셀출력.Image = CType(resources.GetObject("bt액셀출력.Image"), System.Drawing.Image)
        Me.bt액셀출력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt액셀출력.Location = New System.Drawing.Point(714, 480)
        Me.bt액셀출력.Name = "bt액셀출력"
        Me.bt액셀출력.Size = New System.Drawing.Size(26, 40)
        Me.bt액셀출력.TabIndex = 160
        Me.bt액셀출력.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt액셀출력, "Excel로 변환합니다.")
        Me.bt액셀출력.UseVisualStyleBackColor = False
        '
        'bt주소록저장
        '
        Me.bt주소록저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt주소록저장.BackColor = System.Drawing.Color.Transparent
        Me.bt주소록저장.Image = CType(resources.GetObject("bt주소록저장.Image"), System.Drawing.Image)
        Me.bt주소록저장.Location = New System.Drawing.Point(778, 480)
        Me.bt주소록저장.Name = "bt주소록저장"
        Me.bt주소록저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt주소록저장.Size = New System.Drawing.Size(26, 40)
        Me.bt주소록저장.TabIndex = 158
        Me.ToolTip1.SetToolTip(Me.bt주소록저장, "주소록을 저장합니다.")
        Me.bt주소록저장.UseVisualStyleBackColor = False
        '
        'bt주소록열기
        '
        Me.bt주소록열기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt주소록열기.BackColor = System.Drawing.Color.Transparent
        Me.bt주소록열기.Image = CType(resources.GetObject("bt주소록열기.Image"), System.Drawing.Image)
        Me.bt주소록열기.Location = New System.Drawing.Point(746, 480)
        Me.bt주소록열기.Name = "bt주소록열기"
        Me.bt주소록열기.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt주소록열기.Size = New System.Drawing.Size(26, 40)
        Me.bt주소록열기.TabIndex = 159
        Me.ToolTip1.SetToolTip(Me.bt주소록열기, "주소록을 열람합니다.")
        Me.bt주소록열기.UseVisualStyleBackColor = False
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(810, 480)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(26, 40)
        Me.bt도움말.TabIndex = 157
        Me.bt도움말.TabStop = False
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt도움말, "도움말 입니다.")
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(448, 499)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(229, 12)
        Me.Label8.TabIndex = 62
        Me.Label8.Text = "인쇄시 라벨 간격은 반드시 확인해 주십시요"
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.Location = New System.Drawing.Point(440, 8)
        Me.fp.Name = "fp"
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(520, 455)
        Me.fp.TabIndex = 59
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance2
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(448, 479)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(235, 12)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "「주의」전체가 하나의 DM (출력시 선택)"
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(842, 480)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(54, 40)
        Me.bt인쇄.TabIndex = 18
        Me.bt인쇄.Text = "출력"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Location = New System.Drawing.Point(8, 8)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(424, 512)
        Me.TabControl2.TabIndex = 1
        Me.TabControl2.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Khaki
        Me.TabPage3.Controls.Add(Me.lb검색갯수)
        Me.TabPage3.Controls.Add(Me.bt검색결과삭제)
        Me.TabPage3.Controls.Add(Me.tb거래처)
        Me.TabPage3.Controls.Add(Me.bt개별추가)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.gb출력범위)
        Me.TabPage3.Controls.Add(Me.gb출력조건)
        Me.TabPage3.Controls.Add(Me.bt검색)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(416, 486)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "DM검색"
        '
        'lb검색갯수
        '
        Me.lb검색갯수.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lb검색갯수.Location = New System.Drawing.Point(280, 143)
        Me.lb검색갯수.Name = "lb검색갯수"
        Me.lb검색갯수.Size = New System.Drawing.Size(118, 12)
        Me.lb검색갯수.TabIndex = 95
        Me.lb검색갯수.Text = "0개"
        '
        'bt검색결과삭제
        '
        Me.bt검색결과삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색결과삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt검색결과삭제.Image = CType(resources.GetObject("bt검색결과삭제.Image"), System.Drawing.Image)
        Me.bt검색결과삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색결과삭제.Location = New System.Drawing.Point(280, 168)
        Me.bt검색결과삭제.Name = "bt검색결과삭제"
        Me.bt검색결과삭제.Size = New System.Drawing.Size(128, 40)
        Me.bt검색결과삭제.TabIndex = 94
        Me.bt검색결과삭제.Text = "전체삭제"
        Me.bt검색결과삭제.UseVisualStyleBackColor = False
        '
        'tb거래처
        '
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(280, 111)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(128, 21)
        Me.tb거래처.TabIndex = 59
        '
        'bt개별추가
        '
        Me.bt개별추가.BackColor = System.Drawing.Color.Transparent
        Me.bt개별추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt개별추가.Location = New System.Drawing.Point(280, 60)
        Me.bt개별추가.Name = "bt개별추가"
        Me.bt개별추가.Size = New System.Drawing.Size(128, 48)
        Me.bt개별추가.TabIndex = 58
        Me.bt개별추가.Text = "거래처개별추가"
        Me.bt개별추가.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(112, 464)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(281, 12)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "인쇄시 라벨 간격은 반드시 확인해 주십시요"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Fp시작위치)
        Me.GroupBox2.Location = New System.Drawing.Point(232, 224)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(176, 224)
        Me.GroupBox2.TabIndex = 56
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "시작위치"
        '
        'Fp시작위치
        '
        Me.Fp시작위치.AccessibleDescription = ""
        Me.Fp시작위치.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp시작위치.Location = New System.Drawing.Point(16, 24)
        Me.Fp시작위치.Name = "Fp시작위치"
        Me.Fp시작위치.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp시작위치S})
        Me.Fp시작위치.Size = New System.Drawing.Size(150, 182)
        Me.Fp시작위치.TabIndex = 55
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp시작위치.TextTipAppearance = TipAppearance4
        Me.Fp시작위치.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'Fp시작위치S
        '
        Me.Fp시작위치S.Reset()
        Me.Fp시작위치S.SheetName = "Sheet1"
        '여기에 시트 정보를 초기화합니다.
        Me.Fp시작위치S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp시작위치S.ColumnCount = 2
        Me.Fp시작위치S.RowCount = 7
        Me.Fp시작위치S.AutoUpdateNotes = True
        Me.Fp시작위치S.Cells.Get(0, 0).ParseFormatInfo = CType(Culture_ko_KR.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.Fp시작위치S.Cells.Get(0, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(0, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(0, 0).ParseFormatString = "0 열 "
        Me.Fp시작위치S.Cells.Get(0, 0).Value = 1
        Me.Fp시작위치S.Cells.Get(0, 1).ParseFormatInfo = CType(Culture_ko_KR.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.Fp시작위치S.Cells.Get(0, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(0, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(0, 1).ParseFormatString = "0 행 "
        Me.Fp시작위치S.Cells.Get(0, 1).Value = 2
        Me.Fp시작위치S.Cells.Get(1, 0).ParseFormatInfo = CType(Culture_ko_KR.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.Fp시작위치S.Cells.Get(1, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(1, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(1, 0).ParseFormatString = "0 열 "
        Me.Fp시작위치S.Cells.Get(1, 0).Value = 2
        Me.Fp시작위치S.Cells.Get(2, 0).ParseFormatInfo = CType(Culture_ko_KR.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.Fp시작위치S.Cells.Get(2, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(2, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(2, 0).ParseFormatString = "0 열 "
        Me.Fp시작위치S.Cells.Get(2, 0).Value = 3
        Me.Fp시작위치S.Cells.Get(3, 0).ParseFormatInfo = CType(Culture_ko_KR.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.Fp시작위치S.Cells.Get(3, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(3, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(3, 0).ParseFormatString = "0 열 "
        Me.Fp시작위치S.Cells.Get(3, 0).Value = 4
        Me.Fp시작위치S.Cells.Get(4, 0).ParseFormatInfo = CType(Culture_ko_KR.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.Fp시작위치S.Cells.Get(4, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(4, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(4, 0).ParseFormatString = "0 열 "
        Me.Fp시작위치S.Cells.Get(4, 0).Value = 5
        Me.Fp시작위치S.Cells.Get(5, 0).ParseFormatInfo = CType(Culture_ko_KR.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.Fp시작위치S.Cells.Get(5, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(5, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(5, 0).ParseFormatString = "0 열 "
        Me.Fp시작위치S.Cells.Get(5, 0).Value = 6
        Me.Fp시작위치S.Cells.Get(6, 0).ParseFormatInfo = CType(Culture_ko_KR.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.Fp시작위치S.Cells.Get(6, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(6, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(6, 0).ParseFormatString = "0 열 "
        Me.Fp시작위치S.Cells.Get(6, 0).Value = 7
        Me.Fp시작위치S.ColumnHeader.Visible = False
        Me.Fp시작위치S.Columns.Get(0).Width = 71.0!
        Me.Fp시작위치S.Columns.Get(1).Width = 72.0!
        Me.Fp시작위치S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.Fp시작위치S.RowHeader.Columns.Default.Resizable = False
        Me.Fp시작위치S.RowHeader.Visible = False
        Me.Fp시작위치S.Rows.Get(0).Height = 26.0!
        Me.Fp시작위치S.Rows.Get(1).Height = 25.0!
        Me.Fp시작위치S.Rows.Get(2).Height = 25.0!
        Me.Fp시작위치S.Rows.Get(3).Height = 24.0!
        Me.Fp시작위치S.Rows.Get(4).Height = 25.0!
        Me.Fp시작위치S.Rows.Get(5).Height = 24.0!
        Me.Fp시작위치S.Rows.Get(6).Height = 26.0!
        Me.Fp시작위치S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.Fp시작위치S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'gb출력범위
        '
        Me.gb출력범위.Controls.Add(Me.Label3)
        Me.gb출력범위.Controls.Add(Me.Label2)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.Label5)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Controls.Add(Me.lb전체출력)
        Me.gb출력범위.Controls.Add(Me.GroupBox3)
        Me.gb출력범위.Location = New System.Drawing.Point(8, 8)
        Me.gb출력범위.Name = "gb출력범위"
        Me.gb출력범위.Size = New System.Drawing.Size(248, 208)
        Me.gb출력범위.TabIndex = 54
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = "출력범위"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(80, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "끝까지"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(200, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "부터"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처끝범위.Location = New System.Drawing.Point(128, 24)
        Me.tb거래처끝범위.Name = "tb거래처끝범위"
        Me.tb거래처끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처끝범위.TabIndex = 1
        Me.tb거래처끝범위.Text = "하"
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb거래처시작범위.Name = "tb거래처시작범위"
        Me.tb거래처시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처시작범위.TabIndex = 0
        Me.tb거래처시작범위.Text = "가"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "거래처순"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 112)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb거래처정렬.TabIndex = 71
        '
        'lb전체출력
        '
        Me.lb전체출력.AutoSize = True
        Me.lb전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb전체출력.Location = New System.Drawing.Point(72, 72)
        Me.lb전체출력.Name = "lb전체출력"
        Me.lb전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb전체출력.TabIndex = 73
        Me.lb전체출력.Text = "0이상 출력시 전체 거래처 출력"
        Me.lb전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.kind시작)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.kind끝)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(144, 56)
        Me.GroupBox3.TabIndex = 81
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "출력거래처"
        '
        'kind시작
        '
        Me.kind시작.Location = New System.Drawing.Point(16, 24)
        Me.kind시작.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.kind시작.Name = "kind시작"
        Me.kind시작.Size = New System.Drawing.Size(48, 21)
        Me.kind시작.TabIndex = 84
        Me.kind시작.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(64, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 83
        Me.Label7.Text = "~"
        '
        'kind끝
        '
        Me.kind끝.Location = New System.Drawing.Point(80, 24)
        Me.kind끝.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.kind끝.Name = "kind끝"
        Me.kind끝.Size = New System.Drawing.Size(48, 21)
        Me.kind끝.TabIndex = 85
        Me.kind끝.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'gb출력조건
        '
        Me.gb출력조건.Controls.Add(Me.ck전자계산서발행건제외)
        Me.gb출력조건.Controls.Add(Me.dt1)
        Me.gb출력조건.Controls.Add(Me.rd계산서)
        Me.gb출력조건.Controls.Add(Me.rd미지급금)
        Me.gb출력조건.Controls.Add(Me.rd미수금)
        Me.gb출력조건.Controls.Add(Me.rd전체거래처)
        Me.gb출력조건.Controls.Add(Me.dt2)
        Me.gb출력조건.Controls.Add(Me.Label6)
        Me.gb출력조건.Location = New System.Drawing.Point(8, 224)
        Me.gb출력조건.Name = "gb출력조건"
        Me.gb출력조건.Size = New System.Drawing.Size(216, 224)
        Me.gb출력조건.TabIndex = 1
        Me.gb출력조건.TabStop = False
        Me.gb출력조건.Text = "출력조건"
        '
        'ck전자계산서발행건제외
        '
        Me.ck전자계산서발행건제외.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck전자계산서발행건제외.ForeColor = System.Drawing.Color.Red
        Me.ck전자계산서발행건제외.Location = New System.Drawing.Point(40, 151)
        Me.ck전자계산서발행건제외.Name = "ck전자계산서발행건제외"
        Me.ck전자계산서발행건제외.Size = New System.Drawing.Size(160, 18)
        Me.ck전자계산서발행건제외.TabIndex = 211
        Me.ck전자계산서발행건제외.Text = "전자계산서 발행건 제외"
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Location = New System.Drawing.Point(40, 175)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(160, 21)
        Me.dt1.TabIndex = 61
        '
        'rd계산서
        '
        Me.rd계산서.Location = New System.Drawing.Point(16, 120)
        Me.rd계산서.Name = "rd계산서"
        Me.rd계산서.Size = New System.Drawing.Size(136, 32)
        Me.rd계산서.TabIndex = 3
        Me.rd계산서.Text = "계산서발행건"
        '
        'rd미지급금
        '
        Me.rd미지급금.Location = New System.Drawing.Point(16, 88)
        Me.rd미지급금.Name = "rd미지급금"
        Me.rd미지급금.Size = New System.Drawing.Size(128, 24)
        Me.rd미지급금.TabIndex = 2
        Me.rd미지급금.Text = "미지급금 발생건"
        '
        'rd미수금
        '
        Me.rd미수금.Location = New System.Drawing.Point(16, 56)
        Me.rd미수금.Name = "rd미수금"
        Me.rd미수금.Size = New System.Drawing.Size(128, 24)
        Me.rd미수금.TabIndex = 1
        Me.rd미수금.Text = "미수금 발생건"
        '
        'rd전체거래처
        '
        Me.rd전체거래처.Checked = True
        Me.rd전체거래처.Location = New System.Drawing.Point(16, 24)
        Me.rd전체거래처.Name = "rd전체거래처"
        Me.rd전체거래처.Size = New System.Drawing.Size(128, 24)
        Me.rd전체거래처.TabIndex = 0
        Me.rd전체거래처.TabStop = True
        Me.rd전체거래처.Text = "전체거래처"
        '
        'dt2
        '
        Me.dt2.Location = New System.Drawing.Point(40, 199)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(160, 21)
        Me.dt2.TabIndex = 59
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 199)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 13)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "~"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(280, 8)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(128, 48)
        Me.bt검색.TabIndex = 53
        Me.bt검색.Text = "거래처 검  색"
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Khaki
        Me.TabPage5.Controls.Add(Me.bt인쇄대상확인)
        Me.TabPage5.Controls.Add(Me.bt거래검색)
        Me.TabPage5.Controls.Add(Me.Fp거래)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(416, 486)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "세부내역"
        Me.TabPage5.Visible = False
        '
        'bt인쇄대상확인
        '
        Me.bt인쇄대상확인.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄대상확인.Image = CType(resources.GetObject("bt인쇄대상확인.Image"), System.Drawing.Image)
        Me.bt인쇄대상확인.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt인쇄대상확인.Location = New System.Drawing.Point(304, 8)
        Me.bt인쇄대상확인.Name = "bt인쇄대상확인"
        Me.bt인쇄대상확인.Size = New System.Drawing.Size(104, 32)
        Me.bt인쇄대상확인.TabIndex = 61
        Me.bt인쇄대상확인.Text = "인쇄대상확인"
        Me.bt인쇄대상확인.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄대상확인.UseVisualStyleBackColor = False
        '
        'bt거래검색
        '
        Me.bt거래검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt거래검색.Image = CType(resources.GetObject("bt거래검색.Image"), System.Drawing.Image)
        Me.bt거래검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt거래검색.Location = New System.Drawing.Point(184, -33)
        Me.bt거래검색.Name = "bt거래검색"
        Me.bt거래검색.Size = New System.Drawing.Size(104, 32)
        Me.bt거래검색.TabIndex = 54
        Me.bt거래검색.Text = "전체거래처      "
        '
        'Fp거래
        '
        Me.Fp거래.AccessibleDescription = ""
        Me.Fp거래.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp거래.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp거래.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp거래.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp거래.Location = New System.Drawing.Point(8, 48)
        Me.Fp거래.Name = "Fp거래"
        Me.Fp거래.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp거래S})
        Me.Fp거래.Size = New System.Drawing.Size(400, 407)
        Me.Fp거래.TabIndex = 60
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp거래.TextTipAppearance = TipAppearance3
        '
        'Fp거래S
        '
        Me.Fp거래S.Reset()
        Me.Fp거래S.SheetName = "Sheet2"
        '여기에 시트 정보를 초기화합니다.
        Me.Fp거래S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp거래S.ColumnCount = 13
        Me.Fp거래S.RowCount = 10
        Me.Fp거래S.AutoUpdateNotes = True
        Me.Fp거래S.RowHeader.Columns.Default.Resizable = False
        Me.Fp거래S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(902, 480)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(58, 40)
        Me.bt종료.TabIndex = 15
        Me.bt종료.Text = "종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'Fp2
        '
        Me.Fp2.AccessibleDescription = ""
        Me.Fp2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp2.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp2.Location = New System.Drawing.Point(448, 304)
        Me.Fp2.Name = "Fp2"
        Me.Fp2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS2})
        Me.Fp2.Size = New System.Drawing.Size(512, 167)
        Me.Fp2.TabIndex = 61
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp2.TextTipAppearance = TipAppearance1
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Khaki
        Me.TabPage2.Controls.Add(Me.lb이미지)
        Me.TabPage2.Controls.Add(Me.tbDM이미지내용)
        Me.TabPage2.Controls.Add(Me.lb라벨)
        Me.TabPage2.Controls.Add(Me.tbDM라벨내용)
        Me.TabPage2.Controls.Add(Me.bt수신자폰트)
        Me.TabPage2.Controls.Add(Me.bt우편번호폰트)
        Me.TabPage2.Controls.Add(Me.bt기본폰트)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.ComboBox2)
        Me.TabPage2.Controls.Add(Me.ComboBox3)
        Me.TabPage2.Controls.Add(Me.ComboBox4)
        Me.TabPage2.Controls.Add(Me.ComboBox5)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.bt취소)
        Me.TabPage2.Controls.Add(Me.Fp전체여백)
        Me.TabPage2.Controls.Add(Me.bt저장)
        Me.TabPage2.Controls.Add(Me.bt디폴트)
        Me.TabPage2.Controls.Add(Me.bt테스트인쇄)
        Me.TabPage2.Controls.Add(Me.Fp낱개여백)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(968, 534)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "출력환경관리"
        Me.TabPage2.Visible = False
        '
        'lb이미지
        '
        Me.lb이미지.AutoSize = True
        Me.lb이미지.Location = New System.Drawing.Point(812, 318)
        Me.lb이미지.Name = "lb이미지"
        Me.lb이미지.Size = New System.Drawing.Size(134, 12)
        Me.lb이미지.TabIndex = 198
        Me.lb이미지.Text = "이미지 ('|','|'로 구분)"
        Me.lb이미지.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tbDM이미지내용
        '
        Me.tbDM이미지내용.Location = New System.Drawing.Point(811, 333)
        Me.tbDM이미지내용.Multiline = True
        Me.tbDM이미지내용.Name = "tbDM이미지내용"
        Me.tbDM이미지내용.Size = New System.Drawing.Size(153, 50)
        Me.tbDM이미지내용.TabIndex = 197
        '
        'lb라벨
        '
        Me.lb라벨.AutoSize = True
        Me.lb라벨.Location = New System.Drawing.Point(812, 235)
        Me.lb라벨.Name = "lb라벨"
        Me.lb라벨.Size = New System.Drawing.Size(72, 12)
        Me.lb라벨.TabIndex = 196
        Me.lb라벨.Text = "라벨 ('|','|'로 구분)"
        Me.lb라벨.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tbDM라벨내용
        '
        Me.tbDM라벨내용.Location = New System.Drawing.Point(811, 250)
        Me.tbDM라벨내용.Multiline = True
        Me.tbDM라벨내용.Name = "tbDM라벨내용"
        Me.tbDM라벨내용.Size = New System.Drawing.Size(153, 50)
        Me.tbDM라벨내용.TabIndex = 195
        '
        'bt수신자폰트
        '
        Me.bt수신자폰트.BackColor = System.Drawing.Color.Transparent
        Me.bt수신자폰트.Image = CType(resources.GetObject("bt수신자폰트.Image"), System.Drawing.Image)
        Me.bt수신자폰트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수신자폰트.Location = New System.Drawing.Point(584, 440)
        Me.bt수신자폰트.Name = "bt수신자폰트"
        Me.bt수신자폰트.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt수신자폰트.Size = New System.Drawing.Size(104, 40)
        Me.bt수신자폰트.TabIndex = 81
        Me.bt수신자폰트.Text = "수신자폰트"
        Me.bt수신자폰트.UseVisualStyleBackColor = False
        '
        'bt우편번호폰트
        '
        Me.bt우편번호폰트.BackColor = System.Drawing.Color.Transparent
        Me.bt우편번호폰트.Image = CType(resources.GetObject("bt우편번호폰트.Image"), System.Drawing.Image)
        Me.bt우편번호폰트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt우편번호폰트.Location = New System.Drawing.Point(584, 480)
        Me.bt우편번호폰트.Name = "bt우편번호폰트"
        Me.bt우편번호폰트.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt우편번호폰트.Size = New System.Drawing.Size(104, 40)
        Me.bt우편번호폰트.TabIndex = 80
        Me.bt우편번호폰트.Text = "우편번호폰트"
        Me.bt우편번호폰트.UseVisualStyleBackColor = False
        '
        'bt기본폰트
        '
        Me.bt기본폰트.BackColor = System.Drawing.Color.Transparent
        Me.bt기본폰트.Image = CType(resources.GetObject("bt기본폰트.Image"), System.Drawing.Image)
        Me.bt기본폰트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt기본폰트.Location = New System.Drawing.Point(584, 400)
        Me.bt기본폰트.Name = "bt기본폰트"
        Me.bt기본폰트.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt기본폰트.Size = New System.Drawing.Size(104, 40)
        Me.bt기본폰트.TabIndex = 79
        Me.bt기본폰트.Text = "기본폰트"
        Me.bt기본폰트.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(638, 235)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(168, 20)
        Me.ComboBox1.TabIndex = 21
        Me.ComboBox1.Text = "굴림"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(638, 267)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(168, 20)
        Me.ComboBox2.TabIndex = 23
        Me.ComboBox2.Text = "굴림"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(638, 299)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(168, 20)
        Me.ComboBox3.TabIndex = 25
        Me.ComboBox3.Text = "굴림"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(638, 331)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(168, 20)
        Me.ComboBox4.TabIndex = 27
        Me.ComboBox4.Text = "굴림"
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(638, 363)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(168, 20)
        Me.ComboBox5.TabIndex = 29
        Me.ComboBox5.Text = "굴림"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(584, 232)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 24)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "폰트"
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(584, 264)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(50, 24)
        Me.Button2.TabIndex = 22
        Me.Button2.Text = "폰트"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(584, 296)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(50, 24)
        Me.Button3.TabIndex = 24
        Me.Button3.Text = "폰트"
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(584, 328)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(50, 24)
        Me.Button4.TabIndex = 26
        Me.Button4.Text = "폰트"
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(584, 360)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(50, 24)
        Me.Button5.TabIndex = 28
        Me.Button5.Text = "폰트"
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(864, 480)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(96, 40)
        Me.bt취소.TabIndex = 19
        Me.bt취소.Text = "취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'Fp전체여백
        '
        Me.Fp전체여백.AccessibleDescription = ""
        Me.Fp전체여백.Location = New System.Drawing.Point(8, 8)
        Me.Fp전체여백.Name = "Fp전체여백"
        Me.Fp전체여백.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp전체여백S})
        Me.Fp전체여백.Size = New System.Drawing.Size(568, 512)
        Me.Fp전체여백.TabIndex = 0
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp전체여백.TextTipAppearance = TipAppearance6
        '
        'bt저장
        '
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(864, 440)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(96, 40)
        Me.bt저장.TabIndex = 14
        Me.bt저장.Text = "저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt디폴트
        '
        Me.bt디폴트.BackColor = System.Drawing.Color.Transparent
        Me.bt디폴트.Image = CType(resources.GetObject("bt디폴트.Image"), System.Drawing.Image)
        Me.bt디폴트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt디폴트.Location = New System.Drawing.Point(731, 400)
        Me.bt디폴트.Name = "bt디폴트"
        Me.bt디폴트.Size = New System.Drawing.Size(96, 40)
        Me.bt디폴트.TabIndex = 16
        Me.bt디폴트.Text = "디폴트"
        Me.bt디폴트.UseVisualStyleBackColor = False
        '
        'bt테스트인쇄
        '
        Me.bt테스트인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt테스트인쇄.Image = CType(resources.GetObject("bt테스트인쇄.Image"), System.Drawing.Image)
        Me.bt테스트인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt테스트인쇄.Location = New System.Drawing.Point(864, 400)
        Me.bt테스트인쇄.Name = "bt테스트인쇄"
        Me.bt테스트인쇄.Size = New System.Drawing.Size(96, 40)
        Me.bt테스트인쇄.TabIndex = 17
        Me.bt테스트인쇄.Text = "테스트인쇄"
        Me.bt테스트인쇄.UseVisualStyleBackColor = False
        '
        'Fp낱개여백
        '
        Me.Fp낱개여백.AccessibleDescription = ""
        Me.Fp낱개여백.Location = New System.Drawing.Point(584, 8)
        Me.Fp낱개여백.Name = "Fp낱개여백"
        Me.Fp낱개여백.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp낱개여백S})
        Me.Fp낱개여백.Size = New System.Drawing.Size(384, 216)
        Me.Fp낱개여백.TabIndex = 2
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp낱개여백.TextTipAppearance = TipAppearance5
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 15000
        Me.ToolTip1.InitialDelay = 5
        Me.ToolTip1.ReshowDelay = 100
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 250
        '
        'frmDM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(992, 574)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1008, 550)
        Me.Name = "frmDM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DM 발송 관리프로그램"
        CType(Me.FpS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp전체여백S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp낱개여백S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.Fp시작위치, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp시작위치S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.kind시작, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kind끝, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb출력조건.ResumeLayout(False)
        Me.gb출력조건.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.Fp거래, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp거래S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Fp전체여백, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp낱개여백, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
