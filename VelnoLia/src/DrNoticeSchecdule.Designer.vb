<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrNoticeSchecdule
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
    '수정하려면 Windows Form 디자이너를 사용하여 수정합니다.  
    '코드 편집기에서는 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DrNoticeSchecdule))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CultureInfo1 As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ko-KR", False)
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.rd메인 = New System.Windows.Forms.RadioButton()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.bt새로고침 = New System.Windows.Forms.Button()
        Me.rd공지 = New System.Windows.Forms.RadioButton()
        Me.dt0 = New System.Windows.Forms.DateTimePicker()
        Me.bt전월 = New System.Windows.Forms.Button()
        Me.bt오늘 = New System.Windows.Forms.Button()
        Me.bt다음달 = New System.Windows.Forms.Button()
        Me.Fp = New FarPoint.Win.Spread.FpSpread()
        Me.FpS = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.wb공지 = New System.Windows.Forms.WebBrowser()
        Me.tb비고 = New System.Windows.Forms.TextBox()
        Me.lb비고 = New System.Windows.Forms.Label()
        Me.lb선택번호 = New System.Windows.Forms.Label()
        Me.cb선택코드 = New System.Windows.Forms.ComboBox()
        Me.lb종료일시 = New System.Windows.Forms.Label()
        Me.lb시작일시 = New System.Windows.Forms.Label()
        Me.lb종료분 = New System.Windows.Forms.Label()
        Me.lb종료시 = New System.Windows.Forms.Label()
        Me.cb종료분 = New System.Windows.Forms.ComboBox()
        Me.cb종료시 = New System.Windows.Forms.ComboBox()
        Me.lb시작분 = New System.Windows.Forms.Label()
        Me.lb시작시 = New System.Windows.Forms.Label()
        Me.cb시작분 = New System.Windows.Forms.ComboBox()
        Me.cb시작시 = New System.Windows.Forms.ComboBox()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.bt삭제 = New System.Windows.Forms.Button()
        Me.fp1 = New FarPoint.Win.Spread.FpSpread()
        Me.fp1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rd메인
        '
        Me.rd메인.AutoSize = True
        Me.rd메인.Checked = True
        Me.rd메인.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd메인.ForeColor = System.Drawing.Color.Blue
        Me.rd메인.Location = New System.Drawing.Point(790, 48)
        Me.rd메인.Name = "rd메인"
        Me.rd메인.Size = New System.Drawing.Size(57, 19)
        Me.rd메인.TabIndex = 190
        Me.rd메인.TabStop = True
        Me.rd메인.Text = "일정표"
        Me.rd메인.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(3, 5)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(160, 35)
        Me.Button7.TabIndex = 9
        Me.Button7.Text = "공지/일정"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt새로고침.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt새로고침.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt새로고침.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt새로고침.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt새로고침.ForeColor = System.Drawing.Color.White
        Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
        Me.bt새로고침.Location = New System.Drawing.Point(882, 0)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(24, 46)
        Me.bt새로고침.TabIndex = 164
        Me.bt새로고침.TabStop = False
        Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt새로고침.UseVisualStyleBackColor = False
        '
        'rd공지
        '
        Me.rd공지.AutoSize = True
        Me.rd공지.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd공지.Location = New System.Drawing.Point(858, 48)
        Me.rd공지.Name = "rd공지"
        Me.rd공지.Size = New System.Drawing.Size(57, 19)
        Me.rd공지.TabIndex = 189
        Me.rd공지.Text = "공지"
        Me.rd공지.UseVisualStyleBackColor = True
        '
        'dt0
        '
        Me.dt0.CalendarFont = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt0.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt0.CustomFormat = "yyyy-MM-dd"
        Me.dt0.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt0.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt0.Location = New System.Drawing.Point(26, 47)
        Me.dt0.Name = "dt0"
        Me.dt0.Size = New System.Drawing.Size(207, 25)
        Me.dt0.TabIndex = 185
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
        Me.bt전월.Location = New System.Drawing.Point(3, 47)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(21, 26)
        Me.bt전월.TabIndex = 186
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
        Me.bt오늘.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt오늘.Location = New System.Drawing.Point(275, 47)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(59, 25)
        Me.bt오늘.TabIndex = 188
        Me.bt오늘.TabStop = False
        Me.bt오늘.Text = "오늘"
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
        Me.bt다음달.Location = New System.Drawing.Point(236, 47)
        Me.bt다음달.Name = "bt다음달"
        Me.bt다음달.Size = New System.Drawing.Size(21, 26)
        Me.bt다음달.TabIndex = 187
        Me.bt다음달.UseVisualStyleBackColor = False
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Fp.BackColor = System.Drawing.Color.Transparent
        Me.Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp.Location = New System.Drawing.Point(0, 0)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(914, 445)
        Me.Fp.TabIndex = 0
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance2
        Me.Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "일정"
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.ColumnCount = 14
        Me.FpS.RowCount = 12
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.Cells.Get(0, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.FpS.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(0, 2).ParseFormatString = "D"
        Me.FpS.Cells.Get(0, 2).Value = 1
        Me.FpS.Cells.Get(2, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.FpS.Cells.Get(2, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(2, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(2, 2).ParseFormatString = "D"
        Me.FpS.Cells.Get(2, 2).Value = 2
        Me.FpS.Cells.Get(4, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.FpS.Cells.Get(4, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(4, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(4, 2).ParseFormatString = "D"
        Me.FpS.Cells.Get(4, 2).Value = 3
        Me.FpS.Cells.Get(6, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.FpS.Cells.Get(6, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(6, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(6, 2).ParseFormatString = "D"
        Me.FpS.Cells.Get(6, 2).Value = 4
        Me.FpS.Cells.Get(8, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.FpS.Cells.Get(8, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(8, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(8, 2).ParseFormatString = "D"
        Me.FpS.Cells.Get(8, 2).Value = 5
        Me.FpS.Cells.Get(10, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.FpS.Cells.Get(10, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(10, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(10, 2).ParseFormatString = "D"
        Me.FpS.Cells.Get(10, 2).Value = 6
        Me.FpS.ColumnHeader.Cells.Get(0, 0).Value = "일요일"
        Me.FpS.ColumnHeader.Cells.Get(0, 2).Value = "월요일"
        Me.FpS.ColumnHeader.Cells.Get(0, 4).Value = "화요일"
        Me.FpS.ColumnHeader.Cells.Get(0, 6).Value = "수요일"
        Me.FpS.ColumnHeader.Cells.Get(0, 8).Value = "목요일"
        Me.FpS.ColumnHeader.Cells.Get(0, 10).Value = "금요일"
        Me.FpS.ColumnHeader.Cells.Get(0, 12).Value = "토요일"
        Me.FpS.Columns.Get(0).Label = "일요일"
        Me.FpS.Columns.Get(0).Width = 65.0!
        Me.FpS.Columns.Get(1).Width = 65.0!
        Me.FpS.Columns.Get(2).Label = "월요일"
        Me.FpS.Columns.Get(2).Width = 65.0!
        Me.FpS.Columns.Get(3).Width = 65.0!
        Me.FpS.Columns.Get(4).Label = "화요일"
        Me.FpS.Columns.Get(4).Width = 65.0!
        Me.FpS.Columns.Get(5).Width = 65.0!
        Me.FpS.Columns.Get(6).Label = "수요일"
        Me.FpS.Columns.Get(6).Width = 65.0!
        Me.FpS.Columns.Get(7).Width = 65.0!
        Me.FpS.Columns.Get(8).Label = "목요일"
        Me.FpS.Columns.Get(8).Width = 65.0!
        Me.FpS.Columns.Get(9).Width = 65.0!
        Me.FpS.Columns.Get(10).Label = "금요일"
        Me.FpS.Columns.Get(10).Width = 65.0!
        Me.FpS.Columns.Get(11).Width = 65.0!
        Me.FpS.Columns.Get(12).Label = "토요일"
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Panel1.Controls.Add(Me.bt새로고침)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(918, 43)
        Me.Panel1.TabIndex = 184
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Fp)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(916, 443)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "전체일정"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.wb공지)
        Me.TabPage3.Controls.Add(Me.tb비고)
        Me.TabPage3.Controls.Add(Me.lb비고)
        Me.TabPage3.Controls.Add(Me.lb선택번호)
        Me.TabPage3.Controls.Add(Me.cb선택코드)
        Me.TabPage3.Controls.Add(Me.lb종료일시)
        Me.TabPage3.Controls.Add(Me.lb시작일시)
        Me.TabPage3.Controls.Add(Me.lb종료분)
        Me.TabPage3.Controls.Add(Me.lb종료시)
        Me.TabPage3.Controls.Add(Me.cb종료분)
        Me.TabPage3.Controls.Add(Me.cb종료시)
        Me.TabPage3.Controls.Add(Me.lb시작분)
        Me.TabPage3.Controls.Add(Me.lb시작시)
        Me.TabPage3.Controls.Add(Me.cb시작분)
        Me.TabPage3.Controls.Add(Me.cb시작시)
        Me.TabPage3.Controls.Add(Me.dt2)
        Me.TabPage3.Controls.Add(Me.dt1)
        Me.TabPage3.Controls.Add(Me.bt삭제)
        Me.TabPage3.Controls.Add(Me.fp1)
        Me.TabPage3.Controls.Add(Me.bt저장)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(916, 443)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "일정공지관리"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'wb공지
        '
        Me.wb공지.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.wb공지.Location = New System.Drawing.Point(4, 4)
        Me.wb공지.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb공지.Name = "wb공지"
        Me.wb공지.ScrollBarsEnabled = False
        Me.wb공지.Size = New System.Drawing.Size(400, 400)
        Me.wb공지.TabIndex = 208
        Me.wb공지.WebBrowserShortcutsEnabled = False
        '
        'tb비고
        '
        Me.tb비고.Location = New System.Drawing.Point(571, 10)
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Size = New System.Drawing.Size(209, 21)
        Me.tb비고.TabIndex = 207
        '
        'lb비고
        '
        Me.lb비고.AutoSize = True
        Me.lb비고.Location = New System.Drawing.Point(536, 15)
        Me.lb비고.Name = "lb비고"
        Me.lb비고.Size = New System.Drawing.Size(29, 12)
        Me.lb비고.TabIndex = 206
        Me.lb비고.Text = "비고"
        '
        'lb선택번호
        '
        Me.lb선택번호.AutoSize = True
        Me.lb선택번호.Location = New System.Drawing.Point(422, 16)
        Me.lb선택번호.Name = "lb선택번호"
        Me.lb선택번호.Size = New System.Drawing.Size(53, 12)
        Me.lb선택번호.TabIndex = 205
        Me.lb선택번호.Text = "선택번호"
        '
        'cb선택코드
        '
        Me.cb선택코드.Font = New System.Drawing.Font("Gulim", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cb선택코드.FormattingEnabled = True
        Me.cb선택코드.Location = New System.Drawing.Point(481, 9)
        Me.cb선택코드.Name = "cb선택코드"
        Me.cb선택코드.Size = New System.Drawing.Size(39, 24)
        Me.cb선택코드.TabIndex = 204
        '
        'lb종료일시
        '
        Me.lb종료일시.AutoSize = True
        Me.lb종료일시.Location = New System.Drawing.Point(422, 83)
        Me.lb종료일시.Name = "lb종료일시"
        Me.lb종료일시.Size = New System.Drawing.Size(53, 12)
        Me.lb종료일시.TabIndex = 203
        Me.lb종료일시.Text = "종료일시"
        '
        'lb시작일시
        '
        Me.lb시작일시.AutoSize = True
        Me.lb시작일시.Location = New System.Drawing.Point(422, 51)
        Me.lb시작일시.Name = "lb시작일시"
        Me.lb시작일시.Size = New System.Drawing.Size(53, 12)
        Me.lb시작일시.TabIndex = 202
        Me.lb시작일시.Text = "시작일시"
        '
        'lb종료분
        '
        Me.lb종료분.AutoSize = True
        Me.lb종료분.Location = New System.Drawing.Point(774, 83)
        Me.lb종료분.Name = "lb종료분"
        Me.lb종료분.Size = New System.Drawing.Size(17, 12)
        Me.lb종료분.TabIndex = 201
        Me.lb종료분.Text = "분"
        '
        'lb종료시
        '
        Me.lb종료시.AutoSize = True
        Me.lb종료시.Location = New System.Drawing.Point(698, 83)
        Me.lb종료시.Name = "lb종료시"
        Me.lb종료시.Size = New System.Drawing.Size(17, 12)
        Me.lb종료시.TabIndex = 200
        Me.lb종료시.Text = "시"
        '
        'cb종료분
        '
        Me.cb종료분.Font = New System.Drawing.Font("Gulim", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cb종료분.FormattingEnabled = True
        Me.cb종료분.Location = New System.Drawing.Point(719, 76)
        Me.cb종료분.Name = "cb종료분"
        Me.cb종료분.Size = New System.Drawing.Size(50, 24)
        Me.cb종료분.TabIndex = 199
        '
        'cb종료시
        '
        Me.cb종료시.Font = New System.Drawing.Font("Gulim", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cb종료시.FormattingEnabled = True
        Me.cb종료시.Location = New System.Drawing.Point(645, 76)
        Me.cb종료시.Name = "cb종료시"
        Me.cb종료시.Size = New System.Drawing.Size(50, 24)
        Me.cb종료시.TabIndex = 198
        '
        'lb시작분
        '
        Me.lb시작분.AutoSize = True
        Me.lb시작분.Location = New System.Drawing.Point(774, 51)
        Me.lb시작분.Name = "lb시작분"
        Me.lb시작분.Size = New System.Drawing.Size(17, 12)
        Me.lb시작분.TabIndex = 197
        Me.lb시작분.Text = "분"
        '
        'lb시작시
        '
        Me.lb시작시.AutoSize = True
        Me.lb시작시.Location = New System.Drawing.Point(698, 51)
        Me.lb시작시.Name = "lb시작시"
        Me.lb시작시.Size = New System.Drawing.Size(17, 12)
        Me.lb시작시.TabIndex = 196
        Me.lb시작시.Text = "시"
        '
        'cb시작분
        '
        Me.cb시작분.Font = New System.Drawing.Font("Gulim", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cb시작분.FormattingEnabled = True
        Me.cb시작분.Location = New System.Drawing.Point(719, 44)
        Me.cb시작분.Name = "cb시작분"
        Me.cb시작분.Size = New System.Drawing.Size(50, 24)
        Me.cb시작분.TabIndex = 195
        '
        'cb시작시
        '
        Me.cb시작시.Font = New System.Drawing.Font("Gulim", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cb시작시.FormattingEnabled = True
        Me.cb시작시.Location = New System.Drawing.Point(645, 44)
        Me.cb시작시.Name = "cb시작시"
        Me.cb시작시.Size = New System.Drawing.Size(50, 24)
        Me.cb시작시.TabIndex = 194
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy-MM-dd   "
        Me.dt2.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(481, 75)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 191
        Me.dt2.Value = New Date(2018, 10, 22, 0, 0, 0, 0)
        '
        'dt1
        '
        Me.dt1.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy-MM-dd   "
        Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(481, 43)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 190
        Me.dt1.Value = New Date(2018, 10, 22, 0, 0, 0, 0)
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt삭제.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt삭제.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt삭제.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt삭제.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt삭제.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt삭제.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt삭제.Location = New System.Drawing.Point(813, 71)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(99, 35)
        Me.bt삭제.TabIndex = 189
        Me.bt삭제.TabStop = False
        Me.bt삭제.Text = "삭제"
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'fp1
        '
        Me.fp1.AccessibleDescription = ""
        Me.fp1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fp1.BackColor = System.Drawing.SystemColors.Control
        Me.fp1.Location = New System.Drawing.Point(415, 113)
        Me.fp1.Name = "fp1"
        Me.fp1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp1_Sheet1})
        Me.fp1.Size = New System.Drawing.Size(497, 291)
        Me.fp1.TabIndex = 188
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp1.TextTipAppearance = TipAppearance1
        '
        'fp1_Sheet1
        '
        Me.fp1_Sheet1.Reset()
        Me.fp1_Sheet1.SheetName = "Sheet1"
        Me.fp1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fp1_Sheet1.AutoUpdateNotes = True
        Me.fp1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fp1_Sheet1.Columns.Get(0).Width = 61.0!
        Me.fp1_Sheet1.Columns.Get(1).Width = 66.0!
        Me.fp1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fp1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt저장.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt저장.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt저장.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt저장.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt저장.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt저장.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장.Location = New System.Drawing.Point(813, 4)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(99, 64)
        Me.bt저장.TabIndex = 181
        Me.bt저장.TabStop = False
        Me.bt저장.Text = "저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(-1, 82)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(924, 469)
        Me.TabControl1.TabIndex = 183
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'DrNoticeSchecdule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(918, 546)
        Me.Controls.Add(Me.rd메인)
        Me.Controls.Add(Me.rd공지)
        Me.Controls.Add(Me.dt0)
        Me.Controls.Add(Me.bt전월)
        Me.Controls.Add(Me.bt오늘)
        Me.Controls.Add(Me.bt다음달)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "DrNoticeSchecdule"
        Me.Text = "일정관리"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rd메인 As System.Windows.Forms.RadioButton
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents rd공지 As System.Windows.Forms.RadioButton
    Friend WithEvents dt0 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents bt다음달 As System.Windows.Forms.Button
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents fp1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb시작시 As System.Windows.Forms.ComboBox
    Friend WithEvents lb시작분 As System.Windows.Forms.Label
    Friend WithEvents lb시작시 As System.Windows.Forms.Label
    Friend WithEvents cb시작분 As System.Windows.Forms.ComboBox
    Friend WithEvents lb종료분 As System.Windows.Forms.Label
    Friend WithEvents lb종료시 As System.Windows.Forms.Label
    Friend WithEvents cb종료분 As System.Windows.Forms.ComboBox
    Friend WithEvents cb종료시 As System.Windows.Forms.ComboBox
    Friend WithEvents lb종료일시 As System.Windows.Forms.Label
    Friend WithEvents lb시작일시 As System.Windows.Forms.Label
    Friend WithEvents cb선택코드 As System.Windows.Forms.ComboBox
    Friend WithEvents lb선택번호 As System.Windows.Forms.Label
    Friend WithEvents tb비고 As System.Windows.Forms.TextBox
    Friend WithEvents lb비고 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents wb공지 As System.Windows.Forms.WebBrowser
End Class
