<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GuraeGet통장_opt
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType1 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType9 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType10 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType11 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType12 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType13 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType14 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType15 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType16 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType17 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType18 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType19 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType20 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType21 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType22 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType23 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType24 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType25 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType26 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType27 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType28 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType29 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType30 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType31 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType32 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType33 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType34 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType35 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType36 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType37 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType38 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType39 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType40 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType41 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType42 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType43 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType44 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType45 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType46 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType47 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType48 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType49 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType50 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType51 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType52 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType53 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType54 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType55 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType56 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType57 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType58 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType59 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType60 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType61 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType62 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType63 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType64 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType65 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType66 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType67 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType68 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType69 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType70 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GuraeGet통장_opt))
        Me.fp1 = New FarPoint.Win.Spread.FpSpread
        Me.fp1_sheet1 = New FarPoint.Win.Spread.SheetView
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.btn확인 = New System.Windows.Forms.Button
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp1_sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fp1
        '
        Me.fp1.AccessibleDescription = "fp1, Sheet1, Row 0, Column 0, "
        Me.fp1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp1.BackColor = System.Drawing.SystemColors.Control
        Me.fp1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fp1.Location = New System.Drawing.Point(0, 41)
        Me.fp1.Name = "fp1"
        Me.fp1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.fp1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp1_sheet1})
        Me.fp1.Size = New System.Drawing.Size(281, 288)
        Me.fp1.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp1.TextTipAppearance = TipAppearance1
        '
        'fp1_sheet1
        '
        Me.fp1_sheet1.Reset()
        Me.fp1_sheet1.SheetName = "Sheet1"
        Me.fp1_sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fp1_sheet1.ColumnCount = 1
        Me.fp1_sheet1.RowCount = 71
        Me.fp1_sheet1.AutoUpdateNotes = True
        Me.fp1_sheet1.Cells.Get(0, 0).Value = "1"
        Me.fp1_sheet1.Cells.Get(1, 0).CellType = TextCellType1
        Me.fp1_sheet1.Cells.Get(1, 0).Value = "10"
        Me.fp1_sheet1.Cells.Get(2, 0).CellType = TextCellType2
        Me.fp1_sheet1.Cells.Get(2, 0).Value = "100"
        Me.fp1_sheet1.Cells.Get(3, 0).CellType = TextCellType3
        Me.fp1_sheet1.Cells.Get(3, 0).Value = "11"
        Me.fp1_sheet1.Cells.Get(4, 0).CellType = TextCellType4
        Me.fp1_sheet1.Cells.Get(4, 0).Value = "110"
        Me.fp1_sheet1.Cells.Get(5, 0).CellType = TextCellType5
        Me.fp1_sheet1.Cells.Get(5, 0).Value = "120"
        Me.fp1_sheet1.Cells.Get(6, 0).CellType = TextCellType6
        Me.fp1_sheet1.Cells.Get(6, 0).Value = "150"
        Me.fp1_sheet1.Cells.Get(7, 0).CellType = TextCellType7
        Me.fp1_sheet1.Cells.Get(7, 0).Value = "200"
        Me.fp1_sheet1.Cells.Get(8, 0).CellType = TextCellType8
        Me.fp1_sheet1.Cells.Get(8, 0).Value = "205"
        Me.fp1_sheet1.Cells.Get(9, 0).CellType = TextCellType9
        Me.fp1_sheet1.Cells.Get(9, 0).Value = "25"
        Me.fp1_sheet1.Cells.Get(10, 0).CellType = TextCellType10
        Me.fp1_sheet1.Cells.Get(10, 0).Value = "26"
        Me.fp1_sheet1.Cells.Get(11, 0).CellType = TextCellType11
        Me.fp1_sheet1.Cells.Get(11, 0).Value = "30"
        Me.fp1_sheet1.Cells.Get(12, 0).CellType = TextCellType12
        Me.fp1_sheet1.Cells.Get(12, 0).Value = "301"
        Me.fp1_sheet1.Cells.Get(13, 0).CellType = TextCellType13
        Me.fp1_sheet1.Cells.Get(13, 0).Value = "31"
        Me.fp1_sheet1.Cells.Get(14, 0).CellType = TextCellType14
        Me.fp1_sheet1.Cells.Get(14, 0).Value = "32"
        Me.fp1_sheet1.Cells.Get(15, 0).CellType = TextCellType15
        Me.fp1_sheet1.Cells.Get(15, 0).Value = "35"
        Me.fp1_sheet1.Cells.Get(16, 0).CellType = TextCellType16
        Me.fp1_sheet1.Cells.Get(16, 0).Value = "36"
        Me.fp1_sheet1.Cells.Get(17, 0).CellType = TextCellType17
        Me.fp1_sheet1.Cells.Get(17, 0).Value = "40"
        Me.fp1_sheet1.Cells.Get(18, 0).CellType = TextCellType18
        Me.fp1_sheet1.Cells.Get(18, 0).Value = "41"
        Me.fp1_sheet1.Cells.Get(19, 0).CellType = TextCellType19
        Me.fp1_sheet1.Cells.Get(19, 0).Value = "45"
        Me.fp1_sheet1.Cells.Get(20, 0).CellType = TextCellType20
        Me.fp1_sheet1.Cells.Get(20, 0).Value = "46"
        Me.fp1_sheet1.Cells.Get(21, 0).CellType = TextCellType21
        Me.fp1_sheet1.Cells.Get(21, 0).Value = "5"
        Me.fp1_sheet1.Cells.Get(22, 0).CellType = TextCellType22
        Me.fp1_sheet1.Cells.Get(22, 0).Value = "50"
        Me.fp1_sheet1.Cells.Get(23, 0).CellType = TextCellType23
        Me.fp1_sheet1.Cells.Get(23, 0).Value = "60"
        Me.fp1_sheet1.Cells.Get(24, 0).CellType = TextCellType24
        Me.fp1_sheet1.Cells.Get(24, 0).Value = "65"
        Me.fp1_sheet1.Cells.Get(25, 0).CellType = TextCellType25
        Me.fp1_sheet1.Cells.Get(25, 0).Value = "66"
        Me.fp1_sheet1.Cells.Get(26, 0).CellType = TextCellType26
        Me.fp1_sheet1.Cells.Get(26, 0).Value = "70"
        Me.fp1_sheet1.Cells.Get(27, 0).CellType = TextCellType27
        Me.fp1_sheet1.Cells.Get(27, 0).Value = "71"
        Me.fp1_sheet1.Cells.Get(28, 0).CellType = TextCellType28
        Me.fp1_sheet1.Cells.Get(28, 0).Value = "77"
        Me.fp1_sheet1.Cells.Get(29, 0).CellType = TextCellType29
        Me.fp1_sheet1.Cells.Get(29, 0).Value = "7A"
        Me.fp1_sheet1.Cells.Get(30, 0).CellType = TextCellType30
        Me.fp1_sheet1.Cells.Get(30, 0).Value = "7B"
        Me.fp1_sheet1.Cells.Get(31, 0).CellType = TextCellType31
        Me.fp1_sheet1.Cells.Get(31, 0).Value = "8"
        Me.fp1_sheet1.Cells.Get(32, 0).CellType = TextCellType32
        Me.fp1_sheet1.Cells.Get(32, 0).Value = "80"
        Me.fp1_sheet1.Cells.Get(33, 0).CellType = TextCellType33
        Me.fp1_sheet1.Cells.Get(33, 0).Value = "90"
        Me.fp1_sheet1.Cells.Get(34, 0).CellType = TextCellType34
        Me.fp1_sheet1.Cells.Get(34, 0).Value = "97"
        Me.fp1_sheet1.Cells.Get(35, 0).CellType = TextCellType35
        Me.fp1_sheet1.Cells.Get(35, 0).Value = "A"
        Me.fp1_sheet1.Cells.Get(36, 0).CellType = TextCellType36
        Me.fp1_sheet1.Cells.Get(36, 0).Value = "AA"
        Me.fp1_sheet1.Cells.Get(37, 0).CellType = TextCellType37
        Me.fp1_sheet1.Cells.Get(37, 0).Value = "AE"
        Me.fp1_sheet1.Cells.Get(38, 0).CellType = TextCellType38
        Me.fp1_sheet1.Cells.Get(38, 0).Value = "B"
        Me.fp1_sheet1.Cells.Get(39, 0).CellType = TextCellType39
        Me.fp1_sheet1.Cells.Get(39, 0).Value = "BG"
        Me.fp1_sheet1.Cells.Get(40, 0).CellType = TextCellType40
        Me.fp1_sheet1.Cells.Get(40, 0).Value = "BS"
        Me.fp1_sheet1.Cells.Get(41, 0).CellType = TextCellType41
        Me.fp1_sheet1.Cells.Get(41, 0).Value = "C"
        Me.fp1_sheet1.Cells.Get(42, 0).CellType = TextCellType42
        Me.fp1_sheet1.Cells.Get(42, 0).Value = "C2"
        Me.fp1_sheet1.Cells.Get(43, 0).CellType = TextCellType43
        Me.fp1_sheet1.Cells.Get(43, 0).Value = "CC"
        Me.fp1_sheet1.Cells.Get(44, 0).CellType = TextCellType44
        Me.fp1_sheet1.Cells.Get(44, 0).Value = "CG"
        Me.fp1_sheet1.Cells.Get(45, 0).CellType = TextCellType45
        Me.fp1_sheet1.Cells.Get(45, 0).Value = "CK"
        Me.fp1_sheet1.Cells.Get(46, 0).CellType = TextCellType46
        Me.fp1_sheet1.Cells.Get(46, 0).Value = "CN"
        Me.fp1_sheet1.Cells.Get(47, 0).CellType = TextCellType47
        Me.fp1_sheet1.Cells.Get(47, 0).Value = "CO"
        Me.fp1_sheet1.Cells.Get(48, 0).CellType = TextCellType48
        Me.fp1_sheet1.Cells.Get(48, 0).Value = "D"
        Me.fp1_sheet1.Cells.Get(49, 0).CellType = TextCellType49
        Me.fp1_sheet1.Cells.Get(49, 0).Value = "DG"
        Me.fp1_sheet1.Cells.Get(50, 0).CellType = TextCellType50
        Me.fp1_sheet1.Cells.Get(50, 0).Value = "E"
        Me.fp1_sheet1.Cells.Get(51, 0).CellType = TextCellType51
        Me.fp1_sheet1.Cells.Get(51, 0).Value = "EF"
        Me.fp1_sheet1.Cells.Get(52, 0).CellType = TextCellType52
        Me.fp1_sheet1.Cells.Get(52, 0).Value = "F"
        Me.fp1_sheet1.Cells.Get(53, 0).CellType = TextCellType53
        Me.fp1_sheet1.Cells.Get(53, 0).Value = "FG"
        Me.fp1_sheet1.Cells.Get(54, 0).CellType = TextCellType54
        Me.fp1_sheet1.Cells.Get(54, 0).Value = "GG"
        Me.fp1_sheet1.Cells.Get(55, 0).CellType = TextCellType55
        Me.fp1_sheet1.Cells.Get(55, 0).Value = "GH"
        Me.fp1_sheet1.Cells.Get(56, 0).CellType = TextCellType56
        Me.fp1_sheet1.Cells.Get(56, 0).Value = "GW"
        Me.fp1_sheet1.Cells.Get(57, 0).CellType = TextCellType57
        Me.fp1_sheet1.Cells.Get(57, 0).Value = "H"
        Me.fp1_sheet1.Cells.Get(58, 0).CellType = TextCellType58
        Me.fp1_sheet1.Cells.Get(58, 0).Value = "I"
        Me.fp1_sheet1.Cells.Get(59, 0).CellType = TextCellType59
        Me.fp1_sheet1.Cells.Get(59, 0).Value = "IF"
        Me.fp1_sheet1.Cells.Get(60, 0).CellType = TextCellType60
        Me.fp1_sheet1.Cells.Get(60, 0).Value = "IN"
        Me.fp1_sheet1.Cells.Get(61, 0).CellType = TextCellType61
        Me.fp1_sheet1.Cells.Get(61, 0).Value = "J"
        Me.fp1_sheet1.Cells.Get(62, 0).CellType = TextCellType62
        Me.fp1_sheet1.Cells.Get(62, 0).Value = "KE"
        Me.fp1_sheet1.Cells.Get(63, 0).CellType = TextCellType63
        Me.fp1_sheet1.Cells.Get(63, 0).Value = "L"
        Me.fp1_sheet1.Cells.Get(64, 0).CellType = TextCellType64
        Me.fp1_sheet1.Cells.Get(64, 0).Value = "M"
        Me.fp1_sheet1.Cells.Get(65, 0).CellType = TextCellType65
        Me.fp1_sheet1.Cells.Get(65, 0).Value = "MC"
        Me.fp1_sheet1.Cells.Get(66, 0).CellType = TextCellType66
        Me.fp1_sheet1.Cells.Get(66, 0).Value = "MD"
        Me.fp1_sheet1.Cells.Get(67, 0).CellType = TextCellType67
        Me.fp1_sheet1.Cells.Get(67, 0).Value = "N"
        Me.fp1_sheet1.Cells.Get(68, 0).CellType = TextCellType68
        Me.fp1_sheet1.Cells.Get(68, 0).Value = "O"
        Me.fp1_sheet1.Cells.Get(69, 0).CellType = TextCellType69
        Me.fp1_sheet1.Cells.Get(69, 0).Value = "P"
        Me.fp1_sheet1.Cells.Get(70, 0).CellType = TextCellType70
        Me.fp1_sheet1.Cells.Get(70, 0).Value = ""
        Me.fp1_sheet1.ColumnHeader.Cells.Get(0, 0).Value = "은행코드"
        Me.fp1_sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fp1_sheet1.Columns.Get(0).Label = "은행코드"
        Me.fp1_sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fp1_sheet1.Columns.Get(0).Width = 224.0!
        Me.fp1_sheet1.DefaultStyle.Locked = True
        Me.fp1_sheet1.DefaultStyle.Parent = "HeaderDefault"
        Me.fp1_sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fp1_sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.fp1_sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fp1_sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fp1_sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb검색
        '
        Me.tb검색.Location = New System.Drawing.Point(43, 12)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(226, 21)
        Me.tb검색.TabIndex = 157
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(10, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 25)
        Me.Button1.TabIndex = 158
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btn확인
        '
        Me.btn확인.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn확인.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.btn확인.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btn확인.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btn확인.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn확인.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn확인.Image = CType(resources.GetObject("btn확인.Image"), System.Drawing.Image)
        Me.btn확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn확인.Location = New System.Drawing.Point(146, 336)
        Me.btn확인.Name = "btn확인"
        Me.btn확인.Size = New System.Drawing.Size(123, 28)
        Me.btn확인.TabIndex = 162
        Me.btn확인.Text = "확인"
        Me.btn확인.UseVisualStyleBackColor = False
        '
        'GuraeGet통장_opt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(281, 370)
        Me.Controls.Add(Me.btn확인)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.fp1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(297, 409)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(297, 409)
        Me.Name = "GuraeGet통장_opt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "은행 선택"
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp1_sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fp1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp1_sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn확인 As System.Windows.Forms.Button

End Class
