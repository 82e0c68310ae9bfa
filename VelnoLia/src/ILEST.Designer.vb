Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ILEST))
        Dim CellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Numberformatinfo1 As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("ko-KR", False).NumberFormat
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder3 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder4 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder5 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder6 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder7 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder8 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder9 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder10 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder11 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder12 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder13 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder14 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder15 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder16 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder17 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder18 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder19 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder20 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder21 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder22 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder23 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder24 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder25 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder26 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder27 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder28 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder29 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder30 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder31 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder32 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder33 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder34 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder35 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder36 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder37 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder38 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder39 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder40 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine))
        Dim ComplexBorder41 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder42 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.ThinLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cb복수공급자선택 = New System.Windows.Forms.ComboBox
        Me.tb기타1 = New System.Windows.Forms.TextBox
        Me.tb기타2 = New System.Windows.Forms.TextBox
        Me.tb계약금 = New System.Windows.Forms.TextBox
        Me.ck유효일 = New System.Windows.Forms.CheckBox
        Me.ck중도금 = New System.Windows.Forms.CheckBox
        Me.ck계약금 = New System.Windows.Forms.CheckBox
        Me.ck기타 = New System.Windows.Forms.CheckBox
        Me.ck납품장소 = New System.Windows.Forms.CheckBox
        Me.cb폰트 = New System.Windows.Forms.ComboBox
        Me.ck납품예정일 = New System.Windows.Forms.CheckBox
        Me.tb납품장소 = New System.Windows.Forms.TextBox
        Me.tb제목 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.dt유효 = New System.Windows.Forms.DateTimePicker
        Me.tb건명 = New System.Windows.Forms.TextBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.tb중도금 = New System.Windows.Forms.TextBox
        Me.dt납기 = New System.Windows.Forms.DateTimePicker
        Me.cb양식 = New System.Windows.Forms.ComboBox
        Me.bt기본폰트 = New System.Windows.Forms.Button
        Me.tb주문번호 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ck고정항목소계표시 = New System.Windows.Forms.CheckBox
        Me.ck품목가나다순인쇄 = New System.Windows.Forms.CheckBox
        Me.ck고정항목총계표시 = New System.Windows.Forms.CheckBox
        Me.ck기타제목기억 = New System.Windows.Forms.CheckBox
        Me.ck공급가부가세표시 = New System.Windows.Forms.CheckBox
        Me.ck합계표시 = New System.Windows.Forms.CheckBox
        Me.ck관리코드고정양식 = New System.Windows.Forms.CheckBox
        Me.ck특수 = New System.Windows.Forms.CheckBox
        Me.ck영문 = New System.Windows.Forms.CheckBox
        Me.ck단가금액 = New System.Windows.Forms.CheckBox
        Me.ck적요 = New System.Windows.Forms.CheckBox
        Me.cb일자표시 = New System.Windows.Forms.ComboBox
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.myFp = New FarPoint.Win.Spread.FpSpread
        Me.myFps = New FarPoint.Win.Spread.SheetView
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.myMINI = New FarPoint.Win.Spread.FpSpread
        Me.myMINIs = New FarPoint.Win.Spread.SheetView
        Me.FontDlg = New System.Windows.Forms.FontDialog
        Me.bt출력추가항목 = New System.Windows.Forms.Button
        Me.ct기타 = New System.Windows.Forms.ContextMenu
        Me.ctm거래처전화 = New System.Windows.Forms.MenuItem
        Me.ctm거래처전화2 = New System.Windows.Forms.MenuItem
        Me.ctm거래처팩스 = New System.Windows.Forms.MenuItem
        Me.ctm거래처주소 = New System.Windows.Forms.MenuItem
        Me.ctm거래처이메일 = New System.Windows.Forms.MenuItem
        Me.ctm거래처휴대폰 = New System.Windows.Forms.MenuItem
        Me.ctm거래처담당 = New System.Windows.Forms.MenuItem
        Me.ctm거래처관리코드 = New System.Windows.Forms.MenuItem
        Me.ctm사원명 = New System.Windows.Forms.MenuItem
        Me.ctm사원전화 = New System.Windows.Forms.MenuItem
        Me.ctm사원휴대폰 = New System.Windows.Forms.MenuItem
        Me.ctm사원주소 = New System.Windows.Forms.MenuItem
        Me.ctm사원비고 = New System.Windows.Forms.MenuItem
        Me.ctm계좌번호 = New System.Windows.Forms.MenuItem
        Me.fp고정 = New FarPoint.Win.Spread.FpSpread
        Me.fp고정S = New FarPoint.Win.Spread.SheetView
        Me.ck기타메모확대 = New System.Windows.Forms.CheckBox
        Me.ck사용자엑셀파일1 = New System.Windows.Forms.CheckBox
        Me.Fp외부 = New FarPoint.Win.Spread.FpSpread
        Me.Fp외부S = New FarPoint.Win.Spread.SheetView
        Me.fp고정을 = New FarPoint.Win.Spread.FpSpread
        Me.fp고정을S = New FarPoint.Win.Spread.SheetView
        Me.ck사용자엑셀파일2 = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.myFp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myFps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myMINIs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp고정, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp고정S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp고정을, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp고정을S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cb복수공급자선택)
        Me.GroupBox1.Controls.Add(Me.tb기타1)
        Me.GroupBox1.Controls.Add(Me.tb기타2)
        Me.GroupBox1.Controls.Add(Me.tb계약금)
        Me.GroupBox1.Controls.Add(Me.ck유효일)
        Me.GroupBox1.Controls.Add(Me.ck중도금)
        Me.GroupBox1.Controls.Add(Me.ck계약금)
        Me.GroupBox1.Controls.Add(Me.ck기타)
        Me.GroupBox1.Controls.Add(Me.ck납품장소)
        Me.GroupBox1.Controls.Add(Me.cb폰트)
        Me.GroupBox1.Controls.Add(Me.ck납품예정일)
        Me.GroupBox1.Controls.Add(Me.tb납품장소)
        Me.GroupBox1.Controls.Add(Me.tb제목)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.dt유효)
        Me.GroupBox1.Controls.Add(Me.tb건명)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.tb중도금)
        Me.GroupBox1.Controls.Add(Me.dt납기)
        Me.GroupBox1.Controls.Add(Me.cb양식)
        Me.GroupBox1.Controls.Add(Me.bt기본폰트)
        Me.GroupBox1.Controls.Add(Me.tb주문번호)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 512)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "양식 항목"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(184, 441)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 15)
        Me.Label2.TabIndex = 182
        Me.Label2.Text = "복수공급자선택"
        '
        'cb복수공급자선택
        '
        Me.cb복수공급자선택.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb복수공급자선택.Location = New System.Drawing.Point(16, 416)
        Me.cb복수공급자선택.MaxDropDownItems = 20
        Me.cb복수공급자선택.Name = "cb복수공급자선택"
        Me.cb복수공급자선택.Size = New System.Drawing.Size(256, 20)
        Me.cb복수공급자선택.TabIndex = 122
        '
        'tb기타1
        '
        Me.tb기타1.Location = New System.Drawing.Point(112, 243)
        Me.tb기타1.Multiline = True
        Me.tb기타1.Name = "tb기타1"
        Me.tb기타1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb기타1.Size = New System.Drawing.Size(160, 32)
        Me.tb기타1.TabIndex = 6
        '
        'tb기타2
        '
        Me.tb기타2.Location = New System.Drawing.Point(16, 280)
        Me.tb기타2.Multiline = True
        Me.tb기타2.Name = "tb기타2"
        Me.tb기타2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb기타2.Size = New System.Drawing.Size(256, 32)
        Me.tb기타2.TabIndex = 7
        '
        'tb계약금
        '
        Me.tb계약금.Location = New System.Drawing.Point(112, 192)
        Me.tb계약금.Name = "tb계약금"
        Me.tb계약금.Size = New System.Drawing.Size(160, 21)
        Me.tb계약금.TabIndex = 4
        '
        'ck유효일
        '
        Me.ck유효일.Location = New System.Drawing.Point(16, 140)
        Me.ck유효일.Name = "ck유효일"
        Me.ck유효일.Size = New System.Drawing.Size(88, 24)
        Me.ck유효일.TabIndex = 121
        Me.ck유효일.Text = "유 효 일 :"
        '
        'ck중도금
        '
        Me.ck중도금.Location = New System.Drawing.Point(16, 217)
        Me.ck중도금.Name = "ck중도금"
        Me.ck중도금.Size = New System.Drawing.Size(88, 24)
        Me.ck중도금.TabIndex = 120
        Me.ck중도금.Text = "중 도 금 :"
        '
        'ck계약금
        '
        Me.ck계약금.Location = New System.Drawing.Point(16, 192)
        Me.ck계약금.Name = "ck계약금"
        Me.ck계약금.Size = New System.Drawing.Size(88, 24)
        Me.ck계약금.TabIndex = 119
        Me.ck계약금.Text = "계 약 금 :"
        '
        'ck기타
        '
        Me.ck기타.Location = New System.Drawing.Point(16, 246)
        Me.ck기타.Name = "ck기타"
        Me.ck기타.Size = New System.Drawing.Size(88, 24)
        Me.ck기타.TabIndex = 118
        Me.ck기타.Text = "기타사항 :"
        '
        'ck납품장소
        '
        Me.ck납품장소.Location = New System.Drawing.Point(16, 166)
        Me.ck납품장소.Name = "ck납품장소"
        Me.ck납품장소.Size = New System.Drawing.Size(88, 24)
        Me.ck납품장소.TabIndex = 117
        Me.ck납품장소.Text = "납 품 장 소 :"
        '
        'cb폰트
        '
        Me.cb폰트.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb폰트.Location = New System.Drawing.Point(112, 370)
        Me.cb폰트.Name = "cb폰트"
        Me.cb폰트.Size = New System.Drawing.Size(160, 20)
        Me.cb폰트.TabIndex = 116
        Me.cb폰트.TabStop = False
        '
        'ck납품예정일
        '
        Me.ck납품예정일.Location = New System.Drawing.Point(16, 114)
        Me.ck납품예정일.Name = "ck납품예정일"
        Me.ck납품예정일.Size = New System.Drawing.Size(88, 24)
        Me.ck납품예정일.TabIndex = 98
        Me.ck납품예정일.Text = "납 기 일 :"
        '
        'tb납품장소
        '
        Me.tb납품장소.Location = New System.Drawing.Point(112, 166)
        Me.tb납품장소.Name = "tb납품장소"
        Me.tb납품장소.Size = New System.Drawing.Size(160, 21)
        Me.tb납품장소.TabIndex = 3
        '
        'tb제목
        '
        Me.tb제목.Location = New System.Drawing.Point(112, 320)
        Me.tb제목.Name = "tb제목"
        Me.tb제목.Size = New System.Drawing.Size(160, 21)
        Me.tb제목.TabIndex = 8
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(16, 320)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(88, 24)
        Me.Button4.TabIndex = 95
        Me.Button4.TabStop = False
        Me.Button4.Text = "제     목 :"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(16, 24)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(43, 23)
        Me.Button3.TabIndex = 93
        Me.Button3.TabStop = False
        Me.Button3.Text = "양식"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt유효
        '
        Me.dt유효.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt유효.Location = New System.Drawing.Point(112, 140)
        Me.dt유효.Name = "dt유효"
        Me.dt유효.Size = New System.Drawing.Size(160, 21)
        Me.dt유효.TabIndex = 2
        '
        'tb건명
        '
        Me.tb건명.Location = New System.Drawing.Point(65, 56)
        Me.tb건명.Name = "tb건명"
        Me.tb건명.Size = New System.Drawing.Size(207, 21)
        Me.tb건명.TabIndex = 0
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Location = New System.Drawing.Point(16, 56)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(43, 23)
        Me.Button11.TabIndex = 87
        Me.Button11.TabStop = False
        Me.Button11.Text = "건명"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb중도금
        '
        Me.tb중도금.Location = New System.Drawing.Point(112, 217)
        Me.tb중도금.Name = "tb중도금"
        Me.tb중도금.Size = New System.Drawing.Size(160, 21)
        Me.tb중도금.TabIndex = 5
        '
        'dt납기
        '
        Me.dt납기.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt납기.Location = New System.Drawing.Point(112, 114)
        Me.dt납기.Name = "dt납기"
        Me.dt납기.Size = New System.Drawing.Size(160, 21)
        Me.dt납기.TabIndex = 1
        '
        'cb양식
        '
        Me.cb양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb양식.Location = New System.Drawing.Point(65, 24)
        Me.cb양식.Name = "cb양식"
        Me.cb양식.Size = New System.Drawing.Size(207, 20)
        Me.cb양식.TabIndex = 90
        Me.cb양식.TabStop = False
        '
        'bt기본폰트
        '
        Me.bt기본폰트.Image = CType(resources.GetObject("bt기본폰트.Image"), System.Drawing.Image)
        Me.bt기본폰트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt기본폰트.Location = New System.Drawing.Point(16, 364)
        Me.bt기본폰트.Name = "bt기본폰트"
        Me.bt기본폰트.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt기본폰트.Size = New System.Drawing.Size(88, 32)
        Me.bt기본폰트.TabIndex = 115
        Me.bt기본폰트.Text = "기본폰트"
        '
        'tb주문번호
        '
        Me.tb주문번호.Location = New System.Drawing.Point(112, 87)
        Me.tb주문번호.Name = "tb주문번호"
        Me.tb주문번호.ReadOnly = True
        Me.tb주문번호.Size = New System.Drawing.Size(160, 21)
        Me.tb주문번호.TabIndex = 183
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(16, 87)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 24)
        Me.Button1.TabIndex = 184
        Me.Button1.TabStop = False
        Me.Button1.Text = "주 문 번 호 :"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ck고정항목소계표시)
        Me.GroupBox2.Controls.Add(Me.ck품목가나다순인쇄)
        Me.GroupBox2.Controls.Add(Me.ck고정항목총계표시)
        Me.GroupBox2.Controls.Add(Me.ck기타제목기억)
        Me.GroupBox2.Controls.Add(Me.ck공급가부가세표시)
        Me.GroupBox2.Controls.Add(Me.ck합계표시)
        Me.GroupBox2.Controls.Add(Me.ck관리코드고정양식)
        Me.GroupBox2.Controls.Add(Me.ck특수)
        Me.GroupBox2.Controls.Add(Me.ck영문)
        Me.GroupBox2.Controls.Add(Me.ck단가금액)
        Me.GroupBox2.Controls.Add(Me.ck적요)
        Me.GroupBox2.Controls.Add(Me.cb일자표시)
        Me.GroupBox2.Location = New System.Drawing.Point(312, 246)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 274)
        Me.GroupBox2.TabIndex = 91
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "출력 옵션"
        '
        'ck고정항목소계표시
        '
        Me.ck고정항목소계표시.Location = New System.Drawing.Point(16, 232)
        Me.ck고정항목소계표시.Name = "ck고정항목소계표시"
        Me.ck고정항목소계표시.Size = New System.Drawing.Size(136, 16)
        Me.ck고정항목소계표시.TabIndex = 124
        Me.ck고정항목소계표시.Text = "고정항목 소계 표시"
        '
        'ck품목가나다순인쇄
        '
        Me.ck품목가나다순인쇄.Location = New System.Drawing.Point(16, 250)
        Me.ck품목가나다순인쇄.Name = "ck품목가나다순인쇄"
        Me.ck품목가나다순인쇄.Size = New System.Drawing.Size(136, 16)
        Me.ck품목가나다순인쇄.TabIndex = 123
        Me.ck품목가나다순인쇄.Text = "품목 가나다순 인쇄"
        '
        'ck고정항목총계표시
        '
        Me.ck고정항목총계표시.Location = New System.Drawing.Point(16, 213)
        Me.ck고정항목총계표시.Name = "ck고정항목총계표시"
        Me.ck고정항목총계표시.Size = New System.Drawing.Size(136, 16)
        Me.ck고정항목총계표시.TabIndex = 122
        Me.ck고정항목총계표시.Text = "고정항목 총계 표시"
        '
        'ck기타제목기억
        '
        Me.ck기타제목기억.Location = New System.Drawing.Point(16, 195)
        Me.ck기타제목기억.Name = "ck기타제목기억"
        Me.ck기타제목기억.Size = New System.Drawing.Size(136, 16)
        Me.ck기타제목기억.TabIndex = 121
        Me.ck기타제목기억.Text = "기타제목 기억"
        '
        'ck공급가부가세표시
        '
        Me.ck공급가부가세표시.Checked = True
        Me.ck공급가부가세표시.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck공급가부가세표시.Location = New System.Drawing.Point(16, 146)
        Me.ck공급가부가세표시.Name = "ck공급가부가세표시"
        Me.ck공급가부가세표시.Size = New System.Drawing.Size(136, 18)
        Me.ck공급가부가세표시.TabIndex = 120
        Me.ck공급가부가세표시.Text = "공급가/부가세 표시"
        '
        'ck합계표시
        '
        Me.ck합계표시.Checked = True
        Me.ck합계표시.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck합계표시.Location = New System.Drawing.Point(16, 126)
        Me.ck합계표시.Name = "ck합계표시"
        Me.ck합계표시.Size = New System.Drawing.Size(136, 18)
        Me.ck합계표시.TabIndex = 119
        Me.ck합계표시.Text = "합계금액/합계금액"
        '
        'ck관리코드고정양식
        '
        Me.ck관리코드고정양식.Location = New System.Drawing.Point(16, 103)
        Me.ck관리코드고정양식.Name = "ck관리코드고정양식"
        Me.ck관리코드고정양식.Size = New System.Drawing.Size(136, 24)
        Me.ck관리코드고정양식.TabIndex = 118
        Me.ck관리코드고정양식.Text = "관리 코드 고정 양식"
        Me.ck관리코드고정양식.Visible = False
        '
        'ck특수
        '
        Me.ck특수.Location = New System.Drawing.Point(16, 83)
        Me.ck특수.Name = "ck특수"
        Me.ck특수.Size = New System.Drawing.Size(136, 24)
        Me.ck특수.TabIndex = 4
        Me.ck특수.Text = "특수문자 입력 허용"
        '
        'ck영문
        '
        Me.ck영문.Location = New System.Drawing.Point(16, 63)
        Me.ck영문.Name = "ck영문"
        Me.ck영문.Size = New System.Drawing.Size(136, 24)
        Me.ck영문.TabIndex = 3
        Me.ck영문.Text = "모든 영문 대문자로"
        '
        'ck단가금액
        '
        Me.ck단가금액.Checked = True
        Me.ck단가금액.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck단가금액.Location = New System.Drawing.Point(16, 43)
        Me.ck단가금액.Name = "ck단가금액"
        Me.ck단가금액.Size = New System.Drawing.Size(136, 24)
        Me.ck단가금액.TabIndex = 1
        Me.ck단가금액.Text = "단가/금액 자동계산"
        '
        'ck적요
        '
        Me.ck적요.Location = New System.Drawing.Point(16, 16)
        Me.ck적요.Name = "ck적요"
        Me.ck적요.Size = New System.Drawing.Size(128, 32)
        Me.ck적요.TabIndex = 0
        Me.ck적요.Text = "품목 적요 표시"
        '
        'cb일자표시
        '
        Me.cb일자표시.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb일자표시.Location = New System.Drawing.Point(16, 170)
        Me.cb일자표시.Name = "cb일자표시"
        Me.cb일자표시.Size = New System.Drawing.Size(128, 20)
        Me.cb일자표시.TabIndex = 117
        Me.cb일자표시.TabStop = False
        '
        'bt양식변경
        '
        Me.bt양식변경.Location = New System.Drawing.Point(352, 185)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(120, 32)
        Me.bt양식변경.TabIndex = 92
        Me.bt양식변경.Text = "양 식 변 경"
        '
        'myFp
        '
        Me.myFp.AccessibleDescription = "myFp, Sheet1"
        Me.myFp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myFp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myFp.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myFp.Location = New System.Drawing.Point(304, 8)
        Me.myFp.Name = "myFp"
        Me.myFp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myFp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myFps})
        Me.myFp.Size = New System.Drawing.Size(32, 16)
        Me.myFp.TabIndex = 102
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myFp.TextTipAppearance = TipAppearance1
        Me.myFp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'myFps
        '
        Me.myFps.Reset()
        Me.myFps.SheetName = "Sheet1"
        '構造スタイル設定を使って数式を参照します。
        Me.myFps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'myFpの列数を設定します。
        Me.myFps.ColumnCount = 7
        'myFpの行数を設定します。
        Me.myFps.RowCount = 9
        Me.myFps.AutoUpdateNotes = True
        Me.myFps.Cells.Get(0, 0).ColumnSpan = 7
        Me.myFps.Cells.Get(0, 0).Font = New System.Drawing.Font("굴림", 21.75!, System.Drawing.FontStyle.Bold)
        Me.myFps.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(0, 0).RowSpan = 2
        Me.myFps.Cells.Get(0, 0).Value = "거  래  명  세  서"
        Me.myFps.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.Cells.Get(2, 0).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Cells.Get(2, 0).Value = "아래와 같이 거래를 청구합니다.              담당자 :"
        Me.myFps.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.Cells.Get(2, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.myFps.Cells.Get(3, 0).Font = New System.Drawing.Font("굴림", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(3, 0).Value = "거래명세서번호 ::::::::::::"
        Me.myFps.Cells.Get(6, 0).Font = New System.Drawing.Font("굴림", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(7, 0).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        '列ヘッダー行の既定の列ヘッダーのテキストを自動設定します。
        Me.myFps.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.myFps.ColumnHeader.Cells.Get(0, 0).Value = "월"
        Me.myFps.ColumnHeader.Cells.Get(0, 1).Value = "일"
        Me.myFps.ColumnHeader.Cells.Get(0, 2).Value = "품     목"
        Me.myFps.ColumnHeader.Cells.Get(0, 3).Value = "규     격"
        Me.myFps.ColumnHeader.Cells.Get(0, 4).Value = "수량"
        Me.myFps.ColumnHeader.Cells.Get(0, 5).Value = "단가"
        Me.myFps.ColumnHeader.Cells.Get(0, 6).Value = "금액(원)"
        'すべての列の列幅の変更を許可します。
        Me.myFps.ColumnHeader.Columns.Default.Resizable = True
        myFps.Columns.Default.Resizable = True
        Me.myFps.Columns.Get(0).CellType = CellType2
        Me.myFps.Columns.Get(0).Label = "월"
        Me.myFps.Columns.Get(0).Width = 37.0!
        Me.myFps.Columns.Get(1).CellType = CellType3
        Me.myFps.Columns.Get(1).Label = "일"
        Me.myFps.Columns.Get(1).Width = 45.0!
        Me.myFps.Columns.Get(2).CellType = CellType4
        Me.myFps.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Columns.Get(2).Label = "품     목"
        Me.myFps.Columns.Get(2).Width = 153.0!
        Me.myFps.Columns.Get(3).CellType = CellType5
        Me.myFps.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Columns.Get(3).Label = "규     격"
        Me.myFps.Columns.Get(3).Width = 118.0!
        Me.myFps.Columns.Get(4).CellType = CellType6
        Me.myFps.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Columns.Get(4).Label = "수량"
        Me.myFps.Columns.Get(4).Width = 68.0!
        Me.myFps.Columns.Get(5).CellType = CellType7
        Me.myFps.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Columns.Get(5).Label = "단가"
        Me.myFps.Columns.Get(5).Width = 106.0!
        Me.myFps.Columns.Get(6).CellType = TextCellType1
        Me.myFps.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Columns.Get(6).Label = "금액(원)"
        Me.myFps.Columns.Get(6).Width = 81.0!
        'デフォルトのセル状態を設定します。
        Me.myFps.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.DefaultStyle.Locked = False
        Me.myFps.DefaultStyle.Parent = "DataAreaDefault"
        Me.myFps.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.myFps.PrintInfo.UseMax = False
        myFps.RowHeader.Columns.Default.Resizable = False
        Me.myFps.RowHeader.Rows.Default.Resizable = True
        myFps.Rows.Default.Resizable = True
        'すべての行の高さの変更を許可します。
        Me.myFps.Rows.Get(0).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(0).Height = 45.0!
        Me.myFps.Rows.Get(1).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(2).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(2).Height = 22.0!
        Me.myFps.Rows.Get(3).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(3).Height = 37.0!
        Me.myFps.Rows.Get(4).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(4).Height = 18.0!
        Me.myFps.Rows.Get(5).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(6).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(7).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(7).Height = 35.0!
        '構造スタイル設定を使って数式を参照します。
        Me.myFps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt취소
        '
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(352, 55)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(120, 40)
        Me.bt취소.TabIndex = 112
        Me.bt취소.Text = "취소"
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(352, 11)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 40)
        Me.bt인쇄.TabIndex = 111
        Me.bt인쇄.Text = "인쇄"
        '
        'myMINI
        '
        Me.myMINI.AccessibleDescription = "myMINI, Sheet1"
        Me.myMINI.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myMINI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myMINI.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myMINI.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myMINI.Location = New System.Drawing.Point(304, 56)
        Me.myMINI.Name = "myMINI"
        Me.myMINI.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myMINI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myMINIs})
        Me.myMINI.Size = New System.Drawing.Size(32, 16)
        Me.myMINI.TabIndex = 114
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myMINI.TextTipAppearance = TipAppearance2
        Me.myMINI.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'myMINIs
        '
        Me.myMINIs.Reset()
        Me.myMINIs.SheetName = "Sheet1"
        '構造スタイル設定を使って数式を参照します。
        Me.myMINIs.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'myMINIの列数を設定します。
        Me.myMINIs.ColumnCount = 5
        'myMINIの行数を設定します。
        Me.myMINIs.RowCount = 11
        Me.myMINIs.AutoUpdateNotes = True
        Me.myMINIs.Cells.Get(0, 0).ColumnSpan = 5
        Me.myMINIs.Cells.Get(1, 0).ColumnSpan = 4
        Me.myMINIs.Cells.Get(1, 0).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold)
        Me.myMINIs.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myMINIs.Cells.Get(1, 0).Value = " 증명서보관용                  거래명세서보관용             증명서공급용"
        Me.myMINIs.Cells.Get(1, 3).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold)
        Me.myMINIs.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myMINIs.Cells.Get(1, 3).Value = "(                 )"
        Me.myMINIs.Cells.Get(1, 4).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold)
        Me.myMINIs.Cells.Get(1, 4).Value = "매입처보관용"
        Me.myMINIs.Cells.Get(2, 0).Border = ComplexBorder1
        Me.myMINIs.Cells.Get(2, 0).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myMINIs.Cells.Get(2, 0).Value = "공 급 자"
        Me.myMINIs.Cells.Get(2, 1).Border = ComplexBorder2
        Me.myMINIs.Cells.Get(2, 1).ColumnSpan = 2
        Me.myMINIs.Cells.Get(2, 2).Border = ComplexBorder3
        Me.myMINIs.Cells.Get(2, 3).Border = ComplexBorder4
        Me.myMINIs.Cells.Get(2, 3).ColumnSpan = 2
        Me.myMINIs.Cells.Get(2, 3).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myMINIs.Cells.Get(2, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myMINIs.Cells.Get(2, 3).Value = "정"
        Me.myMINIs.Cells.Get(3, 0).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myMINIs.Cells.Get(3, 0).Value = "상      호"
        Me.myMINIs.Cells.Get(3, 1).ColumnSpan = 4
        Me.myMINIs.Cells.Get(4, 0).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myMINIs.Cells.Get(4, 0).Value = "주      소"
        Me.myMINIs.Cells.Get(4, 1).ColumnSpan = 4
        Me.myMINIs.Cells.Get(5, 0).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myMINIs.Cells.Get(5, 0).Value = "전화 / 팩스"
        Me.myMINIs.Cells.Get(5, 1).ColumnSpan = 4
        Me.myMINIs.Cells.Get(6, 0).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myMINIs.Cells.Get(6, 0).Value = "담당자 / 전화"
        Me.myMINIs.Cells.Get(6, 1).ColumnSpan = 4
        Me.myMINIs.Cells.Get(7, 0).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold)
        Me.myMINIs.Cells.Get(7, 0).Value = "휴 대 폰  /  메일"
        Me.myMINIs.Cells.Get(7, 1).ColumnSpan = 4
        Me.myMINIs.Cells.Get(8, 0).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myMINIs.Cells.Get(8, 0).Value = "특 이 사 항"
        Me.myMINIs.Cells.Get(8, 1).ColumnSpan = 4
        Me.myMINIs.Cells.Get(9, 0).Border = ComplexBorder5
        Me.myMINIs.Cells.Get(9, 0).ColumnSpan = 5
        Me.myMINIs.Cells.Get(9, 0).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myMINIs.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myMINIs.Cells.Get(9, 0).Value = "     수신자(사업자)확인"
        Me.myMINIs.Cells.Get(10, 0).Border = ComplexBorder6
        Me.myMINIs.Cells.Get(10, 0).ColumnSpan = 2
        Me.myMINIs.Cells.Get(10, 0).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myMINIs.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myMINIs.Cells.Get(10, 0).Value = "신  청  금 액"
        Me.myMINIs.Cells.Get(10, 1).Border = ComplexBorder7
        Me.myMINIs.Cells.Get(10, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myMINIs.Cells.Get(10, 2).Border = ComplexBorder8
        Me.myMINIs.Cells.Get(10, 2).ColumnSpan = 2
        Me.myMINIs.Cells.Get(10, 2).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myMINIs.Cells.Get(10, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myMINIs.Cells.Get(10, 2).Value = "입   금  액"
        Me.myMINIs.Cells.Get(10, 3).Border = ComplexBorder9
        Me.myMINIs.Cells.Get(10, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myMINIs.Cells.Get(10, 4).Border = ComplexBorder10
        Me.myMINIs.Cells.Get(10, 4).Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myMINIs.Cells.Get(10, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myMINIs.Cells.Get(10, 4).Value = "확인"
        '列ヘッダー行の既定の列ヘッダーのテキストを自動設定します。
        Me.myMINIs.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.myMINIs.ColumnHeader.Cells.Get(0, 0).Value = "품    목"
        Me.myMINIs.ColumnHeader.Cells.Get(0, 1).Value = "적    요"
        Me.myMINIs.ColumnHeader.Cells.Get(0, 2).Value = "금    액"
        Me.myMINIs.ColumnHeader.Cells.Get(0, 3).Value = "일  자"
        Me.myMINIs.ColumnHeader.Cells.Get(0, 4).Value = "거래처"
        'すべての列の列幅の変更を許可します。
        Me.myMINIs.ColumnHeader.Columns.Default.Resizable = True
        myMINIs.Columns.Default.Resizable = True
        Me.myMINIs.Columns.Get(0).Label = "품    목"
        Me.myMINIs.Columns.Get(0).Width = 83.0!
        Me.myMINIs.Columns.Get(1).CellType = CellType8
        Me.myMINIs.Columns.Get(1).Label = "적    요"
        Me.myMINIs.Columns.Get(1).Width = 71.0!
        Me.myMINIs.Columns.Get(2).CellType = CellType15
        Me.myMINIs.Columns.Get(2).Label = "금    액"
        Me.myMINIs.Columns.Get(2).Width = 83.0!
        Me.myMINIs.Columns.Get(3).CellType = CellType9
        Me.myMINIs.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myMINIs.Columns.Get(3).Label = "일  자"
        Me.myMINIs.Columns.Get(3).Width = 58.0!
        Me.myMINIs.Columns.Get(4).CellType = CellType1
        Me.myMINIs.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myMINIs.Columns.Get(4).Label = "거래처"
        Me.myMINIs.Columns.Get(4).Width = 118.0!
        'デフォルトのセル状態を設定します。
        Me.myMINIs.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myMINIs.DefaultStyle.Locked = False
        Me.myMINIs.DefaultStyle.Parent = "DataAreaDefault"
        Me.myMINIs.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myMINIs.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.myMINIs.PrintInfo.UseMax = False
        myMINIs.RowHeader.Columns.Default.Resizable = False
        Me.myMINIs.RowHeader.Rows.Default.Resizable = True
        myMINIs.Rows.Default.Resizable = True
        'すべての行の高さの変更を許可します。
        Me.myMINIs.Rows.Get(2).Height = 28.0!
        Me.myMINIs.Rows.Get(10).Height = 22.0!
        '構造スタイル設定を使って数式を参照します。
        Me.myMINIs.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt출력추가항목
        '
        Me.bt출력추가항목.Location = New System.Drawing.Point(352, 153)
        Me.bt출력추가항목.Name = "bt출력추가항목"
        Me.bt출력추가항목.Size = New System.Drawing.Size(120, 32)
        Me.bt출력추가항목.TabIndex = 115
        Me.bt출력추가항목.Text = "출력 추가 항목"
        '
        'ct기타
        '
        Me.ct기타.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm거래처전화, Me.ctm거래처전화2, Me.ctm거래처팩스, Me.ctm거래처주소, Me.ctm거래처이메일, Me.ctm거래처휴대폰, Me.ctm거래처담당, Me.ctm거래처관리코드, Me.ctm사원명, Me.ctm사원전화, Me.ctm사원휴대폰, Me.ctm사원주소, Me.ctm사원비고, Me.ctm계좌번호})
        '
        'ctm거래처전화
        '
        Me.ctm거래처전화.Index = 0
        Me.ctm거래처전화.Text = "거래처전화"
        '
        'ctm거래처전화2
        '
        Me.ctm거래처전화2.Index = 1
        Me.ctm거래처전화2.Text = "거래처전화2(FAX)"
        '
        'ctm거래처팩스
        '
        Me.ctm거래처팩스.Index = 2
        Me.ctm거래처팩스.Text = "거래처휴대폰"
        '
        'ctm거래처주소
        '
        Me.ctm거래처주소.Index = 3
        Me.ctm거래처주소.Text = "거래처주소"
        '
        'ctm거래처이메일
        '
        Me.ctm거래처이메일.Index = 4
        Me.ctm거래처이메일.Text = "거래처이메일"
        '
        'ctm거래처휴대폰
        '
        Me.ctm거래처휴대폰.Index = 5
        Me.ctm거래처휴대폰.Text = "거래처기타전화"
        '
        'ctm거래처담당
        '
        Me.ctm거래처담당.Index = 6
        Me.ctm거래처담당.Text = "거래처담당자"
        '
        'ctm거래처관리코드
        '
        Me.ctm거래처관리코드.Index = 7
        Me.ctm거래처관리코드.Text = "거래처관리코드"
        '
        'ctm사원명
        '
        Me.ctm사원명.Index = 8
        Me.ctm사원명.Text = "사원명"
        '
        'ctm사원전화
        '
        Me.ctm사원전화.Index = 9
        Me.ctm사원전화.Text = "사원전화"
        '
        'ctm사원휴대폰
        '
        Me.ctm사원휴대폰.Index = 10
        Me.ctm사원휴대폰.Text = "사원휴대폰"
        '
        'ctm사원주소
        '
        Me.ctm사원주소.Index = 11
        Me.ctm사원주소.Text = "사원주소"
        '
        'ctm사원비고
        '
        Me.ctm사원비고.Index = 12
        Me.ctm사원비고.Text = "사원비고"
        '
        'ctm계좌번호
        '
        Me.ctm계좌번호.Index = 13
        Me.ctm계좌번호.Text = "계좌번호"
        '
        'fp고정
        '
        Me.fp고정.AccessibleDescription = "fp고정, Sheet1"
        Me.fp고정.BackColor = System.Drawing.SystemColors.Control
        Me.fp고정.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp고정.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp고정.Location = New System.Drawing.Point(304, 32)
        Me.fp고정.Name = "fp고정"
        Me.fp고정.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp고정.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp고정S})
        Me.fp고정.Size = New System.Drawing.Size(32, 16)
        Me.fp고정.TabIndex = 116
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp고정.TextTipAppearance = TipAppearance3
        Me.fp고정.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp고정.Visible = False
        '
        'fp고정S
        '
        Me.fp고정S.Reset()
        Me.fp고정S.SheetName = "Sheet1"
        '構造スタイル設定を使って数式を参照します。
        Me.fp고정S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'fp고정の列数を設定します。
        Me.fp고정S.ColumnCount = 12
        'fp고정の行数を設定します。
        Me.fp고정S.RowCount = 32
        Me.fp고정S.AutoUpdateNotes = True
        Me.fp고정S.Cells.Get(0, 0).ColumnSpan = 12
        Me.fp고정S.Cells.Get(0, 0).Font = New System.Drawing.Font("굴림", 21.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정S.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fp고정S.Cells.Get(0, 0).RowSpan = 2
        Me.fp고정S.Cells.Get(0, 0).Value = "거  래  명  세  서"
        Me.fp고정S.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fp고정S.Cells.Get(2, 0).ColumnSpan = 12
        Me.fp고정S.Cells.Get(2, 0).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(3, 0).ColumnSpan = 6
        Me.fp고정S.Cells.Get(3, 6).Border = ComplexBorder11
        TextCellType2.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown
        Me.fp고정S.Cells.Get(3, 6).CellType = TextCellType2
        Me.fp고정S.Cells.Get(3, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fp고정S.Cells.Get(3, 6).RowSpan = 5
        Me.fp고정S.Cells.Get(3, 6).Value = "등    록"
        Me.fp고정S.Cells.Get(3, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fp고정S.Cells.Get(3, 7).Border = ComplexBorder12
        Me.fp고정S.Cells.Get(3, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(3, 7).Value = "사업자번호"
        Me.fp고정S.Cells.Get(3, 8).Border = ComplexBorder13
        Me.fp고정S.Cells.Get(3, 8).ColumnSpan = 4
        Me.fp고정S.Cells.Get(3, 8).Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(3, 9).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(3, 9).Border = ComplexBorder14
        Me.fp고정S.Cells.Get(3, 10).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(3, 10).Border = ComplexBorder15
        Me.fp고정S.Cells.Get(3, 11).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(3, 11).Border = ComplexBorder16
        Me.fp고정S.Cells.Get(4, 0).ColumnSpan = 2
        Me.fp고정S.Cells.Get(4, 2).ColumnSpan = 2
        Me.fp고정S.Cells.Get(4, 4).ColumnSpan = 2
        Me.fp고정S.Cells.Get(4, 4).RowSpan = 3
        Me.fp고정S.Cells.Get(4, 6).Border = ComplexBorder17
        Me.fp고정S.Cells.Get(4, 7).Border = ComplexBorder18
        Me.fp고정S.Cells.Get(4, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(4, 7).Value = "상               호"
        Me.fp고정S.Cells.Get(4, 8).Border = ComplexBorder19
        Me.fp고정S.Cells.Get(4, 8).ColumnSpan = 2
        Me.fp고정S.Cells.Get(4, 9).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(4, 9).Border = ComplexBorder20
        Me.fp고정S.Cells.Get(4, 10).Border = ComplexBorder21
        Me.fp고정S.Cells.Get(4, 10).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(4, 10).Value = "성명"
        Me.fp고정S.Cells.Get(4, 11).Border = ComplexBorder22
        Me.fp고정S.Cells.Get(5, 0).ColumnSpan = 2
        Me.fp고정S.Cells.Get(5, 2).ColumnSpan = 2
        Me.fp고정S.Cells.Get(5, 6).Border = ComplexBorder23
        Me.fp고정S.Cells.Get(5, 7).Border = ComplexBorder24
        Me.fp고정S.Cells.Get(5, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(5, 7).Value = "주               소"
        Me.fp고정S.Cells.Get(5, 8).Border = ComplexBorder25
        Me.fp고정S.Cells.Get(5, 8).ColumnSpan = 4
        Me.fp고정S.Cells.Get(5, 9).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(5, 9).Border = ComplexBorder26
        Me.fp고정S.Cells.Get(5, 10).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(5, 10).Border = ComplexBorder27
        Me.fp고정S.Cells.Get(5, 11).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(5, 11).Border = ComplexBorder28
        Me.fp고정S.Cells.Get(6, 0).ColumnSpan = 2
        Me.fp고정S.Cells.Get(6, 2).ColumnSpan = 2
        Me.fp고정S.Cells.Get(6, 6).Border = ComplexBorder29
        Me.fp고정S.Cells.Get(6, 7).Border = ComplexBorder30
        Me.fp고정S.Cells.Get(6, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(6, 7).Value = "업      태"
        Me.fp고정S.Cells.Get(6, 8).Border = ComplexBorder31
        Me.fp고정S.Cells.Get(6, 8).ColumnSpan = 2
        Me.fp고정S.Cells.Get(6, 9).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(6, 9).Border = ComplexBorder32
        Me.fp고정S.Cells.Get(6, 10).Border = ComplexBorder33
        Me.fp고정S.Cells.Get(6, 10).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(6, 10).Value = "종목"
        Me.fp고정S.Cells.Get(6, 11).Border = ComplexBorder34
        Me.fp고정S.Cells.Get(7, 0).ColumnSpan = 6
        Me.fp고정S.Cells.Get(7, 6).Border = ComplexBorder35
        Me.fp고정S.Cells.Get(7, 7).Border = ComplexBorder36
        Me.fp고정S.Cells.Get(7, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(7, 7).Value = "전화 / 팩스"
        Me.fp고정S.Cells.Get(7, 8).Border = ComplexBorder37
        Me.fp고정S.Cells.Get(7, 8).ColumnSpan = 2
        Me.fp고정S.Cells.Get(7, 9).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(7, 9).Border = ComplexBorder38
        Me.fp고정S.Cells.Get(7, 10).Border = ComplexBorder39
        Me.fp고정S.Cells.Get(7, 10).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(7, 10).Value = "FAX"
        Me.fp고정S.Cells.Get(7, 11).Border = ComplexBorder40
        Me.fp고정S.Cells.Get(8, 0).ColumnSpan = 12
        Me.fp고정S.Cells.Get(9, 0).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 0).Value = "순번"
        Me.fp고정S.Cells.Get(9, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(9, 1).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 1).Value = "일시"
        Me.fp고정S.Cells.Get(9, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(9, 3).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 3).Value = "두번째 행타이틀"
        Me.fp고정S.Cells.Get(9, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(9, 5).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정S.Cells.Get(9, 5).Value = "세번째 타이틀"
        Me.fp고정S.Cells.Get(9, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정S.Cells.Get(9, 7).Value = "공급가액"
        Me.fp고정S.Cells.Get(9, 8).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정S.Cells.Get(9, 8).Value = "세  액"
        Me.fp고정S.Cells.Get(9, 9).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정S.Cells.Get(9, 9).Value = "금    액"
        Me.fp고정S.Cells.Get(9, 10).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정S.Cells.Get(9, 10).Value = "금    액"
        Me.fp고정S.Cells.Get(9, 11).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 11).Value = "적    요"
        Me.fp고정S.Cells.Get(10, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(10, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(10, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(10, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(10, 0).Value = 1
        Me.fp고정S.Cells.Get(10, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(10, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(10, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(11, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(11, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(11, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(11, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(11, 0).Value = 2
        Me.fp고정S.Cells.Get(11, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(11, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(11, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(12, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(12, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(12, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(12, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(12, 0).Value = 3
        Me.fp고정S.Cells.Get(12, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(12, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(12, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(13, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(13, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(13, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(13, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(13, 0).Value = 4
        Me.fp고정S.Cells.Get(13, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(13, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(13, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(14, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(14, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(14, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(14, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(14, 0).Value = 5
        Me.fp고정S.Cells.Get(14, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(14, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(14, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(15, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(15, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(15, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(15, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(15, 0).Value = 6
        Me.fp고정S.Cells.Get(15, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(15, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(15, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(16, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(16, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(16, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(16, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(16, 0).Value = 7
        Me.fp고정S.Cells.Get(16, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(16, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(16, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(17, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(17, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(17, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(17, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(17, 0).Value = 8
        Me.fp고정S.Cells.Get(17, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(17, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(17, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(18, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(18, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(18, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(18, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(18, 0).Value = 9
        Me.fp고정S.Cells.Get(18, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(18, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(18, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(19, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(19, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(19, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(19, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(19, 0).Value = 10
        Me.fp고정S.Cells.Get(19, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(19, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(19, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(20, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(20, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(20, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(20, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(20, 0).Value = 11
        Me.fp고정S.Cells.Get(20, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(20, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(20, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(21, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(21, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(21, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(21, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(21, 0).Value = 12
        Me.fp고정S.Cells.Get(21, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(21, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(21, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(22, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(22, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(22, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(22, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(22, 0).Value = 13
        Me.fp고정S.Cells.Get(22, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(22, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(22, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(23, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(23, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(23, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(23, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(23, 0).Value = 14
        Me.fp고정S.Cells.Get(23, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(23, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(23, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(24, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(24, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(24, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(24, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(24, 0).Value = 15
        Me.fp고정S.Cells.Get(24, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(24, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(24, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(25, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(25, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(25, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(25, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(25, 0).Value = 16
        Me.fp고정S.Cells.Get(25, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(25, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(25, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(26, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(26, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(26, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(26, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(26, 0).Value = 17
        Me.fp고정S.Cells.Get(26, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(26, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(26, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(27, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(27, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(27, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(27, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(27, 0).Value = 18
        Me.fp고정S.Cells.Get(27, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(27, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(27, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(28, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정S.Cells.Get(28, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정S.Cells.Get(28, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(28, 0).ParseFormatString = "N2"
        Me.fp고정S.Cells.Get(28, 0).Value = 19
        Me.fp고정S.Cells.Get(28, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(28, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(28, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(29, 0).Value = "total"
        Me.fp고정S.Cells.Get(29, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(29, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(29, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(30, 0).RowSpan = 2
        Me.fp고정S.Cells.Get(30, 0).Value = "인 계 처"
        Me.fp고정S.Cells.Get(30, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fp고정S.Cells.Get(30, 1).ColumnSpan = 11
        Me.fp고정S.Cells.Get(31, 0).Border = ComplexBorder41
        Me.fp고정S.Cells.Get(31, 0).Value = "(비고 및 담당자)"
        Me.fp고정S.Cells.Get(31, 1).ColumnSpan = 11
        '列ヘッダー行の既定の列ヘッダーのテキストを自動設定します。
        Me.fp고정S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.fp고정S.Columns.Get(0).Width = 32.0!
        Me.fp고정S.Columns.Get(1).Width = 123.0!
        Me.fp고정S.Columns.Get(5).Width = 39.0!
        Me.fp고정S.Columns.Get(6).Width = 22.0!
        Me.fp고정S.Columns.Get(9).Width = 85.0!
        Me.fp고정S.Columns.Get(10).Width = 85.0!
        Me.fp고정S.Columns.Get(11).Width = 100.0!
        Me.fp고정S.RowHeader.Columns.Default.Resizable = False
        Me.fp고정S.Rows.Get(31).Height = 65.0!
        Me.fp고정S.StartingColumnNumber = 0
        Me.fp고정S.StartingRowNumber = 0
        '構造スタイル設定を使って数式を参照します。
        Me.fp고정S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.fp고정.SetViewportTopRow(0, 6)
        '
        'ck기타메모확대
        '
        Me.ck기타메모확대.ForeColor = System.Drawing.Color.Blue
        Me.ck기타메모확대.Location = New System.Drawing.Point(329, 222)
        Me.ck기타메모확대.Name = "ck기타메모확대"
        Me.ck기타메모확대.Size = New System.Drawing.Size(136, 17)
        Me.ck기타메모확대.TabIndex = 117
        Me.ck기타메모확대.Text = "♥ 기타메모 확대"
        '
        'ck사용자엑셀파일1
        '
        Me.ck사용자엑셀파일1.AutoSize = True
        Me.ck사용자엑셀파일1.ForeColor = System.Drawing.Color.Blue
        Me.ck사용자엑셀파일1.Location = New System.Drawing.Point(329, 105)
        Me.ck사용자엑셀파일1.Name = "ck사용자엑셀파일1"
        Me.ck사용자엑셀파일1.Size = New System.Drawing.Size(146, 16)
        Me.ck사용자엑셀파일1.TabIndex = 124
        Me.ck사용자엑셀파일1.Text = "♥사용자 엑셀파일 1 적용"
        '
        'Fp외부
        '
        Me.Fp외부.AccessibleDescription = "Fp외부, Sheet1"
        Me.Fp외부.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Fp외부.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp외부.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp외부.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Location = New System.Drawing.Point(304, 78)
        Me.Fp외부.Name = "Fp외부"
        Me.Fp외부.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp외부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp외부S})
        Me.Fp외부.Size = New System.Drawing.Size(32, 74)
        Me.Fp외부.TabIndex = 125
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp외부.TextTipAppearance = TipAppearance4
        Me.Fp외부.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Visible = False
        '
        'Fp외부S
        '
        Me.Fp외부S.Reset()
        Me.Fp외부S.SheetName = "Sheet1"
        '構造スタイル設定を使って数式を参照します。
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'Fp외부の列数を設定します。
        Me.Fp외부S.ColumnCount = 20
        'Fp외부の行数を設定します。
        Me.Fp외부S.RowCount = 0
        Me.Fp외부S.AutoUpdateNotes = True
        Me.Fp외부S.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부S.DefaultStyle.Locked = False
        Me.Fp외부S.DefaultStyle.Parent = "DataAreaDefault"
        Me.Fp외부S.RowHeader.Columns.Default.Resizable = False
        '構造スタイル設定を使って数式を参照します。
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fp고정을
        '
        Me.fp고정을.AccessibleDescription = "fp고정을, Sheet1"
        Me.fp고정을.BackColor = System.Drawing.SystemColors.Control
        Me.fp고정을.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp고정을.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정을.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp고정을.Location = New System.Drawing.Point(304, 128)
        Me.fp고정을.Name = "fp고정을"
        Me.fp고정을.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp고정을.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp고정을S})
        Me.fp고정을.Size = New System.Drawing.Size(32, 16)
        Me.fp고정을.TabIndex = 126
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp고정을.TextTipAppearance = TipAppearance5
        Me.fp고정을.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp고정을.Visible = False
        '
        'fp고정을S
        '
        Me.fp고정을S.Reset()
        Me.fp고정을S.SheetName = "Sheet1"
        '構造スタイル設定を使って数式を参照します。
        Me.fp고정을S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'fp고정을の列数を設定します。
        Me.fp고정을S.ColumnCount = 12
        'fp고정을の行数を設定します。
        Me.fp고정을S.RowCount = 32
        Me.fp고정을S.AutoUpdateNotes = True
        Me.fp고정을S.Cells.Get(0, 0).ColumnSpan = 12
        Me.fp고정을S.Cells.Get(0, 0).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정을S.Cells.Get(0, 1).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(0, 1).Value = "일시"
        Me.fp고정을S.Cells.Get(0, 3).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(0, 3).Value = "두번째 행타이틀"
        Me.fp고정을S.Cells.Get(0, 5).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(0, 5).Value = "세번째 타이틀"
        Me.fp고정을S.Cells.Get(0, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정을S.Cells.Get(0, 7).Value = "공급가액"
        Me.fp고정을S.Cells.Get(0, 8).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정을S.Cells.Get(0, 8).Value = "세  액"
        Me.fp고정을S.Cells.Get(0, 9).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정을S.Cells.Get(0, 9).Value = "금    액"
        Me.fp고정을S.Cells.Get(0, 10).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(0, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정을S.Cells.Get(0, 10).Value = "금    액"
        Me.fp고정을S.Cells.Get(0, 11).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(0, 11).Value = "적    요"
        Me.fp고정을S.Cells.Get(1, 0).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(1, 0).Value = "순번"
        Me.fp고정을S.Cells.Get(1, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(1, 1).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(1, 1).Value = "일시"
        Me.fp고정을S.Cells.Get(1, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(1, 3).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(1, 3).Value = "두번째 행타이틀"
        Me.fp고정을S.Cells.Get(1, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(1, 5).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(1, 5).Value = "세번째 타이틀"
        Me.fp고정을S.Cells.Get(1, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(1, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정을S.Cells.Get(1, 7).Value = "공급가액"
        Me.fp고정을S.Cells.Get(1, 8).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(1, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정을S.Cells.Get(1, 8).Value = "세  액"
        Me.fp고정을S.Cells.Get(1, 9).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(1, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정을S.Cells.Get(1, 9).Value = "금    액"
        Me.fp고정을S.Cells.Get(1, 10).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(1, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정을S.Cells.Get(1, 10).Value = "금    액"
        Me.fp고정을S.Cells.Get(1, 11).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정을S.Cells.Get(1, 11).Value = "적    요"
        Me.fp고정을S.Cells.Get(2, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(2, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(2, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(2, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(2, 0).Value = 2
        Me.fp고정을S.Cells.Get(2, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(2, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(2, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(3, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(3, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(3, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(3, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(3, 0).Value = 3
        Me.fp고정을S.Cells.Get(3, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(3, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(3, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(4, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(4, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(4, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(4, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(4, 0).Value = 4
        Me.fp고정을S.Cells.Get(4, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(4, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(4, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(5, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(5, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(5, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(5, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(5, 0).Value = 5
        Me.fp고정을S.Cells.Get(5, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(5, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(5, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(6, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(6, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(6, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(6, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(6, 0).Value = 6
        Me.fp고정을S.Cells.Get(6, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(6, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(6, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(7, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(7, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(7, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(7, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(7, 0).Value = 1
        Me.fp고정을S.Cells.Get(7, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(7, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(7, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(8, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(8, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(8, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(8, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(8, 0).Value = 1
        Me.fp고정을S.Cells.Get(8, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(8, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(8, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(9, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(9, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(9, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(9, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(9, 0).Value = 1
        Me.fp고정을S.Cells.Get(9, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(9, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(9, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(10, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(10, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(10, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(10, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(10, 0).Value = 1
        Me.fp고정을S.Cells.Get(10, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(10, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(10, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(11, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(11, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(11, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(11, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(11, 0).Value = 2
        Me.fp고정을S.Cells.Get(11, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(11, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(11, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(12, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(12, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(12, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(12, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(12, 0).Value = 3
        Me.fp고정을S.Cells.Get(12, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(12, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(12, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(13, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(13, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(13, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(13, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(13, 0).Value = 4
        Me.fp고정을S.Cells.Get(13, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(13, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(13, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(14, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(14, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(14, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(14, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(14, 0).Value = 5
        Me.fp고정을S.Cells.Get(14, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(14, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(14, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(15, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(15, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(15, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(15, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(15, 0).Value = 6
        Me.fp고정을S.Cells.Get(15, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(15, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(15, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(16, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(16, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(16, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(16, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(16, 0).Value = 7
        Me.fp고정을S.Cells.Get(16, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(16, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(16, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(17, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(17, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(17, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(17, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(17, 0).Value = 8
        Me.fp고정을S.Cells.Get(17, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(17, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(17, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(18, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(18, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(18, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(18, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(18, 0).Value = 9
        Me.fp고정을S.Cells.Get(18, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(18, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(18, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(19, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(19, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(19, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(19, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(19, 0).Value = 10
        Me.fp고정을S.Cells.Get(19, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(19, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(19, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(20, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(20, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(20, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(20, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(20, 0).Value = 11
        Me.fp고정을S.Cells.Get(20, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(20, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(20, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(21, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(21, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(21, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(21, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(21, 0).Value = 12
        Me.fp고정을S.Cells.Get(21, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(21, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(21, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(22, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(22, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(22, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(22, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(22, 0).Value = 13
        Me.fp고정을S.Cells.Get(22, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(22, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(22, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(23, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(23, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(23, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(23, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(23, 0).Value = 14
        Me.fp고정을S.Cells.Get(23, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(23, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(23, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(24, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(24, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(24, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(24, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(24, 0).Value = 15
        Me.fp고정을S.Cells.Get(24, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(24, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(24, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(25, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(25, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(25, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(25, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(25, 0).Value = 16
        Me.fp고정을S.Cells.Get(25, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(25, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(25, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(26, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(26, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(26, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(26, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(26, 0).Value = 17
        Me.fp고정을S.Cells.Get(26, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(26, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(26, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(27, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(27, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(27, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(27, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(27, 0).Value = 18
        Me.fp고정을S.Cells.Get(27, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(27, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(27, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(28, 0).ParseFormatInfo = CType(Numberformatinfo1.Clone, System.IFormatProvider)
        CType(Me.fp고정을S.Cells.Get(28, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = CType(0, Short)
        CType(Me.fp고정을S.Cells.Get(28, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정을S.Cells.Get(28, 0).ParseFormatString = "N2"
        Me.fp고정을S.Cells.Get(28, 0).Value = 28
        Me.fp고정을S.Cells.Get(28, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(28, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(28, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(29, 0).Value = "total"
        Me.fp고정을S.Cells.Get(29, 1).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(29, 3).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(29, 5).ColumnSpan = 2
        Me.fp고정을S.Cells.Get(30, 0).RowSpan = 2
        Me.fp고정을S.Cells.Get(30, 0).Value = "인 계 처"
        Me.fp고정을S.Cells.Get(30, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fp고정을S.Cells.Get(30, 1).ColumnSpan = 11
        Me.fp고정을S.Cells.Get(31, 0).Border = ComplexBorder42
        Me.fp고정을S.Cells.Get(31, 0).Value = "(비고 및 담당자)"
        Me.fp고정을S.Cells.Get(31, 1).ColumnSpan = 11
        '列ヘッダー行の既定の列ヘッダーのテキストを自動設定します。
        Me.fp고정을S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.fp고정을S.Columns.Get(0).Width = 32.0!
        Me.fp고정을S.Columns.Get(1).Width = 123.0!
        Me.fp고정을S.Columns.Get(5).Width = 39.0!
        Me.fp고정을S.Columns.Get(6).Width = 22.0!
        Me.fp고정을S.Columns.Get(9).Width = 85.0!
        Me.fp고정을S.Columns.Get(10).Width = 85.0!
        Me.fp고정을S.Columns.Get(11).Width = 100.0!
        Me.fp고정을S.RowHeader.Columns.Default.Resizable = False
        Me.fp고정을S.Rows.Get(31).Height = 65.0!
        Me.fp고정을S.StartingColumnNumber = 0
        Me.fp고정을S.StartingRowNumber = 0
        '構造スタイル設定を使って数式を参照します。
        Me.fp고정을S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.fp고정을.SetViewportTopRow(0, 6)
        '
        'ck사용자엑셀파일2
        '
        Me.ck사용자엑셀파일2.AutoSize = True
        Me.ck사용자엑셀파일2.ForeColor = System.Drawing.Color.Blue
        Me.ck사용자엑셀파일2.Location = New System.Drawing.Point(329, 128)
        Me.ck사용자엑셀파일2.Name = "ck사용자엑셀파일2"
        Me.ck사용자엑셀파일2.Size = New System.Drawing.Size(146, 16)
        Me.ck사용자엑셀파일2.TabIndex = 127
        Me.ck사용자엑셀파일2.Text = "♥사용자 엑셀파일 2 적용"
        '
        'ILEST
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(481, 532)
        Me.Controls.Add(Me.ck사용자엑셀파일2)
        Me.Controls.Add(Me.fp고정을)
        Me.Controls.Add(Me.Fp외부)
        Me.Controls.Add(Me.ck사용자엑셀파일1)
        Me.Controls.Add(Me.ck기타메모확대)
        Me.Controls.Add(Me.bt출력추가항목)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt양식변경)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.myFp)
        Me.Controls.Add(Me.myMINI)
        Me.Controls.Add(Me.fp고정)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ILEST"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래명세표 출력"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.myFp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myFps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myMINIs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp고정, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp고정S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp고정을, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp고정을S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
