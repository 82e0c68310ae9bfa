<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GuraeGet2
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

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하여 수정하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GuraeGet2))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.tb생일음력 = New System.Windows.Forms.TextBox
        Me.dt생일 = New System.Windows.Forms.DateTimePicker
        Me.dt결혼 = New System.Windows.Forms.DateTimePicker
        Me.bt메인으로 = New System.Windows.Forms.Button
        Me.tb판매율 = New System.Windows.Forms.TextBox
        Me.tb공급률 = New System.Windows.Forms.TextBox
        Me.tb영문성명 = New System.Windows.Forms.TextBox
        Me.tb연목표액 = New System.Windows.Forms.TextBox
        Me.tb월목표액 = New System.Windows.Forms.TextBox
        Me.tb비고1 = New System.Windows.Forms.TextBox
        Me.ck거래표입력시전잔액호출 = New System.Windows.Forms.CheckBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.bt판매률 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.tb카드수수료 = New System.Windows.Forms.TextBox
        Me.ck지점전체 = New System.Windows.Forms.CheckBox
        Me.cb지점 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.tbVAT인쇄상호 = New System.Windows.Forms.TextBox
        Me.Button14 = New System.Windows.Forms.Button
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.cb사원고정 = New System.Windows.Forms.ComboBox
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.tb주문아이디 = New System.Windows.Forms.TextBox
        Me.tb주문암호 = New System.Windows.Forms.TextBox
        Me.cb복수공급자선택 = New System.Windows.Forms.ComboBox
        Me.Button17 = New System.Windows.Forms.Button
        Me.cbVAT인쇄주소 = New System.Windows.Forms.ComboBox
        Me.Button18 = New System.Windows.Forms.Button
        Me.cb온라인주문대대분류 = New System.Windows.Forms.ComboBox
        Me.bt저울바코드 = New System.Windows.Forms.Button
        Me.tb저울바코드 = New System.Windows.Forms.TextBox
        Me.lb저울바코드길이 = New System.Windows.Forms.Label
        Me.Button19 = New System.Windows.Forms.Button
        Me.tb마감일 = New System.Windows.Forms.TextBox
        Me.Button20 = New System.Windows.Forms.Button
        Me.tb전표번호범위시작 = New System.Windows.Forms.TextBox
        Me.tb전표번호범위끝 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tb비고2 = New System.Windows.Forms.TextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.btn뱅크예금주관리 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tb생일음력
        '
        Me.tb생일음력.Location = New System.Drawing.Point(622, 39)
        Me.tb생일음력.Name = "tb생일음력"
        Me.tb생일음력.Size = New System.Drawing.Size(160, 21)
        Me.tb생일음력.TabIndex = 5
        '
        'dt생일
        '
        Me.dt생일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt생일.Location = New System.Drawing.Point(622, 7)
        Me.dt생일.Name = "dt생일"
        Me.dt생일.Size = New System.Drawing.Size(160, 21)
        Me.dt생일.TabIndex = 2
        '
        'dt결혼
        '
        Me.dt결혼.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt결혼.Location = New System.Drawing.Point(622, 71)
        Me.dt결혼.Name = "dt결혼"
        Me.dt결혼.Size = New System.Drawing.Size(160, 21)
        Me.dt결혼.TabIndex = 8
        '
        'bt메인으로
        '
        Me.bt메인으로.BackColor = System.Drawing.Color.Transparent
        Me.bt메인으로.Location = New System.Drawing.Point(674, 407)
        Me.bt메인으로.Name = "bt메인으로"
        Me.bt메인으로.Size = New System.Drawing.Size(108, 69)
        Me.bt메인으로.TabIndex = 14
        Me.bt메인으로.TabStop = False
        Me.bt메인으로.Text = "<마침(ESC)>"
        Me.bt메인으로.UseVisualStyleBackColor = False
        '
        'tb판매율
        '
        Me.tb판매율.Location = New System.Drawing.Point(406, 40)
        Me.tb판매율.Name = "tb판매율"
        Me.tb판매율.Size = New System.Drawing.Size(104, 21)
        Me.tb판매율.TabIndex = 4
        '
        'tb공급률
        '
        Me.tb공급률.Location = New System.Drawing.Point(134, 40)
        Me.tb공급률.Name = "tb공급률"
        Me.tb공급률.Size = New System.Drawing.Size(128, 21)
        Me.tb공급률.TabIndex = 3
        '
        'tb영문성명
        '
        Me.tb영문성명.Location = New System.Drawing.Point(102, 72)
        Me.tb영문성명.Name = "tb영문성명"
        Me.tb영문성명.Size = New System.Drawing.Size(160, 21)
        Me.tb영문성명.TabIndex = 6
        '
        'tb연목표액
        '
        Me.tb연목표액.Location = New System.Drawing.Point(102, 8)
        Me.tb연목표액.Name = "tb연목표액"
        Me.tb연목표액.Size = New System.Drawing.Size(160, 21)
        Me.tb연목표액.TabIndex = 0
        '
        'tb월목표액
        '
        Me.tb월목표액.Location = New System.Drawing.Point(382, 8)
        Me.tb월목표액.Name = "tb월목표액"
        Me.tb월목표액.Size = New System.Drawing.Size(128, 21)
        Me.tb월목표액.TabIndex = 1
        '
        'tb비고1
        '
        Me.tb비고1.Location = New System.Drawing.Point(60, 101)
        Me.tb비고1.Multiline = True
        Me.tb비고1.Name = "tb비고1"
        Me.tb비고1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb비고1.Size = New System.Drawing.Size(328, 109)
        Me.tb비고1.TabIndex = 9
        Me.tb비고1.Text = "TextBox1"
        '
        'ck거래표입력시전잔액호출
        '
        Me.ck거래표입력시전잔액호출.BackColor = System.Drawing.Color.Transparent
        Me.ck거래표입력시전잔액호출.Location = New System.Drawing.Point(657, 328)
        Me.ck거래표입력시전잔액호출.Name = "ck거래표입력시전잔액호출"
        Me.ck거래표입력시전잔액호출.Size = New System.Drawing.Size(125, 32)
        Me.ck거래표입력시전잔액호출.TabIndex = 13
        Me.ck거래표입력시전잔액호출.Text = "거래표 입력시 전잔액    호출"
        Me.ck거래표입력시전잔액호출.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(6, 71)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(88, 23)
        Me.Button4.TabIndex = 111
        Me.Button4.Text = "어린이날："
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button3.Location = New System.Drawing.Point(6, 39)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 23)
        Me.Button3.TabIndex = 110
        Me.Button3.Text = "보고있는 거래처 삭제"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(6, 7)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 23)
        Me.Button2.TabIndex = 109
        Me.Button2.Text = "설날："
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt판매률
        '
        Me.bt판매률.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt판매률.Location = New System.Drawing.Point(286, 39)
        Me.bt판매률.Name = "bt판매률"
        Me.bt판매률.Size = New System.Drawing.Size(112, 23)
        Me.bt판매률.TabIndex = 114
        Me.bt판매률.Text = "판 매 률："
        Me.bt판매률.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(286, 7)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(88, 23)
        Me.Button6.TabIndex = 113
        Me.Button6.Text = "공 급 률："
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Location = New System.Drawing.Point(6, 109)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(50, 23)
        Me.Button8.TabIndex = 115
        Me.Button8.Text = "비 고："
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Location = New System.Drawing.Point(534, 7)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(80, 23)
        Me.Button11.TabIndex = 118
        Me.Button11.Text = "생일(양력):"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Location = New System.Drawing.Point(534, 71)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(80, 23)
        Me.Button12.TabIndex = 119
        Me.Button12.Text = "결혼기념일："
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button13
        '
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Location = New System.Drawing.Point(534, 39)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(80, 23)
        Me.Button13.TabIndex = 120
        Me.Button13.Text = "음력생일："
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button21
        '
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Location = New System.Drawing.Point(286, 71)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(96, 23)
        Me.Button21.TabIndex = 126
        Me.Button21.Text = "카드 수수료："
        Me.Button21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb카드수수료
        '
        Me.tb카드수수료.Location = New System.Drawing.Point(390, 72)
        Me.tb카드수수료.Name = "tb카드수수료"
        Me.tb카드수수료.Size = New System.Drawing.Size(120, 21)
        Me.tb카드수수료.TabIndex = 7
        '
        'ck지점전체
        '
        Me.ck지점전체.BackColor = System.Drawing.Color.Transparent
        Me.ck지점전체.Location = New System.Drawing.Point(270, 332)
        Me.ck지점전체.Name = "ck지점전체"
        Me.ck지점전체.Size = New System.Drawing.Size(48, 24)
        Me.ck지점전체.TabIndex = 128
        Me.ck지점전체.Text = "전체"
        Me.ck지점전체.UseVisualStyleBackColor = False
        '
        'cb지점
        '
        Me.cb지점.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb지점.Location = New System.Drawing.Point(110, 334)
        Me.cb지점.Name = "cb지점"
        Me.cb지점.Size = New System.Drawing.Size(152, 20)
        Me.cb지점.TabIndex = 127
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.Location = New System.Drawing.Point(6, 332)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 23)
        Me.Button1.TabIndex = 129
        Me.Button1.Text = "소속업소："
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Location = New System.Drawing.Point(6, 364)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(96, 23)
        Me.Button7.TabIndex = 131
        Me.Button7.Text = "VAT인쇄상호"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tbVAT인쇄상호
        '
        Me.tbVAT인쇄상호.Location = New System.Drawing.Point(110, 366)
        Me.tbVAT인쇄상호.Name = "tbVAT인쇄상호"
        Me.tbVAT인쇄상호.Size = New System.Drawing.Size(160, 21)
        Me.tbVAT인쇄상호.TabIndex = 130
        '
        'Button14
        '
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Location = New System.Drawing.Point(6, 217)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(96, 35)
        Me.Button14.TabIndex = 132
        Me.Button14.Text = "거 래 표" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "입력포멧"
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fp
        '
        Me.fp.AccessibleDescription = "" & Global.Microsoft.VisualBasic.ChrW(9) & "FpSpread, Sheet1" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(110, 217)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(672, 107)
        Me.fp.TabIndex = 133
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 6
        Me.fpS.RowCount = 9
        Me.fpS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("IceBlueSkin_Prof", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.fpS.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.ColumnHeader.Cells.Get(0, 0).Value = "직위"
        Me.fpS.ColumnHeader.Cells.Get(0, 1).Value = "성명"
        Me.fpS.ColumnHeader.Cells.Get(0, 2).Value = "전화번호"
        Me.fpS.ColumnHeader.Cells.Get(0, 3).Value = "휴대폰"
        Me.fpS.ColumnHeader.Cells.Get(0, 4).Value = "이메일주소"
        Me.fpS.ColumnHeader.Cells.Get(0, 5).Value = "비    고"
        Me.fpS.Columns.Get(0).Label = "직위"
        Me.fpS.Columns.Get(0).Width = 78.0!
        Me.fpS.Columns.Get(1).Label = "성명"
        Me.fpS.Columns.Get(1).Width = 68.0!
        Me.fpS.Columns.Get(2).Label = "전화번호"
        Me.fpS.Columns.Get(2).Width = 74.0!
        Me.fpS.Columns.Get(3).Label = "휴대폰"
        Me.fpS.Columns.Get(3).Width = 176.0!
        Me.fpS.Columns.Get(4).Label = "이메일주소"
        Me.fpS.Columns.Get(4).Width = 148.0!
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cb사원고정
        '
        Me.cb사원고정.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사원고정.Location = New System.Drawing.Point(482, 333)
        Me.cb사원고정.MaxDropDownItems = 20
        Me.cb사원고정.Name = "cb사원고정"
        Me.cb사원고정.Size = New System.Drawing.Size(168, 20)
        Me.cb사원고정.TabIndex = 73
        '
        'Button15
        '
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button15.Location = New System.Drawing.Point(380, 332)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(96, 23)
        Me.Button15.TabIndex = 134
        Me.Button15.Text = "내거래처만보기"
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(202, 458)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(68, 23)
        Me.Button10.TabIndex = 138
        Me.Button10.Text = "Button10"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button10.Visible = False
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Location = New System.Drawing.Point(6, 457)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(96, 23)
        Me.Button16.TabIndex = 137
        Me.Button16.Text = "주문(아이디)"
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button16.Visible = False
        '
        'tb주문아이디
        '
        Me.tb주문아이디.Location = New System.Drawing.Point(108, 457)
        Me.tb주문아이디.Name = "tb주문아이디"
        Me.tb주문아이디.Size = New System.Drawing.Size(86, 21)
        Me.tb주문아이디.TabIndex = 135
        Me.tb주문아이디.Visible = False
        '
        'tb주문암호
        '
        Me.tb주문암호.Location = New System.Drawing.Point(276, 459)
        Me.tb주문암호.Name = "tb주문암호"
        Me.tb주문암호.Size = New System.Drawing.Size(78, 21)
        Me.tb주문암호.TabIndex = 136
        Me.tb주문암호.Visible = False
        '
        'cb복수공급자선택
        '
        Me.cb복수공급자선택.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb복수공급자선택.Location = New System.Drawing.Point(110, 397)
        Me.cb복수공급자선택.MaxDropDownItems = 100
        Me.cb복수공급자선택.Name = "cb복수공급자선택"
        Me.cb복수공급자선택.Size = New System.Drawing.Size(244, 20)
        Me.cb복수공급자선택.TabIndex = 182
        '
        'Button17
        '
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Location = New System.Drawing.Point(6, 395)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(96, 23)
        Me.Button17.TabIndex = 184
        Me.Button17.Text = "거래처 업무명"
        Me.Button17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cbVAT인쇄주소
        '
        Me.cbVAT인쇄주소.AutoCompleteCustomSource.AddRange(New String() {"업소", "자택"})
        Me.cbVAT인쇄주소.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVAT인쇄주소.Items.AddRange(New Object() {"업소", "자택"})
        Me.cbVAT인쇄주소.Location = New System.Drawing.Point(285, 367)
        Me.cbVAT인쇄주소.Name = "cbVAT인쇄주소"
        Me.cbVAT인쇄주소.Size = New System.Drawing.Size(69, 20)
        Me.cbVAT인쇄주소.TabIndex = 185
        '
        'Button18
        '
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button18.Location = New System.Drawing.Point(380, 365)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(96, 23)
        Me.Button18.TabIndex = 187
        Me.Button18.Text = "온라인주문대분류"
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cb온라인주문대대분류
        '
        Me.cb온라인주문대대분류.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb온라인주문대대분류.Location = New System.Drawing.Point(482, 367)
        Me.cb온라인주문대대분류.MaxDropDownItems = 20
        Me.cb온라인주문대대분류.Name = "cb온라인주문대대분류"
        Me.cb온라인주문대대분류.Size = New System.Drawing.Size(168, 20)
        Me.cb온라인주문대대분류.TabIndex = 186
        '
        'bt저울바코드
        '
        Me.bt저울바코드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt저울바코드.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저울바코드.Location = New System.Drawing.Point(380, 395)
        Me.bt저울바코드.Name = "bt저울바코드"
        Me.bt저울바코드.Size = New System.Drawing.Size(96, 23)
        Me.bt저울바코드.TabIndex = 188
        Me.bt저울바코드.Text = "바코드(OPOS)"
        Me.bt저울바코드.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb저울바코드
        '
        Me.tb저울바코드.Location = New System.Drawing.Point(482, 395)
        Me.tb저울바코드.Multiline = True
        Me.tb저울바코드.Name = "tb저울바코드"
        Me.tb저울바코드.Size = New System.Drawing.Size(168, 81)
        Me.tb저울바코드.TabIndex = 189
        '
        'lb저울바코드길이
        '
        Me.lb저울바코드길이.AutoSize = True
        Me.lb저울바코드길이.Location = New System.Drawing.Point(459, 421)
        Me.lb저울바코드길이.Name = "lb저울바코드길이"
        Me.lb저울바코드길이.Size = New System.Drawing.Size(17, 12)
        Me.lb저울바코드길이.TabIndex = 190
        Me.lb저울바코드길이.Text = "00"
        '
        'Button19
        '
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Location = New System.Drawing.Point(674, 367)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(61, 23)
        Me.Button19.TabIndex = 192
        Me.Button19.Text = "마감일"
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb마감일
        '
        Me.tb마감일.Location = New System.Drawing.Point(748, 368)
        Me.tb마감일.Name = "tb마감일"
        Me.tb마감일.Size = New System.Drawing.Size(33, 21)
        Me.tb마감일.TabIndex = 191
        '
        'Button20
        '
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Location = New System.Drawing.Point(6, 426)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(96, 23)
        Me.Button20.TabIndex = 195
        Me.Button20.Text = "전표번호 범위"
        Me.Button20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb전표번호범위시작
        '
        Me.tb전표번호범위시작.Location = New System.Drawing.Point(108, 428)
        Me.tb전표번호범위시작.Name = "tb전표번호범위시작"
        Me.tb전표번호범위시작.Size = New System.Drawing.Size(76, 21)
        Me.tb전표번호범위시작.TabIndex = 193
        '
        'tb전표번호범위끝
        '
        Me.tb전표번호범위끝.Location = New System.Drawing.Point(202, 428)
        Me.tb전표번호범위끝.Name = "tb전표번호범위끝"
        Me.tb전표번호범위끝.Size = New System.Drawing.Size(76, 21)
        Me.tb전표번호범위끝.TabIndex = 194
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(187, 433)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 12)
        Me.Label1.TabIndex = 196
        Me.Label1.Text = "~~"
        '
        'tb비고2
        '
        Me.tb비고2.Location = New System.Drawing.Point(454, 101)
        Me.tb비고2.Multiline = True
        Me.tb비고2.Name = "tb비고2"
        Me.tb비고2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb비고2.Size = New System.Drawing.Size(328, 109)
        Me.tb비고2.TabIndex = 10
        Me.tb비고2.Text = "TextBox1"
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(399, 109)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(50, 23)
        Me.Button9.TabIndex = 116
        Me.Button9.Text = "확대："
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btn뱅크예금주관리
        '
        Me.btn뱅크예금주관리.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn뱅크예금주관리.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn뱅크예금주관리.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.btn뱅크예금주관리.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btn뱅크예금주관리.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btn뱅크예금주관리.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn뱅크예금주관리.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn뱅크예금주관리.Image = CType(resources.GetObject("btn뱅크예금주관리.Image"), System.Drawing.Image)
        Me.btn뱅크예금주관리.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn뱅크예금주관리.Location = New System.Drawing.Point(155, 484)
        Me.btn뱅크예금주관리.Name = "btn뱅크예금주관리"
        Me.btn뱅크예금주관리.Size = New System.Drawing.Size(162, 25)
        Me.btn뱅크예금주관리.TabIndex = 201
        Me.btn뱅크예금주관리.Text = "뱅크/예금주관리"
        Me.btn뱅크예금주관리.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button5.Location = New System.Drawing.Point(6, 486)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(143, 23)
        Me.Button5.TabIndex = 200
        Me.Button5.Text = "은행계좌연동설정"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GuraeGet2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(791, 516)
        Me.Controls.Add(Me.btn뱅크예금주관리)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.tb전표번호범위끝)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.tb전표번호범위시작)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.tb마감일)
        Me.Controls.Add(Me.lb저울바코드길이)
        Me.Controls.Add(Me.tb저울바코드)
        Me.Controls.Add(Me.bt저울바코드)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.cb온라인주문대대분류)
        Me.Controls.Add(Me.cbVAT인쇄주소)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.cb복수공급자선택)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.tb주문아이디)
        Me.Controls.Add(Me.tb주문암호)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.cb사원고정)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.tbVAT인쇄상호)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ck지점전체)
        Me.Controls.Add(Me.cb지점)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.tb카드수수료)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.bt판매률)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ck거래표입력시전잔액호출)
        Me.Controls.Add(Me.tb비고2)
        Me.Controls.Add(Me.tb비고1)
        Me.Controls.Add(Me.tb판매율)
        Me.Controls.Add(Me.tb공급률)
        Me.Controls.Add(Me.tb영문성명)
        Me.Controls.Add(Me.tb연목표액)
        Me.Controls.Add(Me.tb월목표액)
        Me.Controls.Add(Me.tb생일음력)
        Me.Controls.Add(Me.bt메인으로)
        Me.Controls.Add(Me.dt생일)
        Me.Controls.Add(Me.dt결혼)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GuraeGet2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거  래  표"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb생일음력 As System.Windows.Forms.TextBox
    Friend WithEvents dt생일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt결혼 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tb판매율 As System.Windows.Forms.TextBox
    Friend WithEvents tb공급률 As System.Windows.Forms.TextBox
    Friend WithEvents tb영문성명 As System.Windows.Forms.TextBox
    Friend WithEvents tb연목표액 As System.Windows.Forms.TextBox
    Friend WithEvents tb월목표액 As System.Windows.Forms.TextBox
    Friend WithEvents bt메인으로 As System.Windows.Forms.Button
    Friend WithEvents ck거래표입력시전잔액호출 As System.Windows.Forms.CheckBox
    Friend WithEvents tb비고1 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents bt판매률 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents tb카드수수료 As System.Windows.Forms.TextBox
    Friend WithEvents ck지점전체 As System.Windows.Forms.CheckBox
    Friend WithEvents cb지점 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb사원고정 As System.Windows.Forms.ComboBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents tb주문아이디 As System.Windows.Forms.TextBox
    Friend WithEvents tb주문암호 As System.Windows.Forms.TextBox
    Friend WithEvents cb복수공급자선택 As System.Windows.Forms.ComboBox
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents cbVAT인쇄주소 As System.Windows.Forms.ComboBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents cb온라인주문대대분류 As System.Windows.Forms.ComboBox
    Friend WithEvents bt저울바코드 As System.Windows.Forms.Button
    Friend WithEvents tb저울바코드 As System.Windows.Forms.TextBox
    Friend WithEvents lb저울바코드길이 As System.Windows.Forms.Label
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents tb마감일 As System.Windows.Forms.TextBox
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents tb전표번호범위시작 As System.Windows.Forms.TextBox
    Friend WithEvents tb전표번호범위끝 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb비고2 As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents btn뱅크예금주관리 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents tbVAT인쇄상호 As System.Windows.Forms.TextBox

End Class
