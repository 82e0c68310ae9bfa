Partial Public Class frmEDI
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDI))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt전체 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cb시작행 = New System.Windows.Forms.ComboBox
        Me.bt엑셀불러오기 = New System.Windows.Forms.Button
        Me.Fp외부S = New FarPoint.Win.Spread.SheetView
        Me.bt전표생성 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.Fp외부 = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm거래처검색 = New System.Windows.Forms.MenuItem
        Me.ctm거래처추가 = New System.Windows.Forms.MenuItem
        Me.ctm품목검색 = New System.Windows.Forms.MenuItem
        Me.ctm품목추가 = New System.Windows.Forms.MenuItem
        Me.ck전표번호자동부여 = New System.Windows.Forms.CheckBox
        Me.ck전표날짜자동부여 = New System.Windows.Forms.CheckBox
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.cb기본계정 = New System.Windows.Forms.ComboBox
        Me.bt핸디터미널변환 = New System.Windows.Forms.Button
        Me.ck단가변환 = New System.Windows.Forms.CheckBox
        Me.gb핸디터미널 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ckDT900파일열기 = New System.Windows.Forms.CheckBox
        Me.ck입고가생략 = New System.Windows.Forms.CheckBox
        Me.DT900 = New System.Windows.Forms.Button
        Me.cb단가등급 = New System.Windows.Forms.ComboBox
        Me.tb시작번호 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbTIME = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.lbPer = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gb기본사항 = New System.Windows.Forms.GroupBox
        Me.dt납품예정일 = New System.Windows.Forms.DateTimePicker
        Me.lb납품예정일 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ck효성CMS = New System.Windows.Forms.CheckBox
        Me.ck거래처사업번호연동 = New System.Windows.Forms.CheckBox
        Me.ck품목내부코드연동 = New System.Windows.Forms.CheckBox
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.ckSet처리 = New System.Windows.Forms.CheckBox
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.rdtab변환오류 = New System.Windows.Forms.RadioButton
        Me.rdtab변환가능 = New System.Windows.Forms.RadioButton
        Me.rdtab전체 = New System.Windows.Forms.RadioButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cb양식 = New System.Windows.Forms.ComboBox
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        Me.ck사원내부코드연동 = New System.Windows.Forms.CheckBox
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb핸디터미널.SuspendLayout()
        Me.gb기본사항.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt전체
        '
        Me.bt전체.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전체.Location = New System.Drawing.Point(82, 91)
        Me.bt전체.Name = "bt전체"
        Me.bt전체.Size = New System.Drawing.Size(40, 30)
        Me.bt전체.TabIndex = 110
        Me.bt전체.Text = "전체"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(80, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 15)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "시작행"
        '
        'cb시작행
        '
        Me.cb시작행.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb시작행.Location = New System.Drawing.Point(82, 64)
        Me.cb시작행.Name = "cb시작행"
        Me.cb시작행.Size = New System.Drawing.Size(40, 23)
        Me.cb시작행.TabIndex = 108
        '
        'bt엑셀불러오기
        '
        Me.bt엑셀불러오기.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt엑셀불러오기.Image = CType(resources.GetObject("bt엑셀불러오기.Image"), System.Drawing.Image)
        Me.bt엑셀불러오기.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt엑셀불러오기.Location = New System.Drawing.Point(10, 45)
        Me.bt엑셀불러오기.Name = "bt엑셀불러오기"
        Me.bt엑셀불러오기.Size = New System.Drawing.Size(64, 42)
        Me.bt엑셀불러오기.TabIndex = 101
        Me.bt엑셀불러오기.Text = "엑셀파일 불러오기"
        '
        'Fp외부S
        '
        Me.Fp외부S.Reset()
        Me.Fp외부S.SheetName = "Sheet1"
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp외부S.ColumnCount = 20
        Me.Fp외부S.RowCount = 0
        Me.Fp외부S.AutoUpdateNotes = True
        Me.Fp외부S.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부S.DefaultStyle.Locked = False
        Me.Fp외부S.DefaultStyle.Parent = "DataAreaDefault"
        Me.Fp외부S.RowHeader.Columns.Default.Resizable = False
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt전표생성
        '
        Me.bt전표생성.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt전표생성.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전표생성.Image = CType(resources.GetObject("bt전표생성.Image"), System.Drawing.Image)
        Me.bt전표생성.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전표생성.Location = New System.Drawing.Point(532, 334)
        Me.bt전표생성.Name = "bt전표생성"
        Me.bt전표생성.Size = New System.Drawing.Size(104, 48)
        Me.bt전표생성.TabIndex = 104
        Me.bt전표생성.Text = "주문/판매"
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt종료.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt종료.ForeColor = System.Drawing.Color.Black
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(532, 388)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(104, 48)
        Me.bt종료.TabIndex = 103
        Me.bt종료.Text = "종료"
        '
        'Fp외부
        '
        Me.Fp외부.AccessibleDescription = "Spread, Sheet1, Row 0, Column 9, Note, false"
        Me.Fp외부.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Fp외부.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp외부.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp외부.ContextMenu = Me.ContextMenu1
        Me.Fp외부.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Location = New System.Drawing.Point(8, 32)
        Me.Fp외부.Name = "Fp외부"
        Me.Fp외부.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Rows Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp외부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp외부S})
        Me.Fp외부.Size = New System.Drawing.Size(1059, 248)
        Me.Fp외부.TabIndex = 99
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp외부.TextTipAppearance = TipAppearance1
        Me.ToolTip1.SetToolTip(Me.Fp외부, "Spread, Sheet1, Row 0, Column 9, Note, false")
        Me.Fp외부.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm거래처검색, Me.ctm거래처추가, Me.ctm품목검색, Me.ctm품목추가})
        '
        'ctm거래처검색
        '
        Me.ctm거래처검색.Index = 0
        Me.ctm거래처검색.Text = "거래처검색"
        '
        'ctm거래처추가
        '
        Me.ctm거래처추가.Index = 1
        Me.ctm거래처추가.Text = "<임시>거래처추가"
        '
        'ctm품목검색
        '
        Me.ctm품목검색.Index = 2
        Me.ctm품목검색.Text = "품목검색"
        '
        'ctm품목추가
        '
        Me.ctm품목추가.Index = 3
        Me.ctm품목추가.Text = "<임시>품목추가"
        '
        'ck전표번호자동부여
        '
        Me.ck전표번호자동부여.AutoSize = True
        Me.ck전표번호자동부여.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck전표번호자동부여.Location = New System.Drawing.Point(146, 41)
        Me.ck전표번호자동부여.Name = "ck전표번호자동부여"
        Me.ck전표번호자동부여.Size = New System.Drawing.Size(122, 19)
        Me.ck전표번호자동부여.TabIndex = 111
        Me.ck전표번호자동부여.Text = "전표번호 자동부여"
        '
        'ck전표날짜자동부여
        '
        Me.ck전표날짜자동부여.AutoSize = True
        Me.ck전표날짜자동부여.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck전표날짜자동부여.Location = New System.Drawing.Point(146, 19)
        Me.ck전표날짜자동부여.Name = "ck전표날짜자동부여"
        Me.ck전표날짜자동부여.Size = New System.Drawing.Size(122, 19)
        Me.ck전표날짜자동부여.TabIndex = 112
        Me.ck전표날짜자동부여.Text = "전표날짜 자동부여"
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(283, 15)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(110, 22)
        Me.dt1.TabIndex = 113
        '
        'fp
        '
        Me.fp.AccessibleDescription = "Spread, Sheet1, Row 0, Column 9, Note, false"
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(380, 78)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Rows Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(24, 39)
        Me.fp.TabIndex = 114
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance2
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 16
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt양식변경
        '
        Me.bt양식변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt양식변경.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt양식변경.Image = CType(resources.GetObject("bt양식변경.Image"), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(890, 2)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(88, 26)
        Me.bt양식변경.TabIndex = 115
        Me.bt양식변경.Text = "양식변경 "
        Me.bt양식변경.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb기본계정
        '
        Me.cb기본계정.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb기본계정.Location = New System.Drawing.Point(10, 19)
        Me.cb기본계정.Name = "cb기본계정"
        Me.cb기본계정.Size = New System.Drawing.Size(112, 23)
        Me.cb기본계정.TabIndex = 116
        '
        'bt핸디터미널변환
        '
        Me.bt핸디터미널변환.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt핸디터미널변환.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt핸디터미널변환.Location = New System.Drawing.Point(239, 16)
        Me.bt핸디터미널변환.Name = "bt핸디터미널변환"
        Me.bt핸디터미널변환.Size = New System.Drawing.Size(92, 69)
        Me.bt핸디터미널변환.TabIndex = 118
        Me.bt핸디터미널변환.Text = "핸디터미널 변환"
        '
        'ck단가변환
        '
        Me.ck단가변환.AutoSize = True
        Me.ck단가변환.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck단가변환.Location = New System.Drawing.Point(146, 61)
        Me.ck단가변환.Name = "ck단가변환"
        Me.ck단가변환.Size = New System.Drawing.Size(74, 19)
        Me.ck단가변환.TabIndex = 119
        Me.ck단가변환.Text = "단가변환"
        '
        'gb핸디터미널
        '
        Me.gb핸디터미널.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb핸디터미널.Controls.Add(Me.Label1)
        Me.gb핸디터미널.Controls.Add(Me.ckDT900파일열기)
        Me.gb핸디터미널.Controls.Add(Me.ck입고가생략)
        Me.gb핸디터미널.Controls.Add(Me.DT900)
        Me.gb핸디터미널.Controls.Add(Me.cb단가등급)
        Me.gb핸디터미널.Controls.Add(Me.bt핸디터미널변환)
        Me.gb핸디터미널.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gb핸디터미널.Location = New System.Drawing.Point(718, 334)
        Me.gb핸디터미널.Name = "gb핸디터미널"
        Me.gb핸디터미널.Size = New System.Drawing.Size(345, 100)
        Me.gb핸디터미널.TabIndex = 120
        Me.gb핸디터미널.TabStop = False
        Me.gb핸디터미널.Text = "핸디터미널 전송옵션"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 15)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = "단가등급"
        '
        'ckDT900파일열기
        '
        Me.ckDT900파일열기.Location = New System.Drawing.Point(9, 45)
        Me.ckDT900파일열기.Name = "ckDT900파일열기"
        Me.ckDT900파일열기.Size = New System.Drawing.Size(112, 18)
        Me.ckDT900파일열기.TabIndex = 123
        Me.ckDT900파일열기.Text = "DT900 파일열기"
        '
        'ck입고가생략
        '
        Me.ck입고가생략.Location = New System.Drawing.Point(9, 69)
        Me.ck입고가생략.Name = "ck입고가생략"
        Me.ck입고가생략.Size = New System.Drawing.Size(87, 18)
        Me.ck입고가생략.TabIndex = 122
        Me.ck입고가생략.Text = "입고가생략"
        '
        'DT900
        '
        Me.DT900.Location = New System.Drawing.Point(161, 16)
        Me.DT900.Name = "DT900"
        Me.DT900.Size = New System.Drawing.Size(72, 69)
        Me.DT900.TabIndex = 88
        Me.DT900.Text = "DT900"
        '
        'cb단가등급
        '
        Me.cb단가등급.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb단가등급.Location = New System.Drawing.Point(67, 16)
        Me.cb단가등급.Name = "cb단가등급"
        Me.cb단가등급.Size = New System.Drawing.Size(88, 23)
        Me.cb단가등급.TabIndex = 89
        '
        'tb시작번호
        '
        Me.tb시작번호.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb시작번호.Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb시작번호.Location = New System.Drawing.Point(3, 2)
        Me.tb시작번호.Name = "tb시작번호"
        Me.tb시작번호.Size = New System.Drawing.Size(32, 15)
        Me.tb시작번호.TabIndex = 122
        Me.tb시작번호.Text = "001"
        Me.tb시작번호.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.Location = New System.Drawing.Point(280, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 15)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "시작번호"
        '
        'lbTIME
        '
        Me.lbTIME.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTIME.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(1011, 302)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 128
        Me.lbTIME.Text = "00:00:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBar1.Location = New System.Drawing.Point(8, 289)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(1003, 23)
        Me.PBar1.TabIndex = 126
        '
        'lbPer
        '
        Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(1019, 286)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 127
        Me.lbPer.Text = "0%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'gb기본사항
        '
        Me.gb기본사항.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb기본사항.Controls.Add(Me.ck사원내부코드연동)
        Me.gb기본사항.Controls.Add(Me.dt납품예정일)
        Me.gb기본사항.Controls.Add(Me.lb납품예정일)
        Me.gb기본사항.Controls.Add(Me.Panel1)
        Me.gb기본사항.Controls.Add(Me.ck효성CMS)
        Me.gb기본사항.Controls.Add(Me.ck거래처사업번호연동)
        Me.gb기본사항.Controls.Add(Me.ck품목내부코드연동)
        Me.gb기본사항.Controls.Add(Me.bt새로고침)
        Me.gb기본사항.Controls.Add(Me.cb기본계정)
        Me.gb기본사항.Controls.Add(Me.ckSet처리)
        Me.gb기본사항.Controls.Add(Me.ck단가변환)
        Me.gb기본사항.Controls.Add(Me.Label2)
        Me.gb기본사항.Controls.Add(Me.bt전체)
        Me.gb기본사항.Controls.Add(Me.ck전표날짜자동부여)
        Me.gb기본사항.Controls.Add(Me.dt1)
        Me.gb기본사항.Controls.Add(Me.bt엑셀불러오기)
        Me.gb기본사항.Controls.Add(Me.ck전표번호자동부여)
        Me.gb기본사항.Controls.Add(Me.fp)
        Me.gb기본사항.Controls.Add(Me.Label4)
        Me.gb기본사항.Controls.Add(Me.cb시작행)
        Me.gb기본사항.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gb기본사항.Location = New System.Drawing.Point(8, 317)
        Me.gb기본사항.Name = "gb기본사항"
        Me.gb기본사항.Size = New System.Drawing.Size(516, 127)
        Me.gb기본사항.TabIndex = 129
        Me.gb기본사항.TabStop = False
        Me.gb기본사항.Text = "기본사항"
        '
        'dt납품예정일
        '
        Me.dt납품예정일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt납품예정일.Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt납품예정일.Location = New System.Drawing.Point(399, 36)
        Me.dt납품예정일.Name = "dt납품예정일"
        Me.dt납품예정일.Size = New System.Drawing.Size(110, 22)
        Me.dt납품예정일.TabIndex = 217
        '
        'lb납품예정일
        '
        Me.lb납품예정일.AutoSize = True
        Me.lb납품예정일.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb납품예정일.Location = New System.Drawing.Point(441, 18)
        Me.lb납품예정일.Name = "lb납품예정일"
        Me.lb납품예정일.Size = New System.Drawing.Size(67, 15)
        Me.lb납품예정일.TabIndex = 216
        Me.lb납품예정일.Text = "납품예정일"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.tb시작번호)
        Me.Panel1.Location = New System.Drawing.Point(339, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(43, 17)
        Me.Panel1.TabIndex = 215
        '
        'ck효성CMS
        '
        Me.ck효성CMS.AutoSize = True
        Me.ck효성CMS.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck효성CMS.Location = New System.Drawing.Point(283, 79)
        Me.ck효성CMS.Name = "ck효성CMS"
        Me.ck효성CMS.Size = New System.Drawing.Size(76, 19)
        Me.ck효성CMS.TabIndex = 159
        Me.ck효성CMS.Text = "효성CMS"
        Me.ck효성CMS.Visible = False
        '
        'ck거래처사업번호연동
        '
        Me.ck거래처사업번호연동.AutoSize = True
        Me.ck거래처사업번호연동.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck거래처사업번호연동.Location = New System.Drawing.Point(146, 101)
        Me.ck거래처사업번호연동.Name = "ck거래처사업번호연동"
        Me.ck거래처사업번호연동.Size = New System.Drawing.Size(134, 19)
        Me.ck거래처사업번호연동.TabIndex = 158
        Me.ck거래처사업번호연동.Text = "거래처사업번호 연동"
        '
        'ck품목내부코드연동
        '
        Me.ck품목내부코드연동.AutoSize = True
        Me.ck품목내부코드연동.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck품목내부코드연동.Location = New System.Drawing.Point(146, 81)
        Me.ck품목내부코드연동.Name = "ck품목내부코드연동"
        Me.ck품목내부코드연동.Size = New System.Drawing.Size(122, 19)
        Me.ck품목내부코드연동.TabIndex = 157
        Me.ck품목내부코드연동.Text = "품목내부코드 연동"
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
        Me.bt새로고침.Location = New System.Drawing.Point(10, 91)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(64, 30)
        Me.bt새로고침.TabIndex = 156
        Me.ToolTip1.SetToolTip(Me.bt새로고침, "받은 메시지 리스트를 비웁니다.")
        '
        'ckSet처리
        '
        Me.ckSet처리.AutoSize = True
        Me.ckSet처리.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ckSet처리.Location = New System.Drawing.Point(283, 98)
        Me.ckSet처리.Name = "ckSet처리"
        Me.ckSet처리.Size = New System.Drawing.Size(93, 19)
        Me.ckSet처리.TabIndex = 155
        Me.ckSet처리.Text = "SET상품처리"
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(979, 2)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(88, 26)
        Me.bt도움말.TabIndex = 154
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "도움말 "
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'rdtab변환오류
        '
        Me.rdtab변환오류.AutoSize = True
        Me.rdtab변환오류.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rdtab변환오류.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rdtab변환오류.Location = New System.Drawing.Point(173, 8)
        Me.rdtab변환오류.Name = "rdtab변환오류"
        Me.rdtab변환오류.Size = New System.Drawing.Size(73, 19)
        Me.rdtab변환오류.TabIndex = 213
        Me.rdtab변환오류.Text = "변환오류"
        Me.rdtab변환오류.UseVisualStyleBackColor = True
        '
        'rdtab변환가능
        '
        Me.rdtab변환가능.AutoSize = True
        Me.rdtab변환가능.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rdtab변환가능.ForeColor = System.Drawing.Color.Blue
        Me.rdtab변환가능.Location = New System.Drawing.Point(80, 8)
        Me.rdtab변환가능.Name = "rdtab변환가능"
        Me.rdtab변환가능.Size = New System.Drawing.Size(73, 19)
        Me.rdtab변환가능.TabIndex = 212
        Me.rdtab변환가능.Text = "변환가능"
        Me.rdtab변환가능.UseVisualStyleBackColor = True
        '
        'rdtab전체
        '
        Me.rdtab전체.AutoSize = True
        Me.rdtab전체.Checked = True
        Me.rdtab전체.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rdtab전체.Location = New System.Drawing.Point(8, 8)
        Me.rdtab전체.Name = "rdtab전체"
        Me.rdtab전체.Size = New System.Drawing.Size(49, 19)
        Me.rdtab전체.TabIndex = 211
        Me.rdtab전체.TabStop = True
        Me.rdtab전체.Text = "전체"
        Me.rdtab전체.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'cb양식
        '
        Me.cb양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb양식.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb양식.Location = New System.Drawing.Point(641, 4)
        Me.cb양식.Name = "cb양식"
        Me.cb양식.Size = New System.Drawing.Size(206, 23)
        Me.cb양식.TabIndex = 214
        Me.ToolTip1.SetToolTip(Me.cb양식, "자동감지된 양식(양식설정에 저장한 양식만 감지됩니다.)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "양식변경시 새로고침하셔야 합니다.")
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        '
        'ck사원내부코드연동
        '
        Me.ck사원내부코드연동.AutoSize = True
        Me.ck사원내부코드연동.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck사원내부코드연동.Location = New System.Drawing.Point(283, 61)
        Me.ck사원내부코드연동.Name = "ck사원내부코드연동"
        Me.ck사원내부코드연동.Size = New System.Drawing.Size(122, 19)
        Me.ck사원내부코드연동.TabIndex = 218
        Me.ck사원내부코드연동.Text = "사원내부코드 연동"
        '
        'frmEDI
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1075, 452)
        Me.Controls.Add(Me.cb양식)
        Me.Controls.Add(Me.rdtab변환오류)
        Me.Controls.Add(Me.rdtab변환가능)
        Me.Controls.Add(Me.rdtab전체)
        Me.Controls.Add(Me.gb기본사항)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.gb핸디터미널)
        Me.Controls.Add(Me.bt전표생성)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.Fp외부)
        Me.Controls.Add(Me.bt양식변경)
        Me.MinimumSize = New System.Drawing.Size(960, 400)
        Me.Name = "frmEDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EDI 양식변환 및 전표생성"
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb핸디터미널.ResumeLayout(False)
        Me.gb핸디터미널.PerformLayout()
        Me.gb기본사항.ResumeLayout(False)
        Me.gb기본사항.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
