Partial Class ASP_log
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer


    '참고: 다음의 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ASP_log))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.Fp = New FarPoint.Win.Spread.FpSpread()
        Me.FpS = New FarPoint.Win.Spread.SheetView()
        Me.tb검색 = New System.Windows.Forms.TextBox()
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.bt새로고침 = New System.Windows.Forms.Button()
        Me.cb테이블 = New System.Windows.Forms.ComboBox()
        Me.bt삭제 = New System.Windows.Forms.Button()
        Me.gb출력기간 = New System.Windows.Forms.GroupBox()
        Me.ckinsert = New System.Windows.Forms.CheckBox()
        Me.bt전년 = New System.Windows.Forms.Button()
        Me.bt금년 = New System.Windows.Forms.Button()
        Me.bt금주 = New System.Windows.Forms.Button()
        Me.bt전월 = New System.Windows.Forms.Button()
        Me.bt금월 = New System.Windows.Forms.Button()
        Me.bt오늘 = New System.Windows.Forms.Button()
        Me.ck오늘 = New System.Windows.Forms.CheckBox()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ck선택삭제 = New System.Windows.Forms.CheckBox()
        Me.btm백업 = New System.Windows.Forms.Button()
        Me.bt서비스창 = New System.Windows.Forms.Button()
        Me.tb비고확대 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bt세부조회 = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Fp세부 = New FarPoint.Win.Spread.FpSpread()
        Me.FpS세부 = New FarPoint.Win.Spread.SheetView()
        Me.tm_1sec = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb출력기간.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Fp세부, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS세부, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.Location = New System.Drawing.Point(0, 125)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(993, 230)
        Me.Fp.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = ""
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb검색
        '
        Me.tb검색.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb검색.Location = New System.Drawing.Point(403, 12)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(117, 22)
        Me.tb검색.TabIndex = 101
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.Location = New System.Drawing.Point(929, 4)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(61, 32)
        Me.bt종료.TabIndex = 104
        Me.bt종료.Text = ""
        '
        'bt검색
        '
        Me.bt검색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt검색.Location = New System.Drawing.Point(354, 11)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(43, 24)
        Me.bt검색.TabIndex = 103
        Me.bt검색.Text = ""
        '
        'bt새로고침
        '
        Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
        Me.bt새로고침.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt새로고침.Location = New System.Drawing.Point(526, 4)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(53, 32)
        Me.bt새로고침.TabIndex = 200
        Me.bt새로고침.Text = ""
        Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb테이블
        '
        Me.cb테이블.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb테이블.Location = New System.Drawing.Point(179, 89)
        Me.cb테이블.MaxDropDownItems = 100
        Me.cb테이블.Name = "cb테이블"
        Me.cb테이블.Size = New System.Drawing.Size(100, 20)
        Me.cb테이블.TabIndex = 199
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(728, 4)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(61, 32)
        Me.bt삭제.TabIndex = 198
        Me.bt삭제.Text = ""
        Me.bt삭제.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.ckinsert)
        Me.gb출력기간.Controls.Add(Me.bt전년)
        Me.gb출력기간.Controls.Add(Me.bt금년)
        Me.gb출력기간.Controls.Add(Me.bt금주)
        Me.gb출력기간.Controls.Add(Me.bt전월)
        Me.gb출력기간.Controls.Add(Me.bt금월)
        Me.gb출력기간.Controls.Add(Me.bt오늘)
        Me.gb출력기간.Controls.Add(Me.ck오늘)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.cb테이블)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label1)
        Me.gb출력기간.Location = New System.Drawing.Point(3, 4)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(345, 115)
        Me.gb출력기간.TabIndex = 201
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = ""
        '
        'ckinsert
        '
        Me.ckinsert.AutoSize = True
        Me.ckinsert.Location = New System.Drawing.Point(285, 91)
        Me.ckinsert.Name = "ckinsert"
        Me.ckinsert.Size = New System.Drawing.Size(55, 16)
        Me.ckinsert.TabIndex = 200
        Me.ckinsert.Text = ""
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(288, 55)
        Me.bt전년.Name = "bt전년"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 77
        Me.bt전년.Text = ""
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(234, 55)
        Me.bt금년.Name = "bt금년"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 76
        Me.bt금년.Text = ""
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(180, 55)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 75
        Me.bt금주.Text = ""
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(114, 55)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 74
        Me.bt전월.Text = ""
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(61, 55)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 73
        Me.bt금월.Text = ""
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.Location = New System.Drawing.Point(6, 55)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 72
        Me.bt오늘.Text = ""
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Checked = True
        Me.ck오늘.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck오늘.Location = New System.Drawing.Point(9, 91)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 58
        Me.ck오늘.Text = ""
        '
        'dt2
        '
        Me.dt2.CustomFormat = ""
        Me.dt2.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(181, 23)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(152, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = ""
        Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(6, 23)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(152, 26)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(158, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ck선택삭제
        '
        Me.ck선택삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck선택삭제.AutoSize = True
        Me.ck선택삭제.Checked = True
        Me.ck선택삭제.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck선택삭제.Location = New System.Drawing.Point(660, 16)
        Me.ck선택삭제.Name = "ck선택삭제"
        Me.ck선택삭제.Size = New System.Drawing.Size(72, 16)
        Me.ck선택삭제.TabIndex = 202
        Me.ck선택삭제.Text = ""
        '
        'btm백업
        '
        Me.btm백업.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btm백업.Location = New System.Drawing.Point(795, 4)
        Me.btm백업.Name = "btm백업"
        Me.btm백업.Size = New System.Drawing.Size(61, 32)
        Me.btm백업.TabIndex = 203
        Me.btm백업.Text = ""
        '
        'bt서비스창
        '
        Me.bt서비스창.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt서비스창.Location = New System.Drawing.Point(862, 4)
        Me.bt서비스창.Name = "bt서비스창"
        Me.bt서비스창.Size = New System.Drawing.Size(61, 32)
        Me.bt서비스창.TabIndex = 204
        Me.bt서비스창.Text = ""
        '
        'tb비고확대
        '
        Me.tb비고확대.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb비고확대.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb비고확대.Location = New System.Drawing.Point(354, 39)
        Me.tb비고확대.Multiline = True
        Me.tb비고확대.Name = "tb비고확대"
        Me.tb비고확대.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb비고확대.Size = New System.Drawing.Size(636, 80)
        Me.tb비고확대.TabIndex = 205
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bt세부조회)
        Me.Panel1.Controls.Add(Me.Fp)
        Me.Panel1.Controls.Add(Me.bt검색)
        Me.Panel1.Controls.Add(Me.bt종료)
        Me.Panel1.Controls.Add(Me.tb비고확대)
        Me.Panel1.Controls.Add(Me.tb검색)
        Me.Panel1.Controls.Add(Me.bt서비스창)
        Me.Panel1.Controls.Add(Me.bt삭제)
        Me.Panel1.Controls.Add(Me.btm백업)
        Me.Panel1.Controls.Add(Me.ck선택삭제)
        Me.Panel1.Controls.Add(Me.bt새로고침)
        Me.Panel1.Controls.Add(Me.gb출력기간)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(993, 358)
        Me.Panel1.TabIndex = 0
        '
        'bt세부조회
        '
        Me.bt세부조회.Image = CType(resources.GetObject("bt세부조회.Image"), System.Drawing.Image)
        Me.bt세부조회.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt세부조회.Location = New System.Drawing.Point(582, 4)
        Me.bt세부조회.Name = "bt세부조회"
        Me.bt세부조회.Size = New System.Drawing.Size(53, 32)
        Me.bt세부조회.TabIndex = 206
        Me.bt세부조회.Text = ""
        Me.bt세부조회.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 358)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(993, 5)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'Fp세부
        '
        Me.Fp세부.AccessibleDescription = ""
        Me.Fp세부.BackColor = System.Drawing.SystemColors.Control
        Me.Fp세부.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fp세부.Location = New System.Drawing.Point(0, 363)
        Me.Fp세부.Name = "Fp세부"
        Me.Fp세부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS세부})
        Me.Fp세부.Size = New System.Drawing.Size(993, 165)
        Me.Fp세부.TabIndex = 210
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp세부.TextTipAppearance = TipAppearance2
        '
        'FpS세부
        '
        Me.FpS세부.Reset()
        Me.FpS세부.SheetName = ""
        Me.FpS세부.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS세부.ColumnCount = 1
        Me.FpS세부.RowCount = 5
        Me.FpS세부.AutoUpdateNotes = True
        Me.FpS세부.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.FpS세부.Columns.Get(0).Label = ""
        Me.FpS세부.Columns.Get(0).Width = 79.0!
        Me.FpS세부.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpS세부.DefaultStyle.Locked = False
        Me.FpS세부.DefaultStyle.Parent = ""
        Me.FpS세부.RowHeader.Columns.Default.Resizable = False
        Me.FpS세부.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tm_1sec
        '
        Me.tm_1sec.Enabled = True
        Me.tm_1sec.Interval = 1000
        '
        'ASP_log
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(993, 528)
        Me.Controls.Add(Me.Fp세부)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ASP_log"
        Me.Text = ""
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Fp세부, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS세부, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents cb테이블 As System.Windows.Forms.ComboBox
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ck선택삭제 As System.Windows.Forms.CheckBox
    Friend WithEvents btm백업 As System.Windows.Forms.Button
    Friend WithEvents bt서비스창 As System.Windows.Forms.Button
    Friend WithEvents tb비고확대 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Fp세부 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS세부 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ckinsert As System.Windows.Forms.CheckBox
    Friend WithEvents tm_1sec As System.Windows.Forms.Timer
    Friend WithEvents bt세부조회 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button

End Class
