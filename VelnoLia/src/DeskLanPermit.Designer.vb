<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeskLanPermit
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bt승인 As System.Windows.Forms.Button
    Friend WithEvents bt승인취소 As System.Windows.Forms.Button
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fps As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents up사용자수 As System.Windows.Forms.NumericUpDown

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TextTipAppearance346 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextTipAppearance347 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Button1 = New System.Windows.Forms.Button
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.Fps = New FarPoint.Win.Spread.SheetView
        Me.bt승인 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt승인취소 = New System.Windows.Forms.Button
        Me.up사용자수 = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.cb사용기한 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt검색 = New System.Windows.Forms.Button
        Me.tb상호 = New System.Windows.Forms.TextBox
        Me.Fp2 = New FarPoint.Win.Spread.FpSpread
        Me.Fps2 = New FarPoint.Win.Spread.SheetView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.bt다시읽기 = New System.Windows.Forms.Button
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel2 = New System.Windows.Forms.Panel
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up사용자수, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fps2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(167, 13)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(152, 26)
        Me.dt1.TabIndex = 52
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(7, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 24)
        Me.Button1.TabIndex = 53
        Me.Button1.Text = ""
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.Location = New System.Drawing.Point(0, 56)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps})
        Me.Fp.Size = New System.Drawing.Size(992, 227)
        Me.Fp.TabIndex = 54
        TextTipAppearance346.BackColor = System.Drawing.SystemColors.Info
        TextTipAppearance346.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TextTipAppearance346.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TextTipAppearance346
        '
        'Fps
        '
        Me.Fps.Reset()
        Me.Fps.SheetName = ""
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.Fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps.ColumnCount = 1
        Me.Fps.RowCount = 5
        Me.Fps.AutoUpdateNotes = True
        Me.Fps.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.Fps.Columns.Get(0).Label = ""
        Me.Fps.Columns.Get(0).Width = 79.0!
        Me.Fps.RowHeader.Columns.Default.Resizable = False
        Me.Fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt승인
        '
        Me.bt승인.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인.Location = New System.Drawing.Point(698, 10)
        Me.bt승인.Name = "bt승인"
        Me.bt승인.Size = New System.Drawing.Size(72, 40)
        Me.bt승인.TabIndex = 55
        Me.bt승인.Text = ""
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.Location = New System.Drawing.Point(914, 10)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(72, 40)
        Me.bt종료.TabIndex = 56
        Me.bt종료.Text = ""
        '
        'bt승인취소
        '
        Me.bt승인취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt승인취소.Location = New System.Drawing.Point(770, 10)
        Me.bt승인취소.Name = "bt승인취소"
        Me.bt승인취소.Size = New System.Drawing.Size(72, 40)
        Me.bt승인취소.TabIndex = 57
        Me.bt승인취소.Text = ""
        '
        'up사용자수
        '
        Me.up사용자수.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up사용자수.Location = New System.Drawing.Point(327, 13)
        Me.up사용자수.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.up사용자수.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.up사용자수.Name = "up사용자수"
        Me.up사용자수.Size = New System.Drawing.Size(40, 26)
        Me.up사용자수.TabIndex = 58
        Me.up사용자수.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(367, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 23)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.Location = New System.Drawing.Point(842, 10)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(72, 40)
        Me.bt삭제.TabIndex = 74
        Me.bt삭제.Text = ""
        '
        'cb사용기한
        '
        Me.cb사용기한.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사용기한.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb사용기한.Location = New System.Drawing.Point(87, 13)
        Me.cb사용기한.Name = "cb사용기한"
        Me.cb사용기한.Size = New System.Drawing.Size(48, 24)
        Me.cb사용기한.TabIndex = 75
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(135, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt검색
        '
        Me.bt검색.Location = New System.Drawing.Point(539, 15)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(58, 24)
        Me.bt검색.TabIndex = 142
        Me.bt검색.Text = ""
        '
        'tb상호
        '
        Me.tb상호.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb상호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb상호.Location = New System.Drawing.Point(405, 17)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.Size = New System.Drawing.Size(128, 22)
        Me.tb상호.TabIndex = 143
        '
        'Fp2
        '
        Me.Fp2.AccessibleDescription = ""
        Me.Fp2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp2.BackColor = System.Drawing.SystemColors.Control
        Me.Fp2.Location = New System.Drawing.Point(0, 3)
        Me.Fp2.Name = "Fp2"
        Me.Fp2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps2})
        Me.Fp2.Size = New System.Drawing.Size(992, 204)
        Me.Fp2.TabIndex = 144
        TextTipAppearance347.BackColor = System.Drawing.SystemColors.Info
        TextTipAppearance347.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TextTipAppearance347.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp2.TextTipAppearance = TextTipAppearance347
        '
        'Fps2
        '
        Me.Fps2.Reset()
        Me.Fps2.SheetName = ""
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.Fps2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps2.ColumnCount = 1
        Me.Fps2.RowCount = 5
        Me.Fps2.AutoUpdateNotes = True
        Me.Fps2.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.Fps2.Columns.Get(0).Label = ""
        Me.Fps2.Columns.Get(0).Width = 79.0!
        Me.Fps2.RowHeader.Columns.Default.Resizable = False
        Me.Fps2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bt다시읽기)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Fp)
        Me.Panel1.Controls.Add(Me.tb상호)
        Me.Panel1.Controls.Add(Me.dt1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.bt승인)
        Me.Panel1.Controls.Add(Me.bt검색)
        Me.Panel1.Controls.Add(Me.bt종료)
        Me.Panel1.Controls.Add(Me.cb사용기한)
        Me.Panel1.Controls.Add(Me.bt승인취소)
        Me.Panel1.Controls.Add(Me.bt삭제)
        Me.Panel1.Controls.Add(Me.up사용자수)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 286)
        Me.Panel1.TabIndex = 145
        '
        'bt다시읽기
        '
        Me.bt다시읽기.Location = New System.Drawing.Point(603, 15)
        Me.bt다시읽기.Name = "bt다시읽기"
        Me.bt다시읽기.Size = New System.Drawing.Size(64, 24)
        Me.bt다시읽기.TabIndex = 198
        Me.bt다시읽기.Text = ""
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.DarkGray
        Me.Splitter1.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 286)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(992, 6)
        Me.Splitter1.TabIndex = 146
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Fp2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 292)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(992, 210)
        Me.Panel2.TabIndex = 147
        '
        'DeskLanPermit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(992, 502)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "DeskLanPermit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up사용자수, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fps2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents cb사용기한 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents Fp2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents bt다시읽기 As System.Windows.Forms.Button
    Friend WithEvents Fps2 As FarPoint.Win.Spread.SheetView
End Class
