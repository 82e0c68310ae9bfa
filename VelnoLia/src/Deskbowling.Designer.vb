Partial Class Deskbowling
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents rd2개조 As System.Windows.Forms.RadioButton
    Friend WithEvents rd3개조 As System.Windows.Forms.RadioButton
    Friend WithEvents bt읽기 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label0 As System.Windows.Forms.Label
    Friend WithEvents rd4개조 As System.Windows.Forms.RadioButton
    Friend WithEvents lb1 As System.Windows.Forms.Label
    Friend WithEvents lb2 As System.Windows.Forms.Label
    Friend WithEvents lb3 As System.Windows.Forms.Label
    Friend WithEvents lb4 As System.Windows.Forms.Label
    Friend WithEvents bt편성합계 As System.Windows.Forms.Button
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오. 
    '코드 편집기로는 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Deskbowling))
        Me.Label1 = New System.Windows.Forms.Label
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.rd2개조 = New System.Windows.Forms.RadioButton
        Me.rd3개조 = New System.Windows.Forms.RadioButton
        Me.bt읽기 = New System.Windows.Forms.Button
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.lb1 = New System.Windows.Forms.Label
        Me.lb2 = New System.Windows.Forms.Label
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label0 = New System.Windows.Forms.Label
        Me.lb3 = New System.Windows.Forms.Label
        Me.rd4개조 = New System.Windows.Forms.RadioButton
        Me.lb4 = New System.Windows.Forms.Label
        Me.bt편성합계 = New System.Windows.Forms.Button
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb출력기간.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(8, 403)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 32)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "▶석명"
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "편성"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'rd2개조
        '
        Me.rd2개조.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rd2개조.Location = New System.Drawing.Point(8, 304)
        Me.rd2개조.Name = "rd2개조"
        Me.rd2개조.Size = New System.Drawing.Size(56, 24)
        Me.rd2개조.TabIndex = 86
        Me.rd2개조.Text = "2개조"
        '
        'rd3개조
        '
        Me.rd3개조.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rd3개조.Location = New System.Drawing.Point(8, 328)
        Me.rd3개조.Name = "rd3개조"
        Me.rd3개조.Size = New System.Drawing.Size(56, 24)
        Me.rd3개조.TabIndex = 87
        Me.rd3개조.Text = "3개조"
        '
        'bt읽기
        '
        Me.bt읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt읽기.BackColor = System.Drawing.Color.Transparent
        Me.bt읽기.Image = CType(resources.GetObject("bt읽기.Image"), System.Drawing.Image)
        Me.bt읽기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt읽기.Location = New System.Drawing.Point(896, 400)
        Me.bt읽기.Name = "bt읽기"
        Me.bt읽기.Size = New System.Drawing.Size(72, 40)
        Me.bt읽기.TabIndex = 85
        Me.bt읽기.Text = "읽기"
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, "
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 3)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType(3, FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(976, 293)
        Me.fp.TabIndex = 83
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'lb1
        '
        Me.lb1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb1.AutoSize = True
        Me.lb1.Location = New System.Drawing.Point(72, 310)
        Me.lb1.Name = "lb1"
        Me.lb1.Size = New System.Drawing.Size(24, 17)
        Me.lb1.TabIndex = 89
        Me.lb1.Text = "Label1"
        '
        'lb2
        '
        Me.lb2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb2.AutoSize = True
        Me.lb2.Location = New System.Drawing.Point(72, 334)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(24, 17)
        Me.lb2.TabIndex = 90
        Me.lb2.Text = "Label1"
        '
        'gb출력기간
        '
        Me.gb출력기간.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label0)
        Me.gb출력기간.Location = New System.Drawing.Point(656, 392)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(228, 48)
        Me.gb출력기간.TabIndex = 91
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "▶기간설정"
        '
        'dt2
        '
        Me.dt2.CalendarFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.CustomFormat = "yyyy년MM월dd일(ddd)"
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(128, 16)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(88, 21)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy년MM월dd일(ddd)"
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(8, 16)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(88, 21)
        Me.dt1.TabIndex = 51
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label0.Location = New System.Drawing.Point(104, 16)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(18, 18)
        Me.Label0.TabIndex = 57
        Me.Label0.Text = "~"
        Me.Label0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb3
        '
        Me.lb3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb3.AutoSize = True
        Me.lb3.Location = New System.Drawing.Point(72, 357)
        Me.lb3.Name = "lb3"
        Me.lb3.Size = New System.Drawing.Size(24, 17)
        Me.lb3.TabIndex = 93
        Me.lb3.Text = "Label1"
        '
        'rd4개조
        '
        Me.rd4개조.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rd4개조.Location = New System.Drawing.Point(8, 352)
        Me.rd4개조.Name = "rd4개조"
        Me.rd4개조.Size = New System.Drawing.Size(56, 24)
        Me.rd4개조.TabIndex = 92
        Me.rd4개조.Text = "4개조"
        '
        'lb4
        '
        Me.lb4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb4.AutoSize = True
        Me.lb4.Location = New System.Drawing.Point(72, 379)
        Me.lb4.Name = "lb4"
        Me.lb4.Size = New System.Drawing.Size(24, 17)
        Me.lb4.TabIndex = 94
        Me.lb4.Text = "Label1"
        '
        'bt편성합계
        '
        Me.bt편성합계.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt편성합계.Location = New System.Drawing.Point(8, 373)
        Me.bt편성합계.Name = "bt편성합계"
        Me.bt편성합계.Size = New System.Drawing.Size(56, 24)
        Me.bt편성합계.TabIndex = 95
        Me.bt편성합계.Text = "0"
        '
        'Deskbowling
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(976, 444)
        Me.Controls.Add(Me.bt편성합계)
        Me.Controls.Add(Me.lb4)
        Me.Controls.Add(Me.lb3)
        Me.Controls.Add(Me.rd4개조)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.lb2)
        Me.Controls.Add(Me.lb1)
        Me.Controls.Add(Me.rd2개조)
        Me.Controls.Add(Me.rd3개조)
        Me.Controls.Add(Me.bt읽기)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Deskbowling"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "속도별 편성 결과"
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb출력기간.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
