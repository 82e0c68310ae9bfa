<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_HPevent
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
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver)
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, True, True, False, True)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(J_HPevent))
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.btn삭제 = New System.Windows.Forms.Button
        Me.btn회사변경 = New System.Windows.Forms.Button
        Me.lb회사정보 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cb영업점 = New System.Windows.Forms.ComboBox
        Me.btn영업점 = New System.Windows.Forms.Button
        Me.tb비고 = New System.Windows.Forms.TextBox
        Me.Button16 = New System.Windows.Forms.Button
        Me.tb내용 = New System.Windows.Forms.TextBox
        Me.Button15 = New System.Windows.Forms.Button
        Me.dt당첨일자 = New System.Windows.Forms.DateTimePicker
        Me.Button13 = New System.Windows.Forms.Button
        Me.tb추천사업자번호 = New System.Windows.Forms.TextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.tb연락가능한시간 = New System.Windows.Forms.TextBox
        Me.btn연락가능한시간 = New System.Windows.Forms.Button
        Me.tb당청횟수 = New System.Windows.Forms.TextBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.tb휴대전화 = New System.Windows.Forms.TextBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.tb이메일 = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.tb업종 = New System.Windows.Forms.TextBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.tb성명 = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.tb사업자번호 = New System.Windows.Forms.TextBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.dt작성일자 = New System.Windows.Forms.DateTimePicker
        Me.Button4 = New System.Windows.Forms.Button
        Me.Cb구분 = New System.Windows.Forms.ComboBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.tb상호명 = New System.Windows.Forms.TextBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.lb후기cnt = New System.Windows.Forms.Label
        Me.lb추천cnt = New System.Windows.Forms.Label
        Me.Button14 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btn비고저장 = New System.Windows.Forms.Button
        Me.lb비고저장날짜 = New System.Windows.Forms.Label
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 51)
        Me.fp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(575, 602)
        Me.fp.TabIndex = 38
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
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fpS.ColumnHeader.DefaultStyle.Border = LineBorder1
        Me.fpS.ColumnHeader.DefaultStyle.Locked = False
        Me.fpS.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fpS.RowHeader.DefaultStyle.Border = LineBorder2
        Me.fpS.RowHeader.DefaultStyle.Locked = False
        Me.fpS.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fpS.Rows.Default.Height = 25.0!
        Me.fpS.Rows.Get(0).Height = 26.0!
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.Panel7.Controls.Add(Me.btn삭제)
        Me.Panel7.Controls.Add(Me.lb추천cnt)
        Me.Panel7.Controls.Add(Me.btn회사변경)
        Me.Panel7.Controls.Add(Me.Button14)
        Me.Panel7.Controls.Add(Me.lb회사정보)
        Me.Panel7.Controls.Add(Me.lb후기cnt)
        Me.Panel7.Controls.Add(Me.Button10)
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1220, 51)
        Me.Panel7.TabIndex = 202
        '
        'btn삭제
        '
        Me.btn삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn삭제.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.btn삭제.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.btn삭제.FlatAppearance.BorderSize = 0
        Me.btn삭제.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn삭제.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn삭제.ForeColor = System.Drawing.Color.White
        Me.btn삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn삭제.Location = New System.Drawing.Point(1015, 1)
        Me.btn삭제.Name = "btn삭제"
        Me.btn삭제.Size = New System.Drawing.Size(75, 51)
        Me.btn삭제.TabIndex = 170
        Me.btn삭제.Text = "삭제"
        Me.btn삭제.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn삭제.UseVisualStyleBackColor = False
        '
        'btn회사변경
        '
        Me.btn회사변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn회사변경.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.btn회사변경.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.btn회사변경.FlatAppearance.BorderSize = 0
        Me.btn회사변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn회사변경.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn회사변경.ForeColor = System.Drawing.Color.White
        Me.btn회사변경.Image = CType(resources.GetObject("btn회사변경.Image"), System.Drawing.Image)
        Me.btn회사변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn회사변경.Location = New System.Drawing.Point(1096, 0)
        Me.btn회사변경.Name = "btn회사변경"
        Me.btn회사변경.Size = New System.Drawing.Size(107, 51)
        Me.btn회사변경.TabIndex = 169
        Me.btn회사변경.Text = "대상변경"
        Me.btn회사변경.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn회사변경.UseVisualStyleBackColor = False
        '
        'lb회사정보
        '
        Me.lb회사정보.AutoSize = True
        Me.lb회사정보.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb회사정보.ForeColor = System.Drawing.Color.White
        Me.lb회사정보.Location = New System.Drawing.Point(27, 15)
        Me.lb회사정보.Name = "lb회사정보"
        Me.lb회사정보.Size = New System.Drawing.Size(204, 20)
        Me.lb회사정보.TabIndex = 168
        Me.lb회사정보.Text = "                                                    병원정보"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.Location = New System.Drawing.Point(22, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 23)
        Me.Button1.TabIndex = 203
        Me.Button1.TabStop = False
        Me.Button1.Text = "강제로드"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lb비고저장날짜)
        Me.GroupBox1.Controls.Add(Me.btn비고저장)
        Me.GroupBox1.Controls.Add(Me.cb영업점)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.btn영업점)
        Me.GroupBox1.Controls.Add(Me.dt당첨일자)
        Me.GroupBox1.Controls.Add(Me.Button13)
        Me.GroupBox1.Controls.Add(Me.tb비고)
        Me.GroupBox1.Controls.Add(Me.tb추천사업자번호)
        Me.GroupBox1.Controls.Add(Me.Button9)
        Me.GroupBox1.Controls.Add(Me.Button16)
        Me.GroupBox1.Controls.Add(Me.tb연락가능한시간)
        Me.GroupBox1.Controls.Add(Me.tb내용)
        Me.GroupBox1.Controls.Add(Me.btn연락가능한시간)
        Me.GroupBox1.Controls.Add(Me.Button15)
        Me.GroupBox1.Controls.Add(Me.tb당청횟수)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.tb휴대전화)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.tb이메일)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.tb업종)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.tb성명)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.tb사업자번호)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.dt작성일자)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Cb구분)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.tb상호명)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(581, 58)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(625, 583)
        Me.GroupBox1.TabIndex = 204
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "기본사항"
        '
        'cb영업점
        '
        Me.cb영업점.BackColor = System.Drawing.Color.White
        Me.cb영업점.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb영업점.FormattingEnabled = True
        Me.cb영업점.Location = New System.Drawing.Point(457, 27)
        Me.cb영업점.Name = "cb영업점"
        Me.cb영업점.Size = New System.Drawing.Size(155, 23)
        Me.cb영업점.TabIndex = 233
        '
        'btn영업점
        '
        Me.btn영업점.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btn영업점.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btn영업점.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btn영업점.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btn영업점.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn영업점.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn영업점.Location = New System.Drawing.Point(330, 27)
        Me.btn영업점.Name = "btn영업점"
        Me.btn영업점.Size = New System.Drawing.Size(109, 23)
        Me.btn영업점.TabIndex = 234
        Me.btn영업점.TabStop = False
        Me.btn영업점.Text = "영업점 변경"
        Me.btn영업점.UseVisualStyleBackColor = False
        '
        'tb비고
        '
        Me.tb비고.BackColor = System.Drawing.Color.White
        Me.tb비고.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb비고.Location = New System.Drawing.Point(149, 402)
        Me.tb비고.Multiline = True
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Size = New System.Drawing.Size(227, 165)
        Me.tb비고.TabIndex = 232
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button16.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button16.Location = New System.Drawing.Point(22, 402)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(109, 23)
        Me.Button16.TabIndex = 231
        Me.Button16.TabStop = False
        Me.Button16.Text = "비고 (2017.03.07)"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'tb내용
        '
        Me.tb내용.BackColor = System.Drawing.Color.White
        Me.tb내용.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb내용.Location = New System.Drawing.Point(149, 230)
        Me.tb내용.Multiline = True
        Me.tb내용.Name = "tb내용"
        Me.tb내용.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb내용.Size = New System.Drawing.Size(463, 162)
        Me.tb내용.TabIndex = 230
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button15.Location = New System.Drawing.Point(22, 230)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(109, 23)
        Me.Button15.TabIndex = 229
        Me.Button15.TabStop = False
        Me.Button15.Text = "내 용 저 장"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'dt당첨일자
        '
        Me.dt당첨일자.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt당첨일자.CustomFormat = "yy년 MM월 dd일"
        Me.dt당첨일자.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt당첨일자.Location = New System.Drawing.Point(457, 201)
        Me.dt당첨일자.Name = "dt당첨일자"
        Me.dt당첨일자.Size = New System.Drawing.Size(155, 23)
        Me.dt당첨일자.TabIndex = 228
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button13.Location = New System.Drawing.Point(330, 201)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(109, 23)
        Me.Button13.TabIndex = 224
        Me.Button13.TabStop = False
        Me.Button13.Text = "당 첨 일 자"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'tb추천사업자번호
        '
        Me.tb추천사업자번호.BackColor = System.Drawing.Color.White
        Me.tb추천사업자번호.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb추천사업자번호.Location = New System.Drawing.Point(457, 148)
        Me.tb추천사업자번호.Name = "tb추천사업자번호"
        Me.tb추천사업자번호.Size = New System.Drawing.Size(155, 23)
        Me.tb추천사업자번호.TabIndex = 223
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button9.Location = New System.Drawing.Point(330, 148)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(109, 47)
        Me.Button9.TabIndex = 222
        Me.Button9.TabStop = False
        Me.Button9.Text = "추천이 있다면 추천번호를 입력해 주세요."
        Me.Button9.UseVisualStyleBackColor = False
        '
        'tb연락가능한시간
        '
        Me.tb연락가능한시간.BackColor = System.Drawing.Color.White
        Me.tb연락가능한시간.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb연락가능한시간.Location = New System.Drawing.Point(457, 119)
        Me.tb연락가능한시간.Name = "tb연락가능한시간"
        Me.tb연락가능한시간.Size = New System.Drawing.Size(155, 23)
        Me.tb연락가능한시간.TabIndex = 221
        '
        'btn연락가능한시간
        '
        Me.btn연락가능한시간.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btn연락가능한시간.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btn연락가능한시간.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btn연락가능한시간.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.btn연락가능한시간.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn연락가능한시간.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn연락가능한시간.Location = New System.Drawing.Point(330, 119)
        Me.btn연락가능한시간.Name = "btn연락가능한시간"
        Me.btn연락가능한시간.Size = New System.Drawing.Size(109, 23)
        Me.btn연락가능한시간.TabIndex = 220
        Me.btn연락가능한시간.TabStop = False
        Me.btn연락가능한시간.Text = "연락가능한시간"
        Me.btn연락가능한시간.UseVisualStyleBackColor = False
        '
        'tb당청횟수
        '
        Me.tb당청횟수.BackColor = System.Drawing.Color.White
        Me.tb당청횟수.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb당청횟수.Location = New System.Drawing.Point(457, 85)
        Me.tb당청횟수.Name = "tb당청횟수"
        Me.tb당청횟수.Size = New System.Drawing.Size(72, 23)
        Me.tb당청횟수.TabIndex = 219
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button11.Location = New System.Drawing.Point(330, 85)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(109, 23)
        Me.Button11.TabIndex = 218
        Me.Button11.TabStop = False
        Me.Button11.Text = "당 청 횟 수"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'tb휴대전화
        '
        Me.tb휴대전화.BackColor = System.Drawing.Color.White
        Me.tb휴대전화.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb휴대전화.Location = New System.Drawing.Point(457, 56)
        Me.tb휴대전화.Name = "tb휴대전화"
        Me.tb휴대전화.Size = New System.Drawing.Size(155, 23)
        Me.tb휴대전화.TabIndex = 217
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button12.Location = New System.Drawing.Point(330, 56)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(109, 23)
        Me.Button12.TabIndex = 216
        Me.Button12.TabStop = False
        Me.Button12.Text = "휴 대 전 화"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'tb이메일
        '
        Me.tb이메일.BackColor = System.Drawing.Color.White
        Me.tb이메일.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb이메일.Location = New System.Drawing.Point(149, 201)
        Me.tb이메일.Name = "tb이메일"
        Me.tb이메일.Size = New System.Drawing.Size(155, 23)
        Me.tb이메일.TabIndex = 215
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button7.Location = New System.Drawing.Point(22, 201)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(109, 23)
        Me.Button7.TabIndex = 214
        Me.Button7.TabStop = False
        Me.Button7.Text = "이 메 일"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'tb업종
        '
        Me.tb업종.BackColor = System.Drawing.Color.White
        Me.tb업종.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb업종.Location = New System.Drawing.Point(149, 172)
        Me.tb업종.Name = "tb업종"
        Me.tb업종.Size = New System.Drawing.Size(155, 23)
        Me.tb업종.TabIndex = 213
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button8.Location = New System.Drawing.Point(22, 172)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(109, 23)
        Me.Button8.TabIndex = 212
        Me.Button8.TabStop = False
        Me.Button8.Text = "업종 및 직종"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'tb성명
        '
        Me.tb성명.BackColor = System.Drawing.Color.White
        Me.tb성명.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb성명.Location = New System.Drawing.Point(149, 143)
        Me.tb성명.Name = "tb성명"
        Me.tb성명.Size = New System.Drawing.Size(155, 23)
        Me.tb성명.TabIndex = 211
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button6.Location = New System.Drawing.Point(22, 143)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(109, 23)
        Me.Button6.TabIndex = 210
        Me.Button6.TabStop = False
        Me.Button6.Text = "성 명"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'tb사업자번호
        '
        Me.tb사업자번호.BackColor = System.Drawing.Color.White
        Me.tb사업자번호.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업자번호.Location = New System.Drawing.Point(149, 114)
        Me.tb사업자번호.Name = "tb사업자번호"
        Me.tb사업자번호.Size = New System.Drawing.Size(155, 23)
        Me.tb사업자번호.TabIndex = 209
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button5.Location = New System.Drawing.Point(22, 114)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(109, 23)
        Me.Button5.TabIndex = 208
        Me.Button5.TabStop = False
        Me.Button5.Text = "사업자번호"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'dt작성일자
        '
        Me.dt작성일자.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt작성일자.CustomFormat = "yy년 MM월 dd일"
        Me.dt작성일자.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt작성일자.Location = New System.Drawing.Point(149, 56)
        Me.dt작성일자.Name = "dt작성일자"
        Me.dt작성일자.Size = New System.Drawing.Size(155, 23)
        Me.dt작성일자.TabIndex = 205
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button4.Location = New System.Drawing.Point(22, 85)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(109, 23)
        Me.Button4.TabIndex = 207
        Me.Button4.TabStop = False
        Me.Button4.Text = "상 호 명"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Cb구분
        '
        Me.Cb구분.BackColor = System.Drawing.Color.White
        Me.Cb구분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb구분.FormattingEnabled = True
        Me.Cb구분.Location = New System.Drawing.Point(149, 27)
        Me.Cb구분.Name = "Cb구분"
        Me.Cb구분.Size = New System.Drawing.Size(155, 23)
        Me.Cb구분.TabIndex = 205
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button3.Location = New System.Drawing.Point(22, 27)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(109, 23)
        Me.Button3.TabIndex = 206
        Me.Button3.TabStop = False
        Me.Button3.Text = "구 분"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'tb상호명
        '
        Me.tb상호명.BackColor = System.Drawing.Color.White
        Me.tb상호명.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb상호명.Location = New System.Drawing.Point(149, 85)
        Me.tb상호명.Name = "tb상호명"
        Me.tb상호명.Size = New System.Drawing.Size(155, 23)
        Me.tb상호명.TabIndex = 204
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Button10.Location = New System.Drawing.Point(273, 14)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(83, 23)
        Me.Button10.TabIndex = 207
        Me.Button10.TabStop = False
        Me.Button10.Text = "* 추천"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'lb후기cnt
        '
        Me.lb후기cnt.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb후기cnt.Location = New System.Drawing.Point(515, 14)
        Me.lb후기cnt.Name = "lb후기cnt"
        Me.lb후기cnt.Size = New System.Drawing.Size(58, 23)
        Me.lb후기cnt.TabIndex = 208
        Me.lb후기cnt.Text = "0"
        Me.lb후기cnt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb추천cnt
        '
        Me.lb추천cnt.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb추천cnt.Location = New System.Drawing.Point(362, 14)
        Me.lb추천cnt.Name = "lb추천cnt"
        Me.lb추천cnt.Size = New System.Drawing.Size(58, 23)
        Me.lb추천cnt.TabIndex = 210
        Me.lb추천cnt.Text = "0"
        Me.lb추천cnt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Button14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Button14.Location = New System.Drawing.Point(426, 14)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(83, 23)
        Me.Button14.TabIndex = 209
        Me.Button14.TabStop = False
        Me.Button14.Text = "* 후기"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Location = New System.Drawing.Point(382, 402)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(230, 165)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 212
        Me.PictureBox1.TabStop = False
        '
        'btn비고저장
        '
        Me.btn비고저장.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn비고저장.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn비고저장.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn비고저장.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn비고저장.ForeColor = System.Drawing.Color.White
        Me.btn비고저장.Image = CType(resources.GetObject("btn비고저장.Image"), System.Drawing.Image)
        Me.btn비고저장.Location = New System.Drawing.Point(22, 431)
        Me.btn비고저장.Name = "btn비고저장"
        Me.btn비고저장.Size = New System.Drawing.Size(109, 27)
        Me.btn비고저장.TabIndex = 235
        Me.btn비고저장.TabStop = False
        Me.btn비고저장.Text = "비고 저장"
        Me.btn비고저장.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn비고저장.UseVisualStyleBackColor = False
        '
        'lb비고저장날짜
        '
        Me.lb비고저장날짜.AutoSize = True
        Me.lb비고저장날짜.ForeColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.lb비고저장날짜.Location = New System.Drawing.Point(19, 470)
        Me.lb비고저장날짜.Name = "lb비고저장날짜"
        Me.lb비고저장날짜.Size = New System.Drawing.Size(42, 15)
        Me.lb비고저장날짜.TabIndex = 236
        Me.lb비고저장날짜.Text = "값없음"
        Me.lb비고저장날짜.Visible = False
        '
        'J_HPevent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1219, 653)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.fp)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "J_HPevent"
        Me.Text = "회원 상세정보"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lb회사정보 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tb상호명 As System.Windows.Forms.TextBox
    Friend WithEvents Cb구분 As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents dt작성일자 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents tb사업자번호 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents tb성명 As System.Windows.Forms.TextBox
    Friend WithEvents tb이메일 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents tb업종 As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents tb추천사업자번호 As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents tb연락가능한시간 As System.Windows.Forms.TextBox
    Friend WithEvents btn연락가능한시간 As System.Windows.Forms.Button
    Friend WithEvents tb당청횟수 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents tb휴대전화 As System.Windows.Forms.TextBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents dt당첨일자 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tb비고 As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents tb내용 As System.Windows.Forms.TextBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents btn회사변경 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents lb후기cnt As System.Windows.Forms.Label
    Friend WithEvents lb추천cnt As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents btn삭제 As System.Windows.Forms.Button
    Friend WithEvents cb영업점 As System.Windows.Forms.ComboBox
    Friend WithEvents btn영업점 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn비고저장 As System.Windows.Forms.Button
    Friend WithEvents lb비고저장날짜 As System.Windows.Forms.Label
End Class
