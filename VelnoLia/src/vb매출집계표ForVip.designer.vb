<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class vb매출집계표ForVip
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
        Me.fp1 = New FarPoint.Win.Spread.FpSpread
        Me.fp1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.bt조회 = New System.Windows.Forms.Button
        Me.ck전년도비교 = New System.Windows.Forms.CheckBox
        Me.gb출력조건 = New System.Windows.Forms.GroupBox
        Me.ck누계액대비증감률 = New System.Windows.Forms.CheckBox
        Me.ck월대비증감률 = New System.Windows.Forms.CheckBox
        Me.ck금액증감체크 = New System.Windows.Forms.CheckBox
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb출력기간.SuspendLayout()
        Me.gb출력조건.SuspendLayout()
        Me.SuspendLayout()
        '
        'fp1
        '
        Me.fp1.AccessibleDescription = "fp1, Sheet1, Row 0, Column 0, "
        Me.fp1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.fp1.BackColor = System.Drawing.SystemColors.Control
        Me.fp1.Location = New System.Drawing.Point(12, 75)
        Me.fp1.Name = "fp1"
        Me.fp1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp1_Sheet1})
        Me.fp1.Size = New System.Drawing.Size(1510, 524)
        Me.fp1.TabIndex = 191
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp1.TextTipAppearance = TipAppearance1
        '
        'fp1_Sheet1
        '
        Me.fp1_Sheet1.Reset()
        Me.fp1_Sheet1.SheetName = "Sheet1"
        '数式を使用するには、Calculateを呼び出してください
        '(または、シートをBound状態以外に設定すると自動更新されます)。
        Me.fp1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fp1_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fp1_Sheet1.AutoUpdateNotes = True
        Me.fp1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fp1_Sheet1.Columns.Get(0).Width = 61.0!
        Me.fp1_Sheet1.Columns.Get(1).Width = 66.0!
        Me.fp1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fp1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'dt1
        '
        Me.dt1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy-MM"
        Me.dt1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(6, 20)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(85, 26)
        Me.dt1.TabIndex = 51
        '
        'gb출력기간
        '
        Me.gb출력기간.BackColor = System.Drawing.Color.Transparent
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Location = New System.Drawing.Point(12, 12)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(97, 57)
        Me.gb출력기간.TabIndex = 190
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간"
        '
        'bt닫기
        '
        Me.bt닫기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt닫기.Location = New System.Drawing.Point(1436, 12)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Size = New System.Drawing.Size(85, 57)
        Me.bt닫기.TabIndex = 192
        Me.bt닫기.Text = "닫기"
        Me.bt닫기.UseVisualStyleBackColor = True
        '
        'bt조회
        '
        Me.bt조회.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt조회.Location = New System.Drawing.Point(1345, 12)
        Me.bt조회.Name = "bt조회"
        Me.bt조회.Size = New System.Drawing.Size(85, 57)
        Me.bt조회.TabIndex = 193
        Me.bt조회.Text = "조회"
        Me.bt조회.UseVisualStyleBackColor = True
        '
        'ck전년도비교
        '
        Me.ck전년도비교.AutoSize = True
        Me.ck전년도비교.Location = New System.Drawing.Point(9, 17)
        Me.ck전년도비교.Name = "ck전년도비교"
        Me.ck전년도비교.Size = New System.Drawing.Size(84, 16)
        Me.ck전년도비교.TabIndex = 194
        Me.ck전년도비교.Text = "전년도비교"
        Me.ck전년도비교.UseVisualStyleBackColor = True
        '
        'gb출력조건
        '
        Me.gb출력조건.BackColor = System.Drawing.Color.Transparent
        Me.gb출력조건.Controls.Add(Me.ck금액증감체크)
        Me.gb출력조건.Controls.Add(Me.ck월대비증감률)
        Me.gb출력조건.Controls.Add(Me.ck누계액대비증감률)
        Me.gb출력조건.Controls.Add(Me.ck전년도비교)
        Me.gb출력조건.Location = New System.Drawing.Point(115, 12)
        Me.gb출력조건.Name = "gb출력조건"
        Me.gb출력조건.Size = New System.Drawing.Size(283, 57)
        Me.gb출력조건.TabIndex = 191
        Me.gb출력조건.TabStop = False
        Me.gb출력조건.Text = "날짜선택"
        '
        'ck누계액대비증감률
        '
        Me.ck누계액대비증감률.AutoSize = True
        Me.ck누계액대비증감률.Location = New System.Drawing.Point(111, 35)
        Me.ck누계액대비증감률.Name = "ck누계액대비증감률"
        Me.ck누계액대비증감률.Size = New System.Drawing.Size(120, 16)
        Me.ck누계액대비증감률.TabIndex = 195
        Me.ck누계액대비증감률.Text = "누계액 대비 증감율"
        Me.ck누계액대비증감률.UseVisualStyleBackColor = True
        '
        'ck월대비증감률
        '
        Me.ck월대비증감률.AutoSize = True
        Me.ck월대비증감률.Location = New System.Drawing.Point(111, 17)
        Me.ck월대비증감률.Name = "ck월대비증감률"
        Me.ck월대비증감률.Size = New System.Drawing.Size(96, 16)
        Me.ck월대비증감률.TabIndex = 196
        Me.ck월대비증감률.Text = "월 대비 증감율"
        Me.ck월대비증감률.UseVisualStyleBackColor = True
        '
        'ck금액증감체크
        '
        Me.ck금액증감체크.AutoSize = True
        Me.ck금액증감체크.Location = New System.Drawing.Point(9, 35)
        Me.ck금액증감체크.Name = "ck금액증감체크"
        Me.ck금액증감체크.Size = New System.Drawing.Size(96, 16)
        Me.ck금액증감체크.TabIndex = 197
        Me.ck금액증감체크.Text = "금액 증감 효과"
        Me.ck금액증감체크.UseVisualStyleBackColor = True
        '
        'vb매출집계표ForVip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1534, 611)
        Me.Controls.Add(Me.gb출력조건)
        Me.Controls.Add(Me.bt조회)
        Me.Controls.Add(Me.bt닫기)
        Me.Controls.Add(Me.fp1)
        Me.Controls.Add(Me.gb출력기간)
        Me.Name = "vb매출집계표ForVip"
        Me.Text = "vb매출집계표ForVip"
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력조건.ResumeLayout(False)
        Me.gb출력조건.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fp1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents bt닫기 As System.Windows.Forms.Button
    Friend WithEvents bt조회 As System.Windows.Forms.Button
    Friend WithEvents ck전년도비교 As System.Windows.Forms.CheckBox
    Friend WithEvents gb출력조건 As System.Windows.Forms.GroupBox
    Friend WithEvents ck월대비증감률 As System.Windows.Forms.CheckBox
    Friend WithEvents ck누계액대비증감률 As System.Windows.Forms.CheckBox
    Friend WithEvents ck금액증감체크 As System.Windows.Forms.CheckBox
End Class
