<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PAYROLL
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents gb사원출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents lb사원전체출력 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb사원끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb사원시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents cb사원정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rd급여대장 As System.Windows.Forms.RadioButton
    Friend WithEvents rd급여명세서 As System.Windows.Forms.RadioButton
    Friend WithEvents Fp급여명세서 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp급여명세서S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp급여대장 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp급여대장S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lb범위 As System.Windows.Forms.Label
    Friend WithEvents ck제외사원포함 As System.Windows.Forms.CheckBox
    Friend WithEvents ck비고출력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck관리코드출력 As System.Windows.Forms.CheckBox
    'NOTE: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    'Windows Form 디자이너를 사용하여 수정하십시오.
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim CBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim CBorder3 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim CBorder4 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim CBorder5 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim CBorder6 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim CBorder8 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PAYROLL))
        Me.gb사원출력범위 = New System.Windows.Forms.GroupBox
        Me.lb사원전체출력 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tb사원끝범위 = New System.Windows.Forms.TextBox
        Me.tb사원시작범위 = New System.Windows.Forms.TextBox
        Me.cb사원정렬 = New System.Windows.Forms.ComboBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.lb범위 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rd급여대장 = New System.Windows.Forms.RadioButton
        Me.rd급여명세서 = New System.Windows.Forms.RadioButton
        Me.Fp급여명세서 = New FarPoint.Win.Spread.FpSpread
        Me.Fp급여명세서S = New FarPoint.Win.Spread.SheetView
        Me.Fp급여대장 = New FarPoint.Win.Spread.FpSpread
        Me.Fp급여대장S = New FarPoint.Win.Spread.SheetView
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.ck관리코드출력 = New System.Windows.Forms.CheckBox
        Me.ck제외사원포함 = New System.Windows.Forms.CheckBox
        Me.ck비고출력 = New System.Windows.Forms.CheckBox
        Me.gb사원출력범위.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Fp급여명세서, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp급여명세서S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp급여대장, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp급여대장S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gb사원출력범위
        '
        Me.gb사원출력범위.Controls.Add(Me.lb사원전체출력)
        Me.gb사원출력범위.Controls.Add(Me.Label5)
        Me.gb사원출력범위.Controls.Add(Me.Label4)
        Me.gb사원출력범위.Controls.Add(Me.Label6)
        Me.gb사원출력범위.Controls.Add(Me.tb사원끝범위)
        Me.gb사원출력범위.Controls.Add(Me.tb사원시작범위)
        Me.gb사원출력범위.Controls.Add(Me.cb사원정렬)
        Me.gb사원출력범위.Location = New System.Drawing.Point(8, 144)
        Me.gb사원출력범위.Name = "gb사원출력범위"
        Me.gb사원출력범위.Size = New System.Drawing.Size(298, 152)
        Me.gb사원출력범위.TabIndex = 110
        Me.gb사원출력범위.TabStop = False
        Me.gb사원출력범위.Text = "사원 번호나 사원이 출력범위"
        '
        'lb사원전체출력
        '
        Me.lb사원전체출력.AutoSize = True
        Me.lb사원전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb사원전체출력.Location = New System.Drawing.Point(112, 72)
        Me.lb사원전체출력.Name = "lb사원전체출력"
        Me.lb사원전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb사원전체출력.TabIndex = 76
        Me.lb사원전체출력.Text = "보고서출력 사원정렬"
        Me.lb사원전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(32, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "사원정렬"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(104, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "범위"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(224, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "범위"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb사원끝범위
        '
        Me.tb사원끝범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사원끝범위.Location = New System.Drawing.Point(152, 24)
        Me.tb사원끝범위.Name = "tb사원끝범위"
        Me.tb사원끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb사원끝범위.TabIndex = 1
        '
        'tb사원시작범위
        '
        Me.tb사원시작범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사원시작범위.Location = New System.Drawing.Point(32, 24)
        Me.tb사원시작범위.Name = "tb사원시작범위"
        Me.tb사원시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb사원시작범위.TabIndex = 0
        '
        'cb사원정렬
        '
        Me.cb사원정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사원정렬.Location = New System.Drawing.Point(32, 120)
        Me.cb사원정렬.Name = "cb사원정렬"
        Me.cb사원정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb사원정렬.TabIndex = 71
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dt2)
        Me.GroupBox3.Controls.Add(Me.dt1)
        Me.GroupBox3.Controls.Add(Me.lb범위)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(298, 64)
        Me.GroupBox3.TabIndex = 113
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "지급 년월"
        '
        'dt2
        '
        Me.dt2.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt2.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(163, 22)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(120, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(24, 22)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(120, 26)
        Me.dt1.TabIndex = 51
        '
        'lb범위
        '
        Me.lb범위.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb범위.Location = New System.Drawing.Point(144, 28)
        Me.lb범위.Name = "lb범위"
        Me.lb범위.Size = New System.Drawing.Size(22, 13)
        Me.lb범위.TabIndex = 58
        Me.lb범위.Text = "범위"
        Me.lb범위.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rd급여대장)
        Me.GroupBox2.Controls.Add(Me.rd급여명세서)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(298, 48)
        Me.GroupBox2.TabIndex = 115
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "출력형식"
        '
        'rd급여대장
        '
        Me.rd급여대장.Location = New System.Drawing.Point(160, 16)
        Me.rd급여대장.Name = "rd급여대장"
        Me.rd급여대장.Size = New System.Drawing.Size(104, 24)
        Me.rd급여대장.TabIndex = 1
        Me.rd급여대장.Text = "급여대장"
        '
        'rd급여명세서
        '
        Me.rd급여명세서.Location = New System.Drawing.Point(40, 16)
        Me.rd급여명세서.Name = "rd급여명세서"
        Me.rd급여명세서.Size = New System.Drawing.Size(104, 24)
        Me.rd급여명세서.TabIndex = 0
        Me.rd급여명세서.Text = "급여명세서"
        '
        'Fp급여명세서
        '
        Me.Fp급여명세서.AccessibleDescription = "Fp, Sheet1, Row 0, Column 0"
        Me.Fp급여명세서.BackColor = System.Drawing.SystemColors.Control
        Me.Fp급여명세서.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp급여명세서.Location = New System.Drawing.Point(338, 120)
        Me.Fp급여명세서.Name = "Fp급여명세서"
        Me.Fp급여명세서.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp급여명세서S})
        Me.Fp급여명세서.Size = New System.Drawing.Size(128, 40)
        Me.Fp급여명세서.TabIndex = 116
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp급여명세서.TextTipAppearance = TipAppearance4
        Me.Fp급여명세서.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'Fp급여명세서S
        '
        Me.Fp급여명세서S.Reset()
        Me.Fp급여명세서S.SheetName = "Sheet1"
        Me.Fp급여명세서S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp급여명세서S.ColumnCount = 6
        Me.Fp급여명세서S.RowCount = 18
        Me.Fp급여명세서S.AutoUpdateNotes = True
        Me.Fp급여명세서S.Cells.Get(0, 4).Value = "직종"
        Me.Fp급여명세서S.Cells.Get(1, 4).Value = "국가"
        Me.Fp급여명세서S.Cells.Get(2, 4).Value = "퇴직금"
        Me.Fp급여명세서S.Cells.Get(16, 0).Border = CBorder1
        Me.Fp급여명세서S.Cells.Get(16, 0).Value = "총급여액"
        Me.Fp급여명세서S.Cells.Get(16, 1).Border = CBorder3
        Me.Fp급여명세서S.Cells.Get(16, 2).Border = CBorder4
        Me.Fp급여명세서S.Cells.Get(16, 2).Value = "총공제액"
        Me.Fp급여명세서S.Cells.Get(16, 3).Border = CBorder5
        Me.Fp급여명세서S.Cells.Get(16, 4).Border = CBorder6
        Me.Fp급여명세서S.Cells.Get(16, 4).Value = "차인지급액"
        Me.Fp급여명세서S.Cells.Get(16, 5).Border = CBorder8
        Me.Fp급여명세서S.Cells.Get(16, 5).Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TextCellType2.MaxLength = 1000
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.Fp급여명세서S.Cells.Get(17, 0).CellType = TextCellType2
        Me.Fp급여명세서S.Cells.Get(17, 0).ColumnSpan = 6
        Me.Fp급여명세서S.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp급여명세서S.Cells.Get(17, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp급여명세서S.ColumnHeader.Cells.Get(0, 0).Value = "성명"
        Me.Fp급여명세서S.ColumnHeader.Cells.Get(0, 1).Value = "부서"
        Me.Fp급여명세서S.ColumnHeader.Cells.Get(0, 2).Value = "입사일자"
        Me.Fp급여명세서S.ColumnHeader.Cells.Get(0, 3).Value = "생년월일"
        Me.Fp급여명세서S.ColumnHeader.Cells.Get(0, 4).Value = "주민등록번"
        Me.Fp급여명세서S.ColumnHeader.Cells.Get(0, 5).Value = "사원코드"
        Me.Fp급여명세서S.Columns.Get(0).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp급여명세서S.Columns.Get(0).Label = "성명"
        Me.Fp급여명세서S.Columns.Get(0).Width = 113.0!
        Me.Fp급여명세서S.Columns.Get(1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp급여명세서S.Columns.Get(1).Label = "부서"
        Me.Fp급여명세서S.Columns.Get(1).Width = 89.0!
        Me.Fp급여명세서S.Columns.Get(2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp급여명세서S.Columns.Get(2).Label = "입사일자"
        Me.Fp급여명세서S.Columns.Get(2).Width = 121.0!
        Me.Fp급여명세서S.Columns.Get(3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp급여명세서S.Columns.Get(3).Label = "생년월일"
        Me.Fp급여명세서S.Columns.Get(3).Width = 91.0!
        Me.Fp급여명세서S.Columns.Get(4).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp급여명세서S.Columns.Get(4).Label = "주민등록번"
        Me.Fp급여명세서S.Columns.Get(4).Width = 120.0!
        Me.Fp급여명세서S.Columns.Get(5).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp급여명세서S.Columns.Get(5).Label = "사원코드"
        Me.Fp급여명세서S.Columns.Get(5).Width = 113.0!
        Me.Fp급여명세서S.RowHeader.Columns.Default.Resizable = False
        Me.Fp급여명세서S.Rows.Get(16).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp급여명세서S.Rows.Get(16).Height = 26.0!
        Me.Fp급여명세서S.Rows.Get(17).Height = 44.0!
        Me.Fp급여명세서S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Fp급여대장
        '
        Me.Fp급여대장.AccessibleDescription = "Fp, Sheet1, Row 0, Column 0"
        Me.Fp급여대장.BackColor = System.Drawing.SystemColors.Control
        Me.Fp급여대장.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp급여대장.Location = New System.Drawing.Point(338, 168)
        Me.Fp급여대장.Name = "Fp급여대장"
        Me.Fp급여대장.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp급여대장S})
        Me.Fp급여대장.Size = New System.Drawing.Size(128, 32)
        Me.Fp급여대장.TabIndex = 117
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp급여대장.TextTipAppearance = TipAppearance2
        Me.Fp급여대장.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'Fp급여대장S
        '
        Me.Fp급여대장S.Reset()
        Me.Fp급여대장S.SheetName = "Sheet1"
        Me.Fp급여대장S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp급여대장S.ColumnCount = 11
        Me.Fp급여대장S.ColumnHeader.RowCount = 4
        Me.Fp급여대장S.RowCount = 1
        Me.Fp급여대장S.AutoUpdateNotes = True
        Me.Fp급여대장S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.Fp급여대장S.ColumnHeader.Cells.Get(0, 0).RowSpan = 3
        Me.Fp급여대장S.ColumnHeader.Cells.Get(0, 0).Value = "사원명"
        Me.Fp급여대장S.ColumnHeader.Cells.Get(0, 1).Value = "부서명"
        Me.Fp급여대장S.ColumnHeader.Cells.Get(0, 2).Value = "입사일자"
        Me.Fp급여대장S.ColumnHeader.Cells.Get(0, 3).Value = "생년월일"
        Me.Fp급여대장S.ColumnHeader.Cells.Get(0, 4).Value = "주민등록번"
        Me.Fp급여대장S.ColumnHeader.Cells.Get(0, 5).Value = "사원코드"
        Me.Fp급여대장S.ColumnHeader.Cells.Get(0, 10).Value = "계"
        Me.Fp급여대장S.ColumnHeader.Cells.Get(1, 10).Value = "지급"
        Me.Fp급여대장S.ColumnHeader.Cells.Get(2, 0).Value = "직종"
        Me.Fp급여대장S.ColumnHeader.Cells.Get(2, 10).Value = "공제"
        Me.Fp급여대장S.ColumnHeader.Cells.Get(3, 0).Value = "호봉"
        Me.Fp급여대장S.ColumnHeader.Cells.Get(3, 10).Value = "지급"
        Me.Fp급여대장S.Columns.Get(0).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp급여대장S.Columns.Get(0).Label = "사원명"
        Me.Fp급여대장S.Columns.Get(0).Width = 113.0!
        Me.Fp급여대장S.Columns.Get(2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp급여대장S.Columns.Get(2).Width = 63.0!
        Me.Fp급여대장S.Columns.Get(3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp급여대장S.Columns.Get(3).Width = 70.0!
        Me.Fp급여대장S.Columns.Get(4).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp급여대장S.Columns.Get(4).Width = 73.0!
        Me.Fp급여대장S.Columns.Get(5).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp급여대장S.Columns.Get(5).Width = 68.0!
        Me.Fp급여대장S.Columns.Get(6).Width = 58.0!
        Me.Fp급여대장S.Columns.Get(7).Width = 61.0!
        Me.Fp급여대장S.RowHeader.Columns.Default.Resizable = True
        Me.Fp급여대장S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(338, 64)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(128, 48)
        Me.bt종료.TabIndex = 119
        Me.bt종료.Text = "  종 료"
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(338, 16)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(128, 48)
        Me.bt인쇄.TabIndex = 118
        Me.bt인쇄.Text = "미리보기"
        '
        'ck관리코드출력
        '
        Me.ck관리코드출력.AutoSize = True
        Me.ck관리코드출력.Location = New System.Drawing.Point(338, 244)
        Me.ck관리코드출력.Name = "ck관리코드출력"
        Me.ck관리코드출력.Size = New System.Drawing.Size(96, 16)
        Me.ck관리코드출력.TabIndex = 120
        Me.ck관리코드출력.Text = "관리코드출력"
        '
        'ck제외사원포함
        '
        Me.ck제외사원포함.AutoSize = True
        Me.ck제외사원포함.Location = New System.Drawing.Point(338, 223)
        Me.ck제외사원포함.Name = "ck제외사원포함"
        Me.ck제외사원포함.Size = New System.Drawing.Size(96, 16)
        Me.ck제외사원포함.TabIndex = 121
        Me.ck제외사원포함.Text = "제외사원포함"
        '
        'ck비고출력
        '
        Me.ck비고출력.AutoSize = True
        Me.ck비고출력.Location = New System.Drawing.Point(338, 265)
        Me.ck비고출력.Name = "ck비고출력"
        Me.ck비고출력.Size = New System.Drawing.Size(72, 16)
        Me.ck비고출력.TabIndex = 122
        Me.ck비고출력.Text = "비고출력"
        '
        'PAYROLL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(490, 310)
        Me.Controls.Add(Me.ck비고출력)
        Me.Controls.Add(Me.ck제외사원포함)
        Me.Controls.Add(Me.ck관리코드출력)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb사원출력범위)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Fp급여명세서)
        Me.Controls.Add(Me.Fp급여대장)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "PAYROLL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PAYROLL"
        Me.gb사원출력범위.ResumeLayout(False)
        Me.gb사원출력범위.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.Fp급여명세서, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp급여명세서S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp급여대장, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp급여대장S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
