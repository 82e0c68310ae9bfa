Partial Class Schedule
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Schedule))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.FpMonth = New FarPoint.Win.Spread.FpSpread
        Me.FpMonthS = New FarPoint.Win.Spread.SheetView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.bt검색 = New System.Windows.Forms.Button
        Me.dt기간2 = New System.Windows.Forms.DateTimePicker
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.FpWeek = New FarPoint.Win.Spread.FpSpread
        Me.FpWeekS = New FarPoint.Win.Spread.SheetView
        Me.dt기간1 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Fp반복 = New FarPoint.Win.Spread.FpSpread
        Me.Fp반복S = New FarPoint.Win.Spread.SheetView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.cb휴일넘김 = New System.Windows.Forms.ComboBox
        Me.bt폰트 = New System.Windows.Forms.Button
        Me.dtEdit = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt종료 = New System.Windows.Forms.Button
        Me.tb비고 = New System.Windows.Forms.TextBox
        Me.bt저장 = New System.Windows.Forms.Button
        Me.FpDay = New FarPoint.Win.Spread.FpSpread
        Me.FpDayS = New FarPoint.Win.Spread.SheetView
        Me.bt수정 = New System.Windows.Forms.Button
        Me.cb시작시 = New System.Windows.Forms.ComboBox
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt추가 = New System.Windows.Forms.Button
        Me.cb시작분 = New System.Windows.Forms.ComboBox
        Me.cb알람 = New System.Windows.Forms.ComboBox
        Me.cb반복주기 = New System.Windows.Forms.ComboBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Web오늘 = New System.Windows.Forms.WebBrowser
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.ckID별 = New System.Windows.Forms.CheckBox
        Me.ck완료포함 = New System.Windows.Forms.CheckBox
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt다음달 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.ck공개only = New System.Windows.Forms.CheckBox
        Me.lb음력 = New System.Windows.Forms.Label
        Me.ck컬러표시 = New System.Windows.Forms.CheckBox
        Me.tm_5sec = New System.Windows.Forms.Timer(Me.components)
        Me.ck만기어음 = New System.Windows.Forms.CheckBox
        Me.ck주문관리 = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.bt연수원 = New System.Windows.Forms.Button
        Me.FontDlg = New System.Windows.Forms.FontDialog
        Me.bt메모장 = New System.Windows.Forms.Button
        Me.bt계산기 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.cb오늘 = New System.Windows.Forms.ComboBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ck가로인쇄 = New System.Windows.Forms.CheckBox
        Me.tm_500ms = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.FpMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpMonthS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.FpWeek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpWeekS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.Fp반복, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp반복S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.FpDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpDayS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(2, 92)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(882, 501)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FpMonth)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(874, 475)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "월간"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'FpMonth
        '
        Me.FpMonth.AccessibleDescription = "FpMonth, Sheet1, , 1,2"
        Me.FpMonth.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FpMonth.BackColor = System.Drawing.Color.Transparent
        Me.FpMonth.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpMonth.Location = New System.Drawing.Point(3, 3)
        Me.FpMonth.Name = "FpMonth"
        Me.FpMonth.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpMonthS})
        Me.FpMonth.Size = New System.Drawing.Size(868, 481)
        Me.FpMonth.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpMonth.TextTipAppearance = TipAppearance1
        Me.FpMonth.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'FpMonthS
        '
        Me.FpMonthS.Reset()
        Me.FpMonthS.SheetName = "Sheet1"
        Me.FpMonthS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpMonthS.ColumnCount = 7
        Me.FpMonthS.RowCount = 12
        Me.FpMonthS.AutoUpdateNotes = True
        Me.FpMonthS.Cells.Get(0, 0).Value = 1
        Me.FpMonthS.Cells.Get(0, 1).Value = 2
        Me.FpMonthS.ColumnHeader.Cells.Get(0, 0).Value = "일요일"
        Me.FpMonthS.ColumnHeader.Cells.Get(0, 1).Value = "월요일"
        Me.FpMonthS.ColumnHeader.Cells.Get(0, 2).Value = "화요일"
        Me.FpMonthS.ColumnHeader.Cells.Get(0, 3).Value = "수요일"
        Me.FpMonthS.ColumnHeader.Cells.Get(0, 4).Value = "목요일"
        Me.FpMonthS.ColumnHeader.Cells.Get(0, 5).Value = "금요일"
        Me.FpMonthS.ColumnHeader.Cells.Get(0, 6).Value = "토요일"
        Me.FpMonthS.Columns.Get(0).Label = "일요일"
        Me.FpMonthS.Columns.Get(0).Width = 123.0!
        Me.FpMonthS.Columns.Get(1).Label = "월요일"
        Me.FpMonthS.Columns.Get(1).Width = 123.0!
        Me.FpMonthS.Columns.Get(2).Label = "화요일"
        Me.FpMonthS.Columns.Get(2).Width = 123.0!
        Me.FpMonthS.Columns.Get(3).Label = "수요일"
        Me.FpMonthS.Columns.Get(3).Width = 123.0!
        Me.FpMonthS.Columns.Get(4).Label = "목요일"
        Me.FpMonthS.Columns.Get(4).Width = 123.0!
        Me.FpMonthS.Columns.Get(5).Label = "금요일"
        Me.FpMonthS.Columns.Get(5).Width = 123.0!
        Me.FpMonthS.Columns.Get(6).Label = "토요일"
        Me.FpMonthS.Columns.Get(6).Width = 123.0!
        Me.FpMonthS.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.FpMonthS.RowHeader.Columns.Default.Resizable = False
        Me.FpMonthS.RowHeader.Visible = False
        Me.FpMonthS.Rows.Get(0).BackColor = System.Drawing.Color.PaleTurquoise
        Me.FpMonthS.Rows.Get(1).Height = 99.0!
        Me.FpMonthS.Rows.Get(2).BackColor = System.Drawing.Color.PaleTurquoise
        Me.FpMonthS.Rows.Get(3).Height = 99.0!
        Me.FpMonthS.Rows.Get(4).BackColor = System.Drawing.Color.PaleTurquoise
        Me.FpMonthS.Rows.Get(5).Height = 99.0!
        Me.FpMonthS.Rows.Get(6).BackColor = System.Drawing.Color.PaleTurquoise
        Me.FpMonthS.Rows.Get(7).Height = 99.0!
        Me.FpMonthS.Rows.Get(8).BackColor = System.Drawing.Color.PaleTurquoise
        Me.FpMonthS.Rows.Get(9).Height = 99.0!
        Me.FpMonthS.Rows.Get(10).BackColor = System.Drawing.Color.PaleTurquoise
        Me.FpMonthS.Rows.Get(11).Height = 99.0!
        Me.FpMonthS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.FpMonthS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.bt검색)
        Me.TabPage2.Controls.Add(Me.dt기간2)
        Me.TabPage2.Controls.Add(Me.tb검색)
        Me.TabPage2.Controls.Add(Me.FpWeek)
        Me.TabPage2.Controls.Add(Me.dt기간1)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(874, 475)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "주간"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(287, 2)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(73, 24)
        Me.bt검색.TabIndex = 176
        Me.bt검색.Text = "검색"
        Me.ToolTip1.SetToolTip(Me.bt검색, "enter")
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'dt기간2
        '
        Me.dt기간2.CustomFormat = "yyyy년  M월  d일"
        Me.dt기간2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt기간2.Location = New System.Drawing.Point(108, 3)
        Me.dt기간2.Name = "dt기간2"
        Me.dt기간2.Size = New System.Drawing.Size(93, 21)
        Me.dt기간2.TabIndex = 102
        '
        'tb검색
        '
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(206, 3)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(78, 21)
        Me.tb검색.TabIndex = 175
        '
        'FpWeek
        '
        Me.FpWeek.AccessibleDescription = "FpWeek, Sheet1, , 1,2"
        Me.FpWeek.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FpWeek.BackColor = System.Drawing.Color.Transparent
        Me.FpWeek.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpWeek.Location = New System.Drawing.Point(3, 28)
        Me.FpWeek.Name = "FpWeek"
        Me.FpWeek.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpWeekS})
        Me.FpWeek.Size = New System.Drawing.Size(871, 447)
        Me.FpWeek.TabIndex = 100
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpWeek.TextTipAppearance = TipAppearance2
        '
        'FpWeekS
        '
        Me.FpWeekS.Reset()
        Me.FpWeekS.SheetName = "Sheet1"
        Me.FpWeekS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpWeekS.ColumnCount = 2
        Me.FpWeekS.RowCount = 42
        Me.FpWeekS.AutoUpdateNotes = True
        Me.FpWeekS.ColumnHeader.Cells.Get(0, 0).Value = "날짜"
        Me.FpWeekS.ColumnHeader.Cells.Get(0, 1).Value = "내용"
        Me.FpWeekS.Columns.Get(0).Label = "날짜"
        Me.FpWeekS.Columns.Get(0).Width = 100.0!
        Me.FpWeekS.Columns.Get(1).Label = "내용"
        Me.FpWeekS.Columns.Get(1).Width = 504.0!
        Me.FpWeekS.RowHeader.Columns.Default.Resizable = False
        Me.FpWeekS.RowHeader.Visible = False
        Me.FpWeekS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'dt기간1
        '
        Me.dt기간1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt기간1.CustomFormat = "yyyy년  M월  d일"
        Me.dt기간1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt기간1.Location = New System.Drawing.Point(3, 3)
        Me.dt기간1.Name = "dt기간1"
        Me.dt기간1.Size = New System.Drawing.Size(93, 21)
        Me.dt기간1.TabIndex = 101
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(92, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 104
        Me.Label3.Text = "~"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Fp반복)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(874, 475)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "반복리스트"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Fp반복
        '
        Me.Fp반복.AccessibleDescription = "Fp반복, Sheet1, , 1,2"
        Me.Fp반복.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp반복.BackColor = System.Drawing.Color.Transparent
        Me.Fp반복.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp반복.Location = New System.Drawing.Point(0, 3)
        Me.Fp반복.Name = "Fp반복"
        Me.Fp반복.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp반복S})
        Me.Fp반복.Size = New System.Drawing.Size(874, 472)
        Me.Fp반복.TabIndex = 102
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp반복.TextTipAppearance = TipAppearance3
        '
        'Fp반복S
        '
        Me.Fp반복S.Reset()
        Me.Fp반복S.SheetName = "Sheet1"
        Me.Fp반복S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp반복S.ColumnCount = 9
        Me.Fp반복S.RowCount = 1
        Me.Fp반복S.AutoUpdateNotes = True
        Me.Fp반복S.Cells.Get(0, 0).Value = 12.25
        Me.Fp반복S.Cells.Get(0, 1).Value = New Date(2009, 5, 28, 12, 0, 0, 0)
        Me.Fp반복S.ColumnHeader.Cells.Get(0, 0).Value = "반복날짜"
        Me.Fp반복S.ColumnHeader.Cells.Get(0, 1).Value = "기간(일)"
        Me.Fp반복S.ColumnHeader.Cells.Get(0, 2).Value = "매년"
        Me.Fp반복S.ColumnHeader.Cells.Get(0, 3).Value = "매월"
        Me.Fp반복S.ColumnHeader.Cells.Get(0, 4).Value = "매주"
        Me.Fp반복S.ColumnHeader.Cells.Get(0, 5).Value = "시작일시"
        Me.Fp반복S.ColumnHeader.Cells.Get(0, 6).Value = "알람"
        Me.Fp반복S.ColumnHeader.Cells.Get(0, 7).Value = "종료일시"
        Me.Fp반복S.ColumnHeader.Cells.Get(0, 8).Value = "업무내용"
        Me.Fp반복S.Columns.Get(0).Label = "반복날짜"
        Me.Fp반복S.Columns.Get(0).Width = 66.0!
        Me.Fp반복S.Columns.Get(1).Label = "기간(일)"
        Me.Fp반복S.Columns.Get(1).Width = 37.0!
        Me.Fp반복S.Columns.Get(2).Label = "매년"
        Me.Fp반복S.Columns.Get(2).Width = 31.0!
        Me.Fp반복S.Columns.Get(3).Label = "매월"
        Me.Fp반복S.Columns.Get(3).Width = 31.0!
        Me.Fp반복S.Columns.Get(4).Label = "매주"
        Me.Fp반복S.Columns.Get(4).Width = 33.0!
        Me.Fp반복S.Columns.Get(5).Label = "시작일시"
        Me.Fp반복S.Columns.Get(5).Width = 56.0!
        Me.Fp반복S.Columns.Get(6).Label = "알람"
        Me.Fp반복S.Columns.Get(6).Width = 31.0!
        Me.Fp반복S.Columns.Get(7).Label = "종료일시"
        Me.Fp반복S.Columns.Get(7).Width = 56.0!
        Me.Fp반복S.Columns.Get(8).Label = "업무내용"
        Me.Fp반복S.Columns.Get(8).Width = 636.0!
        Me.Fp반복S.RowHeader.Columns.Default.Resizable = False
        Me.Fp반복S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.cb휴일넘김)
        Me.TabPage3.Controls.Add(Me.bt폰트)
        Me.TabPage3.Controls.Add(Me.dtEdit)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.bt종료)
        Me.TabPage3.Controls.Add(Me.tb비고)
        Me.TabPage3.Controls.Add(Me.bt저장)
        Me.TabPage3.Controls.Add(Me.FpDay)
        Me.TabPage3.Controls.Add(Me.bt수정)
        Me.TabPage3.Controls.Add(Me.cb시작시)
        Me.TabPage3.Controls.Add(Me.bt삭제)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.bt추가)
        Me.TabPage3.Controls.Add(Me.cb시작분)
        Me.TabPage3.Controls.Add(Me.cb알람)
        Me.TabPage3.Controls.Add(Me.cb반복주기)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(874, 475)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "일간"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cb휴일넘김
        '
        Me.cb휴일넘김.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb휴일넘김.FormattingEnabled = True
        Me.cb휴일넘김.Items.AddRange(New Object() {"다시간답", "토요일로", "일요일로"})
        Me.cb휴일넘김.Location = New System.Drawing.Point(294, 47)
        Me.cb휴일넘김.MaxDropDownItems = 50
        Me.cb휴일넘김.Name = "cb휴일넘김"
        Me.cb휴일넘김.Size = New System.Drawing.Size(72, 20)
        Me.cb휴일넘김.TabIndex = 108
        Me.ToolTip1.SetToolTip(Me.cb휴일넘김, "휴일날짜 영향받지않고 다시 날짜설정하기,토요일로,일요일로 이동")
        '
        'bt폰트
        '
        Me.bt폰트.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt폰트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt폰트.Location = New System.Drawing.Point(722, 41)
        Me.bt폰트.Name = "bt폰트"
        Me.bt폰트.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt폰트.Size = New System.Drawing.Size(50, 24)
        Me.bt폰트.TabIndex = 107
        Me.bt폰트.Text = "폰트"
        Me.ToolTip1.SetToolTip(Me.bt폰트, "E")
        '
        'dtEdit
        '
        Me.dtEdit.CustomFormat = "yyyy년  MM월  dd일 - (dddd)"
        Me.dtEdit.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEdit.Location = New System.Drawing.Point(6, 12)
        Me.dtEdit.Name = "dtEdit"
        Me.dtEdit.Size = New System.Drawing.Size(125, 21)
        Me.dtEdit.TabIndex = 106
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(266, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 105
        Me.Label2.Text = "시  분"
        '
        'bt종료
        '
        Me.bt종료.Location = New System.Drawing.Point(233, 40)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(57, 23)
        Me.bt종료.TabIndex = 104
        Me.bt종료.Text = "종료"
        Me.bt종료.UseVisualStyleBackColor = True
        '
        'tb비고
        '
        Me.tb비고.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb비고.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb비고.Location = New System.Drawing.Point(372, 4)
        Me.tb비고.Multiline = True
        Me.tb비고.Name = "tb비고"
        Me.tb비고.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb비고.Size = New System.Drawing.Size(348, 60)
        Me.tb비고.TabIndex = 103
        '
        'bt저장
        '
        Me.bt저장.Location = New System.Drawing.Point(176, 40)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(57, 23)
        Me.bt저장.TabIndex = 102
        Me.bt저장.Text = "저장"
        Me.bt저장.UseVisualStyleBackColor = True
        '
        'FpDay
        '
        Me.FpDay.AccessibleDescription = "FpDay, Sheet1, , 1,2"
        Me.FpDay.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FpDay.BackColor = System.Drawing.Color.Transparent
        Me.FpDay.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpDay.Location = New System.Drawing.Point(0, 69)
        Me.FpDay.Name = "FpDay"
        Me.FpDay.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpDayS})
        Me.FpDay.Size = New System.Drawing.Size(874, 406)
        Me.FpDay.TabIndex = 101
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpDay.TextTipAppearance = TipAppearance4
        '
        'FpDayS
        '
        Me.FpDayS.Reset()
        Me.FpDayS.SheetName = "Sheet1"
        Me.FpDayS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpDayS.ColumnCount = 14
        Me.FpDayS.RowCount = 1
        Me.FpDayS.AutoUpdateNotes = True
        Me.FpDayS.Cells.Get(0, 0).ParseFormatString = "'"
        Me.FpDayS.Cells.Get(0, 0).Value = 10
        Me.FpDayS.Cells.Get(0, 1).ParseFormatString = "00"
        Me.FpDayS.Cells.Get(0, 1).Value = 10
        Me.FpDayS.ColumnHeader.Cells.Get(0, 0).Value = "반복Id"
        Me.FpDayS.ColumnHeader.Cells.Get(0, 1).Value = "삭"
        Me.FpDayS.ColumnHeader.Cells.Get(0, 2).Value = "완"
        Me.FpDayS.ColumnHeader.Cells.Get(0, 3).Value = "공"
        Me.FpDayS.ColumnHeader.Cells.Get(0, 4).Value = "알람"
        Me.FpDayS.ColumnHeader.Cells.Get(0, 5).Value = "시작일시"
        Me.FpDayS.ColumnHeader.Cells.Get(0, 6).Value = "기간"
        Me.FpDayS.ColumnHeader.Cells.Get(0, 7).Value = "주중"
        Me.FpDayS.ColumnHeader.Cells.Get(0, 8).Value = "종료일시"
        Me.FpDayS.ColumnHeader.Cells.Get(0, 9).Value = "업무내용"
        Me.FpDayS.ColumnHeader.Cells.Get(0, 10).Value = "주기일수"
        Me.FpDayS.ColumnHeader.Cells.Get(0, 11).Value = "결재 일자"
        Me.FpDayS.ColumnHeader.Cells.Get(0, 12).Value = "결재날까지(0=결재완료)"
        Me.FpDayS.Columns.Get(0).Font = New System.Drawing.Font("돋움체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpDayS.Columns.Get(0).Label = "반복Id"
        Me.FpDayS.Columns.Get(0).Width = 38.0!
        Me.FpDayS.Columns.Get(1).Label = "삭"
        Me.FpDayS.Columns.Get(1).Width = 29.0!
        Me.FpDayS.Columns.Get(2).Label = "완"
        Me.FpDayS.Columns.Get(2).Width = 31.0!
        Me.FpDayS.Columns.Get(3).Label = "공"
        Me.FpDayS.Columns.Get(3).Width = 31.0!
        Me.FpDayS.Columns.Get(4).Label = "알람"
        Me.FpDayS.Columns.Get(4).Width = 33.0!
        Me.FpDayS.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.FpDayS.Columns.Get(5).Label = "시작일시"
        Me.FpDayS.Columns.Get(5).Width = 56.0!
        Me.FpDayS.Columns.Get(6).Label = "기간"
        Me.FpDayS.Columns.Get(6).Width = 31.0!
        Me.FpDayS.Columns.Get(7).Label = "주중"
        Me.FpDayS.Columns.Get(7).Width = 40.0!
        Me.FpDayS.Columns.Get(8).Label = "종료일시"
        Me.FpDayS.Columns.Get(8).Width = 56.0!
        Me.FpDayS.Columns.Get(9).Label = "업무내용"
        Me.FpDayS.Columns.Get(9).Width = 636.0!
        Me.FpDayS.Columns.Get(10).Label = "주기일수"
        Me.FpDayS.Columns.Get(10).Width = 74.0!
        Me.FpDayS.Columns.Get(11).Label = "결재 일자"
        Me.FpDayS.Columns.Get(11).Width = 66.0!
        Me.FpDayS.RowHeader.Columns.Default.Resizable = False
        Me.FpDayS.RowHeader.Visible = False
        Me.FpDayS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt수정
        '
        Me.bt수정.Location = New System.Drawing.Point(62, 40)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(57, 23)
        Me.bt수정.TabIndex = 63
        Me.bt수정.Text = "수정"
        Me.bt수정.UseVisualStyleBackColor = True
        '
        'cb시작시
        '
        Me.cb시작시.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb시작시.FormattingEnabled = True
        Me.cb시작시.Location = New System.Drawing.Point(148, 13)
        Me.cb시작시.MaxDropDownItems = 50
        Me.cb시작시.Name = "cb시작시"
        Me.cb시작시.Size = New System.Drawing.Size(50, 20)
        Me.cb시작시.TabIndex = 53
        '
        'bt삭제
        '
        Me.bt삭제.Location = New System.Drawing.Point(119, 40)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(57, 23)
        Me.bt삭제.TabIndex = 62
        Me.bt삭제.Text = "삭제"
        Me.bt삭제.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(199, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "시  분"
        '
        'bt추가
        '
        Me.bt추가.ForeColor = System.Drawing.Color.Red
        Me.bt추가.Location = New System.Drawing.Point(5, 40)
        Me.bt추가.Name = "bt추가"
        Me.bt추가.Size = New System.Drawing.Size(57, 23)
        Me.bt추가.TabIndex = 61
        Me.bt추가.Text = "추가"
        Me.bt추가.UseVisualStyleBackColor = True
        '
        'cb시작분
        '
        Me.cb시작분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb시작분.FormattingEnabled = True
        Me.cb시작분.Location = New System.Drawing.Point(220, 13)
        Me.cb시작분.MaxDropDownItems = 50
        Me.cb시작분.Name = "cb시작분"
        Me.cb시작분.Size = New System.Drawing.Size(45, 20)
        Me.cb시작분.TabIndex = 55
        '
        'cb알람
        '
        Me.cb알람.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb알람.FormattingEnabled = True
        Me.cb알람.Items.AddRange(New Object() {"0 없음", "10 하루전", "4 3일전", "5 1주일전", "6 한달전", "7 1년전", "2 1시간전", "3 하루전(5알람)", "8 10분전"})
        Me.cb알람.Location = New System.Drawing.Point(294, 25)
        Me.cb알람.MaxDropDownItems = 50
        Me.cb알람.Name = "cb알람"
        Me.cb알람.Size = New System.Drawing.Size(72, 20)
        Me.cb알람.TabIndex = 60
        '
        'cb반복주기
        '
        Me.cb반복주기.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb반복주기.FormattingEnabled = True
        Me.cb반복주기.Items.AddRange(New Object() {"반복안함", "매일", "매주", "매월", "매년", "매일(주중)", "매일(수 ㅡ 일)", "매일(금 ㅡ 일)", "매일(토 ㅡ 일)", "매주(월,수,금)", "매주(화,목)", "매주(금,토)"})
        Me.cb반복주기.Location = New System.Drawing.Point(294, 3)
        Me.cb반복주기.MaxDropDownItems = 50
        Me.cb반복주기.Name = "cb반복주기"
        Me.cb반복주기.Size = New System.Drawing.Size(72, 20)
        Me.cb반복주기.TabIndex = 59
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Web오늘)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(874, 475)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "세부조건"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Web오늘
        '
        Me.Web오늘.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Web오늘.Location = New System.Drawing.Point(0, 0)
        Me.Web오늘.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web오늘.Name = "Web오늘"
        Me.Web오늘.Size = New System.Drawing.Size(874, 475)
        Me.Web오늘.TabIndex = 0
        '
        'dt1
        '
        Me.dt1.CalendarFont = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy년  M월  d일 - (dddd)"
        Me.dt1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(36, 12)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(207, 25)
        Me.dt1.TabIndex = 52
        '
        'ckID별
        '
        Me.ckID별.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckID별.AutoSize = True
        Me.ckID별.Checked = True
        Me.ckID별.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckID별.Location = New System.Drawing.Point(570, 7)
        Me.ckID별.Name = "ckID별"
        Me.ckID별.Size = New System.Drawing.Size(60, 16)
        Me.ckID별.TabIndex = 64
        Me.ckID별.Text = "ID내용"
        Me.ckID별.UseVisualStyleBackColor = True
        '
        'ck완료포함
        '
        Me.ck완료포함.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck완료포함.AutoSize = True
        Me.ck완료포함.Location = New System.Drawing.Point(570, 27)
        Me.ck완료포함.Name = "ck완료포함"
        Me.ck완료포함.Size = New System.Drawing.Size(72, 16)
        Me.ck완료포함.TabIndex = 65
        Me.ck완료포함.Text = "완료포함"
        Me.ck완료포함.UseVisualStyleBackColor = True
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
        Me.bt전월.Location = New System.Drawing.Point(13, 12)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(21, 26)
        Me.bt전월.TabIndex = 161
        Me.ToolTip1.SetToolTip(Me.bt전월, "shift + n")
        Me.bt전월.UseVisualStyleBackColor = False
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
        Me.bt다음달.Location = New System.Drawing.Point(246, 12)
        Me.bt다음달.Name = "bt다음달"
        Me.bt다음달.Size = New System.Drawing.Size(21, 26)
        Me.bt다음달.TabIndex = 162
        Me.ToolTip1.SetToolTip(Me.bt다음달, "shift + m")
        Me.bt다음달.UseVisualStyleBackColor = False
        '
        'bt오늘
        '
        Me.bt오늘.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt오늘.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt오늘.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt오늘.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt오늘.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt오늘.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt오늘.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt오늘.Location = New System.Drawing.Point(285, 12)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(59, 25)
        Me.bt오늘.TabIndex = 164
        Me.bt오늘.TabStop = False
        Me.bt오늘.Text = "이동하기"
        Me.ToolTip1.SetToolTip(Me.bt오늘, "shift + c")
        Me.bt오늘.UseVisualStyleBackColor = False
        '
        'ck공개only
        '
        Me.ck공개only.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck공개only.AutoSize = True
        Me.ck공개only.Location = New System.Drawing.Point(648, 7)
        Me.ck공개only.Name = "ck공개only"
        Me.ck공개only.Size = New System.Drawing.Size(72, 16)
        Me.ck공개only.TabIndex = 166
        Me.ck공개only.Text = "공개일정"
        Me.ck공개only.UseVisualStyleBackColor = True
        '
        'lb음력
        '
        Me.lb음력.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb음력.ForeColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.lb음력.Location = New System.Drawing.Point(359, 16)
        Me.lb음력.Name = "lb음력"
        Me.lb음력.Size = New System.Drawing.Size(83, 22)
        Me.lb음력.TabIndex = 171
        Me.lb음력.Text = "음력 0월0일"
        Me.lb음력.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ck컬러표시
        '
        Me.ck컬러표시.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck컬러표시.AutoSize = True
        Me.ck컬러표시.ForeColor = System.Drawing.Color.Black
        Me.ck컬러표시.Location = New System.Drawing.Point(648, 27)
        Me.ck컬러표시.Name = "ck컬러표시"
        Me.ck컬러표시.Size = New System.Drawing.Size(72, 16)
        Me.ck컬러표시.TabIndex = 172
        Me.ck컬러표시.Text = "컬러표시"
        Me.ck컬러표시.UseVisualStyleBackColor = True
        '
        'tm_5sec
        '
        Me.tm_5sec.Enabled = True
        Me.tm_5sec.Interval = 5000
        '
        'ck만기어음
        '
        Me.ck만기어음.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck만기어음.AutoSize = True
        Me.ck만기어음.Location = New System.Drawing.Point(726, 7)
        Me.ck만기어음.Name = "ck만기어음"
        Me.ck만기어음.Size = New System.Drawing.Size(72, 16)
        Me.ck만기어음.TabIndex = 173
        Me.ck만기어음.Text = "만기어음"
        Me.ck만기어음.UseVisualStyleBackColor = True
        '
        'ck주문관리
        '
        Me.ck주문관리.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck주문관리.AutoSize = True
        Me.ck주문관리.Location = New System.Drawing.Point(726, 27)
        Me.ck주문관리.Name = "ck주문관리"
        Me.ck주문관리.Size = New System.Drawing.Size(72, 16)
        Me.ck주문관리.TabIndex = 174
        Me.ck주문관리.Text = "주문관리"
        Me.ck주문관리.UseVisualStyleBackColor = True
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt새로고침.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt새로고침.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt새로고침.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt새로고침.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt새로고침.ForeColor = System.Drawing.Color.White
        Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
        Me.bt새로고침.Location = New System.Drawing.Point(736, -1)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(24, 46)
        Me.bt새로고침.TabIndex = 163
        Me.bt새로고침.TabStop = False
        Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.bt새로고침, "새로고침대신에 테이터 변경 되면 스스로 새로고침됨")
        Me.bt새로고침.UseVisualStyleBackColor = False
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt도움말.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt도움말.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt도움말.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt도움말.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt도움말.ForeColor = System.Drawing.Color.White
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.Location = New System.Drawing.Point(696, 0)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(25, 46)
        Me.bt도움말.TabIndex = 160
        Me.bt도움말.TabStop = False
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.bt도움말, "도움말")
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'bt연수원
        '
        Me.bt연수원.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt연수원.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt연수원.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt연수원.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt연수원.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt연수원.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt연수원.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt연수원.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt연수원.Location = New System.Drawing.Point(489, 12)
        Me.bt연수원.Name = "bt연수원"
        Me.bt연수원.Size = New System.Drawing.Size(59, 25)
        Me.bt연수원.TabIndex = 175
        Me.bt연수원.TabStop = False
        Me.bt연수원.Text = "연수원"
        Me.ToolTip1.SetToolTip(Me.bt연수원, "이동하기")
        Me.bt연수원.UseVisualStyleBackColor = False
        Me.bt연수원.Visible = False
        '
        'bt메모장
        '
        Me.bt메모장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt메모장.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt메모장.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt메모장.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt메모장.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt메모장.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt메모장.ForeColor = System.Drawing.Color.White
        Me.bt메모장.Image = CType(resources.GetObject("bt메모장.Image"), System.Drawing.Image)
        Me.bt메모장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt메모장.Location = New System.Drawing.Point(536, -1)
        Me.bt메모장.Name = "bt메모장"
        Me.bt메모장.Size = New System.Drawing.Size(84, 46)
        Me.bt메모장.TabIndex = 168
        Me.bt메모장.TabStop = False
        Me.bt메모장.Text = "메모장"
        Me.bt메모장.UseVisualStyleBackColor = False
        '
        'bt계산기
        '
        Me.bt계산기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt계산기.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt계산기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt계산기.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt계산기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt계산기.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt계산기.ForeColor = System.Drawing.Color.White
        Me.bt계산기.Image = CType(resources.GetObject("bt계산기.Image"), System.Drawing.Image)
        Me.bt계산기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt계산기.Location = New System.Drawing.Point(456, -1)
        Me.bt계산기.Name = "bt계산기"
        Me.bt계산기.Size = New System.Drawing.Size(78, 46)
        Me.bt계산기.TabIndex = 167
        Me.bt계산기.TabStop = False
        Me.bt계산기.Text = "계산기"
        Me.bt계산기.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt계산기.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt인쇄.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt인쇄.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt인쇄.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt인쇄.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt인쇄.ForeColor = System.Drawing.Color.White
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(622, -1)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(68, 46)
        Me.bt인쇄.TabIndex = 165
        Me.bt인쇄.TabStop = False
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'cb오늘
        '
        Me.cb오늘.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb오늘.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.cb오늘.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb오늘.ForeColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.cb오늘.FormattingEnabled = True
        Me.cb오늘.Location = New System.Drawing.Point(777, 12)
        Me.cb오늘.MaxDropDownItems = 50
        Me.cb오늘.Name = "cb오늘"
        Me.cb오늘.Size = New System.Drawing.Size(93, 20)
        Me.cb오늘.TabIndex = 170
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(3, 5)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(109, 35)
        Me.Button7.TabIndex = 9
        Me.Button7.Text = "일정관리"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Panel1.Controls.Add(Me.bt새로고침)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.cb오늘)
        Me.Panel1.Controls.Add(Me.bt도움말)
        Me.Panel1.Controls.Add(Me.bt인쇄)
        Me.Panel1.Controls.Add(Me.bt계산기)
        Me.Panel1.Controls.Add(Me.bt메모장)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(882, 43)
        Me.Panel1.TabIndex = 175
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Panel2.Controls.Add(Me.ck가로인쇄)
        Me.Panel2.Controls.Add(Me.bt연수원)
        Me.Panel2.Controls.Add(Me.dt1)
        Me.Panel2.Controls.Add(Me.bt전월)
        Me.Panel2.Controls.Add(Me.bt오늘)
        Me.Panel2.Controls.Add(Me.lb음력)
        Me.Panel2.Controls.Add(Me.ck주문관리)
        Me.Panel2.Controls.Add(Me.bt다음달)
        Me.Panel2.Controls.Add(Me.ck만기어음)
        Me.Panel2.Controls.Add(Me.ckID별)
        Me.Panel2.Controls.Add(Me.ck컬러표시)
        Me.Panel2.Controls.Add(Me.ck완료포함)
        Me.Panel2.Controls.Add(Me.ck공개only)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 43)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(882, 50)
        Me.Panel2.TabIndex = 176
        '
        'ck가로인쇄
        '
        Me.ck가로인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck가로인쇄.AutoSize = True
        Me.ck가로인쇄.Location = New System.Drawing.Point(804, 7)
        Me.ck가로인쇄.Name = "ck가로인쇄"
        Me.ck가로인쇄.Size = New System.Drawing.Size(72, 16)
        Me.ck가로인쇄.TabIndex = 176
        Me.ck가로인쇄.Text = "가로인쇄"
        Me.ck가로인쇄.UseVisualStyleBackColor = True
        '
        'tm_500ms
        '
        Me.tm_500ms.Enabled = True
        Me.tm_500ms.Interval = 500
        '
        'Schedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(882, 595)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "Schedule"
        Me.Text = "SCHEDULE"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.FpMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpMonthS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.FpWeek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpWeekS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.Fp반복, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp반복S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.FpDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpDayS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
