<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class 연수원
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
    '수정하려면 Windows Form 디자이너를 사용하십시오. I
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim cultureInfo1 As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US", False)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(연수원))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.bt적용 = New System.Windows.Forms.Button
        Me.tb일정 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.bt다음달 = New System.Windows.Forms.Button
        Me.rd제주 = New System.Windows.Forms.RadioButton
        Me.rd부산 = New System.Windows.Forms.RadioButton
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(3, 86)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(924, 469)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Fp)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(916, 443)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "달력"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.BackColor = System.Drawing.Color.Transparent
        Me.Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp.Location = New System.Drawing.Point(0, 0)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(914, 445)
        Me.Fp.TabIndex = 0
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance3
        Me.Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "Sheet1"
        '건드리지 마십시오.
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.ColumnCount = 14
        Me.FpS.RowCount = 12
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.Cells.Get(0, 2).ParseFormatInfo = CType(cultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpS.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(0, 2).ParseFormatString = "d"
        Me.FpS.Cells.Get(0, 2).Value = 1
        Me.FpS.Cells.Get(2, 2).ParseFormatInfo = CType(cultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpS.Cells.Get(2, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(2, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(2, 2).ParseFormatString = "d"
        Me.FpS.Cells.Get(2, 2).Value = 2
        Me.FpS.Cells.Get(4, 2).ParseFormatInfo = CType(cultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpS.Cells.Get(4, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(4, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(4, 2).ParseFormatString = "d"
        Me.FpS.Cells.Get(4, 2).Value = 3
        Me.FpS.Cells.Get(6, 2).ParseFormatInfo = CType(cultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpS.Cells.Get(6, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(6, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(6, 2).ParseFormatString = "d"
        Me.FpS.Cells.Get(6, 2).Value = 4
        Me.FpS.Cells.Get(8, 2).ParseFormatInfo = CType(cultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpS.Cells.Get(8, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(8, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(8, 2).ParseFormatString = "d"
        Me.FpS.Cells.Get(8, 2).Value = 5
        Me.FpS.Cells.Get(10, 2).ParseFormatInfo = CType(cultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpS.Cells.Get(10, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(10, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(10, 2).ParseFormatString = "d"
        Me.FpS.Cells.Get(10, 2).Value = 6
        Me.FpS.ColumnHeader.Cells.Get(0, 0).Value = "월"
        Me.FpS.ColumnHeader.Cells.Get(0, 2).Value = "화"
        Me.FpS.ColumnHeader.Cells.Get(0, 4).Value = "수"
        Me.FpS.ColumnHeader.Cells.Get(0, 6).Value = "목"
        Me.FpS.ColumnHeader.Cells.Get(0, 8).Value = "금"
        Me.FpS.ColumnHeader.Cells.Get(0, 10).Value = "토"
        Me.FpS.ColumnHeader.Cells.Get(0, 12).Value = "일"
        Me.FpS.Columns.Get(0).Label = "2007."
        Me.FpS.Columns.Get(0).Width = 65.0!
        Me.FpS.Columns.Get(1).Width = 65.0!
        Me.FpS.Columns.Get(2).Label = "월"
        Me.FpS.Columns.Get(2).Width = 65.0!
        Me.FpS.Columns.Get(3).Width = 65.0!
        Me.FpS.Columns.Get(4).Label = "수"
        Me.FpS.Columns.Get(4).Width = 65.0!
        Me.FpS.Columns.Get(5).Width = 65.0!
        Me.FpS.Columns.Get(6).Label = "목"
        Me.FpS.Columns.Get(6).Width = 65.0!
        Me.FpS.Columns.Get(7).Width = 65.0!
        Me.FpS.Columns.Get(8).Label = "금"
        Me.FpS.Columns.Get(8).Width = 65.0!
        Me.FpS.Columns.Get(9).Width = 65.0!
        Me.FpS.Columns.Get(10).Label = "토"
        Me.FpS.Columns.Get(10).Width = 65.0!
        Me.FpS.Columns.Get(11).Width = 65.0!
        Me.FpS.Columns.Get(12).Label = "일"
        Me.FpS.Columns.Get(12).Width = 65.0!
        Me.FpS.Columns.Get(13).Width = 65.0!
        Me.FpS.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.FpS.RowHeader.Columns.Default.Resizable = False
        Me.FpS.RowHeader.Visible = False
        Me.FpS.Rows.Get(0).BackColor = System.Drawing.Color.PaleTurquoise
        Me.FpS.Rows.Get(1).Height = 50.0!
        Me.FpS.Rows.Get(2).BackColor = System.Drawing.Color.PaleTurquoise
        Me.FpS.Rows.Get(3).Height = 50.0!
        Me.FpS.Rows.Get(4).BackColor = System.Drawing.Color.PaleTurquoise
        Me.FpS.Rows.Get(5).Height = 50.0!
        Me.FpS.Rows.Get(6).BackColor = System.Drawing.Color.PaleTurquoise
        Me.FpS.Rows.Get(7).Height = 50.0!
        Me.FpS.Rows.Get(8).BackColor = System.Drawing.Color.PaleTurquoise
        Me.FpS.Rows.Get(9).Height = 50.0!
        Me.FpS.Rows.Get(10).BackColor = System.Drawing.Color.PaleTurquoise
        Me.FpS.Rows.Get(11).Height = 50.0!
        Me.FpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.bt적용)
        Me.TabPage3.Controls.Add(Me.tb일정)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(916, 443)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "관리"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'bt적용
        '
        Me.bt적용.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt적용.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt적용.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt적용.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt적용.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt적용.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt적용.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt적용.Location = New System.Drawing.Point(426, 13)
        Me.bt적용.Name = "bt적용"
        Me.bt적용.Size = New System.Drawing.Size(99, 35)
        Me.bt적용.TabIndex = 181
        Me.bt적용.TabStop = False
        Me.bt적용.Text = "공지 적용"
        Me.bt적용.UseVisualStyleBackColor = False
        '
        'tb일정
        '
        Me.tb일정.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb일정.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb일정.Location = New System.Drawing.Point(5, 3)
        Me.tb일정.Multiline = True
        Me.tb일정.Name = "tb일정"
        Me.tb일정.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb일정.Size = New System.Drawing.Size(399, 437)
        Me.tb일정.TabIndex = 103
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Panel1.Controls.Add(Me.bt새로고침)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(928, 43)
        Me.Panel1.TabIndex = 176
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt새로고침.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt새로고침.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt새로고침.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt새로고침.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt새로고침.ForeColor = System.Drawing.Color.White
        Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
        Me.bt새로고침.Location = New System.Drawing.Point(892, 0)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(24, 46)
        Me.bt새로고침.TabIndex = 164
        Me.bt새로고침.TabStop = False
        Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt새로고침.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(3, 5)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(131, 35)
        Me.Button7.TabIndex = 9
        Me.Button7.Text = "연수원 일정"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'dt1
        '
        Me.dt1.CalendarFont = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy.MM월"
        Me.dt1.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(30, 51)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(207, 25)
        Me.dt1.TabIndex = 177
        '
        'bt전월
        '
        Me.bt전월.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt전월.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt전월.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt전월.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt전월.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt전월.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전월.Image = CType(resources.GetObject("bt전월.Image"), System.Drawing.Image)
        Me.bt전월.Location = New System.Drawing.Point(7, 51)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(21, 26)
        Me.bt전월.TabIndex = 178
        Me.bt전월.UseVisualStyleBackColor = False
        '
        'bt오늘
        '
        Me.bt오늘.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt오늘.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt오늘.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt오늘.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt오늘.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt오늘.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt오늘.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt오늘.Location = New System.Drawing.Point(279, 51)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(59, 25)
        Me.bt오늘.TabIndex = 180
        Me.bt오늘.TabStop = False
        Me.bt오늘.Text = "오늘로"
        Me.bt오늘.UseVisualStyleBackColor = False
        '
        'bt다음달
        '
        Me.bt다음달.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt다음달.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt다음달.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt다음달.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt다음달.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt다음달.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt다음달.Image = CType(resources.GetObject("bt다음달.Image"), System.Drawing.Image)
        Me.bt다음달.Location = New System.Drawing.Point(240, 51)
        Me.bt다음달.Name = "bt다음달"
        Me.bt다음달.Size = New System.Drawing.Size(21, 26)
        Me.bt다음달.TabIndex = 179
        Me.bt다음달.UseVisualStyleBackColor = False
        '
        'rd제주
        '
        Me.rd제주.AutoSize = True
        Me.rd제주.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd제주.Location = New System.Drawing.Point(862, 52)
        Me.rd제주.Name = "rd제주"
        Me.rd제주.Size = New System.Drawing.Size(57, 19)
        Me.rd제주.TabIndex = 181
        Me.rd제주.Text = "제주"
        Me.rd제주.UseVisualStyleBackColor = True
        '
        'rd부산
        '
        Me.rd부산.AutoSize = True
        Me.rd부산.Checked = True
        Me.rd부산.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd부산.ForeColor = System.Drawing.Color.Blue
        Me.rd부산.Location = New System.Drawing.Point(794, 52)
        Me.rd부산.Name = "rd부산"
        Me.rd부산.Size = New System.Drawing.Size(57, 19)
        Me.rd부산.TabIndex = 182
        Me.rd부산.TabStop = True
        Me.rd부산.Text = "부산"
        Me.rd부산.UseVisualStyleBackColor = True
        '
        '연수원
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(928, 556)
        Me.Controls.Add(Me.rd부산)
        Me.Controls.Add(Me.rd제주)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.bt전월)
        Me.Controls.Add(Me.bt오늘)
        Me.Controls.Add(Me.bt다음달)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "연수원"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "연수원"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents tb일정 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents bt다음달 As System.Windows.Forms.Button
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents bt적용 As System.Windows.Forms.Button
    Friend WithEvents rd제주 As System.Windows.Forms.RadioButton
    Friend WithEvents rd부산 As System.Windows.Forms.RadioButton
End Class
