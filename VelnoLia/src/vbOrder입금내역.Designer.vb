<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class vbOrder입금내역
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
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.fp1 = New FarPoint.Win.Spread.FpSpread
        Me.fp1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.bt전일 = New System.Windows.Forms.Button
        Me.bt전주 = New System.Windows.Forms.Button
        Me.bt전년 = New System.Windows.Forms.Button
        Me.bt금년 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.ck오늘 = New System.Windows.Forms.CheckBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.gb거래처선택 = New System.Windows.Forms.GroupBox
        Me.cb거래처 = New System.Windows.Forms.ComboBox
        Me.bt조회 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.gb검색 = New System.Windows.Forms.GroupBox
        Me.bt검색 = New System.Windows.Forms.Button
        Me.tb검색값 = New System.Windows.Forms.TextBox
        Me.cb검색조건 = New System.Windows.Forms.ComboBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbTIME = New System.Windows.Forms.Label
        Me.lb기관코드 = New System.Windows.Forms.Label
        Me.tb기관코드 = New System.Windows.Forms.TextBox
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb출력기간.SuspendLayout()
        Me.gb거래처선택.SuspendLayout()
        Me.gb검색.SuspendLayout()
        Me.SuspendLayout()
        '
        'fp1
        '
        Me.fp1.AccessibleDescription = ""
        Me.fp1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp1.BackColor = System.Drawing.SystemColors.Control
        Me.fp1.Location = New System.Drawing.Point(12, 112)
        Me.fp1.Name = "fp1"
        Me.fp1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp1_Sheet1})
        Me.fp1.Size = New System.Drawing.Size(775, 299)
        Me.fp1.TabIndex = 189
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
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
        CType(Me.fp1_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fp1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'gb출력기간
        '
        Me.gb출력기간.BackColor = System.Drawing.Color.Transparent
        Me.gb출력기간.Controls.Add(Me.bt전일)
        Me.gb출력기간.Controls.Add(Me.bt전주)
        Me.gb출력기간.Controls.Add(Me.bt전년)
        Me.gb출력기간.Controls.Add(Me.bt금년)
        Me.gb출력기간.Controls.Add(Me.bt금주)
        Me.gb출력기간.Controls.Add(Me.bt전월)
        Me.gb출력기간.Controls.Add(Me.bt금월)
        Me.gb출력기간.Controls.Add(Me.bt오늘)
        Me.gb출력기간.Controls.Add(Me.ck오늘)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label1)
        Me.gb출력기간.Location = New System.Drawing.Point(12, 12)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(408, 94)
        Me.gb출력기간.TabIndex = 188
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = ""
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(152, 54)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 73
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(103, 54)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 72
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(4, 54)
        Me.bt전년.Name = "bt전년"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 71
        Me.bt전년.Text = "전년"
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(348, 54)
        Me.bt금년.Name = "bt금년"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 70
        Me.bt금년.Text = "금년"
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(252, 54)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 69
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(53, 54)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 68
        Me.bt전월.Text = "전월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(300, 54)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 67
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(202, 54)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 66
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(348, 26)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 59
        Me.ck오늘.Text = "오늘"
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy년 MM월 dd일"
        Me.dt2.Font = New System.Drawing.Font("바탕체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(184, 20)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy년 MM월 dd일"
        Me.dt1.Font = New System.Drawing.Font("바탕체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(6, 20)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(162, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb거래처선택
        '
        Me.gb거래처선택.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb거래처선택.BackColor = System.Drawing.Color.Transparent
        Me.gb거래처선택.Controls.Add(Me.cb거래처)
        Me.gb거래처선택.Location = New System.Drawing.Point(426, 54)
        Me.gb거래처선택.Name = "gb거래처선택"
        Me.gb거래처선택.Size = New System.Drawing.Size(277, 52)
        Me.gb거래처선택.TabIndex = 192
        Me.gb거래처선택.TabStop = False
        Me.gb거래처선택.Text = "거래처선택"
        '
        'cb거래처
        '
        Me.cb거래처.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb거래처.FormattingEnabled = True
        Me.cb거래처.Location = New System.Drawing.Point(7, 20)
        Me.cb거래처.Name = "cb거래처"
        Me.cb거래처.Size = New System.Drawing.Size(264, 20)
        Me.cb거래처.TabIndex = 0
        '
        'bt조회
        '
        Me.bt조회.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt조회.Location = New System.Drawing.Point(709, 12)
        Me.bt조회.Name = "bt조회"
        Me.bt조회.Size = New System.Drawing.Size(78, 50)
        Me.bt조회.TabIndex = 193
        Me.bt조회.Text = "조회"
        Me.bt조회.UseVisualStyleBackColor = True
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.Location = New System.Drawing.Point(709, 68)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(78, 38)
        Me.bt종료.TabIndex = 194
        Me.bt종료.Text = "종료"
        Me.bt종료.UseVisualStyleBackColor = True
        '
        'gb검색
        '
        Me.gb검색.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb검색.BackColor = System.Drawing.Color.Transparent
        Me.gb검색.Controls.Add(Me.bt검색)
        Me.gb검색.Controls.Add(Me.tb검색값)
        Me.gb검색.Controls.Add(Me.cb검색조건)
        Me.gb검색.Location = New System.Drawing.Point(12, 417)
        Me.gb검색.Name = "gb검색"
        Me.gb검색.Size = New System.Drawing.Size(449, 52)
        Me.gb검색.TabIndex = 193
        Me.gb검색.TabStop = False
        Me.gb검색.Text = "검색"
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색.Location = New System.Drawing.Point(368, 19)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(75, 23)
        Me.bt검색.TabIndex = 2
        Me.bt검색.Text = "검색"
        Me.bt검색.UseVisualStyleBackColor = True
        '
        'tb검색값
        '
        Me.tb검색값.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb검색값.Location = New System.Drawing.Point(93, 20)
        Me.tb검색값.Name = "tb검색값"
        Me.tb검색값.Size = New System.Drawing.Size(269, 21)
        Me.tb검색값.TabIndex = 1
        '
        'cb검색조건
        '
        Me.cb검색조건.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb검색조건.FormattingEnabled = True
        Me.cb검색조건.Location = New System.Drawing.Point(7, 20)
        Me.cb검색조건.Name = "cb검색조건"
        Me.cb검색조건.Size = New System.Drawing.Size(80, 20)
        Me.cb검색조건.TabIndex = 0
        '
        'Timer1
        '
        '
        'lbTIME
        '
        Me.lbTIME.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTIME.AutoSize = True
        Me.lbTIME.Location = New System.Drawing.Point(738, 457)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(49, 12)
        Me.lbTIME.TabIndex = 195
        Me.lbTIME.Text = "10초전"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb기관코드
        '
        Me.lb기관코드.AutoSize = True
        Me.lb기관코드.Location = New System.Drawing.Point(431, 27)
        Me.lb기관코드.Name = "lb기관코드"
        Me.lb기관코드.Size = New System.Drawing.Size(53, 12)
        Me.lb기관코드.TabIndex = 196
        Me.lb기관코드.Text = "기관코드"
        '
        'tb기관코드
        '
        Me.tb기관코드.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb기관코드.Location = New System.Drawing.Point(490, 22)
        Me.tb기관코드.Name = "tb기관코드"
        Me.tb기관코드.Size = New System.Drawing.Size(213, 21)
        Me.tb기관코드.TabIndex = 197
        '
        'vbOrder입금내역
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 481)
        Me.Controls.Add(Me.tb기관코드)
        Me.Controls.Add(Me.lb기관코드)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.gb검색)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt조회)
        Me.Controls.Add(Me.gb거래처선택)
        Me.Controls.Add(Me.fp1)
        Me.Controls.Add(Me.gb출력기간)
        Me.Name = "vbOrder입금내역"
        Me.Text = "입금내역"
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb거래처선택.ResumeLayout(False)
        Me.gb검색.ResumeLayout(False)
        Me.gb검색.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fp1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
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
    Friend WithEvents gb거래처선택 As System.Windows.Forms.GroupBox
    Friend WithEvents cb거래처 As System.Windows.Forms.ComboBox
    Friend WithEvents bt조회 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents gb검색 As System.Windows.Forms.GroupBox
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색값 As System.Windows.Forms.TextBox
    Friend WithEvents cb검색조건 As System.Windows.Forms.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents lb기관코드 As System.Windows.Forms.Label
    Friend WithEvents tb기관코드 As System.Windows.Forms.TextBox
End Class
