<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeskCallTraffic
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
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.fps = New FarPoint.Win.Spread.SheetView
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.bt전일 = New System.Windows.Forms.Button
        Me.bt전주 = New System.Windows.Forms.Button
        Me.ck오늘 = New System.Windows.Forms.CheckBox
        Me.bt전년 = New System.Windows.Forms.Button
        Me.bt금년 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.ck메신저 = New System.Windows.Forms.CheckBox
        Me.ck통화 = New System.Windows.Forms.CheckBox
        Me.ck행정 = New System.Windows.Forms.CheckBox
        Me.ck상담 = New System.Windows.Forms.CheckBox
        Me.bt차트 = New System.Windows.Forms.Button
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb출력기간.SuspendLayout()
        Me.SuspendLayout()
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.Fp.Location = New System.Drawing.Point(-2, 114)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps})
        Me.Fp.Size = New System.Drawing.Size(568, 432)
        Me.Fp.TabIndex = 155
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        Me.Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        '
        'fps
        '
        Me.fps.Reset()
        Me.fps.SheetName = "Traffic"
        '列数の初期値を設定します
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps.ColumnCount = 7
        Me.fps.RowCount = 19
        Me.fps.AutoUpdateNotes = True
        Me.fps.ColumnHeader.Cells.Get(0, 0).Value = "시간대"
        Me.fps.ColumnHeader.Cells.Get(0, 1).Value = "일"
        Me.fps.ColumnHeader.Cells.Get(0, 2).Value = "월"
        Me.fps.ColumnHeader.Cells.Get(0, 3).Value = "화"
        Me.fps.ColumnHeader.Cells.Get(0, 4).Value = "수"
        Me.fps.ColumnHeader.Cells.Get(0, 5).Value = "목"
        Me.fps.ColumnHeader.Cells.Get(0, 6).Value = "금"
        Me.fps.Columns.Get(0).Label = "시간대"
        Me.fps.Columns.Get(0).Width = 80.0!
        Me.fps.Columns.Get(6).BackColor = System.Drawing.Color.Beige
        Me.fps.Columns.Get(6).Label = "합계"
        Me.fps.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fps.DefaultStyle.Locked = False
        Me.fps.DefaultStyle.Parent = "NumberCellType1"
        Me.fps.RowHeader.Cells.Get(0, 0).Value = "No"
        Me.fps.RowHeader.Columns.Default.Resizable = False
        Me.fps.Rows.Get(18).BackColor = System.Drawing.Color.Turquoise
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.bt전일)
        Me.gb출력기간.Controls.Add(Me.bt전주)
        Me.gb출력기간.Controls.Add(Me.ck오늘)
        Me.gb출력기간.Controls.Add(Me.bt전년)
        Me.gb출력기간.Controls.Add(Me.bt금년)
        Me.gb출력기간.Controls.Add(Me.bt금주)
        Me.gb출력기간.Controls.Add(Me.bt전월)
        Me.gb출력기간.Controls.Add(Me.bt금월)
        Me.gb출력기간.Controls.Add(Me.bt오늘)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label2)
        Me.gb출력기간.Location = New System.Drawing.Point(12, 12)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(403, 84)
        Me.gb출력기간.TabIndex = 156
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간"
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(153, 50)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 68
        Me.bt전일.Text = "◀◀"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(105, 50)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 67
        Me.bt전주.Text = "◀"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(348, 24)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 66
        Me.ck오늘.Text = "오늘"
        Me.ck오늘.UseVisualStyleBackColor = True
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(8, 50)
        Me.bt전년.Name = "bt전년"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 65
        Me.bt전년.Text = "◀◀년"
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(352, 50)
        Me.bt금년.Name = "bt금년"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 64
        Me.bt금년.Text = "금년▶▶"
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(254, 50)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 63
        Me.bt금주.Text = "금주▶"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(56, 50)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 62
        Me.bt전월.Text = "◀◀월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(303, 50)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 61
        Me.bt금월.Text = "금월▶▶"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(204, 50)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 60
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.CustomFormat = "[yyyy-MM-dd (ddd)]"
        Me.dt2.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(187, 18)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 5
        '
        'dt1
        '
        Me.dt1.CustomFormat = "[yyyy-MM-dd (ddd)]"
        Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(8, 18)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(164, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "▶"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(432, 18)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(60, 30)
        Me.bt인쇄.TabIndex = 157
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'ck메신저
        '
        Me.ck메신저.AutoSize = True
        Me.ck메신저.Checked = True
        Me.ck메신저.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck메신저.Location = New System.Drawing.Point(432, 54)
        Me.ck메신저.Name = "ck메신저"
        Me.ck메신저.Size = New System.Drawing.Size(60, 16)
        Me.ck메신저.TabIndex = 158
        Me.ck메신저.Text = "메신저"
        Me.ck메신저.UseVisualStyleBackColor = True
        '
        'ck통화
        '
        Me.ck통화.AutoSize = True
        Me.ck통화.Checked = True
        Me.ck통화.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck통화.Location = New System.Drawing.Point(432, 76)
        Me.ck통화.Name = "ck통화"
        Me.ck통화.Size = New System.Drawing.Size(48, 16)
        Me.ck통화.TabIndex = 159
        Me.ck통화.Text = "통화"
        Me.ck통화.UseVisualStyleBackColor = True
        '
        'ck행정
        '
        Me.ck행정.AutoSize = True
        Me.ck행정.Checked = True
        Me.ck행정.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck행정.Location = New System.Drawing.Point(491, 54)
        Me.ck행정.Name = "ck행정"
        Me.ck행정.Size = New System.Drawing.Size(48, 16)
        Me.ck행정.TabIndex = 160
        Me.ck행정.Text = "행정"
        Me.ck행정.UseVisualStyleBackColor = True
        '
        'ck상담
        '
        Me.ck상담.AutoSize = True
        Me.ck상담.Checked = True
        Me.ck상담.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck상담.Location = New System.Drawing.Point(491, 76)
        Me.ck상담.Name = "ck상담"
        Me.ck상담.Size = New System.Drawing.Size(48, 16)
        Me.ck상담.TabIndex = 161
        Me.ck상담.Text = "상담"
        Me.ck상담.UseVisualStyleBackColor = True
        '
        'bt차트
        '
        Me.bt차트.BackColor = System.Drawing.Color.Transparent
        Me.bt차트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt차트.Location = New System.Drawing.Point(498, 18)
        Me.bt차트.Name = "bt차트"
        Me.bt차트.Size = New System.Drawing.Size(60, 30)
        Me.bt차트.TabIndex = 162
        Me.bt차트.Text = "엑셀차트"
        Me.bt차트.UseVisualStyleBackColor = False
        '
        'DeskCallTraffic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 547)
        Me.Controls.Add(Me.bt차트)
        Me.Controls.Add(Me.ck상담)
        Me.Controls.Add(Me.ck행정)
        Me.Controls.Add(Me.ck통화)
        Me.Controls.Add(Me.ck메신저)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.Fp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DeskCallTraffic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "요일/시간대별 콜통계분석"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps As FarPoint.Win.Spread.SheetView
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents ck메신저 As System.Windows.Forms.CheckBox
    Friend WithEvents ck통화 As System.Windows.Forms.CheckBox
    Friend WithEvents ck행정 As System.Windows.Forms.CheckBox
    Friend WithEvents ck상담 As System.Windows.Forms.CheckBox
    Friend WithEvents bt차트 As System.Windows.Forms.Button
End Class
