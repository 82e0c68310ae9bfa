Partial Class DeskLoginSelector
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeskLoginSelector))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CultureInfo1 As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ko-KR", False)
        Me.wb로그인 = New System.Windows.Forms.WebBrowser
        Me.bt전체저장 = New System.Windows.Forms.Button
        Me.gb메인화면 = New System.Windows.Forms.GroupBox
        Me.bt메인선택저장 = New System.Windows.Forms.Button
        Me.lb메인신규 = New System.Windows.Forms.Label
        Me.lb메인현재값 = New System.Windows.Forms.Label
        Me.lb메인현재 = New System.Windows.Forms.Label
        Me.cb메인화면 = New System.Windows.Forms.ComboBox
        Me.gb공지화면 = New System.Windows.Forms.GroupBox
        Me.bt공지선택저장 = New System.Windows.Forms.Button
        Me.lb공지신규 = New System.Windows.Forms.Label
        Me.lb공지현재값 = New System.Windows.Forms.Label
        Me.lb공지현재 = New System.Windows.Forms.Label
        Me.cb공지화면 = New System.Windows.Forms.ComboBox
        Me.bt현재화면 = New System.Windows.Forms.Button
        Me.gb베너화면 = New System.Windows.Forms.GroupBox
        Me.bt베너선택저장 = New System.Windows.Forms.Button
        Me.wb베너 = New System.Windows.Forms.WebBrowser
        Me.lb베너신규 = New System.Windows.Forms.Label
        Me.lb베너현재값 = New System.Windows.Forms.Label
        Me.lb베너현재 = New System.Windows.Forms.Label
        Me.cb베너화면 = New System.Windows.Forms.ComboBox
        Me.TabControl메인 = New System.Windows.Forms.TabControl
        Me.tp로그인관리 = New System.Windows.Forms.TabPage
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.tp예약관리 = New System.Windows.Forms.TabPage
        Me.rd베너 = New System.Windows.Forms.RadioButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.wb공지 = New System.Windows.Forms.WebBrowser
        Me.tb비고 = New System.Windows.Forms.TextBox
        Me.lb비고 = New System.Windows.Forms.Label
        Me.lb선택번호 = New System.Windows.Forms.Label
        Me.cb선택코드 = New System.Windows.Forms.ComboBox
        Me.lb종료일시 = New System.Windows.Forms.Label
        Me.lb시작일시 = New System.Windows.Forms.Label
        Me.lb종료분 = New System.Windows.Forms.Label
        Me.lb종료시 = New System.Windows.Forms.Label
        Me.cb종료분 = New System.Windows.Forms.ComboBox
        Me.cb종료시 = New System.Windows.Forms.ComboBox
        Me.lb시작분 = New System.Windows.Forms.Label
        Me.lb시작시 = New System.Windows.Forms.Label
        Me.cb시작분 = New System.Windows.Forms.ComboBox
        Me.cb시작시 = New System.Windows.Forms.ComboBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.fp1 = New FarPoint.Win.Spread.FpSpread
        Me.fp1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.bt저장 = New System.Windows.Forms.Button
        Me.rd메인 = New System.Windows.Forms.RadioButton
        Me.rd공지 = New System.Windows.Forms.RadioButton
        Me.dt0 = New System.Windows.Forms.DateTimePicker
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.bt다음달 = New System.Windows.Forms.Button
        Me.gb메인화면.SuspendLayout()
        Me.gb공지화면.SuspendLayout()
        Me.gb베너화면.SuspendLayout()
        Me.TabControl메인.SuspendLayout()
        Me.tp로그인관리.SuspendLayout()
        Me.tp예약관리.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'wb로그인
        '
        Me.wb로그인.Location = New System.Drawing.Point(6, 6)
        Me.wb로그인.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb로그인.Name = "wb로그인"
        Me.wb로그인.Size = New System.Drawing.Size(640, 540)
        Me.wb로그인.TabIndex = 0
        '
        'bt전체저장
        '
        Me.bt전체저장.Location = New System.Drawing.Point(750, 499)
        Me.bt전체저장.Name = "bt전체저장"
        Me.bt전체저장.Size = New System.Drawing.Size(75, 47)
        Me.bt전체저장.TabIndex = 2
        Me.bt전체저장.Text = "전체 저장"
        Me.bt전체저장.UseVisualStyleBackColor = True
        '
        'gb메인화면
        '
        Me.gb메인화면.Controls.Add(Me.bt메인선택저장)
        Me.gb메인화면.Controls.Add(Me.lb메인신규)
        Me.gb메인화면.Controls.Add(Me.lb메인현재값)
        Me.gb메인화면.Controls.Add(Me.lb메인현재)
        Me.gb메인화면.Controls.Add(Me.cb메인화면)
        Me.gb메인화면.Location = New System.Drawing.Point(669, 259)
        Me.gb메인화면.Name = "gb메인화면"
        Me.gb메인화면.Size = New System.Drawing.Size(268, 110)
        Me.gb메인화면.TabIndex = 4
        Me.gb메인화면.TabStop = False
        Me.gb메인화면.Text = "메인화면"
        '
        'bt메인선택저장
        '
        Me.bt메인선택저장.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt메인선택저장.Location = New System.Drawing.Point(6, 75)
        Me.bt메인선택저장.Name = "bt메인선택저장"
        Me.bt메인선택저장.Size = New System.Drawing.Size(256, 23)
        Me.bt메인선택저장.TabIndex = 4
        Me.bt메인선택저장.Text = "메인화면 선택 저장"
        Me.bt메인선택저장.UseVisualStyleBackColor = True
        '
        'lb메인신규
        '
        Me.lb메인신규.AutoSize = True
        Me.lb메인신규.Location = New System.Drawing.Point(7, 52)
        Me.lb메인신규.Name = "lb메인신규"
        Me.lb메인신규.Size = New System.Drawing.Size(53, 12)
        Me.lb메인신규.TabIndex = 3
        Me.lb메인신규.Text = "신규화면"
        '
        'lb메인현재값
        '
        Me.lb메인현재값.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb메인현재값.AutoEllipsis = True
        Me.lb메인현재값.Location = New System.Drawing.Point(205, 25)
        Me.lb메인현재값.Name = "lb메인현재값"
        Me.lb메인현재값.Size = New System.Drawing.Size(57, 12)
        Me.lb메인현재값.TabIndex = 2
        Me.lb메인현재값.Text = "Label11"
        Me.lb메인현재값.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb메인현재
        '
        Me.lb메인현재.AutoSize = True
        Me.lb메인현재.Location = New System.Drawing.Point(7, 25)
        Me.lb메인현재.Name = "lb메인현재"
        Me.lb메인현재.Size = New System.Drawing.Size(53, 12)
        Me.lb메인현재.TabIndex = 1
        Me.lb메인현재.Text = "현재화면"
        '
        'cb메인화면
        '
        Me.cb메인화면.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb메인화면.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb메인화면.FormattingEnabled = True
        Me.cb메인화면.Location = New System.Drawing.Point(205, 49)
        Me.cb메인화면.Name = "cb메인화면"
        Me.cb메인화면.Size = New System.Drawing.Size(57, 21)
        Me.cb메인화면.TabIndex = 0
        '
        'gb공지화면
        '
        Me.gb공지화면.Controls.Add(Me.bt공지선택저장)
        Me.gb공지화면.Controls.Add(Me.lb공지신규)
        Me.gb공지화면.Controls.Add(Me.lb공지현재값)
        Me.gb공지화면.Controls.Add(Me.lb공지현재)
        Me.gb공지화면.Controls.Add(Me.cb공지화면)
        Me.gb공지화면.Location = New System.Drawing.Point(669, 375)
        Me.gb공지화면.Name = "gb공지화면"
        Me.gb공지화면.Size = New System.Drawing.Size(268, 110)
        Me.gb공지화면.TabIndex = 5
        Me.gb공지화면.TabStop = False
        Me.gb공지화면.Text = "공지화면"
        '
        'bt공지선택저장
        '
        Me.bt공지선택저장.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt공지선택저장.Location = New System.Drawing.Point(6, 75)
        Me.bt공지선택저장.Name = "bt공지선택저장"
        Me.bt공지선택저장.Size = New System.Drawing.Size(256, 23)
        Me.bt공지선택저장.TabIndex = 4
        Me.bt공지선택저장.Text = "공지화면 선택 저장"
        Me.bt공지선택저장.UseVisualStyleBackColor = True
        '
        'lb공지신규
        '
        Me.lb공지신규.AutoSize = True
        Me.lb공지신규.Location = New System.Drawing.Point(7, 52)
        Me.lb공지신규.Name = "lb공지신규"
        Me.lb공지신규.Size = New System.Drawing.Size(53, 12)
        Me.lb공지신규.TabIndex = 3
        Me.lb공지신규.Text = "신규화면"
        '
        'lb공지현재값
        '
        Me.lb공지현재값.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb공지현재값.AutoEllipsis = True
        Me.lb공지현재값.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb공지현재값.Location = New System.Drawing.Point(205, 25)
        Me.lb공지현재값.Name = "lb공지현재값"
        Me.lb공지현재값.Size = New System.Drawing.Size(57, 12)
        Me.lb공지현재값.TabIndex = 2
        Me.lb공지현재값.Text = "Label11"
        Me.lb공지현재값.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb공지현재
        '
        Me.lb공지현재.AutoSize = True
        Me.lb공지현재.Location = New System.Drawing.Point(7, 25)
        Me.lb공지현재.Name = "lb공지현재"
        Me.lb공지현재.Size = New System.Drawing.Size(53, 12)
        Me.lb공지현재.TabIndex = 1
        Me.lb공지현재.Text = "현재화면"
        '
        'cb공지화면
        '
        Me.cb공지화면.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb공지화면.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb공지화면.FormattingEnabled = True
        Me.cb공지화면.Location = New System.Drawing.Point(205, 49)
        Me.cb공지화면.Name = "cb공지화면"
        Me.cb공지화면.Size = New System.Drawing.Size(57, 21)
        Me.cb공지화면.TabIndex = 0
        '
        'bt현재화면
        '
        Me.bt현재화면.Location = New System.Drawing.Point(669, 499)
        Me.bt현재화면.Name = "bt현재화면"
        Me.bt현재화면.Size = New System.Drawing.Size(75, 47)
        Me.bt현재화면.TabIndex = 6
        Me.bt현재화면.Text = "현재 화면"
        Me.bt현재화면.UseVisualStyleBackColor = True
        '
        'gb베너화면
        '
        Me.gb베너화면.Controls.Add(Me.bt베너선택저장)
        Me.gb베너화면.Controls.Add(Me.wb베너)
        Me.gb베너화면.Controls.Add(Me.lb베너신규)
        Me.gb베너화면.Controls.Add(Me.lb베너현재값)
        Me.gb베너화면.Controls.Add(Me.lb베너현재)
        Me.gb베너화면.Controls.Add(Me.cb베너화면)
        Me.gb베너화면.Location = New System.Drawing.Point(669, 30)
        Me.gb베너화면.Name = "gb베너화면"
        Me.gb베너화면.Size = New System.Drawing.Size(268, 198)
        Me.gb베너화면.TabIndex = 6
        Me.gb베너화면.TabStop = False
        Me.gb베너화면.Text = "베너화면"
        '
        'bt베너선택저장
        '
        Me.bt베너선택저장.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt베너선택저장.Location = New System.Drawing.Point(6, 163)
        Me.bt베너선택저장.Name = "bt베너선택저장"
        Me.bt베너선택저장.Size = New System.Drawing.Size(253, 23)
        Me.bt베너선택저장.TabIndex = 4
        Me.bt베너선택저장.Text = "베너화면 선택 저장"
        Me.bt베너선택저장.UseVisualStyleBackColor = True
        '
        'wb베너
        '
        Me.wb베너.Location = New System.Drawing.Point(9, 20)
        Me.wb베너.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb베너.Name = "wb베너"
        Me.wb베너.Size = New System.Drawing.Size(250, 80)
        Me.wb베너.TabIndex = 7
        '
        'lb베너신규
        '
        Me.lb베너신규.AutoSize = True
        Me.lb베너신규.Location = New System.Drawing.Point(7, 137)
        Me.lb베너신규.Name = "lb베너신규"
        Me.lb베너신규.Size = New System.Drawing.Size(53, 12)
        Me.lb베너신규.TabIndex = 3
        Me.lb베너신규.Text = "신규화면"
        '
        'lb베너현재값
        '
        Me.lb베너현재값.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb베너현재값.AutoEllipsis = True
        Me.lb베너현재값.Location = New System.Drawing.Point(202, 110)
        Me.lb베너현재값.Name = "lb베너현재값"
        Me.lb베너현재값.Size = New System.Drawing.Size(57, 12)
        Me.lb베너현재값.TabIndex = 2
        Me.lb베너현재값.Text = "Label11"
        Me.lb베너현재값.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb베너현재
        '
        Me.lb베너현재.AutoSize = True
        Me.lb베너현재.Location = New System.Drawing.Point(7, 110)
        Me.lb베너현재.Name = "lb베너현재"
        Me.lb베너현재.Size = New System.Drawing.Size(53, 12)
        Me.lb베너현재.TabIndex = 1
        Me.lb베너현재.Text = "현재화면"
        '
        'cb베너화면
        '
        Me.cb베너화면.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb베너화면.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb베너화면.FormattingEnabled = True
        Me.cb베너화면.Location = New System.Drawing.Point(202, 134)
        Me.cb베너화면.Name = "cb베너화면"
        Me.cb베너화면.Size = New System.Drawing.Size(57, 21)
        Me.cb베너화면.TabIndex = 0
        '
        'TabControl메인
        '
        Me.TabControl메인.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl메인.Controls.Add(Me.tp로그인관리)
        Me.TabControl메인.Controls.Add(Me.tp예약관리)
        Me.TabControl메인.Location = New System.Drawing.Point(11, 13)
        Me.TabControl메인.Name = "TabControl메인"
        Me.TabControl메인.SelectedIndex = 0
        Me.TabControl메인.Size = New System.Drawing.Size(961, 589)
        Me.TabControl메인.TabIndex = 8
        '
        'tp로그인관리
        '
        Me.tp로그인관리.Controls.Add(Me.bt닫기)
        Me.tp로그인관리.Controls.Add(Me.wb로그인)
        Me.tp로그인관리.Controls.Add(Me.gb베너화면)
        Me.tp로그인관리.Controls.Add(Me.bt현재화면)
        Me.tp로그인관리.Controls.Add(Me.gb공지화면)
        Me.tp로그인관리.Controls.Add(Me.bt전체저장)
        Me.tp로그인관리.Controls.Add(Me.gb메인화면)
        Me.tp로그인관리.Location = New System.Drawing.Point(4, 22)
        Me.tp로그인관리.Name = "tp로그인관리"
        Me.tp로그인관리.Padding = New System.Windows.Forms.Padding(3)
        Me.tp로그인관리.Size = New System.Drawing.Size(953, 563)
        Me.tp로그인관리.TabIndex = 0
        Me.tp로그인관리.Text = "로그인 관리"
        Me.tp로그인관리.UseVisualStyleBackColor = True
        '
        'bt닫기
        '
        Me.bt닫기.Location = New System.Drawing.Point(862, 499)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Size = New System.Drawing.Size(75, 47)
        Me.bt닫기.TabIndex = 7
        Me.bt닫기.Text = "닫    기"
        Me.bt닫기.UseVisualStyleBackColor = True
        '
        'tp예약관리
        '
        Me.tp예약관리.Controls.Add(Me.rd베너)
        Me.tp예약관리.Controls.Add(Me.TabControl1)
        Me.tp예약관리.Controls.Add(Me.rd메인)
        Me.tp예약관리.Controls.Add(Me.rd공지)
        Me.tp예약관리.Controls.Add(Me.dt0)
        Me.tp예약관리.Controls.Add(Me.bt전월)
        Me.tp예약관리.Controls.Add(Me.bt오늘)
        Me.tp예약관리.Controls.Add(Me.bt다음달)
        Me.tp예약관리.Location = New System.Drawing.Point(4, 22)
        Me.tp예약관리.Name = "tp예약관리"
        Me.tp예약관리.Size = New System.Drawing.Size(953, 563)
        Me.tp예약관리.TabIndex = 1
        Me.tp예약관리.Text = "예약관리"
        Me.tp예약관리.UseVisualStyleBackColor = True
        '
        'rd베너
        '
        Me.rd베너.AutoSize = True
        Me.rd베너.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd베너.Location = New System.Drawing.Point(867, 17)
        Me.rd베너.Name = "rd베너"
        Me.rd베너.Size = New System.Drawing.Size(57, 19)
        Me.rd베너.TabIndex = 198
        Me.rd베너.Text = "베너"
        Me.rd베너.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(3, 54)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(938, 513)
        Me.TabControl1.TabIndex = 197
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Fp)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(930, 487)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "주간예약"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = "Fp, Sheet1"
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.BackColor = System.Drawing.Color.Transparent
        Me.Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp.Location = New System.Drawing.Point(0, 0)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(928, 481)
        Me.Fp.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        Me.Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.ColumnCount = 14
        Me.FpS.RowCount = 12
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.Cells.Get(0, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpS.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(0, 2).ParseFormatString = "G"
        Me.FpS.Cells.Get(0, 2).Value = 1
        Me.FpS.Cells.Get(2, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpS.Cells.Get(2, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(2, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(2, 2).ParseFormatString = "G"
        Me.FpS.Cells.Get(2, 2).Value = 2
        Me.FpS.Cells.Get(4, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpS.Cells.Get(4, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(4, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(4, 2).ParseFormatString = "G"
        Me.FpS.Cells.Get(4, 2).Value = 3
        Me.FpS.Cells.Get(6, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpS.Cells.Get(6, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(6, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(6, 2).ParseFormatString = "G"
        Me.FpS.Cells.Get(6, 2).Value = 4
        Me.FpS.Cells.Get(8, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpS.Cells.Get(8, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(8, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(8, 2).ParseFormatString = "G"
        Me.FpS.Cells.Get(8, 2).Value = 5
        Me.FpS.Cells.Get(10, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpS.Cells.Get(10, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpS.Cells.Get(10, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpS.Cells.Get(10, 2).ParseFormatString = "G"
        Me.FpS.Cells.Get(10, 2).Value = 6
        Me.FpS.ColumnHeader.Cells.Get(0, 0).Value = "B"
        Me.FpS.ColumnHeader.Cells.Get(0, 2).Value = "B"
        Me.FpS.ColumnHeader.Cells.Get(0, 4).Value = "B"
        Me.FpS.ColumnHeader.Cells.Get(0, 6).Value = "B"
        Me.FpS.ColumnHeader.Cells.Get(0, 8).Value = "B"
        Me.FpS.ColumnHeader.Cells.Get(0, 10).Value = "B"
        Me.FpS.ColumnHeader.Cells.Get(0, 12).Value = "B"
        Me.FpS.Columns.Get(0).Label = "월 요 일"
        Me.FpS.Columns.Get(0).Width = 65.0!
        Me.FpS.Columns.Get(1).Width = 65.0!
        Me.FpS.Columns.Get(2).Label = "화 요 일"
        Me.FpS.Columns.Get(2).Width = 65.0!
        Me.FpS.Columns.Get(3).Width = 65.0!
        Me.FpS.Columns.Get(4).Label = "수 요 일"
        Me.FpS.Columns.Get(4).Width = 65.0!
        Me.FpS.Columns.Get(5).Width = 65.0!
        Me.FpS.Columns.Get(6).Label = "목 요 일"
        Me.FpS.Columns.Get(6).Width = 65.0!
        Me.FpS.Columns.Get(7).Width = 65.0!
        Me.FpS.Columns.Get(8).Label = "금 요 일"
        Me.FpS.Columns.Get(8).Width = 65.0!
        Me.FpS.Columns.Get(9).Width = 65.0!
        Me.FpS.Columns.Get(10).Label = "토 요 일"
        Me.FpS.Columns.Get(10).Width = 65.0!
        Me.FpS.Columns.Get(11).Width = 65.0!
        Me.FpS.Columns.Get(12).Label = "일 요 일"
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
        Me.TabPage3.Size = New System.Drawing.Size(930, 487)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "월간예약"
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
        Me.wb공지.Size = New System.Drawing.Size(400, 444)
        Me.wb공지.TabIndex = 208
        Me.wb공지.WebBrowserShortcutsEnabled = False
        '
        'tb비고
        '
        Me.tb비고.Location = New System.Drawing.Point(593, 10)
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Size = New System.Drawing.Size(187, 21)
        Me.tb비고.TabIndex = 207
        '
        'lb비고
        '
        Me.lb비고.AutoSize = True
        Me.lb비고.Location = New System.Drawing.Point(558, 16)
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
        Me.cb선택코드.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cb선택코드.FormattingEnabled = True
        Me.cb선택코드.Location = New System.Drawing.Point(481, 9)
        Me.cb선택코드.Name = "cb선택코드"
        Me.cb선택코드.Size = New System.Drawing.Size(61, 24)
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
        Me.cb종료분.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cb종료분.FormattingEnabled = True
        Me.cb종료분.Location = New System.Drawing.Point(719, 76)
        Me.cb종료분.Name = "cb종료분"
        Me.cb종료분.Size = New System.Drawing.Size(50, 24)
        Me.cb종료분.TabIndex = 199
        '
        'cb종료시
        '
        Me.cb종료시.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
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
        Me.cb시작분.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cb시작분.FormattingEnabled = True
        Me.cb시작분.Location = New System.Drawing.Point(719, 44)
        Me.cb시작분.Name = "cb시작분"
        Me.cb시작분.Size = New System.Drawing.Size(50, 24)
        Me.cb시작분.TabIndex = 195
        '
        'cb시작시
        '
        Me.cb시작시.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cb시작시.FormattingEnabled = True
        Me.cb시작시.Location = New System.Drawing.Point(645, 44)
        Me.cb시작시.Name = "cb시작시"
        Me.cb시작시.Size = New System.Drawing.Size(50, 24)
        Me.cb시작시.TabIndex = 194
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy년 MM월 dd일"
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
        Me.dt1.CustomFormat = "yyyy년 MM월 dd일"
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
        Me.bt삭제.Location = New System.Drawing.Point(827, 71)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(99, 35)
        Me.bt삭제.TabIndex = 189
        Me.bt삭제.TabStop = False
        Me.bt삭제.Text = "삭제"
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'fp1
        '
        Me.fp1.AccessibleDescription = "fp1, Sheet1"
        Me.fp1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp1.BackColor = System.Drawing.SystemColors.Control
        Me.fp1.Location = New System.Drawing.Point(415, 113)
        Me.fp1.Name = "fp1"
        Me.fp1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp1_Sheet1})
        Me.fp1.Size = New System.Drawing.Size(511, 335)
        Me.fp1.TabIndex = 188
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp1.TextTipAppearance = TipAppearance2
        '
        'fp1_Sheet1
        '
        Me.fp1_Sheet1.Reset()
        Me.fp1_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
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
        Me.bt저장.Location = New System.Drawing.Point(827, 4)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(99, 64)
        Me.bt저장.TabIndex = 181
        Me.bt저장.TabStop = False
        Me.bt저장.Text = "저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'rd메인
        '
        Me.rd메인.AutoSize = True
        Me.rd메인.Checked = True
        Me.rd메인.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd메인.ForeColor = System.Drawing.Color.Blue
        Me.rd메인.Location = New System.Drawing.Point(741, 17)
        Me.rd메인.Name = "rd메인"
        Me.rd메인.Size = New System.Drawing.Size(57, 19)
        Me.rd메인.TabIndex = 196
        Me.rd메인.TabStop = True
        Me.rd메인.Text = "메인"
        Me.rd메인.UseVisualStyleBackColor = True
        '
        'rd공지
        '
        Me.rd공지.AutoSize = True
        Me.rd공지.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd공지.Location = New System.Drawing.Point(804, 17)
        Me.rd공지.Name = "rd공지"
        Me.rd공지.Size = New System.Drawing.Size(57, 19)
        Me.rd공지.TabIndex = 195
        Me.rd공지.Text = "공지"
        Me.rd공지.UseVisualStyleBackColor = True
        '
        'dt0
        '
        Me.dt0.CalendarFont = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt0.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt0.CustomFormat = "yyyy년 M월"
        Me.dt0.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt0.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt0.Location = New System.Drawing.Point(35, 17)
        Me.dt0.Name = "dt0"
        Me.dt0.Size = New System.Drawing.Size(207, 25)
        Me.dt0.TabIndex = 191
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
        Me.bt전월.Location = New System.Drawing.Point(12, 17)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(21, 26)
        Me.bt전월.TabIndex = 192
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
        Me.bt오늘.Location = New System.Drawing.Point(284, 17)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(59, 25)
        Me.bt오늘.TabIndex = 194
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
        Me.bt다음달.Location = New System.Drawing.Point(245, 17)
        Me.bt다음달.Name = "bt다음달"
        Me.bt다음달.Size = New System.Drawing.Size(21, 26)
        Me.bt다음달.TabIndex = 193
        Me.bt다음달.UseVisualStyleBackColor = False
        '
        'DeskLoginSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(983, 609)
        Me.Controls.Add(Me.TabControl메인)
        Me.Name = "DeskLoginSelector"
        Me.Text = "DeskLoginSelector"
        Me.gb메인화면.ResumeLayout(False)
        Me.gb메인화면.PerformLayout()
        Me.gb공지화면.ResumeLayout(False)
        Me.gb공지화면.PerformLayout()
        Me.gb베너화면.ResumeLayout(False)
        Me.gb베너화면.PerformLayout()
        Me.TabControl메인.ResumeLayout(False)
        Me.tp로그인관리.ResumeLayout(False)
        Me.tp예약관리.ResumeLayout(False)
        Me.tp예약관리.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
