Partial Public Class ILGEPR
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
        '코드 편집기를 사용하여 수정하지 마십시오.
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim Border26 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border12 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border13 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border14 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border15 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border16 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border17 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border18 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border19 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border20 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border11 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border4 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border5 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border6 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)))
        Dim Border7 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType59 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType71 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType55 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType72 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType74 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType75 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType77 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType82 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType83 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType84 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType85 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType86 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType87 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType88 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType89 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType90 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType91 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType92 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType93 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType94 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType95 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType96 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType97 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType98 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType99 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType101 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType102 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType103 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType104 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ILGEPR))
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.gb양식종류 = New System.Windows.Forms.GroupBox
        Me.rd주문양식 = New System.Windows.Forms.RadioButton
        Me.rd자금출납부 = New System.Windows.Forms.RadioButton
        Me.rd매출이익리스트 = New System.Windows.Forms.RadioButton
        Me.rd일계표 = New System.Windows.Forms.RadioButton
        Me.gb거래처범위 = New System.Windows.Forms.GroupBox
        Me.lb전체출력 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
        Me.gb번호범위 = New System.Windows.Forms.GroupBox
        Me.up끝 = New System.Windows.Forms.NumericUpDown
        Me.ck전체번호 = New System.Windows.Forms.CheckBox
        Me.up시작 = New System.Windows.Forms.NumericUpDown
        Me.bt매출이익양식변경 = New System.Windows.Forms.Button
        Me.cb간이이익법 = New System.Windows.Forms.ComboBox
        Me.myFp = New FarPoint.Win.Spread.FpSpread
        Me.myFps = New FarPoint.Win.Spread.SheetView
        Me.ck자금상황처리 = New System.Windows.Forms.CheckBox
        Me.bt관리은행 = New System.Windows.Forms.Button
        Me.bt할인어음한도 = New System.Windows.Forms.Button
        Me.myFp2 = New FarPoint.Win.Spread.FpSpread
        Me.myFps2 = New FarPoint.Win.Spread.SheetView
        Me.gb자금처리 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Up지어갯수 = New System.Windows.Forms.NumericUpDown
        Me.bt상세설명 = New System.Windows.Forms.Button
        Me.ck헤더인쇄 = New System.Windows.Forms.CheckBox
        Me.ck전표리스트 = New System.Windows.Forms.CheckBox
        Me.ck거래처집계 = New System.Windows.Forms.CheckBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.gb정상옵션 = New System.Windows.Forms.GroupBox
        Me.ck거래처집계_상호순 = New System.Windows.Forms.CheckBox
        Me.ck집계정상 = New System.Windows.Forms.CheckBox
        Me.ck집계약식 = New System.Windows.Forms.CheckBox
        Me.ck사원판매현황 = New System.Windows.Forms.CheckBox
        Me.ck관리코드표시 = New System.Windows.Forms.CheckBox
        Me.ck단위 = New System.Windows.Forms.CheckBox
        Me.lbTIME = New System.Windows.Forms.Label
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.gb선택사항 = New System.Windows.Forms.GroupBox
        Me.ck견적발수주인쇄 = New System.Windows.Forms.CheckBox
        Me.ck소모전표인쇄 = New System.Windows.Forms.CheckBox
        Me.ck전표계정정렬 = New System.Windows.Forms.CheckBox
        Me.ck회계구분제외 = New System.Windows.Forms.CheckBox
        Me.gb출력기간.SuspendLayout()
        Me.gb양식종류.SuspendLayout()
        Me.gb거래처범위.SuspendLayout()
        Me.gb번호범위.SuspendLayout()
        CType(Me.up끝, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up시작, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myFp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myFps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myFp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myFps2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb자금처리.SuspendLayout()
        CType(Me.Up지어갯수, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb정상옵션.SuspendLayout()
        Me.gb선택사항.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.Label2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(408, 48)
        Me.gb출력기간.TabIndex = 84
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(161, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yy년 MM월 dd일"
        Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(8, 16)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(152, 26)
        Me.dt1.TabIndex = 38
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yy년 MM월 dd일"
        Me.dt2.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(187, 16)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(152, 26)
        Me.dt2.TabIndex = 39
        '
        'gb양식종류
        '
        Me.gb양식종류.Controls.Add(Me.rd주문양식)
        Me.gb양식종류.Controls.Add(Me.rd자금출납부)
        Me.gb양식종류.Controls.Add(Me.rd매출이익리스트)
        Me.gb양식종류.Controls.Add(Me.rd일계표)
        Me.gb양식종류.Location = New System.Drawing.Point(8, 72)
        Me.gb양식종류.Name = "gb양식종류"
        Me.gb양식종류.Size = New System.Drawing.Size(248, 120)
        Me.gb양식종류.TabIndex = 87
        Me.gb양식종류.TabStop = False
        Me.gb양식종류.Text = "양식종류"
        '
        'rd주문양식
        '
        Me.rd주문양식.Location = New System.Drawing.Point(16, 86)
        Me.rd주문양식.Name = "rd주문양식"
        Me.rd주문양식.Size = New System.Drawing.Size(192, 24)
        Me.rd주문양식.TabIndex = 3
        Me.rd주문양식.Text = "각종 주문양식 출력"
        '
        'rd자금출납부
        '
        Me.rd자금출납부.Location = New System.Drawing.Point(16, 62)
        Me.rd자금출납부.Name = "rd자금출납부"
        Me.rd자금출납부.Size = New System.Drawing.Size(208, 24)
        Me.rd자금출납부.TabIndex = 2
        Me.rd자금출납부.Text = "자금출납부"
        '
        'rd매출이익리스트
        '
        Me.rd매출이익리스트.Location = New System.Drawing.Point(16, 39)
        Me.rd매출이익리스트.Name = "rd매출이익리스트"
        Me.rd매출이익리스트.Size = New System.Drawing.Size(192, 24)
        Me.rd매출이익리스트.TabIndex = 1
        Me.rd매출이익리스트.Text = "매출이익리스트"
        '
        'rd일계표
        '
        Me.rd일계표.Checked = True
        Me.rd일계표.Location = New System.Drawing.Point(16, 16)
        Me.rd일계표.Name = "rd일계표"
        Me.rd일계표.Size = New System.Drawing.Size(192, 24)
        Me.rd일계표.TabIndex = 0
        Me.rd일계표.TabStop = True
        Me.rd일계표.Text = "일 계 표"
        '
        'gb거래처범위
        '
        Me.gb거래처범위.Controls.Add(Me.lb전체출력)
        Me.gb거래처범위.Controls.Add(Me.Label5)
        Me.gb거래처범위.Controls.Add(Me.cb거래처정렬)
        Me.gb거래처범위.Controls.Add(Me.Label6)
        Me.gb거래처범위.Controls.Add(Me.Label7)
        Me.gb거래처범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb거래처범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb거래처범위.Location = New System.Drawing.Point(8, 198)
        Me.gb거래처범위.Name = "gb거래처범위"
        Me.gb거래처범위.Size = New System.Drawing.Size(248, 170)
        Me.gb거래처범위.TabIndex = 88
        Me.gb거래처범위.TabStop = False
        Me.gb거래처범위.Text = "거래처 범위"
        '
        'lb전체출력
        '
        Me.lb전체출력.AutoSize = True
        Me.lb전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb전체출력.Location = New System.Drawing.Point(80, 73)
        Me.lb전체출력.Name = "lb전체출력"
        Me.lb전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb전체출력.TabIndex = 81
        Me.lb전체출력.Text = "시작거래처부터 끝거래처까지"
        Me.lb전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "거래처순"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 113)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb거래처정렬.TabIndex = 79
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(88, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "시작"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(208, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "끝"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.Location = New System.Drawing.Point(128, 25)
        Me.tb거래처끝범위.Name = "tb거래처끝범위"
        Me.tb거래처끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처끝범위.TabIndex = 75
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 25)
        Me.tb거래처시작범위.Name = "tb거래처시작범위"
        Me.tb거래처시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처시작범위.TabIndex = 74
        '
        'gb번호범위
        '
        Me.gb번호범위.Controls.Add(Me.up끝)
        Me.gb번호범위.Controls.Add(Me.ck전체번호)
        Me.gb번호범위.Controls.Add(Me.up시작)
        Me.gb번호범위.Controls.Add(Me.bt매출이익양식변경)
        Me.gb번호범위.Location = New System.Drawing.Point(264, 72)
        Me.gb번호범위.Name = "gb번호범위"
        Me.gb번호범위.Size = New System.Drawing.Size(152, 124)
        Me.gb번호범위.TabIndex = 89
        Me.gb번호범위.TabStop = False
        Me.gb번호범위.Text = "번호 범위"
        '
        'up끝
        '
        Me.up끝.Location = New System.Drawing.Point(80, 24)
        Me.up끝.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.up끝.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.up끝.Name = "up끝"
        Me.up끝.Size = New System.Drawing.Size(56, 21)
        Me.up끝.TabIndex = 91
        Me.up끝.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ck전체번호
        '
        Me.ck전체번호.Checked = True
        Me.ck전체번호.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck전체번호.Location = New System.Drawing.Point(16, 52)
        Me.ck전체번호.Name = "ck전체번호"
        Me.ck전체번호.Size = New System.Drawing.Size(112, 32)
        Me.ck전체번호.TabIndex = 79
        Me.ck전체번호.Text = "전체 번호"
        '
        'up시작
        '
        Me.up시작.Location = New System.Drawing.Point(16, 24)
        Me.up시작.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.up시작.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.up시작.Name = "up시작"
        Me.up시작.Size = New System.Drawing.Size(56, 21)
        Me.up시작.TabIndex = 90
        Me.up시작.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'bt매출이익양식변경
        '
        Me.bt매출이익양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt매출이익양식변경.Location = New System.Drawing.Point(8, 86)
        Me.bt매출이익양식변경.Name = "bt매출이익양식변경"
        Me.bt매출이익양식변경.Size = New System.Drawing.Size(136, 24)
        Me.bt매출이익양식변경.TabIndex = 101
        Me.bt매출이익양식변경.Text = "매출이익 양식 변경"
        Me.bt매출이익양식변경.UseVisualStyleBackColor = False
        '
        'cb간이이익법
        '
        Me.cb간이이익법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb간이이익법.Location = New System.Drawing.Point(264, 214)
        Me.cb간이이익법.Name = "cb간이이익법"
        Me.cb간이이익법.Size = New System.Drawing.Size(152, 20)
        Me.cb간이이익법.TabIndex = 82
        '
        'myFp
        '
        Me.myFp.AccessibleDescription = "singer, Sheet1, Row 0, Column 0, "
        Me.myFp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myFp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myFp.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFp.Location = New System.Drawing.Point(392, 8)
        Me.myFp.Name = "myFp"
        Me.myFp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myFps})
        Me.myFp.Size = New System.Drawing.Size(32, 24)
        Me.myFp.TabIndex = 96
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myFp.TextTipAppearance = TipAppearance1
        '
        'myFps
        '
        Me.myFps.Reset()
        Me.myFps.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.myFps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myFps.ColumnCount = 12
        Me.myFps.RowCount = 14
        Me.myFps.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("BlackAndWhite1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myFps.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.myFps.AutoUpdateNotes = True
        Me.myFps.Cells.Get(0, 0).Value = "단가"
        Me.myFps.Cells.Get(0, 1).Value = "수량"
        Me.myFps.Cells.Get(0, 2).Value = "금액"
        Me.myFps.Cells.Get(0, 3).Value = "부가세"
        Me.myFps.Cells.Get(0, 4).Value = "운임"
        Me.myFps.Cells.Get(0, 5).Value = "합계"
        Me.myFps.Cells.Get(0, 6).Value = "기납액"
        Me.myFps.Cells.Get(0, 7).Value = "잔금"
        Me.myFps.Cells.Get(0, 8).Value = "평균단가"
        Me.myFps.Cells.Get(0, 9).ColumnSpan = 3
        Me.myFps.Cells.Get(0, 9).Value = "영업사원"
        Me.myFps.Cells.Get(0, 11).Border = Border26
        Me.myFps.Cells.Get(0, 11).Value = "해당월"
        Me.myFps.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(1, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(1, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(1, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(1, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(1, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(1, 9).ColumnSpan = 3
        Me.myFps.Cells.Get(1, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(1, 11).Border = Border12
        Me.myFps.Cells.Get(2, 0).Value = "제조사"
        Me.myFps.Cells.Get(2, 1).Value = "외화단가"
        Me.myFps.Cells.Get(2, 2).Value = "외화금액"
        Me.myFps.Cells.Get(2, 3).Value = "환율"
        Me.myFps.Cells.Get(2, 4).Value = "미환금액"
        Me.myFps.Cells.Get(2, 5).Value = "결재종류"
        Me.myFps.Cells.Get(2, 6).Value = "발행번호"
        Me.myFps.Cells.Get(2, 7).Value = "환율변동액"
        Me.myFps.Cells.Get(2, 8).Value = "적요"
        Me.myFps.Cells.Get(2, 9).ColumnSpan = 3
        Me.myFps.Cells.Get(2, 9).Value = "확인여부"
        Me.myFps.Cells.Get(2, 11).Border = Border13
        Me.myFps.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(3, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(3, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(3, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(3, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(3, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(3, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(3, 9).ColumnSpan = 3
        Me.myFps.Cells.Get(3, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(3, 11).Border = Border14
        Me.myFps.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(4, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(4, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(4, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(4, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(4, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(4, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(4, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(4, 9).ColumnSpan = 3
        Me.myFps.Cells.Get(4, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(4, 11).Border = Border15
        Me.myFps.Cells.Get(5, 0).Value = "기납일자"
        Me.myFps.Cells.Get(5, 1).Value = "화증번호"
        Me.myFps.Cells.Get(5, 2).Value = "수금일자"
        Me.myFps.Cells.Get(5, 3).Value = "은행"
        Me.myFps.Cells.Get(5, 4).Value = "입금액"
        Me.myFps.Cells.Get(5, 5).Value = "금액"
        Me.myFps.Cells.Get(5, 6).Value = "결번호"
        Me.myFps.Cells.Get(5, 7).Value = "환율변동액"
        Me.myFps.Cells.Get(5, 8).Value = "적요"
        Me.myFps.Cells.Get(5, 9).ColumnSpan = 3
        Me.myFps.Cells.Get(5, 9).Value = "입금"
        Me.myFps.Cells.Get(5, 11).Border = Border16
        Me.myFps.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(6, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(6, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(6, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(6, 5).BackColor = System.Drawing.Color.White
        Me.myFps.Cells.Get(6, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(6, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(6, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(6, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(6, 9).ColumnSpan = 3
        Me.myFps.Cells.Get(6, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(6, 11).Border = Border17
        Me.myFps.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(7, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(7, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(7, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(7, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(7, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(7, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(7, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(7, 9).ColumnSpan = 3
        Me.myFps.Cells.Get(7, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(7, 11).Border = Border18
        Me.myFps.Cells.Get(8, 0).Value = "배일자"
        Me.myFps.Cells.Get(8, 1).Value = "배송지"
        Me.myFps.Cells.Get(8, 2).Value = "매입전표일"
        Me.myFps.Cells.Get(8, 3).Value = "거래선/전표번호"
        Me.myFps.Cells.Get(8, 4).Value = "지급기준"
        Me.myFps.Cells.Get(8, 5).Value = "지급기일"
        Me.myFps.Cells.Get(8, 6).Value = "결번호"
        Me.myFps.Cells.Get(8, 7).Value = "미지급금액"
        Me.myFps.Cells.Get(8, 8).Value = "적요"
        Me.myFps.Cells.Get(8, 9).ColumnSpan = 3
        Me.myFps.Cells.Get(8, 9).Value = "지급"
        Me.myFps.Cells.Get(8, 11).Border = Border19
        Me.myFps.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(9, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(9, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(9, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(9, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(9, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(9, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(9, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(9, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(9, 9).ColumnSpan = 3
        Me.myFps.Cells.Get(9, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(9, 11).Border = Border20
        Me.myFps.Cells.Get(10, 0).Value = "입고일자"
        Me.myFps.Cells.Get(10, 1).Value = "입고지"
        Me.myFps.Cells.Get(10, 2).Value = "외주가공비"
        Me.myFps.Cells.Get(10, 3).Value = "입고품명"
        Me.myFps.Cells.Get(10, 4).Value = "원단지급"
        Me.myFps.Cells.Get(10, 5).Value = "봉제비"
        Me.myFps.Cells.Get(10, 6).Value = "기타경비"
        Me.myFps.Cells.Get(10, 7).Value = "제품구입기준"
        Me.myFps.Cells.Get(10, 8).Value = "거래처"
        Me.myFps.Cells.Get(10, 9).ColumnSpan = 3
        Me.myFps.Cells.Get(10, 9).Value = "입고"
        Me.myFps.Cells.Get(10, 11).Border = Border11
        Me.myFps.Cells.Get(11, 9).ColumnSpan = 3
        Me.myFps.Cells.Get(11, 11).Border = Border4
        Me.myFps.Cells.Get(12, 0).Value = "구분"
        Me.myFps.Cells.Get(12, 1).Value = "번호"
        Me.myFps.Cells.Get(12, 2).Value = "단가"
        Me.myFps.Cells.Get(12, 3).Value = "수량"
        Me.myFps.Cells.Get(12, 4).Value = "금액"
        Me.myFps.Cells.Get(12, 5).Value = "입고일자"
        Me.myFps.Cells.Get(12, 6).Value = "출고일"
        Me.myFps.Cells.Get(12, 7).BackColor = System.Drawing.Color.White
        Me.myFps.Cells.Get(12, 7).RowSpan = 2
        Me.myFps.Cells.Get(12, 8).BackColor = System.Drawing.Color.White
        Me.myFps.Cells.Get(12, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(12, 9).BackColor = System.Drawing.Color.White
        Me.myFps.Cells.Get(12, 9).ColumnSpan = 3
        Me.myFps.Cells.Get(12, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(12, 11).BackColor = System.Drawing.Color.White
        Me.myFps.Cells.Get(12, 11).Border = Border5
        Me.myFps.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(13, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(13, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(13, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(13, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(13, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(13, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(13, 8).ColumnSpan = 4
        Me.myFps.Cells.Get(13, 9).Border = Border6
        Me.myFps.Cells.Get(13, 11).Border = Border7
        Me.myFps.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.myFps.ColumnHeader.Columns.Default.Resizable = False
        Me.myFps.Columns.Default.Resizable = False
        Me.myFps.Columns.Get(0).Width = 77.0!
        Me.myFps.Columns.Get(1).Width = 73.0!
        Me.myFps.Columns.Get(2).Width = 70.0!
        Me.myFps.Columns.Get(3).Width = 78.0!
        Me.myFps.Columns.Get(4).Width = 71.0!
        Me.myFps.Columns.Get(5).Width = 73.0!
        Me.myFps.Columns.Get(6).Width = 72.0!
        Me.myFps.Columns.Get(7).Width = 78.0!
        Me.myFps.Columns.Get(8).Width = 81.0!
        Me.myFps.Columns.Get(11).Width = 67.0!
        Me.myFps.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.DefaultStyle.Locked = False
        Me.myFps.DefaultStyle.Parent = "DataAreaDefault"
        Me.myFps.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.myFps.PrintInfo.UseMax = False
        Me.myFps.RowHeader.Columns.Default.Resizable = False
        Me.myFps.RowHeader.Rows.Default.Resizable = False
        Me.myFps.Rows.Default.Resizable = False
        Me.myFps.Rows.Get(0).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps.Rows.Get(1).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(2).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps.Rows.Get(3).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(3).Height = 22.0!
        Me.myFps.Rows.Get(4).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(5).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps.Rows.Get(6).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(7).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(8).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps.Rows.Get(9).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(10).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps.Rows.Get(11).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Rows.Get(12).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps.Rows.Get(13).BackColor = System.Drawing.Color.White
        Me.myFps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ck자금상황처리
        '
        Me.ck자금상황처리.AutoSize = True
        Me.ck자금상황처리.Location = New System.Drawing.Point(8, 91)
        Me.ck자금상황처리.Name = "ck자금상황처리"
        Me.ck자금상황처리.Size = New System.Drawing.Size(96, 16)
        Me.ck자금상황처리.TabIndex = 97
        Me.ck자금상황처리.Text = "자금상황 처리"
        '
        'bt관리은행
        '
        Me.bt관리은행.BackColor = System.Drawing.Color.Transparent
        Me.bt관리은행.Location = New System.Drawing.Point(8, 16)
        Me.bt관리은행.Name = "bt관리은행"
        Me.bt관리은행.Size = New System.Drawing.Size(96, 32)
        Me.bt관리은행.TabIndex = 98
        Me.bt관리은행.Text = "관리은행"
        Me.bt관리은행.UseVisualStyleBackColor = False
        '
        'bt할인어음한도
        '
        Me.bt할인어음한도.BackColor = System.Drawing.Color.Transparent
        Me.bt할인어음한도.Location = New System.Drawing.Point(113, 16)
        Me.bt할인어음한도.Name = "bt할인어음한도"
        Me.bt할인어음한도.Size = New System.Drawing.Size(136, 32)
        Me.bt할인어음한도.TabIndex = 99
        Me.bt할인어음한도.Text = "할인어음 한도 설정"
        Me.bt할인어음한도.UseVisualStyleBackColor = False
        '
        'myFp2
        '
        Me.myFp2.AccessibleDescription = "singer, Sheet1, Row 0, Column 0, "
        Me.myFp2.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myFp2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myFp2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFp2.Location = New System.Drawing.Point(392, 40)
        Me.myFp2.Name = "myFp2"
        Me.myFp2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myFps2})
        Me.myFp2.Size = New System.Drawing.Size(32, 24)
        Me.myFp2.TabIndex = 100
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myFp2.TextTipAppearance = TipAppearance2
        '
        'myFps2
        '
        Me.myFps2.Reset()
        Me.myFps2.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.myFps2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myFps2.ColumnCount = 12
        Me.myFps2.RowCount = 8
        Me.myFps2.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("BlackAndWhite1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myFps2.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.myFps2.AutoUpdateNotes = True
        Me.myFps2.Cells.Get(0, 0).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(0, 0).ColumnSpan = 2
        Me.myFps2.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(0, 0).Value = "거래처"
        Me.myFps2.Cells.Get(0, 2).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(0, 2).CellType = TextCellType12
        Me.myFps2.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(0, 3).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(0, 3).Locked = False
        Me.myFps2.Cells.Get(0, 3).Value = "전화번호"
        Me.myFps2.Cells.Get(0, 4).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(0, 4).CellType = TextCellType32
        Me.myFps2.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(0, 4).Locked = False
        Me.myFps2.Cells.Get(0, 5).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(0, 5).Value = "발송지"
        Me.myFps2.Cells.Get(0, 6).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(0, 6).CellType = TextCellType59
        Me.myFps2.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(0, 7).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(0, 7).CellType = TextCellType71
        Me.myFps2.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(0, 7).Value = "기납액(구/신)"
        Me.myFps2.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps2.Cells.Get(0, 8).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(0, 9).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(0, 9).Value = "시안명카드"
        Me.myFps2.Cells.Get(0, 10).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(0, 10).ColumnSpan = 2
        Me.myFps2.Cells.Get(0, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(0, 11).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(1, 0).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(1, 0).ColumnSpan = 2
        Me.myFps2.Cells.Get(1, 0).Value = "영업사원"
        Me.myFps2.Cells.Get(1, 2).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(1, 2).CellType = TextCellType55
        Me.myFps2.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(1, 3).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(1, 3).Value = "기납구분"
        Me.myFps2.Cells.Get(1, 4).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(1, 4).CellType = TextCellType72
        Me.myFps2.Cells.Get(1, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(1, 5).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(1, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(1, 5).Value = "업체전화"
        Me.myFps2.Cells.Get(1, 6).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(1, 6).CellType = TextCellType74
        Me.myFps2.Cells.Get(1, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(1, 7).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(1, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(1, 7).Value = "입금은행"
        Me.myFps2.Cells.Get(1, 8).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(1, 9).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(1, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(1, 10).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(1, 10).ColumnSpan = 2
        Me.myFps2.Cells.Get(1, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(1, 11).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(2, 0).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(2, 0).ColumnSpan = 2
        Me.myFps2.Cells.Get(2, 0).Value = "거래처계좌"
        Me.myFps2.Cells.Get(2, 2).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(2, 2).CellType = TextCellType75
        Me.myFps2.Cells.Get(2, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(2, 3).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(2, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(2, 3).Value = "약속금지급기준"
        Me.myFps2.Cells.Get(2, 4).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(2, 4).CellType = TextCellType77
        Me.myFps2.Cells.Get(2, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(2, 5).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(2, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(2, 5).Value = "결제기일"
        Me.myFps2.Cells.Get(2, 6).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(2, 6).CellType = TextCellType6
        Me.myFps2.Cells.Get(2, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(2, 7).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(2, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(2, 7).Value = "대표거래처"
        Me.myFps2.Cells.Get(2, 8).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(2, 9).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(2, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(2, 9).Value = "매출매입비고"
        Me.myFps2.Cells.Get(2, 10).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(2, 10).ColumnSpan = 2
        Me.myFps2.Cells.Get(2, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(2, 11).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(3, 0).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(3, 0).ColumnSpan = 2
        Me.myFps2.Cells.Get(3, 0).Value = "사업자등록번호"
        Me.myFps2.Cells.Get(3, 2).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(3, 2).CellType = TextCellType82
        Me.myFps2.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(3, 3).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(3, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(3, 3).Value = "거래처계좌(구/신)"
        Me.myFps2.Cells.Get(3, 4).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(3, 4).CellType = TextCellType83
        Me.myFps2.Cells.Get(3, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(3, 5).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(3, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(3, 5).Value = "대표자"
        Me.myFps2.Cells.Get(3, 6).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(3, 6).CellType = TextCellType84
        Me.myFps2.Cells.Get(3, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(3, 7).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(3, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(3, 7).Value = "매금전화"
        Me.myFps2.Cells.Get(3, 8).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(3, 9).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(3, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(3, 9).Value = "매입지불필터"
        Me.myFps2.Cells.Get(3, 10).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(3, 10).ColumnSpan = 2
        Me.myFps2.Cells.Get(3, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(3, 11).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(4, 0).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(4, 0).ColumnSpan = 2
        Me.myFps2.Cells.Get(4, 0).Value = "대표자생년월일"
        Me.myFps2.Cells.Get(4, 2).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(4, 2).CellType = TextCellType85
        Me.myFps2.Cells.Get(4, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(4, 3).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(4, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(4, 3).Value = "지급방법"
        Me.myFps2.Cells.Get(4, 4).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(4, 4).CellType = TextCellType86
        Me.myFps2.Cells.Get(4, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(4, 5).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(4, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(4, 5).Value = "결제기일(어음)"
        Me.myFps2.Cells.Get(4, 6).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(4, 6).CellType = TextCellType87
        Me.myFps2.Cells.Get(4, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(4, 7).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(4, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(4, 7).Value = "매입계정"
        Me.myFps2.Cells.Get(4, 8).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(4, 9).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(4, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(4, 9).Value = "거래처분류"
        Me.myFps2.Cells.Get(4, 10).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(4, 10).ColumnSpan = 2
        Me.myFps2.Cells.Get(4, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(4, 11).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(5, 0).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(5, 0).ColumnSpan = 2
        Me.myFps2.Cells.Get(5, 0).Value = "사업자(구/신)"
        Me.myFps2.Cells.Get(5, 2).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(5, 2).CellType = TextCellType88
        Me.myFps2.Cells.Get(5, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(5, 3).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(5, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(5, 3).Value = "매출/매입여신액"
        Me.myFps2.Cells.Get(5, 4).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(5, 4).CellType = TextCellType89
        Me.myFps2.Cells.Get(5, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(5, 5).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(5, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(5, 5).Value = "거래처구분"
        Me.myFps2.Cells.Get(5, 6).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(5, 6).CellType = TextCellType90
        Me.myFps2.Cells.Get(5, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(5, 7).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(5, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(5, 8).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(5, 9).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(5, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(5, 9).Value = "주소(전화/팩스)"
        Me.myFps2.Cells.Get(5, 10).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(5, 10).ColumnSpan = 2
        Me.myFps2.Cells.Get(5, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(5, 11).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(6, 0).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(6, 0).ColumnSpan = 2
        Me.myFps2.Cells.Get(6, 0).Value = "전화/팩스"
        Me.myFps2.Cells.Get(6, 2).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(6, 2).CellType = TextCellType91
        Me.myFps2.Cells.Get(6, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(6, 3).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(6, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(6, 3).Value = "외상허용기간"
        Me.myFps2.Cells.Get(6, 4).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(6, 4).CellType = TextCellType92
        Me.myFps2.Cells.Get(6, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(6, 5).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(6, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(6, 5).Value = "주민/법인번호"
        Me.myFps2.Cells.Get(6, 6).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(6, 6).CellType = TextCellType93
        Me.myFps2.Cells.Get(6, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(6, 7).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(6, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(6, 7).Value = ""
        Me.myFps2.Cells.Get(6, 8).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(6, 9).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(6, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(6, 9).Value = "약속어음발행"
        Me.myFps2.Cells.Get(6, 10).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(6, 10).ColumnSpan = 2
        Me.myFps2.Cells.Get(6, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(6, 11).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(7, 0).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(7, 0).ColumnSpan = 2
        Me.myFps2.Cells.Get(7, 0).Value = "제품구입기준"
        Me.myFps2.Cells.Get(7, 2).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(7, 2).CellType = TextCellType94
        Me.myFps2.Cells.Get(7, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(7, 3).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(7, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(7, 3).Value = "거래처포인트"
        Me.myFps2.Cells.Get(7, 4).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(7, 4).CellType = TextCellType95
        Me.myFps2.Cells.Get(7, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(7, 5).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(7, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(7, 5).Value = "입/출고지"
        Me.myFps2.Cells.Get(7, 6).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(7, 6).CellType = TextCellType96
        Me.myFps2.Cells.Get(7, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Cells.Get(7, 7).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(7, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(7, 7).Value = ""
        Me.myFps2.Cells.Get(7, 8).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(7, 9).BackColor = System.Drawing.Color.WhiteSmoke
        Me.myFps2.Cells.Get(7, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.Cells.Get(7, 9).Value = "인감명판"
        Me.myFps2.Cells.Get(7, 10).BackColor = System.Drawing.Color.White
        Me.myFps2.Cells.Get(7, 10).ColumnSpan = 2
        Me.myFps2.Cells.Get(7, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.myFps2.ColumnHeader.Columns.Default.Resizable = True
        Me.myFps2.Columns.Default.Resizable = True
        Me.myFps2.Columns.Get(0).CellType = TextCellType97
        Me.myFps2.Columns.Get(0).Width = 37.0!
        Me.myFps2.Columns.Get(1).CellType = TextCellType98
        Me.myFps2.Columns.Get(1).Width = 45.0!
        Me.myFps2.Columns.Get(2).CellType = TextCellType99
        Me.myFps2.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps2.Columns.Get(2).Width = 96.0!
        Me.myFps2.Columns.Get(3).CellType = TextCellType101
        Me.myFps2.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps2.Columns.Get(3).Width = 118.0!
        Me.myFps2.Columns.Get(4).CellType = TextCellType102
        Me.myFps2.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps2.Columns.Get(4).Width = 68.0!
        Me.myFps2.Columns.Get(5).CellType = TextCellType103
        Me.myFps2.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps2.Columns.Get(5).Width = 106.0!
        Me.myFps2.Columns.Get(6).CellType = TextCellType104
        Me.myFps2.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Columns.Get(6).Width = 81.0!
        Me.myFps2.Columns.Get(7).CellType = TextCellType1
        Me.myFps2.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Columns.Get(7).Width = 78.0!
        Me.myFps2.Columns.Get(8).CellType = TextCellType2
        Me.myFps2.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps2.Columns.Get(8).Width = 81.0!
        Me.myFps2.Columns.Get(10).CellType = TextCellType3
        Me.myFps2.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps2.Columns.Get(10).Width = 41.0!
        Me.myFps2.Columns.Get(11).CellType = TextCellType4
        Me.myFps2.Columns.Get(11).Width = 36.0!
        Me.myFps2.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps2.DefaultStyle.Locked = False
        Me.myFps2.DefaultStyle.Parent = "DataAreaDefault"
        Me.myFps2.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps2.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.myFps2.PrintInfo.UseMax = False
        Me.myFps2.RowHeader.Columns.Default.Resizable = False
        Me.myFps2.RowHeader.Rows.Default.Resizable = True
        Me.myFps2.Rows.Default.Resizable = True
        Me.myFps2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'gb자금처리
        '
        Me.gb자금처리.Controls.Add(Me.Label1)
        Me.gb자금처리.Controls.Add(Me.Up지어갯수)
        Me.gb자금처리.Controls.Add(Me.bt상세설명)
        Me.gb자금처리.Controls.Add(Me.bt관리은행)
        Me.gb자금처리.Controls.Add(Me.bt할인어음한도)
        Me.gb자금처리.Location = New System.Drawing.Point(8, 374)
        Me.gb자금처리.Name = "gb자금처리"
        Me.gb자금처리.Size = New System.Drawing.Size(544, 56)
        Me.gb자금처리.TabIndex = 102
        Me.gb자금처리.TabStop = False
        Me.gb자금처리.Text = "자금처리"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(262, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 12)
        Me.Label1.TabIndex = 157
        Me.Label1.Text = "표시가능 건수"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Up지어갯수
        '
        Me.Up지어갯수.Location = New System.Drawing.Point(369, 24)
        Me.Up지어갯수.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.Up지어갯수.Name = "Up지어갯수"
        Me.Up지어갯수.Size = New System.Drawing.Size(56, 21)
        Me.Up지어갯수.TabIndex = 156
        Me.Up지어갯수.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'bt상세설명
        '
        Me.bt상세설명.BackColor = System.Drawing.Color.Transparent
        Me.bt상세설명.Image = CType(resources.GetObject("bt상세설명.Image"), System.Drawing.Image)
        Me.bt상세설명.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt상세설명.Location = New System.Drawing.Point(464, 16)
        Me.bt상세설명.Name = "bt상세설명"
        Me.bt상세설명.Size = New System.Drawing.Size(72, 32)
        Me.bt상세설명.TabIndex = 155
        Me.bt상세설명.TabStop = False
        Me.bt상세설명.Text = "상세설명"
        Me.bt상세설명.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt상세설명.UseVisualStyleBackColor = False
        '
        'ck헤더인쇄
        '
        Me.ck헤더인쇄.AutoSize = True
        Me.ck헤더인쇄.Location = New System.Drawing.Point(8, 105)
        Me.ck헤더인쇄.Name = "ck헤더인쇄"
        Me.ck헤더인쇄.Size = New System.Drawing.Size(72, 16)
        Me.ck헤더인쇄.TabIndex = 103
        Me.ck헤더인쇄.Text = "헤더인쇄"
        Me.ck헤더인쇄.Visible = False
        '
        'ck전표리스트
        '
        Me.ck전표리스트.AutoSize = True
        Me.ck전표리스트.Location = New System.Drawing.Point(135, 69)
        Me.ck전표리스트.Name = "ck전표리스트"
        Me.ck전표리스트.Size = New System.Drawing.Size(84, 16)
        Me.ck전표리스트.TabIndex = 104
        Me.ck전표리스트.Text = "전표리스트"
        '
        'ck거래처집계
        '
        Me.ck거래처집계.AutoSize = True
        Me.ck거래처집계.Location = New System.Drawing.Point(135, 20)
        Me.ck거래처집계.Name = "ck거래처집계"
        Me.ck거래처집계.Size = New System.Drawing.Size(90, 16)
        Me.ck거래처집계.TabIndex = 105
        Me.ck거래처집계.Text = "거래처집계"
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lbPer
        '
        Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(504, 437)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 107
        Me.lbPer.Text = "0%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PBar1.Location = New System.Drawing.Point(8, 443)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(488, 23)
        Me.PBar1.TabIndex = 106
        '
        'gb정상옵션
        '
        Me.gb정상옵션.Controls.Add(Me.ck회계구분제외)
        Me.gb정상옵션.Controls.Add(Me.ck거래처집계_상호순)
        Me.gb정상옵션.Controls.Add(Me.ck집계정상)
        Me.gb정상옵션.Controls.Add(Me.ck집계약식)
        Me.gb정상옵션.Controls.Add(Me.ck거래처집계)
        Me.gb정상옵션.Controls.Add(Me.ck전표리스트)
        Me.gb정상옵션.Controls.Add(Me.ck자금상황처리)
        Me.gb정상옵션.Controls.Add(Me.ck사원판매현황)
        Me.gb정상옵션.Location = New System.Drawing.Point(264, 254)
        Me.gb정상옵션.Name = "gb정상옵션"
        Me.gb정상옵션.Size = New System.Drawing.Size(288, 114)
        Me.gb정상옵션.TabIndex = 108
        Me.gb정상옵션.TabStop = False
        Me.gb정상옵션.Text = "정상 옵션"
        '
        'ck거래처집계_상호순
        '
        Me.ck거래처집계_상호순.AutoSize = True
        Me.ck거래처집계_상호순.Location = New System.Drawing.Point(223, 20)
        Me.ck거래처집계_상호순.Name = "ck거래처집계_상호순"
        Me.ck거래처집계_상호순.Size = New System.Drawing.Size(60, 16)
        Me.ck거래처집계_상호순.TabIndex = 109
        Me.ck거래처집계_상호순.Text = "상호순"
        '
        'ck집계정상
        '
        Me.ck집계정상.AutoSize = True
        Me.ck집계정상.Location = New System.Drawing.Point(8, 69)
        Me.ck집계정상.Name = "ck집계정상"
        Me.ck집계정상.Size = New System.Drawing.Size(94, 16)
        Me.ck집계정상.TabIndex = 107
        Me.ck집계정상.Text = "집계(정상)"
        '
        'ck집계약식
        '
        Me.ck집계약식.AutoSize = True
        Me.ck집계약식.Location = New System.Drawing.Point(8, 20)
        Me.ck집계약식.Name = "ck집계약식"
        Me.ck집계약식.Size = New System.Drawing.Size(60, 16)
        Me.ck집계약식.TabIndex = 106
        Me.ck집계약식.Text = "약식"
        '
        'ck사원판매현황
        '
        Me.ck사원판매현황.AutoSize = True
        Me.ck사원판매현황.Location = New System.Drawing.Point(135, 91)
        Me.ck사원판매현황.Name = "ck사원판매현황"
        Me.ck사원판매현황.Size = New System.Drawing.Size(100, 16)
        Me.ck사원판매현황.TabIndex = 108
        Me.ck사원판매현황.Text = "사원판매현황"
        '
        'ck관리코드표시
        '
        Me.ck관리코드표시.AutoSize = True
        Me.ck관리코드표시.Location = New System.Drawing.Point(8, 18)
        Me.ck관리코드표시.Name = "ck관리코드표시"
        Me.ck관리코드표시.Size = New System.Drawing.Size(96, 16)
        Me.ck관리코드표시.TabIndex = 107
        Me.ck관리코드표시.Text = "관리코드표시"
        '
        'ck단위
        '
        Me.ck단위.AutoSize = True
        Me.ck단위.Location = New System.Drawing.Point(8, 39)
        Me.ck단위.Name = "ck단위"
        Me.ck단위.Size = New System.Drawing.Size(72, 16)
        Me.ck단위.TabIndex = 106
        Me.ck단위.Text = "단위추가"
        '
        'lbTIME
        '
        Me.lbTIME.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbTIME.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(496, 452)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 110
        Me.lbTIME.Text = "시 간"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(440, 53)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(112, 40)
        Me.bt종료.TabIndex = 117
        Me.bt종료.Text = "종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(440, 10)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(112, 40)
        Me.bt인쇄.TabIndex = 116
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'gb선택사항
        '
        Me.gb선택사항.Controls.Add(Me.ck견적발수주인쇄)
        Me.gb선택사항.Controls.Add(Me.ck소모전표인쇄)
        Me.gb선택사항.Controls.Add(Me.ck전표계정정렬)
        Me.gb선택사항.Controls.Add(Me.ck단위)
        Me.gb선택사항.Controls.Add(Me.ck관리코드표시)
        Me.gb선택사항.Controls.Add(Me.ck헤더인쇄)
        Me.gb선택사항.Location = New System.Drawing.Point(424, 101)
        Me.gb선택사항.Name = "gb선택사항"
        Me.gb선택사항.Size = New System.Drawing.Size(128, 149)
        Me.gb선택사항.TabIndex = 118
        Me.gb선택사항.TabStop = False
        Me.gb선택사항.Text = "선택사항"
        '
        'ck견적발수주인쇄
        '
        Me.ck견적발수주인쇄.AutoSize = True
        Me.ck견적발수주인쇄.Location = New System.Drawing.Point(8, 126)
        Me.ck견적발수주인쇄.Name = "ck견적발수주인쇄"
        Me.ck견적발수주인쇄.Size = New System.Drawing.Size(112, 16)
        Me.ck견적발수주인쇄.TabIndex = 110
        Me.ck견적발수주인쇄.Text = "견적[발수주]인쇄"
        '
        'ck소모전표인쇄
        '
        Me.ck소모전표인쇄.AutoSize = True
        Me.ck소모전표인쇄.Location = New System.Drawing.Point(8, 83)
        Me.ck소모전표인쇄.Name = "ck소모전표인쇄"
        Me.ck소모전표인쇄.Size = New System.Drawing.Size(96, 16)
        Me.ck소모전표인쇄.TabIndex = 109
        Me.ck소모전표인쇄.Text = "소모전표인쇄"
        '
        'ck전표계정정렬
        '
        Me.ck전표계정정렬.AutoSize = True
        Me.ck전표계정정렬.Location = New System.Drawing.Point(8, 61)
        Me.ck전표계정정렬.Name = "ck전표계정정렬"
        Me.ck전표계정정렬.Size = New System.Drawing.Size(100, 16)
        Me.ck전표계정정렬.TabIndex = 108
        Me.ck전표계정정렬.Text = "전표계정정렬"
        '
        'ck회계구분제외
        '
        Me.ck회계구분제외.AutoSize = True
        Me.ck회계구분제외.Location = New System.Drawing.Point(187, 40)
        Me.ck회계구분제외.Name = "ck회계구분제외"
        Me.ck회계구분제외.Size = New System.Drawing.Size(96, 16)
        Me.ck회계구분제외.TabIndex = 110
        Me.ck회계구분제외.Text = "회계구분제외"
        '
        'ILGEPR
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(562, 475)
        Me.Controls.Add(Me.gb선택사항)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.gb정상옵션)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb자금처리)
        Me.Controls.Add(Me.gb거래처범위)
        Me.Controls.Add(Me.gb양식종류)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.gb번호범위)
        Me.Controls.Add(Me.myFp)
        Me.Controls.Add(Me.myFp2)
        Me.Controls.Add(Me.cb간이이익법)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ILGEPR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "월계표!"
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb양식종류.ResumeLayout(False)
        Me.gb거래처범위.ResumeLayout(False)
        Me.gb거래처범위.PerformLayout()
        Me.gb번호범위.ResumeLayout(False)
        CType(Me.up끝, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up시작, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myFp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myFps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myFp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myFps2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb자금처리.ResumeLayout(False)
        Me.gb자금처리.PerformLayout()
        CType(Me.Up지어갯수, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb정상옵션.ResumeLayout(False)
        Me.gb정상옵션.PerformLayout()
        Me.gb선택사항.ResumeLayout(False)
        Me.gb선택사항.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
