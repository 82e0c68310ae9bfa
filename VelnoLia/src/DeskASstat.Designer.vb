Partial Class DeskASstat
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.Fp직원별 = New FarPoint.Win.Spread.FpSpread
        Me.Fp직원별S = New FarPoint.Win.Spread.SheetView
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.ck자동갱신 = New System.Windows.Forms.CheckBox
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.tm_30sec = New System.Windows.Forms.Timer(Me.components)
        Me.Fp통계 = New FarPoint.Win.Spread.FpSpread
        Me.Fp통계S = New FarPoint.Win.Spread.SheetView
        Me.bt세부내역 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.bt전담직원 = New System.Windows.Forms.Button
        Me.bteTAX상태 = New System.Windows.Forms.Button
        Me.bt싱크오류체크 = New System.Windows.Forms.Button
        Me.lbeTax싱크서버 = New System.Windows.Forms.Label
        Me.lbeTax싱크서버값 = New System.Windows.Forms.Label
        Me.lbeTax원본서버 = New System.Windows.Forms.Label
        Me.lbeTax원본서버값 = New System.Windows.Forms.Label
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.fps = New FarPoint.Win.Spread.SheetView
        Me.lb평균처리시간라벨 = New System.Windows.Forms.Label
        Me.lb평균처리시간 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.bt새로고침서비스 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tm갱신요청 = New System.Windows.Forms.Timer(Me.components)
        Me.tm통화시간기록됨 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Fp직원별, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp직원별S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp통계, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp통계S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Fp직원별
        '
        Me.Fp직원별.AccessibleDescription = "Fp, Sheet1, Row 0, Column 0, "
        Me.Fp직원별.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp직원별.BackColor = System.Drawing.SystemColors.Control
        Me.Fp직원별.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp직원별.Location = New System.Drawing.Point(6, 6)
        Me.Fp직원별.Name = "Fp직원별"
        Me.Fp직원별.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp직원별S})
        Me.Fp직원별.Size = New System.Drawing.Size(572, 480)
        Me.Fp직원별.TabIndex = 145
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp직원별.TextTipAppearance = TipAppearance3
        Me.Fp직원별.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'Fp직원별S
        '
        Me.Fp직원별S.Reset()
        Me.Fp직원별S.SheetName = "Sheet1"
        Me.Fp직원별S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp직원별S.ColumnCount = 6
        Me.Fp직원별S.RowCount = 11
        Me.Fp직원별S.AutoUpdateNotes = True
        Me.Fp직원별S.Columns.Get(0).Width = 55.0!
        Me.Fp직원별S.Columns.Get(1).Width = 72.0!
        Me.Fp직원별S.Columns.Get(2).Width = 72.0!
        Me.Fp직원별S.Columns.Get(3).Width = 72.0!
        Me.Fp직원별S.Columns.Get(4).Width = 72.0!
        Me.Fp직원별S.Columns.Get(5).Width = 72.0!
        CType(Me.Fp직원별S.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.Fp직원별S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'dt1
        '
        Me.dt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Location = New System.Drawing.Point(301, 492)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(165, 21)
        Me.dt1.TabIndex = 51
        '
        'ck자동갱신
        '
        Me.ck자동갱신.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck자동갱신.Checked = True
        Me.ck자동갱신.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck자동갱신.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ck자동갱신.Location = New System.Drawing.Point(306, 550)
        Me.ck자동갱신.Name = "ck자동갱신"
        Me.ck자동갱신.Size = New System.Drawing.Size(80, 24)
        Me.ck자동갱신.TabIndex = 151
        Me.ck자동갱신.Text = "자동갱신"
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt새로고침.Location = New System.Drawing.Point(392, 547)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(74, 27)
        Me.bt새로고침.TabIndex = 150
        Me.bt새로고침.Text = "새로고침"
        '
        'tm_30sec
        '
        Me.tm_30sec.Enabled = True
        Me.tm_30sec.Interval = 30000
        '
        'Fp통계
        '
        Me.Fp통계.AccessibleDescription = "Fp, Sheet1, Row 0, Column 0, "
        Me.Fp통계.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp통계.Location = New System.Drawing.Point(0, 0)
        Me.Fp통계.Name = "Fp통계"
        Me.Fp통계.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp통계S})
        Me.Fp통계.Size = New System.Drawing.Size(1035, 388)
        Me.Fp통계.TabIndex = 157
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp통계.TextTipAppearance = TipAppearance4
        Me.Fp통계.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'Fp통계S
        '
        Me.Fp통계S.Reset()
        Me.Fp통계S.SheetName = "Sheet1"
        Me.Fp통계S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp통계S.ColumnCount = 18
        Me.Fp통계S.RowCount = 17
        Me.Fp통계S.AutoUpdateNotes = True
        Me.Fp통계S.Cells.Get(0, 0).Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp통계S.Cells.Get(0, 0).Value = "(콜수/통화(분))"
        Me.Fp통계S.ColumnHeader.Cells.Get(0, 0).Value = "구분"
        Me.Fp통계S.ColumnHeader.Cells.Get(0, 1).Value = "입력"
        Me.Fp통계S.ColumnHeader.Cells.Get(0, 2).Value = "아웃"
        Me.Fp통계S.ColumnHeader.Cells.Get(0, 3).Value = "콜백"
        Me.Fp통계S.ColumnHeader.Cells.Get(0, 10).Value = "입전"
        Me.Fp통계S.ColumnHeader.Cells.Get(0, 11).Value = "
아웃"
        Me.Fp통계S.ColumnHeader.Cells.Get(0, 16).Value = "금일
콜백"
        Me.Fp통계S.Columns.Get(0).Label = "(콜수/통화(분))"
        Me.Fp통계S.Columns.Get(0).Width = 107.0!
        Me.Fp통계S.Columns.Get(1).BackColor = System.Drawing.Color.Azure
        Me.Fp통계S.Columns.Get(1).Label = "처리"
        Me.Fp통계S.Columns.Get(1).Width = 53.0!
        Me.Fp통계S.Columns.Get(2).Label = "처리"
        Me.Fp통계S.Columns.Get(2).Width = 53.0!
        Me.Fp통계S.Columns.Get(3).Label = "처리"
        Me.Fp통계S.Columns.Get(3).Width = 53.0!
        Me.Fp통계S.Columns.Get(4).Width = 53.0!
        Me.Fp통계S.Columns.Get(5).Width = 53.0!
        Me.Fp통계S.Columns.Get(6).Width = 53.0!
        Me.Fp통계S.Columns.Get(7).Width = 53.0!
        Me.Fp통계S.Columns.Get(8).Width = 53.0!
        Me.Fp통계S.Columns.Get(9).BackColor = System.Drawing.Color.Azure
        Me.Fp통계S.Columns.Get(9).Width = 53.0!
        Me.Fp통계S.Columns.Get(10).BackColor = System.Drawing.Color.Lavender
        Me.Fp통계S.Columns.Get(10).Label = ""
        Me.Fp통계S.Columns.Get(10).Width = 53.0!
        Me.Fp통계S.Columns.Get(11).Label = ""
        Me.Fp통계S.Columns.Get(11).Width = 53.0!
        Me.Fp통계S.Columns.Get(12).Width = 53.0!
        Me.Fp통계S.Columns.Get(13).Width = 53.0!
        Me.Fp통계S.Columns.Get(14).Width = 53.0!
        Me.Fp통계S.Columns.Get(15).Width = 53.0!
        Me.Fp통계S.Columns.Get(16).Label = "(초과)"
        Me.Fp통계S.Columns.Get(16).Width = 53.0!
        Me.Fp통계S.Columns.Get(17).Width = 53.0!
        CType(Me.Fp통계S.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.Fp통계S.RowHeader.Visible = False
        Me.Fp통계S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt세부내역
        '
        Me.bt세부내역.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt세부내역.Location = New System.Drawing.Point(6, 578)
        Me.bt세부내역.Name = "bt세부내역"
        Me.bt세부내역.Size = New System.Drawing.Size(75, 27)
        Me.bt세부내역.TabIndex = 158
        Me.bt세부내역.Text = "세부내역"
        Me.bt세부내역.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(2, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1122, 634)
        Me.TabControl1.TabIndex = 159
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.bt전담직원)
        Me.TabPage1.Controls.Add(Me.bteTAX상태)
        Me.TabPage1.Controls.Add(Me.bt싱크오류체크)
        Me.TabPage1.Controls.Add(Me.lbeTax싱크서버)
        Me.TabPage1.Controls.Add(Me.lbeTax싱크서버값)
        Me.TabPage1.Controls.Add(Me.lbeTax원본서버)
        Me.TabPage1.Controls.Add(Me.lbeTax원본서버값)
        Me.TabPage1.Controls.Add(Me.Fp)
        Me.TabPage1.Controls.Add(Me.lb평균처리시간라벨)
        Me.TabPage1.Controls.Add(Me.lb평균처리시간)
        Me.TabPage1.Controls.Add(Me.Fp직원별)
        Me.TabPage1.Controls.Add(Me.dt1)
        Me.TabPage1.Controls.Add(Me.bt새로고침)
        Me.TabPage1.Controls.Add(Me.ck자동갱신)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1114, 608)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "통계"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'bt전담직원
        '
        Me.bt전담직원.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt전담직원.BackColor = System.Drawing.Color.Green
        Me.bt전담직원.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전담직원.ForeColor = System.Drawing.Color.White
        Me.bt전담직원.Location = New System.Drawing.Point(195, 542)
        Me.bt전담직원.Name = "bt전담직원"
        Me.bt전담직원.Size = New System.Drawing.Size(91, 34)
        Me.bt전담직원.TabIndex = 181
        Me.bt전담직원.Text = "전담직원"
        Me.ToolTip1.SetToolTip(Me.bt전담직원, "새로고침 버튼을 클릭하신 후 조회해주세요.")
        Me.bt전담직원.UseVisualStyleBackColor = False
        '
        'bteTAX상태
        '
        Me.bteTAX상태.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bteTAX상태.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bteTAX상태.Location = New System.Drawing.Point(100, 546)
        Me.bteTAX상태.Name = "bteTAX상태"
        Me.bteTAX상태.Size = New System.Drawing.Size(89, 27)
        Me.bteTAX상태.TabIndex = 160
        Me.bteTAX상태.Text = "TAX싱크"
        '
        'bt싱크오류체크
        '
        Me.bt싱크오류체크.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt싱크오류체크.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt싱크오류체크.Location = New System.Drawing.Point(5, 546)
        Me.bt싱크오류체크.Name = "bt싱크오류체크"
        Me.bt싱크오류체크.Size = New System.Drawing.Size(89, 27)
        Me.bt싱크오류체크.TabIndex = 159
        Me.bt싱크오류체크.Text = "싱크오류체크"
        '
        'lbeTax싱크서버
        '
        Me.lbeTax싱크서버.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbeTax싱크서버.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbeTax싱크서버.ForeColor = System.Drawing.Color.Teal
        Me.lbeTax싱크서버.Location = New System.Drawing.Point(6, 528)
        Me.lbeTax싱크서버.Name = "lbeTax싱크서버"
        Me.lbeTax싱크서버.Size = New System.Drawing.Size(80, 18)
        Me.lbeTax싱크서버.TabIndex = 158
        Me.lbeTax싱크서버.Text = "TAX싱크"
        Me.lbeTax싱크서버.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbeTax싱크서버값
        '
        Me.lbeTax싱크서버값.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbeTax싱크서버값.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbeTax싱크서버값.ForeColor = System.Drawing.Color.Blue
        Me.lbeTax싱크서버값.Location = New System.Drawing.Point(93, 528)
        Me.lbeTax싱크서버값.Name = "lbeTax싱크서버값"
        Me.lbeTax싱크서버값.Size = New System.Drawing.Size(190, 18)
        Me.lbeTax싱크서버값.TabIndex = 157
        Me.lbeTax싱크서버값.Text = " 150,253 (2015년 12월 31일)"
        Me.lbeTax싱크서버값.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbeTax원본서버
        '
        Me.lbeTax원본서버.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbeTax원본서버.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbeTax원본서버.ForeColor = System.Drawing.Color.Teal
        Me.lbeTax원본서버.Location = New System.Drawing.Point(6, 510)
        Me.lbeTax원본서버.Name = "lbeTax원본서버"
        Me.lbeTax원본서버.Size = New System.Drawing.Size(80, 18)
        Me.lbeTax원본서버.TabIndex = 156
        Me.lbeTax원본서버.Text = "TAX원본"
        Me.lbeTax원본서버.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbeTax원본서버값
        '
        Me.lbeTax원본서버값.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbeTax원본서버값.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbeTax원본서버값.ForeColor = System.Drawing.Color.Blue
        Me.lbeTax원본서버값.Location = New System.Drawing.Point(93, 510)
        Me.lbeTax원본서버값.Name = "lbeTax원본서버값"
        Me.lbeTax원본서버값.Size = New System.Drawing.Size(190, 18)
        Me.lbeTax원본서버값.TabIndex = 155
        Me.lbeTax원본서버값.Text = " 150,253 (2015년 12월 31일)"
        Me.lbeTax원본서버값.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = "Fp, Sheet1, Row 0, Column 0, "
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.Location = New System.Drawing.Point(584, 6)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps})
        Me.Fp.Size = New System.Drawing.Size(523, 570)
        Me.Fp.TabIndex = 154
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance5
        '
        'fps
        '
        Me.fps.Reset()
        Me.fps.SheetName = "Sheet1"
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps.ColumnCount = 5
        Me.fps.RowCount = 10
        Me.fps.AutoUpdateNotes = True
        Me.fps.DefaultStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fps.DefaultStyle.Locked = False
        Me.fps.DefaultStyle.Parent = "NamedStyle1"
        CType(Me.fps.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lb평균처리시간라벨
        '
        Me.lb평균처리시간라벨.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb평균처리시간라벨.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb평균처리시간라벨.ForeColor = System.Drawing.Color.Teal
        Me.lb평균처리시간라벨.Location = New System.Drawing.Point(6, 492)
        Me.lb평균처리시간라벨.Name = "lb평균처리시간라벨"
        Me.lb평균처리시간라벨.Size = New System.Drawing.Size(80, 18)
        Me.lb평균처리시간라벨.TabIndex = 153
        Me.lb평균처리시간라벨.Text = "평균처리시간"
        Me.lb평균처리시간라벨.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb평균처리시간
        '
        Me.lb평균처리시간.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb평균처리시간.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb평균처리시간.ForeColor = System.Drawing.Color.Blue
        Me.lb평균처리시간.Location = New System.Drawing.Point(93, 492)
        Me.lb평균처리시간.Name = "lb평균처리시간"
        Me.lb평균처리시간.Size = New System.Drawing.Size(80, 18)
        Me.lb평균처리시간.TabIndex = 152
        Me.lb평균처리시간.Text = " 2분 25초"
        Me.lb평균처리시간.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.bt새로고침서비스)
        Me.TabPage2.Controls.Add(Me.Fp통계)
        Me.TabPage2.Controls.Add(Me.bt세부내역)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1114, 608)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "상세통계"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'bt새로고침서비스
        '
        Me.bt새로고침서비스.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침서비스.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt새로고침서비스.Location = New System.Drawing.Point(87, 578)
        Me.bt새로고침서비스.Name = "bt새로고침서비스"
        Me.bt새로고침서비스.Size = New System.Drawing.Size(74, 27)
        Me.bt새로고침서비스.TabIndex = 159
        Me.bt새로고침서비스.Text = "새로고침"
        '
        'tm갱신요청
        '
        Me.tm갱신요청.Enabled = True
        Me.tm갱신요청.Interval = 2000
        '
        'tm통화시간기록됨
        '
        Me.tm통화시간기록됨.Enabled = True
        Me.tm통화시간기록됨.Interval = 1000
        '
        'DeskASstat
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1125, 635)
        Me.Controls.Add(Me.TabControl1)
        Me.MaximizeBox = False
        Me.Name = "DeskASstat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "DeskTop AS & SR 서버통계"
        CType(Me.Fp직원별, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp직원별S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp통계, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp통계S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
