Partial Class GURMULTI
    Inherits System.Windows.Forms.Form

    'NOTE: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    'Visual Basic에서 코드 편집기를 사용하여 이를 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GURMULTI))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.FpDB = New FarPoint.Win.Spread.FpSpread
        Me.FpsDB = New FarPoint.Win.Spread.SheetView
        Me.lb합계 = New System.Windows.Forms.Label
        Me.tb사원 = New System.Windows.Forms.TextBox
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.Button3 = New System.Windows.Forms.Button
        Me.bt검색 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ck수량합계표시 = New System.Windows.Forms.CheckBox
        Me.ck총액나누기 = New System.Windows.Forms.CheckBox
        Me.ck발행일지정 = New System.Windows.Forms.CheckBox
        Me.ck사원별 = New System.Windows.Forms.CheckBox
        Me.bt사원 = New System.Windows.Forms.Button
        Me.ck거래처별 = New System.Windows.Forms.CheckBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.dt발행일 = New System.Windows.Forms.DateTimePicker
        Me.cb정렬 = New System.Windows.Forms.ComboBox
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.cb출력조건 = New System.Windows.Forms.ComboBox
        Me.cb양식 = New System.Windows.Forms.ComboBox
        Me.bt환경 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.Fp전표 = New FarPoint.Win.Spread.FpSpread
        Me.FpS전표 = New FarPoint.Win.Spread.SheetView
        Me.bt출력대분류 = New System.Windows.Forms.Button
        Me.cb품목합산인쇄 = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.FpDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpsDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp전표, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS전표, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FpDB
        '
        Me.FpDB.AccessibleDescription = "FpDB, Sheet1, Row 0, Column 0,선택하세요"
        Me.FpDB.BackColor = System.Drawing.SystemColors.Control
        Me.FpDB.Location = New System.Drawing.Point(8, 8)
        Me.FpDB.Name = "FpDB"
        Me.FpDB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpsDB})
        Me.FpDB.Size = New System.Drawing.Size(456, 214)
        Me.FpDB.TabIndex = 107
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpDB.TextTipAppearance = TipAppearance1
        '
        'FpsDB
        '
        Me.FpsDB.Reset()
        Me.FpsDB.SheetName = "SHEET6"
        Me.FpsDB.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpsDB.AutoUpdateNotes = True
        Me.FpsDB.DefaultStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpsDB.DefaultStyle.Locked = False
        Me.FpsDB.DefaultStyle.Parent = "DataAreaDefault"
        Me.FpsDB.RowHeader.Columns.Default.Resizable = False
        Me.FpsDB.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lb합계
        '
        Me.lb합계.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb합계.AutoSize = True
        Me.lb합계.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb합계.ForeColor = System.Drawing.Color.Blue
        Me.lb합계.Location = New System.Drawing.Point(446, 352)
        Me.lb합계.Name = "lb합계"
        Me.lb합계.Size = New System.Drawing.Size(41, 12)
        Me.lb합계.TabIndex = 106
        Me.lb합계.Text = "Label6"
        '
        'tb사원
        '
        Me.tb사원.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb사원.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사원.Location = New System.Drawing.Point(176, 444)
        Me.tb사원.Name = "tb사원"
        Me.tb사원.Size = New System.Drawing.Size(112, 21)
        Me.tb사원.TabIndex = 93
        '
        'tb거래처
        '
        Me.tb거래처.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(176, 412)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처.TabIndex = 84
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(241, 352)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.Location = New System.Drawing.Point(8, 8)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(844, 332)
        Me.Fp.TabIndex = 105
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance2
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "Sheet1"
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(8, 382)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 24)
        Me.Button3.TabIndex = 104
        Me.Button3.Text = "닫기"
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색.ForeColor = System.Drawing.Color.Blue
        Me.bt검색.Location = New System.Drawing.Point(8, 350)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(72, 24)
        Me.bt검색.TabIndex = 103
        Me.bt검색.Text = "검색"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(550, 418)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(47, 22)
        Me.Button1.TabIndex = 102
        Me.Button1.Text = "출력"
        '
        'ck수량합계표시
        '
        Me.ck수량합계표시.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck수량합계표시.AutoSize = True
        Me.ck수량합계표시.Location = New System.Drawing.Point(448, 407)
        Me.ck수량합계표시.Name = "ck수량합계표시"
        Me.ck수량합계표시.Size = New System.Drawing.Size(96, 16)
        Me.ck수량합계표시.TabIndex = 99
        Me.ck수량합계표시.Text = "수량합계표시"
        '
        'ck총액나누기
        '
        Me.ck총액나누기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck총액나누기.AutoSize = True
        Me.ck총액나누기.Location = New System.Drawing.Point(448, 429)
        Me.ck총액나누기.Name = "ck총액나누기"
        Me.ck총액나누기.Size = New System.Drawing.Size(84, 16)
        Me.ck총액나누기.TabIndex = 98
        Me.ck총액나누기.Text = "총액나누기"
        '
        'ck발행일지정
        '
        Me.ck발행일지정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck발행일지정.AutoSize = True
        Me.ck발행일지정.Location = New System.Drawing.Point(448, 385)
        Me.ck발행일지정.Name = "ck발행일지정"
        Me.ck발행일지정.Size = New System.Drawing.Size(84, 16)
        Me.ck발행일지정.TabIndex = 96
        Me.ck발행일지정.Text = "발행일지정"
        '
        'ck사원별
        '
        Me.ck사원별.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck사원별.Location = New System.Drawing.Point(8, 446)
        Me.ck사원별.Name = "ck사원별"
        Me.ck사원별.Size = New System.Drawing.Size(80, 24)
        Me.ck사원별.TabIndex = 95
        Me.ck사원별.Text = "사원별"
        '
        'bt사원
        '
        Me.bt사원.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt사원.BackColor = System.Drawing.Color.Transparent
        Me.bt사원.Location = New System.Drawing.Point(88, 444)
        Me.bt사원.Name = "bt사원"
        Me.bt사원.Size = New System.Drawing.Size(80, 24)
        Me.bt사원.TabIndex = 94
        Me.bt사원.Text = "사원코드"
        Me.bt사원.UseVisualStyleBackColor = False
        '
        'ck거래처별
        '
        Me.ck거래처별.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck거래처별.Location = New System.Drawing.Point(8, 414)
        Me.ck거래처별.Name = "ck거래처별"
        Me.ck거래처별.Size = New System.Drawing.Size(80, 24)
        Me.ck거래처별.TabIndex = 92
        Me.ck거래처별.Text = "거래선별"
        '
        'bt거래처
        '
        Me.bt거래처.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt거래처.BackColor = System.Drawing.Color.Transparent
        Me.bt거래처.Location = New System.Drawing.Point(88, 412)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(80, 24)
        Me.bt거래처.TabIndex = 87
        Me.bt거래처.Text = "거래처코드"
        Me.bt거래처.UseVisualStyleBackColor = False
        '
        'dt발행일
        '
        Me.dt발행일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt발행일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt발행일.Location = New System.Drawing.Point(550, 382)
        Me.dt발행일.Name = "dt발행일"
        Me.dt발행일.Size = New System.Drawing.Size(160, 21)
        Me.dt발행일.TabIndex = 89
        '
        'cb정렬
        '
        Me.cb정렬.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb정렬.Location = New System.Drawing.Point(603, 419)
        Me.cb정렬.Name = "cb정렬"
        Me.cb정렬.Size = New System.Drawing.Size(119, 20)
        Me.cb정렬.TabIndex = 101
        '
        'dt1
        '
        Me.dt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Location = New System.Drawing.Point(88, 350)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(150, 21)
        Me.dt1.TabIndex = 85
        '
        'dt2
        '
        Me.dt2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt2.Location = New System.Drawing.Point(264, 350)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(150, 21)
        Me.dt2.TabIndex = 86
        '
        'cb출력조건
        '
        Me.cb출력조건.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb출력조건.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb출력조건.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb출력조건.Location = New System.Drawing.Point(88, 382)
        Me.cb출력조건.Name = "cb출력조건"
        Me.cb출력조건.Size = New System.Drawing.Size(336, 20)
        Me.cb출력조건.TabIndex = 100
        '
        'cb양식
        '
        Me.cb양식.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb양식.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb양식.Location = New System.Drawing.Point(724, 356)
        Me.cb양식.Name = "cb양식"
        Me.cb양식.Size = New System.Drawing.Size(128, 20)
        Me.cb양식.TabIndex = 108
        '
        'bt환경
        '
        Me.bt환경.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt환경.BackColor = System.Drawing.Color.Transparent
        Me.bt환경.Location = New System.Drawing.Point(304, 439)
        Me.bt환경.Name = "bt환경"
        Me.bt환경.Size = New System.Drawing.Size(120, 28)
        Me.bt환경.TabIndex = 109
        Me.bt환경.Text = "양식편집"
        Me.bt환경.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(724, 428)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(128, 40)
        Me.bt취소.TabIndex = 112
        Me.bt취소.Text = "취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(724, 388)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(128, 40)
        Me.bt인쇄.TabIndex = 111
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'Fp전표
        '
        Me.Fp전표.AccessibleDescription = "Fp전표, Sheet1, Row 0, Column 0,선택하세요"
        Me.Fp전표.Location = New System.Drawing.Point(488, 8)
        Me.Fp전표.Name = "Fp전표"
        Me.Fp전표.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS전표})
        Me.Fp전표.Size = New System.Drawing.Size(344, 214)
        Me.Fp전표.TabIndex = 113
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp전표.TextTipAppearance = TipAppearance3
        '
        'FpS전표
        '
        Me.FpS전표.Reset()
        Me.FpS전표.SheetName = "SHEET6"
        Me.FpS전표.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS전표.AutoUpdateNotes = True
        Me.FpS전표.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt출력대분류
        '
        Me.bt출력대분류.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt출력대분류.BackColor = System.Drawing.Color.Transparent
        Me.bt출력대분류.Location = New System.Drawing.Point(304, 408)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(120, 28)
        Me.bt출력대분류.TabIndex = 114
        Me.bt출력대분류.Text = "출력대분류"
        Me.bt출력대분류.UseVisualStyleBackColor = False
        '
        'cb품목합산인쇄
        '
        Me.cb품목합산인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb품목합산인쇄.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목합산인쇄.Location = New System.Drawing.Point(602, 444)
        Me.cb품목합산인쇄.MaxDropDownItems = 100
        Me.cb품목합산인쇄.Name = "cb품목합산인쇄"
        Me.cb품목합산인쇄.Size = New System.Drawing.Size(120, 20)
        Me.cb품목합산인쇄.TabIndex = 191
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(550, 443)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(47, 22)
        Me.Button2.TabIndex = 192
        Me.Button2.Text = "설정"
        '
        'GURMULTI
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(860, 473)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.cb품목합산인쇄)
        Me.Controls.Add(Me.bt출력대분류)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt환경)
        Me.Controls.Add(Me.cb양식)
        Me.Controls.Add(Me.tb사원)
        Me.Controls.Add(Me.tb거래처)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lb합계)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ck수량합계표시)
        Me.Controls.Add(Me.ck총액나누기)
        Me.Controls.Add(Me.ck발행일지정)
        Me.Controls.Add(Me.ck사원별)
        Me.Controls.Add(Me.bt사원)
        Me.Controls.Add(Me.ck거래처별)
        Me.Controls.Add(Me.bt거래처)
        Me.Controls.Add(Me.dt발행일)
        Me.Controls.Add(Me.cb정렬)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.dt2)
        Me.Controls.Add(Me.cb출력조건)
        Me.Controls.Add(Me.FpDB)
        Me.Controls.Add(Me.Fp전표)
        Me.Controls.Add(Me.Fp)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(876, 512)
        Me.Name = "GURMULTI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DrSCM"
        CType(Me.FpDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpsDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp전표, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS전표, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
