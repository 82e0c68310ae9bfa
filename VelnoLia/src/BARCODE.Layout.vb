Imports dzNet


Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Reflection.Assembly


Partial Public Class BARCODE
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BARCODE))
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CultureInfo1 As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ko-KR", False)
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.Fp전체여백 = New FarPoint.Win.Spread.FpSpread
        Me.Fp전체여백S = New FarPoint.Win.Spread.SheetView
        Me.Button1 = New System.Windows.Forms.Button
        Me.Fp바코드1 = New FarPoint.Win.Spread.FpSpread
        Me.Fp바코드1S = New FarPoint.Win.Spread.SheetView
        Me.cb바코드1_항목1 = New System.Windows.Forms.ComboBox
        Me.cb바코드1_항목2 = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.cb바코드1_항목3 = New System.Windows.Forms.ComboBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.cb바코드1_항목4 = New System.Windows.Forms.ComboBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.cb바코드1_항목5 = New System.Windows.Forms.ComboBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.cb바코드1_항목1_2 = New System.Windows.Forms.ComboBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.bt바코드1_저장 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt바코드1_디폴트 = New System.Windows.Forms.Button
        Me.bt바코드1_테스트인쇄 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ck줄바꿈인식 = New System.Windows.Forms.CheckBox
        Me.lb인쇄수량합계 = New System.Windows.Forms.Label
        Me.cb바코드2_양식싱크 = New System.Windows.Forms.ComboBox
        Me.Fp로트양식1 = New FarPoint.Win.Spread.FpSpread
        Me.Fp로트양식1S = New FarPoint.Win.Spread.SheetView
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.bt액셀불러오기 = New System.Windows.Forms.Button
        Me.Fp외부 = New FarPoint.Win.Spread.FpSpread
        Me.Fp외부S = New FarPoint.Win.Spread.SheetView
        Me.bt전용프린터2 = New System.Windows.Forms.Button
        Me.btcode39테스트 = New System.Windows.Forms.Button
        Me.ck즉시인쇄 = New System.Windows.Forms.CheckBox
        Me.bt전용프린터1 = New System.Windows.Forms.Button
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.Tag양식 = New System.Windows.Forms.Button
        Me.Tag발행기 = New System.Windows.Forms.Button
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.Label4 = New System.Windows.Forms.Label
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.Tab지점 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label14 = New System.Windows.Forms.Label
        Me.tb라벨시작번호 = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Fp시작위치 = New FarPoint.Win.Spread.FpSpread
        Me.Fp시작위치S = New FarPoint.Win.Spread.SheetView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rd기본수량1 = New System.Windows.Forms.RadioButton
        Me.rd본지점현재고 = New System.Windows.Forms.RadioButton
        Me.rd기본수량0 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.bt개별검색 = New System.Windows.Forms.Button
        Me.tb개별검색 = New System.Windows.Forms.TextBox
        Me.bt다시 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb품목시작범위 = New System.Windows.Forms.TextBox
        Me.tb품목끝범위 = New System.Windows.Forms.TextBox
        Me.bt출력대분류 = New System.Windows.Forms.Button
        Me.bt검색 = New System.Windows.Forms.Button
        Me.cb품목정렬 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.bt일괄취소 = New System.Windows.Forms.Button
        Me.bt일괄선택 = New System.Windows.Forms.Button
        Me.gb본지점선택 = New System.Windows.Forms.GroupBox
        Me.rd본지점 = New System.Windows.Forms.RadioButton
        Me.rd지점 = New System.Windows.Forms.RadioButton
        Me.rd본사 = New System.Windows.Forms.RadioButton
        Me.lst지점 = New System.Windows.Forms.ListView
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.bt인쇄대기 = New System.Windows.Forms.Button
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.bt거래검색 = New System.Windows.Forms.Button
        Me.Fp거래 = New FarPoint.Win.Spread.FpSpread
        Me.Fp거래S = New FarPoint.Win.Spread.SheetView
        Me.Fp2 = New FarPoint.Win.Spread.FpSpread
        Me.FpS2 = New FarPoint.Win.Spread.SheetView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.tb바코드1왼쪽여백 = New System.Windows.Forms.TextBox
        Me.lb바코드왼쪽여백 = New System.Windows.Forms.Label
        Me.cb바코드1_정렬5 = New System.Windows.Forms.ComboBox
        Me.cb바코드1_정렬4 = New System.Windows.Forms.ComboBox
        Me.cb바코드1_정렬3 = New System.Windows.Forms.ComboBox
        Me.cb바코드1_정렬2 = New System.Windows.Forms.ComboBox
        Me.cb바코드1_정렬1_2 = New System.Windows.Forms.ComboBox
        Me.cb바코드1_정렬1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.bt바코드1_폰트5 = New System.Windows.Forms.Button
        Me.bt바코드1_폰트4 = New System.Windows.Forms.Button
        Me.bt바코드1_폰트3 = New System.Windows.Forms.Button
        Me.bt바코드1_폰트2 = New System.Windows.Forms.Button
        Me.bt바코드1_폰트1_2 = New System.Windows.Forms.Button
        Me.bt바코드1_폰트1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb바코드1_가격 = New System.Windows.Forms.ComboBox
        Me.bt바코드1_취소 = New System.Windows.Forms.Button
        Me.cb바코드1_양식 = New System.Windows.Forms.ComboBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.tb바코드2상하여백 = New System.Windows.Forms.TextBox
        Me.ck수량단위인쇄 = New System.Windows.Forms.CheckBox
        Me.lb강제프린터 = New System.Windows.Forms.Label
        Me.bt강제프린터 = New System.Windows.Forms.Button
        Me.ck바코드코드 = New System.Windows.Forms.CheckBox
        Me.ck외곽선인쇄 = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cb바코드2_세로갯수 = New System.Windows.Forms.ComboBox
        Me.cb바코드2_가로갯수 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.ck자동폰트 = New System.Windows.Forms.CheckBox
        Me.ck공통폰트사용 = New System.Windows.Forms.CheckBox
        Me.bt이미지 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.cb바코드2_수직정렬 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lb바코드2_라벨 = New System.Windows.Forms.Label
        Me.tb바코드2_라벨 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cb바코드2_항목 = New System.Windows.Forms.ComboBox
        Me.bt바코드2_폰트 = New System.Windows.Forms.Button
        Me.cb바코드2_수평정렬 = New System.Windows.Forms.ComboBox
        Me.cb바코드2_세로확장 = New System.Windows.Forms.ComboBox
        Me.cb바코드2_가로확장 = New System.Windows.Forms.ComboBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.tb바코드2좌우여백 = New System.Windows.Forms.TextBox
        Me.bt바코드2_취소 = New System.Windows.Forms.Button
        Me.bt바코드2_저장 = New System.Windows.Forms.Button
        Me.bt바코드2_초기설정복원 = New System.Windows.Forms.Button
        Me.bt바코드2_테스트 = New System.Windows.Forms.Button
        Me.Fp바코드2 = New FarPoint.Win.Spread.FpSpread
        Me.Fp바코드2S = New FarPoint.Win.Spread.SheetView
        Me.cb바코드2_양식 = New System.Windows.Forms.ComboBox
        Me.FontDlg = New System.Windows.Forms.FontDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.Fp전체여백, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp전체여백S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp바코드1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp바코드1S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Fp로트양식1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp로트양식1S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab지점.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Fp시작위치, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp시작위치S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.gb본지점선택.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.Fp거래, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp거래S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Fp바코드2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp바코드2S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fp전체여백
        '
        Me.Fp전체여백.AccessibleDescription = ""
        Me.Fp전체여백.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp전체여백.Location = New System.Drawing.Point(8, 8)
        Me.Fp전체여백.Name = "Fp전체여백"
        Me.Fp전체여백.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp전체여백S})
        Me.Fp전체여백.Size = New System.Drawing.Size(600, 521)
        Me.Fp전체여백.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp전체여백.TextTipAppearance = TipAppearance1
        '
        'Fp전체여백S
        '
        Me.Fp전체여백S.Reset()
        Me.Fp전체여백S.SheetName = "Sheet1"
        Me.Fp전체여백S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp전체여백S.ColumnCount = 6
        Me.Fp전체여백S.RowCount = 14
        Me.Fp전체여백S.AutoUpdateNotes = True
        Me.Fp전체여백S.Cells.Get(0, 0).ColumnSpan = 6
        Me.Fp전체여백S.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Red
        Me.Fp전체여백S.Cells.Get(0, 0).Value = "* 여백 참조 ==> 그림을 drag하여 마우스 왼쪽 클릭후 '화살표 키'로 여백을 조정"
        CellType1.TextOrientation = FarPoint.Win.TextOrientation.FacingLeft
        Me.Fp전체여백S.Cells.Get(1, 0).CellType = CellType1
        Me.Fp전체여백S.Cells.Get(1, 0).ForeColor = System.Drawing.Color.Red
        Me.Fp전체여백S.Cells.Get(1, 0).RowSpan = 13
        Me.Fp전체여백S.Cells.Get(1, 0).Value = "원단면 회원사로고"
        Me.Fp전체여백S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.Fp전체여백S.Columns.Get(0).Width = 31.0!
        Me.Fp전체여백S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.Fp전체여백S.RowHeader.Columns.Default.Resizable = False
        Me.Fp전체여백S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.Fp전체여백S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(612, 247)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "로고인쇄"
        '
        'Fp바코드1
        '
        Me.Fp바코드1.AccessibleDescription = "Fp바코드1, Sheet1, Row 0, Column 0, "
        Me.Fp바코드1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp바코드1.Location = New System.Drawing.Point(608, 8)
        Me.Fp바코드1.Name = "Fp바코드1"
        Me.Fp바코드1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp바코드1S})
        Me.Fp바코드1.Size = New System.Drawing.Size(365, 233)
        Me.Fp바코드1.TabIndex = 2
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp바코드1.TextTipAppearance = TipAppearance2
        '
        'Fp바코드1S
        '
        Me.Fp바코드1S.Reset()
        Me.Fp바코드1S.SheetName = "Sheet1"
        Me.Fp바코드1S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp바코드1S.ColumnCount = 2
        Me.Fp바코드1S.RowCount = 5
        Me.Fp바코드1S.AutoUpdateNotes = True
        Me.Fp바코드1S.Cells.Get(1, 0).ColumnSpan = 2
        Me.Fp바코드1S.Cells.Get(2, 0).ColumnSpan = 2
        Me.Fp바코드1S.Cells.Get(3, 0).ColumnSpan = 2
        Me.Fp바코드1S.Cells.Get(4, 0).ColumnSpan = 2
        Me.Fp바코드1S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.Fp바코드1S.Columns.Get(0).Width = 101.0!
        Me.Fp바코드1S.Columns.Get(1).Width = 99.0!
        Me.Fp바코드1S.RowHeader.Columns.Default.Resizable = False
        Me.Fp바코드1S.Rows.Get(1).Height = 49.0!
        Me.Fp바코드1S.Rows.Get(2).Height = 23.0!
        Me.Fp바코드1S.Rows.Get(3).Height = 21.0!
        Me.Fp바코드1S.Rows.Get(4).Height = 12.0!
        Me.Fp바코드1S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cb바코드1_항목1
        '
        Me.cb바코드1_항목1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_항목1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_항목1.ItemHeight = 12
        Me.cb바코드1_항목1.Location = New System.Drawing.Point(820, 247)
        Me.cb바코드1_항목1.MaxDropDownItems = 20
        Me.cb바코드1_항목1.Name = "cb바코드1_항목1"
        Me.cb바코드1_항목1.Size = New System.Drawing.Size(136, 20)
        Me.cb바코드1_항목1.TabIndex = 3
        '
        'cb바코드1_항목2
        '
        Me.cb바코드1_항목2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_항목2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_항목2.ItemHeight = 12
        Me.cb바코드1_항목2.Location = New System.Drawing.Point(820, 311)
        Me.cb바코드1_항목2.MaxDropDownItems = 20
        Me.cb바코드1_항목2.Name = "cb바코드1_항목2"
        Me.cb바코드1_항목2.Size = New System.Drawing.Size(136, 20)
        Me.cb바코드1_항목2.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(612, 311)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 24)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "로고인쇄"
        '
        'cb바코드1_항목3
        '
        Me.cb바코드1_항목3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_항목3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_항목3.ItemHeight = 12
        Me.cb바코드1_항목3.Location = New System.Drawing.Point(820, 343)
        Me.cb바코드1_항목3.MaxDropDownItems = 20
        Me.cb바코드1_항목3.Name = "cb바코드1_항목3"
        Me.cb바코드1_항목3.Size = New System.Drawing.Size(136, 20)
        Me.cb바코드1_항목3.TabIndex = 7
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(612, 343)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 24)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "로고인쇄"
        '
        'cb바코드1_항목4
        '
        Me.cb바코드1_항목4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_항목4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_항목4.ItemHeight = 12
        Me.cb바코드1_항목4.Location = New System.Drawing.Point(820, 375)
        Me.cb바코드1_항목4.MaxDropDownItems = 20
        Me.cb바코드1_항목4.Name = "cb바코드1_항목4"
        Me.cb바코드1_항목4.Size = New System.Drawing.Size(136, 20)
        Me.cb바코드1_항목4.TabIndex = 9
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(612, 375)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 24)
        Me.Button4.TabIndex = 8
        Me.Button4.Text = "로고인쇄"
        '
        'cb바코드1_항목5
        '
        Me.cb바코드1_항목5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_항목5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_항목5.ItemHeight = 12
        Me.cb바코드1_항목5.Location = New System.Drawing.Point(820, 407)
        Me.cb바코드1_항목5.MaxDropDownItems = 20
        Me.cb바코드1_항목5.Name = "cb바코드1_항목5"
        Me.cb바코드1_항목5.Size = New System.Drawing.Size(136, 20)
        Me.cb바코드1_항목5.TabIndex = 11
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(612, 407)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 24)
        Me.Button5.TabIndex = 10
        Me.Button5.Text = "로고인쇄"
        '
        'cb바코드1_항목1_2
        '
        Me.cb바코드1_항목1_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_항목1_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_항목1_2.ItemHeight = 12
        Me.cb바코드1_항목1_2.Location = New System.Drawing.Point(820, 279)
        Me.cb바코드1_항목1_2.MaxDropDownItems = 20
        Me.cb바코드1_항목1_2.Name = "cb바코드1_항목1_2"
        Me.cb바코드1_항목1_2.Size = New System.Drawing.Size(136, 20)
        Me.cb바코드1_항목1_2.TabIndex = 13
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(612, 279)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 24)
        Me.Button6.TabIndex = 12
        Me.Button6.Text = "로고인쇄"
        '
        'bt바코드1_저장
        '
        Me.bt바코드1_저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt바코드1_저장.BackColor = System.Drawing.Color.Transparent
        Me.bt바코드1_저장.Image = CType(resources.GetObject("bt바코드1_저장.Image"), System.Drawing.Image)
        Me.bt바코드1_저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드1_저장.Location = New System.Drawing.Point(796, 483)
        Me.bt바코드1_저장.Name = "bt바코드1_저장"
        Me.bt바코드1_저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt바코드1_저장.Size = New System.Drawing.Size(80, 40)
        Me.bt바코드1_저장.TabIndex = 14
        Me.bt바코드1_저장.Text = " 저장"
        Me.bt바코드1_저장.UseVisualStyleBackColor = False
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(885, 480)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(80, 40)
        Me.bt종료.TabIndex = 15
        Me.bt종료.Text = " 취소"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt바코드1_디폴트
        '
        Me.bt바코드1_디폴트.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt바코드1_디폴트.BackColor = System.Drawing.Color.Transparent
        Me.bt바코드1_디폴트.Image = CType(resources.GetObject("bt바코드1_디폴트.Image"), System.Drawing.Image)
        Me.bt바코드1_디폴트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드1_디폴트.Location = New System.Drawing.Point(612, 483)
        Me.bt바코드1_디폴트.Name = "bt바코드1_디폴트"
        Me.bt바코드1_디폴트.Size = New System.Drawing.Size(80, 40)
        Me.bt바코드1_디폴트.TabIndex = 16
        Me.bt바코드1_디폴트.Text = "초기값"
        Me.bt바코드1_디폴트.UseVisualStyleBackColor = False
        '
        'bt바코드1_테스트인쇄
        '
        Me.bt바코드1_테스트인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt바코드1_테스트인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt바코드1_테스트인쇄.Image = CType(resources.GetObject("bt바코드1_테스트인쇄.Image"), System.Drawing.Image)
        Me.bt바코드1_테스트인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드1_테스트인쇄.Location = New System.Drawing.Point(692, 483)
        Me.bt바코드1_테스트인쇄.Name = "bt바코드1_테스트인쇄"
        Me.bt바코드1_테스트인쇄.Size = New System.Drawing.Size(80, 40)
        Me.bt바코드1_테스트인쇄.TabIndex = 17
        Me.bt바코드1_테스트인쇄.Text = "테스트인쇄"
        Me.bt바코드1_테스트인쇄.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(981, 554)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ck줄바꿈인식)
        Me.TabPage1.Controls.Add(Me.lb인쇄수량합계)
        Me.TabPage1.Controls.Add(Me.cb바코드2_양식싱크)
        Me.TabPage1.Controls.Add(Me.Fp로트양식1)
        Me.TabPage1.Controls.Add(Me.bt양식변경)
        Me.TabPage1.Controls.Add(Me.bt액셀불러오기)
        Me.TabPage1.Controls.Add(Me.Fp외부)
        Me.TabPage1.Controls.Add(Me.bt전용프린터2)
        Me.TabPage1.Controls.Add(Me.btcode39테스트)
        Me.TabPage1.Controls.Add(Me.ck즉시인쇄)
        Me.TabPage1.Controls.Add(Me.bt전용프린터1)
        Me.TabPage1.Controls.Add(Me.bt도움말)
        Me.TabPage1.Controls.Add(Me.Tag양식)
        Me.TabPage1.Controls.Add(Me.Tag발행기)
        Me.TabPage1.Controls.Add(Me.fp)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.bt인쇄)
        Me.TabPage1.Controls.Add(Me.Tab지점)
        Me.TabPage1.Controls.Add(Me.bt종료)
        Me.TabPage1.Controls.Add(Me.Fp2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(973, 528)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "바코드 인쇄"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ck줄바꿈인식
        '
        Me.ck줄바꿈인식.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck줄바꿈인식.AutoSize = True
        Me.ck줄바꿈인식.Location = New System.Drawing.Point(518, 498)
        Me.ck줄바꿈인식.Name = "ck줄바꿈인식"
        Me.ck줄바꿈인식.Size = New System.Drawing.Size(84, 16)
        Me.ck줄바꿈인식.TabIndex = 180
        Me.ck줄바꿈인식.Text = "줄바꿈인식"
        '
        'lb인쇄수량합계
        '
        Me.lb인쇄수량합계.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb인쇄수량합계.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lb인쇄수량합계.Location = New System.Drawing.Point(810, 8)
        Me.lb인쇄수량합계.Name = "lb인쇄수량합계"
        Me.lb인쇄수량합계.Size = New System.Drawing.Size(153, 12)
        Me.lb인쇄수량합계.TabIndex = 179
        Me.lb인쇄수량합계.Text = "인쇄수량합계 0 | 0건"
        Me.lb인쇄수량합계.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cb바코드2_양식싱크
        '
        Me.cb바코드2_양식싱크.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드2_양식싱크.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드2_양식싱크.Location = New System.Drawing.Point(337, 489)
        Me.cb바코드2_양식싱크.Name = "cb바코드2_양식싱크"
        Me.cb바코드2_양식싱크.Size = New System.Drawing.Size(91, 20)
        Me.cb바코드2_양식싱크.TabIndex = 178
        '
        'Fp로트양식1
        '
        Me.Fp로트양식1.AccessibleDescription = "Fp로트양식1, Sheet1, Row 0, Column 0, "
        Me.Fp로트양식1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp로트양식1.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp로트양식1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp로트양식1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp로트양식1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp로트양식1.Location = New System.Drawing.Point(680, 488)
        Me.Fp로트양식1.Name = "Fp로트양식1"
        Me.Fp로트양식1.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp로트양식1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp로트양식1S})
        Me.Fp로트양식1.Size = New System.Drawing.Size(18, 21)
        Me.Fp로트양식1.TabIndex = 172
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp로트양식1.TextTipAppearance = TipAppearance3
        Me.Fp로트양식1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp로트양식1.Visible = False
        Me.Fp로트양식1.ActiveSheetIndex = -1
        '
        'Fp로트양식1S
        '
        Me.Fp로트양식1S.Reset()
        Me.Fp로트양식1S.SheetName = ""
        Me.Fp로트양식1S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp로트양식1S.ColumnCount = 16
        Me.Fp로트양식1S.AutoUpdateNotes = True
        Me.Fp로트양식1S.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp로트양식1S.DefaultStyle.Locked = False
        Me.Fp로트양식1S.DefaultStyle.Parent = ""
        Me.Fp로트양식1S.RowHeader.Columns.Default.Resizable = False
        Me.Fp로트양식1S.Visible = False
        Me.Fp로트양식1S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt양식변경
        '
        Me.bt양식변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Image = CType(resources.GetObject("bt양식변경.Image"), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(704, 480)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(26, 40)
        Me.bt양식변경.TabIndex = 170
        Me.bt양식변경.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt양식변경, "데이터 양식을 변경")
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'bt액셀불러오기
        '
        Me.bt액셀불러오기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt액셀불러오기.BackColor = System.Drawing.Color.Transparent
        Me.bt액셀불러오기.Image = CType(resources.GetObject("bt액셀불러오기.Image"), System.Drawing.Image)
        Me.bt액셀불러오기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt액셀불러오기.Location = New System.Drawing.Point(736, 480)
        Me.bt액셀불러오기.Name = "bt액셀불러오기"
        Me.bt액셀불러오기.Size = New System.Drawing.Size(26, 40)
        Me.bt액셀불러오기.TabIndex = 169
        Me.bt액셀불러오기.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt액셀불러오기, "엑셀 양식을 불러옵니다.")
        Me.bt액셀불러오기.UseVisualStyleBackColor = False
        '
        'Fp외부
        '
        Me.Fp외부.AccessibleDescription = "Fp외부, Sheet1, Row 0, Column 0, "
        Me.Fp외부.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp외부.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp외부.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp외부.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Location = New System.Drawing.Point(660, 488)
        Me.Fp외부.Name = "Fp외부"
        Me.Fp외부.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp외부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp외부S})
        Me.Fp외부.Size = New System.Drawing.Size(14, 21)
        Me.Fp외부.TabIndex = 168
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp외부.TextTipAppearance = TipAppearance4
        Me.Fp외부.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Visible = False
        Me.Fp외부.ActiveSheetIndex = -1
        '
        'Fp외부S
        '
        Me.Fp외부S.Reset()
        Me.Fp외부S.SheetName = ""
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp외부S.ColumnCount = 16
        Me.Fp외부S.AutoUpdateNotes = True
        Me.Fp외부S.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부S.DefaultStyle.Locked = False
        Me.Fp외부S.DefaultStyle.Parent = ""
        Me.Fp외부S.RowHeader.Columns.Default.Resizable = False
        Me.Fp외부S.Visible = False
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt전용프린터2
        '
        Me.bt전용프린터2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt전용프린터2.BackColor = System.Drawing.Color.Transparent
        Me.bt전용프린터2.Image = CType(resources.GetObject("bt전용프린터2.Image"), System.Drawing.Image)
        Me.bt전용프린터2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전용프린터2.Location = New System.Drawing.Point(264, 479)
        Me.bt전용프린터2.Name = "bt전용프린터2"
        Me.bt전용프린터2.Size = New System.Drawing.Size(67, 40)
        Me.bt전용프린터2.TabIndex = 160
        Me.bt전용프린터2.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt전용프린터2, "계정에 따라 바코드 전용프린터를 선택할 수 있습니다.")
        Me.bt전용프린터2.UseVisualStyleBackColor = False
        '
        'btcode39테스트
        '
        Me.btcode39테스트.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btcode39테스트.BackColor = System.Drawing.Color.Transparent
        Me.btcode39테스트.ForeColor = System.Drawing.Color.Red
        Me.btcode39테스트.Image = CType(resources.GetObject("btcode39테스트.Image"), System.Drawing.Image)
        Me.btcode39테스트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btcode39테스트.Location = New System.Drawing.Point(622, 492)
        Me.btcode39테스트.Name = "btcode39테스트"
        Me.btcode39테스트.Size = New System.Drawing.Size(76, 33)
        Me.btcode39테스트.TabIndex = 159
        Me.btcode39테스트.Text = "code39"
        Me.btcode39테스트.UseVisualStyleBackColor = False
        '
        'ck즉시인쇄
        '
        Me.ck즉시인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck즉시인쇄.AutoSize = True
        Me.ck즉시인쇄.Location = New System.Drawing.Point(440, 498)
        Me.ck즉시인쇄.Name = "ck즉시인쇄"
        Me.ck즉시인쇄.Size = New System.Drawing.Size(72, 16)
        Me.ck즉시인쇄.TabIndex = 158
        Me.ck즉시인쇄.Text = "즉시인쇄"
        '
        'bt전용프린터1
        '
        Me.bt전용프린터1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt전용프린터1.BackColor = System.Drawing.Color.Transparent
        Me.bt전용프린터1.Image = CType(resources.GetObject("bt전용프린터1.Image"), System.Drawing.Image)
        Me.bt전용프린터1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전용프린터1.Location = New System.Drawing.Point(195, 479)
        Me.bt전용프린터1.Name = "bt전용프린터1"
        Me.bt전용프린터1.Size = New System.Drawing.Size(67, 40)
        Me.bt전용프린터1.TabIndex = 157
        Me.bt전용프린터1.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt전용프린터1, "계정에 따라 바코드 전용프린터를 선택할 수 있습니다.")
        Me.bt전용프린터1.UseVisualStyleBackColor = False
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(768, 480)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(26, 40)
        Me.bt도움말.TabIndex = 156
        Me.bt도움말.TabStop = False
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt도움말, "도움말을 엽니다.")
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'Tag양식
        '
        Me.Tag양식.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tag양식.BackColor = System.Drawing.Color.Transparent
        Me.Tag양식.Image = CType(resources.GetObject("Tag양식.Image"), System.Drawing.Image)
        Me.Tag양식.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tag양식.Location = New System.Drawing.Point(85, 479)
        Me.Tag양식.Name = "Tag양식"
        Me.Tag양식.Size = New System.Drawing.Size(75, 40)
        Me.Tag양식.TabIndex = 63
        Me.Tag양식.Text = "양식편집"
        Me.Tag양식.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Tag양식, "데이터 양식을 변경")
        Me.Tag양식.UseVisualStyleBackColor = False
        '
        'Tag발행기
        '
        Me.Tag발행기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tag발행기.BackColor = System.Drawing.Color.Transparent
        Me.Tag발행기.Image = CType(resources.GetObject("Tag발행기.Image"), System.Drawing.Image)
        Me.Tag발행기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tag발행기.Location = New System.Drawing.Point(8, 479)
        Me.Tag발행기.Name = "Tag발행기"
        Me.Tag발행기.Size = New System.Drawing.Size(75, 40)
        Me.Tag발행기.TabIndex = 62
        Me.Tag발행기.Text = "발행기"
        Me.ToolTip1.SetToolTip(Me.Tag발행기, "오른쪽 버튼을 클릭하면 수량이 변경되고 모두 선택되었던 해당 항목만 선택됩니다.")
        Me.Tag발행기.UseVisualStyleBackColor = False
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(438, 28)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(525, 442)
        Me.fp.TabIndex = 59
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance5
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("VB6", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Horizontal Or FarPoint.Win.Spread.GridLines.Vertical, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.fpS.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(439, 479)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(235, 12)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "연두색 인수증음 변경 
하지 않는 경우 자제!!"
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(800, 480)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(80, 40)
        Me.bt인쇄.TabIndex = 18
        Me.bt인쇄.Text = "인쇄"
        Me.ToolTip1.SetToolTip(Me.bt인쇄, "인쇄 전 전용프린터를 선택해야만 바코드 인식기로 설치와 동시에 바로 인쇄가 가능" & _
                "합니다.")
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'Tab지점
        '
        Me.Tab지점.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tab지점.Controls.Add(Me.TabPage3)
        Me.Tab지점.Controls.Add(Me.TabPage4)
        Me.Tab지점.Controls.Add(Me.TabPage5)
        Me.Tab지점.Location = New System.Drawing.Point(8, 8)
        Me.Tab지점.Name = "Tab지점"
        Me.Tab지점.SelectedIndex = 0
        Me.Tab지점.Size = New System.Drawing.Size(424, 464)
        Me.Tab지점.TabIndex = 0
        Me.Tab지점.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.tb라벨시작번호)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(416, 438)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "재고출력취소"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(22, 286)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 12)
        Me.Label14.TabIndex = 194
        Me.Label14.Text = "라벨시작위치"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb라벨시작번호
        '
        Me.tb라벨시작번호.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb라벨시작번호.Location = New System.Drawing.Point(105, 281)
        Me.tb라벨시작번호.Name = "tb라벨시작번호"
        Me.tb라벨시작번호.Size = New System.Drawing.Size(33, 21)
        Me.tb라벨시작번호.TabIndex = 193
        Me.tb라벨시작번호.Text = "1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Fp시작위치)
        Me.GroupBox3.Location = New System.Drawing.Point(152, 150)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(256, 280)
        Me.GroupBox3.TabIndex = 58
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "출력재고라벨시작위치"
        '
        'Fp시작위치
        '
        Me.Fp시작위치.AccessibleDescription = ""
        Me.Fp시작위치.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp시작위치.Location = New System.Drawing.Point(8, 24)
        Me.Fp시작위치.Name = "Fp시작위치"
        Me.Fp시작위치.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp시작위치S})
        Me.Fp시작위치.Size = New System.Drawing.Size(240, 248)
        Me.Fp시작위치.TabIndex = 55
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp시작위치.TextTipAppearance = TipAppearance6
        Me.Fp시작위치.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'Fp시작위치S
        '
        Me.Fp시작위치S.Reset()
        Me.Fp시작위치S.SheetName = "Sheet1"
        Me.Fp시작위치S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp시작위치S.ColumnCount = 5
        Me.Fp시작위치S.RowCount = 13
        Me.Fp시작위치S.AutoUpdateNotes = True
        Me.Fp시작위치S.Cells.Get(0, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(0, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(0, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(0, 0).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(0, 0).Value = 1
        Me.Fp시작위치S.Cells.Get(0, 1).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(0, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(0, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(0, 1).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(0, 1).Value = 2
        Me.Fp시작위치S.Cells.Get(0, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(0, 2).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(0, 2).Value = 3
        Me.Fp시작위치S.Cells.Get(0, 3).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(0, 3).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(0, 3).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(0, 3).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(0, 3).Value = 4
        Me.Fp시작위치S.Cells.Get(0, 4).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(0, 4).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(0, 4).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(0, 4).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(0, 4).Value = 5
        Me.Fp시작위치S.Cells.Get(1, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(1, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(1, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(1, 0).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(1, 0).Value = 2
        Me.Fp시작위치S.Cells.Get(2, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(2, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(2, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(2, 0).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(2, 0).Value = 3
        Me.Fp시작위치S.Cells.Get(3, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(3, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(3, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(3, 0).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(3, 0).Value = 4
        Me.Fp시작위치S.Cells.Get(4, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(4, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(4, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(4, 0).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(4, 0).Value = 5
        Me.Fp시작위치S.Cells.Get(5, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(5, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(5, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(5, 0).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(5, 0).Value = 6
        Me.Fp시작위치S.Cells.Get(6, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(6, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(6, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(6, 0).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(6, 0).Value = 7
        Me.Fp시작위치S.Cells.Get(7, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(7, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(7, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(7, 0).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(7, 0).Value = 8
        Me.Fp시작위치S.Cells.Get(8, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(8, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(8, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(8, 0).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(8, 0).Value = 9
        Me.Fp시작위치S.Cells.Get(9, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(9, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(9, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(9, 0).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(9, 0).Value = 10
        Me.Fp시작위치S.Cells.Get(10, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(10, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(10, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(10, 0).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(10, 0).Value = 11
        Me.Fp시작위치S.Cells.Get(11, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(11, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(11, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(11, 0).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(11, 0).Value = 12
        Me.Fp시작위치S.Cells.Get(12, 0).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp시작위치S.Cells.Get(12, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp시작위치S.Cells.Get(12, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp시작위치S.Cells.Get(12, 0).ParseFormatString = "0"
        Me.Fp시작위치S.Cells.Get(12, 0).Value = 13
        Me.Fp시작위치S.ColumnHeader.Visible = False
        Me.Fp시작위치S.Columns.Get(0).Width = 46.0!
        Me.Fp시작위치S.Columns.Get(1).Width = 47.0!
        Me.Fp시작위치S.Columns.Get(2).Width = 42.0!
        Me.Fp시작위치S.Columns.Get(3).Width = 44.0!
        Me.Fp시작위치S.Columns.Get(4).Width = 42.0!
        Me.Fp시작위치S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.Fp시작위치S.RowHeader.Columns.Default.Resizable = False
        Me.Fp시작위치S.RowHeader.Visible = False
        Me.Fp시작위치S.Rows.Get(0).Height = 21.0!
        Me.Fp시작위치S.Rows.Get(1).Height = 21.0!
        Me.Fp시작위치S.Rows.Get(2).Height = 24.0!
        Me.Fp시작위치S.Rows.Get(3).Height = 21.0!
        Me.Fp시작위치S.Rows.Get(4).Height = 23.0!
        Me.Fp시작위치S.Rows.Get(5).Height = 23.0!
        Me.Fp시작위치S.Rows.Get(6).Height = 23.0!
        Me.Fp시작위치S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.Fp시작위치S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rd기본수량1)
        Me.GroupBox1.Controls.Add(Me.rd본지점현재고)
        Me.GroupBox1.Controls.Add(Me.rd기본수량0)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 150)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(136, 120)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "출력수량"
        '
        'rd기본수량1
        '
        Me.rd기본수량1.Location = New System.Drawing.Point(16, 88)
        Me.rd기본수량1.Name = "rd기본수량1"
        Me.rd기본수량1.Size = New System.Drawing.Size(112, 24)
        Me.rd기본수량1.TabIndex = 2
        Me.rd기본수량1.Text = "수량1로 출력"
        '
        'rd본지점현재고
        '
        Me.rd본지점현재고.Location = New System.Drawing.Point(16, 56)
        Me.rd본지점현재고.Name = "rd본지점현재고"
        Me.rd본지점현재고.Size = New System.Drawing.Size(112, 24)
        Me.rd본지점현재고.TabIndex = 1
        Me.rd본지점현재고.Text = "본지점현재고"
        '
        'rd기본수량0
        '
        Me.rd기본수량0.Checked = True
        Me.rd기본수량0.Location = New System.Drawing.Point(16, 24)
        Me.rd기본수량0.Name = "rd기본수량0"
        Me.rd기본수량0.Size = New System.Drawing.Size(112, 24)
        Me.rd기본수량0.TabIndex = 0
        Me.rd기본수량0.TabStop = True
        Me.rd기본수량0.Text = "사용자입력수량"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.bt개별검색)
        Me.GroupBox2.Controls.Add(Me.tb개별검색)
        Me.GroupBox2.Controls.Add(Me.bt다시)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.tb품목시작범위)
        Me.GroupBox2.Controls.Add(Me.tb품목끝범위)
        Me.GroupBox2.Controls.Add(Me.bt출력대분류)
        Me.GroupBox2.Controls.Add(Me.bt검색)
        Me.GroupBox2.Controls.Add(Me.cb품목정렬)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(400, 136)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "출력라벨조건"
        '
        'bt개별검색
        '
        Me.bt개별검색.BackColor = System.Drawing.Color.Transparent
        Me.bt개별검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt개별검색.Location = New System.Drawing.Point(283, 103)
        Me.bt개별검색.Name = "bt개별검색"
        Me.bt개별검색.Size = New System.Drawing.Size(96, 30)
        Me.bt개별검색.TabIndex = 7
        Me.bt개별검색.Text = "개별검색"
        Me.bt개별검색.UseVisualStyleBackColor = False
        '
        'tb개별검색
        '
        Me.tb개별검색.Location = New System.Drawing.Point(152, 107)
        Me.tb개별검색.Name = "tb개별검색"
        Me.tb개별검색.Size = New System.Drawing.Size(112, 21)
        Me.tb개별검색.TabIndex = 6
        '
        'bt다시
        '
        Me.bt다시.BackColor = System.Drawing.Color.Transparent
        Me.bt다시.Image = CType(resources.GetObject("bt다시.Image"), System.Drawing.Image)
        Me.bt다시.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt다시.Location = New System.Drawing.Point(283, 60)
        Me.bt다시.Name = "bt다시"
        Me.bt다시.Size = New System.Drawing.Size(96, 40)
        Me.bt다시.TabIndex = 5
        Me.bt다시.Text = "다시정렬"
        Me.bt다시.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(136, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "~"
        '
        'tb품목시작범위
        '
        Me.tb품목시작범위.Location = New System.Drawing.Point(16, 79)
        Me.tb품목시작범위.Name = "tb품목시작범위"
        Me.tb품목시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb품목시작범위.TabIndex = 0
        '
        'tb품목끝범위
        '
        Me.tb품목끝범위.Location = New System.Drawing.Point(152, 79)
        Me.tb품목끝범위.Name = "tb품목끝범위"
        Me.tb품목끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb품목끝범위.TabIndex = 1
        '
        'bt출력대분류
        '
        Me.bt출력대분류.Location = New System.Drawing.Point(138, 43)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(126, 32)
        Me.bt출력대분류.TabIndex = 4
        Me.bt출력대분류.Text = "출력대분류"
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(283, 17)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(96, 40)
        Me.bt검색.TabIndex = 2
        Me.bt검색.Text = "검색"
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'cb품목정렬
        '
        Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목정렬.Location = New System.Drawing.Point(16, 19)
        Me.cb품목정렬.Name = "cb품목정렬"
        Me.cb품목정렬.Size = New System.Drawing.Size(248, 20)
        Me.cb품목정렬.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(8, 382)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 40)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "분류 조건 후 대리점 혹은 지점을 선택하면 됩니다."
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.bt일괄취소)
        Me.TabPage4.Controls.Add(Me.bt일괄선택)
        Me.TabPage4.Controls.Add(Me.gb본지점선택)
        Me.TabPage4.Controls.Add(Me.lst지점)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(416, 438)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "본지점선택"
        Me.TabPage4.Visible = False
        '
        'bt일괄취소
        '
        Me.bt일괄취소.BackColor = System.Drawing.Color.Transparent
        Me.bt일괄취소.Location = New System.Drawing.Point(8, 160)
        Me.bt일괄취소.Name = "bt일괄취소"
        Me.bt일괄취소.Size = New System.Drawing.Size(120, 32)
        Me.bt일괄취소.TabIndex = 3
        Me.bt일괄취소.Text = "일괄취소"
        Me.bt일괄취소.UseVisualStyleBackColor = False
        '
        'bt일괄선택
        '
        Me.bt일괄선택.BackColor = System.Drawing.Color.Transparent
        Me.bt일괄선택.Location = New System.Drawing.Point(8, 120)
        Me.bt일괄선택.Name = "bt일괄선택"
        Me.bt일괄선택.Size = New System.Drawing.Size(120, 32)
        Me.bt일괄선택.TabIndex = 2
        Me.bt일괄선택.Text = "일괄선택"
        Me.bt일괄선택.UseVisualStyleBackColor = False
        '
        'gb본지점선택
        '
        Me.gb본지점선택.Controls.Add(Me.rd본지점)
        Me.gb본지점선택.Controls.Add(Me.rd지점)
        Me.gb본지점선택.Controls.Add(Me.rd본사)
        Me.gb본지점선택.Location = New System.Drawing.Point(8, 8)
        Me.gb본지점선택.Name = "gb본지점선택"
        Me.gb본지점선택.Size = New System.Drawing.Size(120, 96)
        Me.gb본지점선택.TabIndex = 1
        Me.gb본지점선택.TabStop = False
        Me.gb본지점선택.Text = "본지점선택"
        '
        'rd본지점
        '
        Me.rd본지점.Location = New System.Drawing.Point(8, 64)
        Me.rd본지점.Name = "rd본지점"
        Me.rd본지점.Size = New System.Drawing.Size(104, 24)
        Me.rd본지점.TabIndex = 2
        Me.rd본지점.Text = "본지점"
        '
        'rd지점
        '
        Me.rd지점.Location = New System.Drawing.Point(8, 40)
        Me.rd지점.Name = "rd지점"
        Me.rd지점.Size = New System.Drawing.Size(104, 24)
        Me.rd지점.TabIndex = 1
        Me.rd지점.Text = "대리점"
        '
        'rd본사
        '
        Me.rd본사.Location = New System.Drawing.Point(8, 16)
        Me.rd본사.Name = "rd본사"
        Me.rd본사.Size = New System.Drawing.Size(104, 24)
        Me.rd본사.TabIndex = 0
        Me.rd본사.Text = "본사"
        '
        'lst지점
        '
        Me.lst지점.Location = New System.Drawing.Point(136, 16)
        Me.lst지점.Name = "lst지점"
        Me.lst지점.Size = New System.Drawing.Size(208, 328)
        Me.lst지점.TabIndex = 11
        Me.lst지점.UseCompatibleStateImageBehavior = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.bt인쇄대기)
        Me.TabPage5.Controls.Add(Me.dt1)
        Me.TabPage5.Controls.Add(Me.bt거래검색)
        Me.TabPage5.Controls.Add(Me.Fp거래)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(416, 438)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "거래번호별 출력"
        '
        'bt인쇄대기
        '
        Me.bt인쇄대기.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄대기.Image = CType(resources.GetObject("bt인쇄대기.Image"), System.Drawing.Image)
        Me.bt인쇄대기.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt인쇄대기.Location = New System.Drawing.Point(304, 7)
        Me.bt인쇄대기.Name = "bt인쇄대기"
        Me.bt인쇄대기.Size = New System.Drawing.Size(104, 32)
        Me.bt인쇄대기.TabIndex = 61
        Me.bt인쇄대기.Text = "인쇄대기"
        Me.bt인쇄대기.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄대기.UseVisualStyleBackColor = False
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Location = New System.Drawing.Point(16, 16)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(160, 21)
        Me.dt1.TabIndex = 53
        '
        'bt거래검색
        '
        Me.bt거래검색.BackColor = System.Drawing.Color.Transparent
        Me.bt거래검색.Image = CType(resources.GetObject("bt거래검색.Image"), System.Drawing.Image)
        Me.bt거래검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt거래검색.Location = New System.Drawing.Point(192, 7)
        Me.bt거래검색.Name = "bt거래검색"
        Me.bt거래검색.Size = New System.Drawing.Size(104, 32)
        Me.bt거래검색.TabIndex = 54
        Me.bt거래검색.Text = "거래검색"
        Me.bt거래검색.UseVisualStyleBackColor = False
        '
        'Fp거래
        '
        Me.Fp거래.AccessibleDescription = ""
        Me.Fp거래.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp거래.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp거래.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp거래.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp거래.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp거래.Location = New System.Drawing.Point(8, 48)
        Me.Fp거래.Name = "Fp거래"
        Me.Fp거래.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp거래.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp거래S})
        Me.Fp거래.Size = New System.Drawing.Size(400, 383)
        Me.Fp거래.TabIndex = 60
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp거래.TextTipAppearance = TipAppearance7
        Me.Fp거래.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Fp거래S
        '
        Me.Fp거래S.Reset()
        Me.Fp거래S.SheetName = "Sheet1"
        Me.Fp거래S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp거래S.ColumnCount = 13
        Me.Fp거래S.RowCount = 10
        Me.Fp거래S.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("VB6", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Horizontal Or FarPoint.Win.Spread.GridLines.Vertical, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.Fp거래S.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.Fp거래S.AutoUpdateNotes = True
        Me.Fp거래S.RowHeader.Columns.Default.Resizable = False
        Me.Fp거래S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Fp2
        '
        Me.Fp2.AccessibleDescription = ""
        Me.Fp2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp2.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp2.Location = New System.Drawing.Point(448, 329)
        Me.Fp2.Name = "Fp2"
        Me.Fp2.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS2})
        Me.Fp2.Size = New System.Drawing.Size(517, 161)
        Me.Fp2.TabIndex = 61
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp2.TextTipAppearance = TipAppearance8
        Me.Fp2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpS2
        '
        Me.FpS2.Reset()
        Me.FpS2.SheetName = "Sheet1"
        Me.FpS2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS2.ColumnCount = 13
        Me.FpS2.RowCount = 10
        Me.FpS2.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("VB6", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Horizontal Or FarPoint.Win.Spread.GridLines.Vertical, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.FpS2.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.FpS2.AutoUpdateNotes = True
        Me.FpS2.RowHeader.Columns.Default.Resizable = False
        Me.FpS2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.tb바코드1왼쪽여백)
        Me.TabPage2.Controls.Add(Me.lb바코드왼쪽여백)
        Me.TabPage2.Controls.Add(Me.cb바코드1_정렬5)
        Me.TabPage2.Controls.Add(Me.cb바코드1_정렬4)
        Me.TabPage2.Controls.Add(Me.cb바코드1_정렬3)
        Me.TabPage2.Controls.Add(Me.cb바코드1_정렬2)
        Me.TabPage2.Controls.Add(Me.cb바코드1_정렬1_2)
        Me.TabPage2.Controls.Add(Me.cb바코드1_정렬1)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.bt바코드1_폰트5)
        Me.TabPage2.Controls.Add(Me.bt바코드1_폰트4)
        Me.TabPage2.Controls.Add(Me.bt바코드1_폰트3)
        Me.TabPage2.Controls.Add(Me.bt바코드1_폰트2)
        Me.TabPage2.Controls.Add(Me.bt바코드1_폰트1_2)
        Me.TabPage2.Controls.Add(Me.bt바코드1_폰트1)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.cb바코드1_가격)
        Me.TabPage2.Controls.Add(Me.bt바코드1_취소)
        Me.TabPage2.Controls.Add(Me.Fp전체여백)
        Me.TabPage2.Controls.Add(Me.bt바코드1_저장)
        Me.TabPage2.Controls.Add(Me.bt바코드1_디폴트)
        Me.TabPage2.Controls.Add(Me.bt바코드1_테스트인쇄)
        Me.TabPage2.Controls.Add(Me.Fp바코드1)
        Me.TabPage2.Controls.Add(Me.cb바코드1_항목1)
        Me.TabPage2.Controls.Add(Me.cb바코드1_항목2)
        Me.TabPage2.Controls.Add(Me.cb바코드1_항목3)
        Me.TabPage2.Controls.Add(Me.cb바코드1_항목4)
        Me.TabPage2.Controls.Add(Me.cb바코드1_항목5)
        Me.TabPage2.Controls.Add(Me.cb바코드1_항목1_2)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.cb바코드1_양식)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(973, 528)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "바코드설정 A타입"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'tb바코드1왼쪽여백
        '
        Me.tb바코드1왼쪽여백.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb바코드1왼쪽여백.Location = New System.Drawing.Point(892, 455)
        Me.tb바코드1왼쪽여백.Name = "tb바코드1왼쪽여백"
        Me.tb바코드1왼쪽여백.Size = New System.Drawing.Size(56, 21)
        Me.tb바코드1왼쪽여백.TabIndex = 168
        '
        'lb바코드왼쪽여백
        '
        Me.lb바코드왼쪽여백.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb바코드왼쪽여백.AutoSize = True
        Me.lb바코드왼쪽여백.Location = New System.Drawing.Point(860, 435)
        Me.lb바코드왼쪽여백.Name = "lb바코드왼쪽여백"
        Me.lb바코드왼쪽여백.Size = New System.Drawing.Size(89, 12)
        Me.lb바코드왼쪽여백.TabIndex = 167
        Me.lb바코드왼쪽여백.Text = "바코드 좌측여백"
        Me.lb바코드왼쪽여백.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb바코드1_정렬5
        '
        Me.cb바코드1_정렬5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_정렬5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_정렬5.ItemHeight = 12
        Me.cb바코드1_정렬5.Location = New System.Drawing.Point(764, 407)
        Me.cb바코드1_정렬5.MaxDropDownItems = 20
        Me.cb바코드1_정렬5.Name = "cb바코드1_정렬5"
        Me.cb바코드1_정렬5.Size = New System.Drawing.Size(48, 20)
        Me.cb바코드1_정렬5.TabIndex = 166
        '
        'cb바코드1_정렬4
        '
        Me.cb바코드1_정렬4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_정렬4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_정렬4.ItemHeight = 12
        Me.cb바코드1_정렬4.Location = New System.Drawing.Point(764, 375)
        Me.cb바코드1_정렬4.MaxDropDownItems = 20
        Me.cb바코드1_정렬4.Name = "cb바코드1_정렬4"
        Me.cb바코드1_정렬4.Size = New System.Drawing.Size(48, 20)
        Me.cb바코드1_정렬4.TabIndex = 165
        '
        'cb바코드1_정렬3
        '
        Me.cb바코드1_정렬3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_정렬3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_정렬3.ItemHeight = 12
        Me.cb바코드1_정렬3.Location = New System.Drawing.Point(764, 343)
        Me.cb바코드1_정렬3.MaxDropDownItems = 20
        Me.cb바코드1_정렬3.Name = "cb바코드1_정렬3"
        Me.cb바코드1_정렬3.Size = New System.Drawing.Size(48, 20)
        Me.cb바코드1_정렬3.TabIndex = 164
        '
        'cb바코드1_정렬2
        '
        Me.cb바코드1_정렬2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_정렬2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_정렬2.ItemHeight = 12
        Me.cb바코드1_정렬2.Location = New System.Drawing.Point(764, 311)
        Me.cb바코드1_정렬2.MaxDropDownItems = 20
        Me.cb바코드1_정렬2.Name = "cb바코드1_정렬2"
        Me.cb바코드1_정렬2.Size = New System.Drawing.Size(48, 20)
        Me.cb바코드1_정렬2.TabIndex = 163
        '
        'cb바코드1_정렬1_2
        '
        Me.cb바코드1_정렬1_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_정렬1_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_정렬1_2.ItemHeight = 12
        Me.cb바코드1_정렬1_2.Location = New System.Drawing.Point(764, 279)
        Me.cb바코드1_정렬1_2.MaxDropDownItems = 20
        Me.cb바코드1_정렬1_2.Name = "cb바코드1_정렬1_2"
        Me.cb바코드1_정렬1_2.Size = New System.Drawing.Size(48, 20)
        Me.cb바코드1_정렬1_2.TabIndex = 162
        '
        'cb바코드1_정렬1
        '
        Me.cb바코드1_정렬1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_정렬1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_정렬1.ItemHeight = 12
        Me.cb바코드1_정렬1.Location = New System.Drawing.Point(764, 247)
        Me.cb바코드1_정렬1.MaxDropDownItems = 20
        Me.cb바코드1_정렬1.Name = "cb바코드1_정렬1"
        Me.cb바코드1_정렬1.Size = New System.Drawing.Size(48, 20)
        Me.cb바코드1_정렬1.TabIndex = 161
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(612, 438)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 160
        Me.Label3.Text = "정렬"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt바코드1_폰트5
        '
        Me.bt바코드1_폰트5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt바코드1_폰트5.Image = CType(resources.GetObject("bt바코드1_폰트5.Image"), System.Drawing.Image)
        Me.bt바코드1_폰트5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드1_폰트5.Location = New System.Drawing.Point(700, 407)
        Me.bt바코드1_폰트5.Name = "bt바코드1_폰트5"
        Me.bt바코드1_폰트5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt바코드1_폰트5.Size = New System.Drawing.Size(56, 24)
        Me.bt바코드1_폰트5.TabIndex = 121
        Me.bt바코드1_폰트5.Text = "폰트5"
        Me.bt바코드1_폰트5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt바코드1_폰트4
        '
        Me.bt바코드1_폰트4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt바코드1_폰트4.Image = CType(resources.GetObject("bt바코드1_폰트4.Image"), System.Drawing.Image)
        Me.bt바코드1_폰트4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드1_폰트4.Location = New System.Drawing.Point(700, 375)
        Me.bt바코드1_폰트4.Name = "bt바코드1_폰트4"
        Me.bt바코드1_폰트4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt바코드1_폰트4.Size = New System.Drawing.Size(56, 24)
        Me.bt바코드1_폰트4.TabIndex = 120
        Me.bt바코드1_폰트4.Text = "폰트4"
        Me.bt바코드1_폰트4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt바코드1_폰트3
        '
        Me.bt바코드1_폰트3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt바코드1_폰트3.Image = CType(resources.GetObject("bt바코드1_폰트3.Image"), System.Drawing.Image)
        Me.bt바코드1_폰트3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드1_폰트3.Location = New System.Drawing.Point(700, 343)
        Me.bt바코드1_폰트3.Name = "bt바코드1_폰트3"
        Me.bt바코드1_폰트3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt바코드1_폰트3.Size = New System.Drawing.Size(56, 24)
        Me.bt바코드1_폰트3.TabIndex = 119
        Me.bt바코드1_폰트3.Text = "폰트3"
        Me.bt바코드1_폰트3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt바코드1_폰트2
        '
        Me.bt바코드1_폰트2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt바코드1_폰트2.Image = CType(resources.GetObject("bt바코드1_폰트2.Image"), System.Drawing.Image)
        Me.bt바코드1_폰트2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드1_폰트2.Location = New System.Drawing.Point(700, 311)
        Me.bt바코드1_폰트2.Name = "bt바코드1_폰트2"
        Me.bt바코드1_폰트2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt바코드1_폰트2.Size = New System.Drawing.Size(56, 24)
        Me.bt바코드1_폰트2.TabIndex = 118
        Me.bt바코드1_폰트2.Text = "폰트2"
        Me.bt바코드1_폰트2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt바코드1_폰트1_2
        '
        Me.bt바코드1_폰트1_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt바코드1_폰트1_2.Image = CType(resources.GetObject("bt바코드1_폰트1_2.Image"), System.Drawing.Image)
        Me.bt바코드1_폰트1_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드1_폰트1_2.Location = New System.Drawing.Point(700, 279)
        Me.bt바코드1_폰트1_2.Name = "bt바코드1_폰트1_2"
        Me.bt바코드1_폰트1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt바코드1_폰트1_2.Size = New System.Drawing.Size(56, 24)
        Me.bt바코드1_폰트1_2.TabIndex = 117
        Me.bt바코드1_폰트1_2.Text = "폰트1-2"
        Me.bt바코드1_폰트1_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt바코드1_폰트1
        '
        Me.bt바코드1_폰트1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt바코드1_폰트1.Image = CType(resources.GetObject("bt바코드1_폰트1.Image"), System.Drawing.Image)
        Me.bt바코드1_폰트1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드1_폰트1.Location = New System.Drawing.Point(700, 247)
        Me.bt바코드1_폰트1.Name = "bt바코드1_폰트1"
        Me.bt바코드1_폰트1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt바코드1_폰트1.Size = New System.Drawing.Size(56, 24)
        Me.bt바코드1_폰트1.TabIndex = 116
        Me.bt바코드1_폰트1.Text = "폰트1"
        Me.bt바코드1_폰트1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(700, 438)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "가격표시"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb바코드1_가격
        '
        Me.cb바코드1_가격.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_가격.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_가격.Location = New System.Drawing.Point(700, 455)
        Me.cb바코드1_가격.Name = "cb바코드1_가격"
        Me.cb바코드1_가격.Size = New System.Drawing.Size(96, 20)
        Me.cb바코드1_가격.TabIndex = 20
        '
        'bt바코드1_취소
        '
        Me.bt바코드1_취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt바코드1_취소.BackColor = System.Drawing.Color.Transparent
        Me.bt바코드1_취소.Image = CType(resources.GetObject("bt바코드1_취소.Image"), System.Drawing.Image)
        Me.bt바코드1_취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드1_취소.Location = New System.Drawing.Point(876, 483)
        Me.bt바코드1_취소.Name = "bt바코드1_취소"
        Me.bt바코드1_취소.Size = New System.Drawing.Size(80, 40)
        Me.bt바코드1_취소.TabIndex = 19
        Me.bt바코드1_취소.Text = " 종료"
        Me.bt바코드1_취소.UseVisualStyleBackColor = False
        '
        'cb바코드1_양식
        '
        Me.cb바코드1_양식.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb바코드1_양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드1_양식.Location = New System.Drawing.Point(612, 455)
        Me.cb바코드1_양식.Name = "cb바코드1_양식"
        Me.cb바코드1_양식.Size = New System.Drawing.Size(80, 20)
        Me.cb바코드1_양식.TabIndex = 159
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.tb바코드2상하여백)
        Me.TabPage6.Controls.Add(Me.ck수량단위인쇄)
        Me.TabPage6.Controls.Add(Me.lb강제프린터)
        Me.TabPage6.Controls.Add(Me.bt강제프린터)
        Me.TabPage6.Controls.Add(Me.ck바코드코드)
        Me.TabPage6.Controls.Add(Me.ck외곽선인쇄)
        Me.TabPage6.Controls.Add(Me.Label13)
        Me.TabPage6.Controls.Add(Me.Label10)
        Me.TabPage6.Controls.Add(Me.Label11)
        Me.TabPage6.Controls.Add(Me.cb바코드2_세로갯수)
        Me.TabPage6.Controls.Add(Me.cb바코드2_가로갯수)
        Me.TabPage6.Controls.Add(Me.Label7)
        Me.TabPage6.Controls.Add(Me.GroupBox4)
        Me.TabPage6.Controls.Add(Me.Button9)
        Me.TabPage6.Controls.Add(Me.tb바코드2좌우여백)
        Me.TabPage6.Controls.Add(Me.bt바코드2_취소)
        Me.TabPage6.Controls.Add(Me.bt바코드2_저장)
        Me.TabPage6.Controls.Add(Me.bt바코드2_초기설정복원)
        Me.TabPage6.Controls.Add(Me.bt바코드2_테스트)
        Me.TabPage6.Controls.Add(Me.Fp바코드2)
        Me.TabPage6.Controls.Add(Me.cb바코드2_양식)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(973, 528)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "바코드설정 B타입"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'tb바코드2상하여백
        '
        Me.tb바코드2상하여백.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb바코드2상하여백.Location = New System.Drawing.Point(918, 393)
        Me.tb바코드2상하여백.Name = "tb바코드2상하여백"
        Me.tb바코드2상하여백.Size = New System.Drawing.Size(36, 21)
        Me.tb바코드2상하여백.TabIndex = 203
        '
        'ck수량단위인쇄
        '
        Me.ck수량단위인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck수량단위인쇄.Location = New System.Drawing.Point(791, 417)
        Me.ck수량단위인쇄.Name = "ck수량단위인쇄"
        Me.ck수량단위인쇄.Size = New System.Drawing.Size(109, 18)
        Me.ck수량단위인쇄.TabIndex = 202
        Me.ck수량단위인쇄.Text = "3박스 연속 인쇄"
        Me.ToolTip1.SetToolTip(Me.ck수량단위인쇄, "바코드 설정이 가로, 세로 순서대로 되어있으므로 바코드입력시 최대한 연속으로 입" & _
                "력한 수량만큼 연속 인쇄됩니다.")
        '
        'lb강제프린터
        '
        Me.lb강제프린터.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb강제프린터.Location = New System.Drawing.Point(861, 42)
        Me.lb강제프린터.Name = "lb강제프린터"
        Me.lb강제프린터.Size = New System.Drawing.Size(107, 39)
        Me.lb강제프린터.TabIndex = 201
        Me.lb강제프린터.Text = "사용자창에 강제로 
프린터를 선택합니다."
        '
        'bt강제프린터
        '
        Me.bt강제프린터.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt강제프린터.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt강제프린터.Location = New System.Drawing.Point(797, 49)
        Me.bt강제프린터.Name = "bt강제프린터"
        Me.bt강제프린터.Size = New System.Drawing.Size(60, 24)
        Me.bt강제프린터.TabIndex = 200
        Me.bt강제프린터.Text = "변경"
        Me.ToolTip1.SetToolTip(Me.bt강제프린터, "계정에 따라 바코드 전용프린터를 선택할 수 있습니다.")
        '
        'ck바코드코드
        '
        Me.ck바코드코드.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck바코드코드.Location = New System.Drawing.Point(791, 398)
        Me.ck바코드코드.Name = "ck바코드코드"
        Me.ck바코드코드.Size = New System.Drawing.Size(84, 18)
        Me.ck바코드코드.TabIndex = 199
        Me.ck바코드코드.Text = "바코드코드"
        '
        'ck외곽선인쇄
        '
        Me.ck외곽선인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck외곽선인쇄.Location = New System.Drawing.Point(791, 379)
        Me.ck외곽선인쇄.Name = "ck외곽선인쇄"
        Me.ck외곽선인쇄.Size = New System.Drawing.Size(84, 18)
        Me.ck외곽선인쇄.TabIndex = 198
        Me.ck외곽선인쇄.Text = "설정라인인쇄"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(903, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 12)
        Me.Label13.TabIndex = 197
        Me.Label13.Text = "설정영역확인"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(883, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 196
        Me.Label10.Text = "세로"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(797, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 195
        Me.Label11.Text = "가로"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb바코드2_세로갯수
        '
        Me.cb바코드2_세로갯수.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb바코드2_세로갯수.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드2_세로갯수.ItemHeight = 12
        Me.cb바코드2_세로갯수.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cb바코드2_세로갯수.Location = New System.Drawing.Point(916, 80)
        Me.cb바코드2_세로갯수.MaxDropDownItems = 20
        Me.cb바코드2_세로갯수.Name = "cb바코드2_세로갯수"
        Me.cb바코드2_세로갯수.Size = New System.Drawing.Size(48, 20)
        Me.cb바코드2_세로갯수.TabIndex = 194
        '
        'cb바코드2_가로갯수
        '
        Me.cb바코드2_가로갯수.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb바코드2_가로갯수.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드2_가로갯수.ItemHeight = 12
        Me.cb바코드2_가로갯수.Items.AddRange(New Object() {"", "", "", "", "", ""})
        Me.cb바코드2_가로갯수.Location = New System.Drawing.Point(829, 81)
        Me.cb바코드2_가로갯수.MaxDropDownItems = 20
        Me.cb바코드2_가로갯수.Name = "cb바코드2_가로갯수"
        Me.cb바코드2_가로갯수.Size = New System.Drawing.Size(48, 20)
        Me.cb바코드2_가로갯수.TabIndex = 193
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(879, 378)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 190
        Me.Label7.Text = "기능들//"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.ck자동폰트)
        Me.GroupBox4.Controls.Add(Me.ck공통폰트사용)
        Me.GroupBox4.Controls.Add(Me.bt이미지)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.cb바코드2_수직정렬)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.lb바코드2_라벨)
        Me.GroupBox4.Controls.Add(Me.tb바코드2_라벨)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.cb바코드2_항목)
        Me.GroupBox4.Controls.Add(Me.bt바코드2_폰트)
        Me.GroupBox4.Controls.Add(Me.cb바코드2_수평정렬)
        Me.GroupBox4.Controls.Add(Me.cb바코드2_세로확장)
        Me.GroupBox4.Controls.Add(Me.cb바코드2_가로확장)
        Me.GroupBox4.Location = New System.Drawing.Point(791, 106)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(173, 266)
        Me.GroupBox4.TabIndex = 187
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "설정항목"
        '
        'ck자동폰트
        '
        Me.ck자동폰트.AutoSize = True
        Me.ck자동폰트.Location = New System.Drawing.Point(11, 241)
        Me.ck자동폰트.Name = "ck자동폰트"
        Me.ck자동폰트.Size = New System.Drawing.Size(72, 16)
        Me.ck자동폰트.TabIndex = 200
        Me.ck자동폰트.Text = "자동폰트"
        Me.ToolTip1.SetToolTip(Me.ck자동폰트, "체크후 자동폰트를 선택하면 입력한 바코드의 길이에 의해 폰트 크기가 자동설정됩니" & _
                "다.")
        Me.ck자동폰트.Visible = False
        '
        'ck공통폰트사용
        '
        Me.ck공통폰트사용.AutoSize = True
        Me.ck공통폰트사용.Location = New System.Drawing.Point(91, 119)
        Me.ck공통폰트사용.Name = "ck공통폰트사용"
        Me.ck공통폰트사용.Size = New System.Drawing.Size(72, 16)
        Me.ck공통폰트사용.TabIndex = 199
        Me.ck공통폰트사용.Text = "공통폰트"
        Me.ToolTip1.SetToolTip(Me.ck공통폰트사용, "점선 안의 바코드번호 및 렌즈코드의 폰트를 변경만 대신 바코드 코드만 변경시킬 경" & _
                "우 사용합니다.")
        '
        'bt이미지
        '
        Me.bt이미지.BackColor = System.Drawing.Color.Transparent
        Me.bt이미지.Image = CType(resources.GetObject("bt이미지.Image"), System.Drawing.Image)
        Me.bt이미지.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt이미지.Location = New System.Drawing.Point(90, 236)
        Me.bt이미지.Name = "bt이미지"
        Me.bt이미지.Size = New System.Drawing.Size(74, 24)
        Me.bt이미지.TabIndex = 198
        Me.bt이미지.Text = "인쇄이미지"
        Me.bt이미지.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 169)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 197
        Me.Label12.Text = "수직정렬"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb바코드2_수직정렬
        '
        Me.cb바코드2_수직정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드2_수직정렬.ItemHeight = 12
        Me.cb바코드2_수직정렬.Location = New System.Drawing.Point(91, 164)
        Me.cb바코드2_수직정렬.MaxDropDownItems = 20
        Me.cb바코드2_수직정렬.Name = "cb바코드2_수직정렬"
        Me.cb바코드2_수직정렬.Size = New System.Drawing.Size(72, 20)
        Me.cb바코드2_수직정렬.TabIndex = 196
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 146)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 195
        Me.Label6.Text = "수평정렬"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lb바코드2_라벨
        '
        Me.lb바코드2_라벨.AutoSize = True
        Me.lb바코드2_라벨.Location = New System.Drawing.Point(9, 43)
        Me.lb바코드2_라벨.Name = "lb바코드2_라벨"
        Me.lb바코드2_라벨.Size = New System.Drawing.Size(111, 12)
        Me.lb바코드2_라벨.TabIndex = 194
        Me.lb바코드2_라벨.Text = "바코드옆 라벨(품목)"
        Me.lb바코드2_라벨.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb바코드2_라벨
        '
        Me.tb바코드2_라벨.Location = New System.Drawing.Point(11, 58)
        Me.tb바코드2_라벨.Multiline = True
        Me.tb바코드2_라벨.Name = "tb바코드2_라벨"
        Me.tb바코드2_라벨.Size = New System.Drawing.Size(153, 50)
        Me.tb바코드2_라벨.TabIndex = 193
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 216)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 192
        Me.Label9.Text = "세로확장"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 192)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 191
        Me.Label8.Text = "가로확장"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb바코드2_항목
        '
        Me.cb바코드2_항목.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드2_항목.ItemHeight = 12
        Me.cb바코드2_항목.Location = New System.Drawing.Point(11, 17)
        Me.cb바코드2_항목.MaxDropDownItems = 20
        Me.cb바코드2_항목.Name = "cb바코드2_항목"
        Me.cb바코드2_항목.Size = New System.Drawing.Size(153, 20)
        Me.cb바코드2_항목.TabIndex = 171
        '
        'bt바코드2_폰트
        '
        Me.bt바코드2_폰트.Image = CType(resources.GetObject("bt바코드2_폰트.Image"), System.Drawing.Image)
        Me.bt바코드2_폰트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드2_폰트.Location = New System.Drawing.Point(11, 114)
        Me.bt바코드2_폰트.Name = "bt바코드2_폰트"
        Me.bt바코드2_폰트.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt바코드2_폰트.Size = New System.Drawing.Size(56, 24)
        Me.bt바코드2_폰트.TabIndex = 176
        Me.bt바코드2_폰트.Text = "폰트"
        Me.bt바코드2_폰트.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb바코드2_수평정렬
        '
        Me.cb바코드2_수평정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드2_수평정렬.ItemHeight = 12
        Me.cb바코드2_수평정렬.Location = New System.Drawing.Point(91, 140)
        Me.cb바코드2_수평정렬.MaxDropDownItems = 20
        Me.cb바코드2_수평정렬.Name = "cb바코드2_수평정렬"
        Me.cb바코드2_수평정렬.Size = New System.Drawing.Size(72, 20)
        Me.cb바코드2_수평정렬.TabIndex = 179
        '
        'cb바코드2_세로확장
        '
        Me.cb바코드2_세로확장.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드2_세로확장.ItemHeight = 12
        Me.cb바코드2_세로확장.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", ""})
        Me.cb바코드2_세로확장.Location = New System.Drawing.Point(91, 212)
        Me.cb바코드2_세로확장.MaxDropDownItems = 20
        Me.cb바코드2_세로확장.Name = "cb바코드2_세로확장"
        Me.cb바코드2_세로확장.Size = New System.Drawing.Size(72, 20)
        Me.cb바코드2_세로확장.TabIndex = 184
        '
        'cb바코드2_가로확장
        '
        Me.cb바코드2_가로확장.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드2_가로확장.ItemHeight = 12
        Me.cb바코드2_가로확장.Items.AddRange(New Object() {"", "", "", "", "", ""})
        Me.cb바코드2_가로확장.Location = New System.Drawing.Point(91, 188)
        Me.cb바코드2_가로확장.MaxDropDownItems = 20
        Me.cb바코드2_가로확장.Name = "cb바코드2_가로확장"
        Me.cb바코드2_가로확장.Size = New System.Drawing.Size(72, 20)
        Me.cb바코드2_가로확장.TabIndex = 182
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(797, 17)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(60, 24)
        Me.Button9.TabIndex = 185
        Me.Button9.Text = "초기로"
        '
        'tb바코드2좌우여백
        '
        Me.tb바코드2좌우여백.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb바코드2좌우여백.Location = New System.Drawing.Point(881, 393)
        Me.tb바코드2좌우여백.Name = "tb바코드2좌우여백"
        Me.tb바코드2좌우여백.Size = New System.Drawing.Size(36, 21)
        Me.tb바코드2좌우여백.TabIndex = 181
        '
        'bt바코드2_취소
        '
        Me.bt바코드2_취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt바코드2_취소.BackColor = System.Drawing.Color.Transparent
        Me.bt바코드2_취소.Image = CType(resources.GetObject("bt바코드2_취소.Image"), System.Drawing.Image)
        Me.bt바코드2_취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드2_취소.Location = New System.Drawing.Point(885, 482)
        Me.bt바코드2_취소.Name = "bt바코드2_취소"
        Me.bt바코드2_취소.Size = New System.Drawing.Size(80, 40)
        Me.bt바코드2_취소.TabIndex = 175
        Me.bt바코드2_취소.Text = " 종료"
        Me.bt바코드2_취소.UseVisualStyleBackColor = False
        '
        'bt바코드2_저장
        '
        Me.bt바코드2_저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt바코드2_저장.BackColor = System.Drawing.Color.Transparent
        Me.bt바코드2_저장.Image = CType(resources.GetObject("bt바코드2_저장.Image"), System.Drawing.Image)
        Me.bt바코드2_저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드2_저장.Location = New System.Drawing.Point(791, 482)
        Me.bt바코드2_저장.Name = "bt바코드2_저장"
        Me.bt바코드2_저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt바코드2_저장.Size = New System.Drawing.Size(80, 40)
        Me.bt바코드2_저장.TabIndex = 172
        Me.bt바코드2_저장.Text = " 저장"
        Me.bt바코드2_저장.UseVisualStyleBackColor = False
        '
        'bt바코드2_초기설정복원
        '
        Me.bt바코드2_초기설정복원.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt바코드2_초기설정복원.BackColor = System.Drawing.Color.Transparent
        Me.bt바코드2_초기설정복원.Image = CType(resources.GetObject("bt바코드2_초기설정복원.Image"), System.Drawing.Image)
        Me.bt바코드2_초기설정복원.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드2_초기설정복원.Location = New System.Drawing.Point(791, 439)
        Me.bt바코드2_초기설정복원.Name = "bt바코드2_초기설정복원"
        Me.bt바코드2_초기설정복원.Size = New System.Drawing.Size(80, 40)
        Me.bt바코드2_초기설정복원.TabIndex = 173
        Me.bt바코드2_초기설정복원.Text = "새로양식"
        Me.bt바코드2_초기설정복원.UseVisualStyleBackColor = False
        Me.bt바코드2_초기설정복원.Visible = False
        '
        'bt바코드2_테스트
        '
        Me.bt바코드2_테스트.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt바코드2_테스트.BackColor = System.Drawing.Color.Transparent
        Me.bt바코드2_테스트.Image = CType(resources.GetObject("bt바코드2_테스트.Image"), System.Drawing.Image)
        Me.bt바코드2_테스트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt바코드2_테스트.Location = New System.Drawing.Point(885, 439)
        Me.bt바코드2_테스트.Name = "bt바코드2_테스트"
        Me.bt바코드2_테스트.Size = New System.Drawing.Size(80, 40)
        Me.bt바코드2_테스트.TabIndex = 174
        Me.bt바코드2_테스트.Text = "프리뷰"
        Me.bt바코드2_테스트.UseVisualStyleBackColor = False
        '
        'Fp바코드2
        '
        Me.Fp바코드2.AccessibleDescription = "Fp바코드2, Sheet1, Row 0, Column 0, "
        Me.Fp바코드2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp바코드2.BackColor = System.Drawing.Color.Transparent
        Me.Fp바코드2.Location = New System.Drawing.Point(3, 3)
        Me.Fp바코드2.Name = "Fp바코드2"
        Me.Fp바코드2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp바코드2S})
        Me.Fp바코드2.Size = New System.Drawing.Size(782, 522)
        Me.Fp바코드2.TabIndex = 170
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp바코드2.TextTipAppearance = TipAppearance9
        '
        'Fp바코드2S
        '
        Me.Fp바코드2S.Reset()
        Me.Fp바코드2S.SheetName = "Sheet1"
        Me.Fp바코드2S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp바코드2S.ColumnCount = 6
        Me.Fp바코드2S.RowCount = 15
        Me.Fp바코드2S.AutoUpdateNotes = True
        Me.Fp바코드2S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.Fp바코드2S.Columns.Get(0).Width = 98.0!
        Me.Fp바코드2S.Columns.Get(1).Width = 98.0!
        Me.Fp바코드2S.Columns.Get(2).Width = 98.0!
        Me.Fp바코드2S.Columns.Get(3).Width = 98.0!
        Me.Fp바코드2S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.Fp바코드2S.RowHeader.Columns.Default.Resizable = False
        Me.Fp바코드2S.Rows.Get(1).Height = 24.0!
        Me.Fp바코드2S.Rows.Get(2).Height = 23.0!
        Me.Fp바코드2S.Rows.Get(3).Height = 21.0!
        Me.Fp바코드2S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.Fp바코드2S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cb바코드2_양식
        '
        Me.cb바코드2_양식.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb바코드2_양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb바코드2_양식.Location = New System.Drawing.Point(868, 19)
        Me.cb바코드2_양식.Name = "cb바코드2_양식"
        Me.cb바코드2_양식.Size = New System.Drawing.Size(96, 20)
        Me.cb바코드2_양식.TabIndex = 177
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'BARCODE
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(980, 553)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(985, 583)
        Me.Name = "BARCODE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "드림렌즈 바코드발행 프로그램"
        CType(Me.Fp전체여백, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp전체여백S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp바코드1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp바코드1S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.Fp로트양식1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp로트양식1S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab지점.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.Fp시작위치, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp시작위치S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.gb본지점선택.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        CType(Me.Fp거래, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp거래S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.Fp바코드2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp바코드2S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
