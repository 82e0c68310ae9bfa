<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeskDbHosting
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt글검색 = New System.Windows.Forms.Button
        Me.cb사용기한 = New System.Windows.Forms.ComboBox
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.up사용자수 = New System.Windows.Forms.NumericUpDown
        Me.bt승인취소 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt승인 = New System.Windows.Forms.Button
        Me.Fps2 = New FarPoint.Win.Spread.SheetView
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.Fps = New FarPoint.Win.Spread.SheetView
        Me.bt다시읽기 = New System.Windows.Forms.Button
        Me.Fp2 = New FarPoint.Win.Spread.FpSpread
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lb거래처코드 = New System.Windows.Forms.Label
        Me.lb거래처명 = New System.Windows.Forms.Label
        Me.tbDB명 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.dt0 = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbPWD = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tb비고 = New System.Windows.Forms.TextBox
        Me.lb관리코드 = New System.Windows.Forms.Label
        Me.ck전체보기 = New System.Windows.Forms.CheckBox
        Me.tb입금 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbDB위치 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.bt최근접속조회 = New System.Windows.Forms.Button
        Me.ck차단중only = New System.Windows.Forms.CheckBox
        Me.btDB명정렬검색 = New System.Windows.Forms.Button
        CType(Me.up사용자수, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fps2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tb검색
        '
        Me.tb검색.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627114), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(280, 8)
        Me.tb검색.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627124)
        Me.tb검색.Size = New System.Drawing.Size(112, 22)
        Me.tb검색.TabIndex = 157
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(232, 46)
        Me.Label2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627136)
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 155
        Me.Label2.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627152)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt글검색
        '
        Me.bt글검색.Location = New System.Drawing.Point(484, 8)
        Me.bt글검색.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627160)
        Me.bt글검색.Size = New System.Drawing.Size(72, 24)
        Me.bt글검색.TabIndex = 156
        Me.bt글검색.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627174)
        '
        'cb사용기한
        '
        Me.cb사용기한.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사용기한.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627184), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb사용기한.Location = New System.Drawing.Point(184, 40)
        Me.cb사용기한.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627194)
        Me.cb사용기한.Size = New System.Drawing.Size(48, 20)
        Me.cb사용기한.TabIndex = 154
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.Location = New System.Drawing.Point(923, 3)
        Me.bt삭제.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627210)
        Me.bt삭제.Size = New System.Drawing.Size(64, 34)
        Me.bt삭제.TabIndex = 153
        Me.bt삭제.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627222)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(232, 80)
        Me.Label1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627230)
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627246)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'up사용자수
        '
        Me.up사용자수.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627254), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up사용자수.Location = New System.Drawing.Point(184, 72)
        Me.up사용자수.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.up사용자수.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.up사용자수.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627264)
        Me.up사용자수.Size = New System.Drawing.Size(48, 25)
        Me.up사용자수.TabIndex = 151
        Me.up사용자수.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'bt승인취소
        '
        Me.bt승인취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인취소.Location = New System.Drawing.Point(859, 3)
        Me.bt승인취소.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627280)
        Me.bt승인취소.Size = New System.Drawing.Size(64, 34)
        Me.bt승인취소.TabIndex = 150
        Me.bt승인취소.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627296)
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.Location = New System.Drawing.Point(987, 3)
        Me.bt종료.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627308)
        Me.bt종료.Size = New System.Drawing.Size(64, 34)
        Me.bt종료.TabIndex = 149
        Me.bt종료.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627320)
        '
        'bt승인
        '
        Me.bt승인.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인.Location = New System.Drawing.Point(795, 3)
        Me.bt승인.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627328)
        Me.bt승인.Size = New System.Drawing.Size(64, 34)
        Me.bt승인.TabIndex = 148
        Me.bt승인.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627340)
        '
        'Fps2
        '
        Me.Fps2.Reset()
        Me.Fps2.SheetName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627348)
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.Fps2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps2.ColumnCount = 1
        Me.Fps2.RowCount = 5
        Me.Fps2.AutoUpdateNotes = True
        Me.Fps2.ColumnHeader.Cells.Get(0, 0).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627364)
        Me.Fps2.Columns.Get(0).Label = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627378)
        Me.Fps2.Columns.Get(0).Width = 79.0!
        Me.Fps2.RowHeader.Columns.Default.Resizable = False
        '  Formulas and custom names must be loaded with A1 reference style
        Me.Fps2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627392)
        Me.Fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.Location = New System.Drawing.Point(8, 112)
        Me.Fp.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627400)
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps})
        Me.Fp.Size = New System.Drawing.Size(1040, 304)
        Me.Fp.TabIndex = 147
        Dim TipAppearance1 As New FarPoint.Win.Spread.TipAppearance
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627408), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        '
        'Fps
        '
        Me.Fps.Reset()
        Me.Fps.SheetName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627416)
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.Fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps.ColumnCount = 1
        Me.Fps.RowCount = 5
        Me.Fps.AutoUpdateNotes = True
        Me.Fps.ColumnHeader.Cells.Get(0, 0).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627432)
        Me.Fps.Columns.Get(0).Label = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627446)
        Me.Fps.Columns.Get(0).Width = 79.0!
        Me.Fps.RowHeader.Columns.Default.Resizable = False
        '  Formulas and custom names must be loaded with A1 reference style
        Me.Fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt다시읽기
        '
        Me.bt다시읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt다시읽기.Location = New System.Drawing.Point(923, 40)
        Me.bt다시읽기.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627460)
        Me.bt다시읽기.Size = New System.Drawing.Size(64, 24)
        Me.bt다시읽기.TabIndex = 146
        Me.bt다시읽기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627476)
        '
        'Fp2
        '
        Me.Fp2.AccessibleDescription = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627488)
        Me.Fp2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp2.BackColor = System.Drawing.SystemColors.Control
        Me.Fp2.Location = New System.Drawing.Point(8, 443)
        Me.Fp2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627498)
        Me.Fp2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps2})
        Me.Fp2.Size = New System.Drawing.Size(1040, 200)
        Me.Fp2.TabIndex = 158
        Dim TipAppearance2 As New FarPoint.Win.Spread.TipAppearance
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627508), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp2.TextTipAppearance = TipAppearance2
        '
        'bt거래처
        '
        Me.bt거래처.Location = New System.Drawing.Point(400, 8)
        Me.bt거래처.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627516)
        Me.bt거래처.Size = New System.Drawing.Size(82, 24)
        Me.bt거래처.TabIndex = 159
        Me.bt거래처.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627530)
        '
        'dt2
        '
        Me.dt2.CalendarFont = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627544), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(8, 72)
        Me.dt2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627552)
        Me.dt2.Size = New System.Drawing.Size(136, 21)
        Me.dt2.TabIndex = 161
        '
        'dt1
        '
        Me.dt1.CalendarFont = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627562), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Location = New System.Drawing.Point(8, 40)
        Me.dt1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627570)
        Me.dt1.Size = New System.Drawing.Size(136, 21)
        Me.dt1.TabIndex = 160
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627580), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(142, 45)
        Me.Label3.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627590)
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 162
        Me.Label3.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627606)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627614), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.Location = New System.Drawing.Point(142, 77)
        Me.Label4.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627624)
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 163
        Me.Label4.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627640)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb거래처코드
        '
        Me.lb거래처코드.Location = New System.Drawing.Point(310, 49)
        Me.lb거래처코드.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627648)
        Me.lb거래처코드.Size = New System.Drawing.Size(48, 16)
        Me.lb거래처코드.TabIndex = 164
        Me.lb거래처코드.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627666)
        Me.lb거래처코드.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lb거래처명
        '
        Me.lb거래처명.AutoSize = True
        Me.lb거래처명.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627672), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb거래처명.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처명.Location = New System.Drawing.Point(364, 45)
        Me.lb거래처명.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627680)
        Me.lb거래처명.Size = New System.Drawing.Size(60, 16)
        Me.lb거래처명.TabIndex = 165
        Me.lb거래처명.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627696)
        '
        'tbDB명
        '
        Me.tbDB명.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627708), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbDB명.Location = New System.Drawing.Point(304, 74)
        Me.tbDB명.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627718)
        Me.tbDB명.Size = New System.Drawing.Size(100, 22)
        Me.tbDB명.TabIndex = 166
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(272, 80)
        Me.Label5.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627732)
        Me.Label5.Size = New System.Drawing.Size(33, 12)
        Me.Label5.TabIndex = 167
        Me.Label5.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627748)
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dt0
        '
        Me.dt0.CalendarFont = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627758), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt0.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt0.Location = New System.Drawing.Point(8, 8)
        Me.dt0.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627766)
        Me.dt0.Size = New System.Drawing.Size(136, 21)
        Me.dt0.TabIndex = 168
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627776), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.Location = New System.Drawing.Point(142, 13)
        Me.Label6.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627786)
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 169
        Me.Label6.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627802)
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Label7.Location = New System.Drawing.Point(8, 424)
        Me.Label7.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627816)
        Me.Label7.Size = New System.Drawing.Size(463, 12)
        Me.Label7.TabIndex = 170
        Me.Label7.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627832)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(409, 80)
        Me.Label8.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627928)
        Me.Label8.Size = New System.Drawing.Size(31, 12)
        Me.Label8.TabIndex = 172
        Me.Label8.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627944)
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPWD
        '
        Me.tbPWD.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627954), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbPWD.Location = New System.Drawing.Point(441, 74)
        Me.tbPWD.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627964)
        Me.tbPWD.Size = New System.Drawing.Size(100, 22)
        Me.tbPWD.TabIndex = 171
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(547, 80)
        Me.Label9.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627978)
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 174
        Me.Label9.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(627994)
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb비고
        '
        Me.tb비고.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628002), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb비고.Location = New System.Drawing.Point(579, 74)
        Me.tb비고.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628012)
        Me.tb비고.Size = New System.Drawing.Size(100, 22)
        Me.tb비고.TabIndex = 173
        '
        'lb관리코드
        '
        Me.lb관리코드.AutoSize = True
        Me.lb관리코드.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628024), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb관리코드.ForeColor = System.Drawing.Color.Blue
        Me.lb관리코드.Location = New System.Drawing.Point(560, 48)
        Me.lb관리코드.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628034)
        Me.lb관리코드.Size = New System.Drawing.Size(82, 13)
        Me.lb관리코드.TabIndex = 175
        Me.lb관리코드.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628050)
        Me.lb관리코드.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ck전체보기
        '
        Me.ck전체보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck전체보기.AutoSize = True
        Me.ck전체보기.Location = New System.Drawing.Point(706, 8)
        Me.ck전체보기.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628064)
        Me.ck전체보기.Size = New System.Drawing.Size(72, 16)
        Me.ck전체보기.TabIndex = 176
        Me.ck전체보기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628080)
        '
        'tb입금
        '
        Me.tb입금.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628092), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb입금.Location = New System.Drawing.Point(718, 73)
        Me.tb입금.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628102)
        Me.tb입금.Size = New System.Drawing.Size(100, 22)
        Me.tb입금.TabIndex = 177
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(686, 79)
        Me.Label10.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628114)
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 178
        Me.Label10.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628132)
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDB위치
        '
        Me.tbDB위치.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628140), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbDB위치.Location = New System.Drawing.Point(872, 73)
        Me.tbDB위치.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628150)
        Me.tbDB위치.Size = New System.Drawing.Size(100, 22)
        Me.tbDB위치.TabIndex = 179
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(824, 79)
        Me.Label11.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628166)
        Me.Label11.Size = New System.Drawing.Size(45, 12)
        Me.Label11.TabIndex = 180
        Me.Label11.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628184)
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt최근접속조회
        '
        Me.bt최근접속조회.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt최근접속조회.Location = New System.Drawing.Point(795, 40)
        Me.bt최근접속조회.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628196)
        Me.bt최근접속조회.Size = New System.Drawing.Size(128, 24)
        Me.bt최근접속조회.TabIndex = 181
        Me.bt최근접속조회.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628216)
        '
        'ck차단중only
        '
        Me.ck차단중only.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck차단중only.AutoSize = True
        Me.ck차단중only.Location = New System.Drawing.Point(706, 29)
        Me.ck차단중only.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628232)
        Me.ck차단중only.Size = New System.Drawing.Size(84, 16)
        Me.ck차단중only.TabIndex = 182
        Me.ck차단중only.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628254)
        '
        'btDB명정렬검색
        '
        Me.btDB명정렬검색.Location = New System.Drawing.Point(558, 8)
        Me.btDB명정렬검색.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628272)
        Me.btDB명정렬검색.Size = New System.Drawing.Size(94, 24)
        Me.btDB명정렬검색.TabIndex = 183
        Me.btDB명정렬검색.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628294)
        '
        'DeskDbHosting
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1056, 654)
        Me.Controls.Add(Me.btDB명정렬검색)
        Me.Controls.Add(Me.ck차단중only)
        Me.Controls.Add(Me.bt최근접속조회)
        Me.Controls.Add(Me.tbDB위치)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tb입금)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ck전체보기)
        Me.Controls.Add(Me.lb관리코드)
        Me.Controls.Add(Me.tb비고)
        Me.Controls.Add(Me.tbPWD)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbDB명)
        Me.Controls.Add(Me.lb거래처명)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.dt0)
        Me.Controls.Add(Me.lb거래처코드)
        Me.Controls.Add(Me.dt2)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.bt거래처)
        Me.Controls.Add(Me.bt글검색)
        Me.Controls.Add(Me.cb사용기한)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.up사용자수)
        Me.Controls.Add(Me.bt승인취소)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt승인)
        Me.Controls.Add(Me.Fp)
        Me.Controls.Add(Me.bt다시읽기)
        Me.Controls.Add(Me.Fp2)
        Me.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628314)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628344)
        CType(Me.up사용자수, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fps2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt글검색 As System.Windows.Forms.Button
    Friend WithEvents cb사용기한 As System.Windows.Forms.ComboBox
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents up사용자수 As System.Windows.Forms.NumericUpDown
    Friend WithEvents bt승인취소 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt승인 As System.Windows.Forms.Button
    Friend WithEvents Fps2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fps As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bt다시읽기 As System.Windows.Forms.Button
    Friend WithEvents lb거래처코드 As System.Windows.Forms.Label
    Friend WithEvents lb거래처명 As System.Windows.Forms.Label
    Friend WithEvents tbDB명 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dt0 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbPWD As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tb비고 As System.Windows.Forms.TextBox
    Friend WithEvents lb관리코드 As System.Windows.Forms.Label
    Friend WithEvents tb입금 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbDB위치 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents bt최근접속조회 As System.Windows.Forms.Button
    Friend WithEvents ck차단중only As System.Windows.Forms.CheckBox
    Friend WithEvents btDB명정렬검색 As System.Windows.Forms.Button
    Friend WithEvents ck전체보기 As System.Windows.Forms.CheckBox
End Class
