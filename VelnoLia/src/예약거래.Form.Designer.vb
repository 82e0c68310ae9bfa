Imports ed6Ijd6V48tSg9p6EG

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 예약거래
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
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt예약추가변경 = New System.Windows.Forms.Button
        Me.cb휴일넘김 = New System.Windows.Forms.ComboBox
        Me.cb반복주기 = New System.Windows.Forms.ComboBox
        Me.lb예약대상 = New System.Windows.Forms.Label
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.fps = New FarPoint.Win.Spread.SheetView
        Me.ck예약자동알림 = New System.Windows.Forms.CheckBox
        Me.ck전체보기 = New System.Windows.Forms.CheckBox
        Me.dt전표저장일 = New System.Windows.Forms.DateTimePicker
        Me.bt전표저장 = New System.Windows.Forms.Button
        Me.bt거래표 = New System.Windows.Forms.Button
        Me.bt전자계산서 = New System.Windows.Forms.Button
        Me.dt예약기준일 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt일괄삭제 = New System.Windows.Forms.Button
        Me.bt일괄변경 = New System.Windows.Forms.Button
        Me.dt체크기준일 = New System.Windows.Forms.DateTimePicker
        Me.lb체크기준일 = New System.Windows.Forms.Label
        Me.lb전표저장일 = New System.Windows.Forms.Label
        Me.bt체크전일 = New System.Windows.Forms.Button
        Me.bt체크후일 = New System.Windows.Forms.Button
        Me.bt저장전일 = New System.Windows.Forms.Button
        Me.bt저장후일 = New System.Windows.Forms.Button
        Me.ck견적매출저장 = New System.Windows.Forms.CheckBox
        Me.Fp내부 = New FarPoint.Win.Spread.FpSpread
        Me.FpS내부 = New FarPoint.Win.Spread.SheetView
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp내부, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS내부, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt예약추가변경
        '
        Me.bt예약추가변경.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt예약추가변경.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt예약추가변경.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt예약추가변경.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt예약추가변경.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt예약추가변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt예약추가변경.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953340), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt예약추가변경.ForeColor = System.Drawing.Color.Red
        Me.bt예약추가변경.Location = New System.Drawing.Point(10, 34)
        Me.bt예약추가변경.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953354)
        Me.bt예약추가변경.Size = New System.Drawing.Size(70, 25)
        Me.bt예약추가변경.TabIndex = 166
        Me.bt예약추가변경.TabStop = False
        Me.bt예약추가변경.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953374)
        Me.bt예약추가변경.UseVisualStyleBackColor = False
        Me.bt예약추가변경.Visible = False
        '
        'cb휴일넘김
        '
        Me.cb휴일넘김.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb휴일넘김.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb휴일넘김.FormattingEnabled = True
        Me.cb휴일넘김.Items.AddRange(New Object() {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953382), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953394), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953406)})
        Me.cb휴일넘김.Location = New System.Drawing.Point(544, 39)
        Me.cb휴일넘김.MaxDropDownItems = 50
        Me.cb휴일넘김.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953418)
        Me.cb휴일넘김.Size = New System.Drawing.Size(82, 20)
        Me.cb휴일넘김.TabIndex = 168
        '
        'cb반복주기
        '
        Me.cb반복주기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb반복주기.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb반복주기.FormattingEnabled = True
        Me.cb반복주기.Items.AddRange(New Object() {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953434), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953442), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953450), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953458), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953466), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953474), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953482)})
        Me.cb반복주기.Location = New System.Drawing.Point(544, 10)
        Me.cb반복주기.MaxDropDownItems = 50
        Me.cb반복주기.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953490)
        Me.cb반복주기.Size = New System.Drawing.Size(82, 20)
        Me.cb반복주기.TabIndex = 167
        '
        'lb예약대상
        '
        Me.lb예약대상.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb예약대상.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953506), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb예약대상.Location = New System.Drawing.Point(8, 9)
        Me.lb예약대상.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953520)
        Me.lb예약대상.Size = New System.Drawing.Size(324, 20)
        Me.lb예약대상.TabIndex = 169
        Me.lb예약대상.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953536)
        Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.Location = New System.Drawing.Point(1, 68)
        Me.Fp.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953544)
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps})
        Me.Fp.Size = New System.Drawing.Size(706, 154)
        Me.Fp.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953552), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        '
        'fps
        '
        Me.fps.Reset()
        Me.fps.SheetName = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953560)
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps.ColumnCount = 5
        Me.fps.RowCount = 10
        Me.fps.AutoUpdateNotes = True
        Me.fps.RowHeader.Columns.Default.Resizable = False
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ck예약자동알림
        '
        Me.ck예약자동알림.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck예약자동알림.AutoSize = True
        Me.ck예약자동알림.BackColor = System.Drawing.Color.Transparent
        Me.ck예약자동알림.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953576), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck예약자동알림.Location = New System.Drawing.Point(14, 259)
        Me.ck예약자동알림.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953590)
        Me.ck예약자동알림.Size = New System.Drawing.Size(98, 19)
        Me.ck예약자동알림.TabIndex = 171
        Me.ck예약자동알림.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953610)
        Me.ck예약자동알림.UseVisualStyleBackColor = False
        '
        'ck전체보기
        '
        Me.ck전체보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck전체보기.AutoSize = True
        Me.ck전체보기.BackColor = System.Drawing.Color.Transparent
        Me.ck전체보기.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953626), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck전체보기.Location = New System.Drawing.Point(14, 234)
        Me.ck전체보기.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953640)
        Me.ck전체보기.Size = New System.Drawing.Size(74, 19)
        Me.ck전체보기.TabIndex = 172
        Me.ck전체보기.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953656)
        Me.ck전체보기.UseVisualStyleBackColor = False
        '
        'dt전표저장일
        '
        Me.dt전표저장일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dt전표저장일.CustomFormat = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953668)
        Me.dt전표저장일.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt전표저장일.Location = New System.Drawing.Point(312, 257)
        Me.dt전표저장일.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953702)
        Me.dt전표저장일.Size = New System.Drawing.Size(108, 21)
        Me.dt전표저장일.TabIndex = 173
        '
        'bt전표저장
        '
        Me.bt전표저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전표저장.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt전표저장.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt전표저장.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt전표저장.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt전표저장.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt전표저장.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전표저장.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953720), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt전표저장.Location = New System.Drawing.Point(447, 241)
        Me.bt전표저장.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953734)
        Me.bt전표저장.Size = New System.Drawing.Size(82, 25)
        Me.bt전표저장.TabIndex = 174
        Me.bt전표저장.TabStop = False
        Me.bt전표저장.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953750)
        Me.bt전표저장.UseVisualStyleBackColor = False
        '
        'bt거래표
        '
        Me.bt거래표.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt거래표.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt거래표.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt거래표.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt거래표.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt거래표.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt거래표.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래표.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953762), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt거래표.Location = New System.Drawing.Point(533, 241)
        Me.bt거래표.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953776)
        Me.bt거래표.Size = New System.Drawing.Size(82, 25)
        Me.bt거래표.TabIndex = 175
        Me.bt거래표.TabStop = False
        Me.bt거래표.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953790)
        Me.bt거래표.UseVisualStyleBackColor = False
        '
        'bt전자계산서
        '
        Me.bt전자계산서.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전자계산서.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt전자계산서.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt전자계산서.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt전자계산서.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt전자계산서.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt전자계산서.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전자계산서.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953800), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt전자계산서.Location = New System.Drawing.Point(618, 241)
        Me.bt전자계산서.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953814)
        Me.bt전자계산서.Size = New System.Drawing.Size(82, 25)
        Me.bt전자계산서.TabIndex = 176
        Me.bt전자계산서.TabStop = False
        Me.bt전자계산서.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953832)
        Me.bt전자계산서.UseVisualStyleBackColor = False
        '
        'dt예약기준일
        '
        Me.dt예약기준일.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dt예약기준일.CustomFormat = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953846)
        Me.dt예약기준일.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt예약기준일.Location = New System.Drawing.Point(431, 38)
        Me.dt예약기준일.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953880)
        Me.dt예약기준일.Size = New System.Drawing.Size(107, 21)
        Me.dt예약기준일.TabIndex = 179
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(431, 23)
        Me.Label1.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953898)
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 180
        Me.Label1.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953914)
        '
        'bt일괄삭제
        '
        Me.bt일괄삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt일괄삭제.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt일괄삭제.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt일괄삭제.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt일괄삭제.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt일괄삭제.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt일괄삭제.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt일괄삭제.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953928), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt일괄삭제.Location = New System.Drawing.Point(630, 34)
        Me.bt일괄삭제.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953942)
        Me.bt일괄삭제.Size = New System.Drawing.Size(70, 25)
        Me.bt일괄삭제.TabIndex = 181
        Me.bt일괄삭제.TabStop = False
        Me.bt일괄삭제.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953958)
        Me.bt일괄삭제.UseVisualStyleBackColor = False
        '
        'bt일괄변경
        '
        Me.bt일괄변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt일괄변경.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt일괄변경.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt일괄변경.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.bt일괄변경.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt일괄변경.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt일괄변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt일괄변경.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953970), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt일괄변경.Location = New System.Drawing.Point(630, 7)
        Me.bt일괄변경.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3953984)
        Me.bt일괄변경.Size = New System.Drawing.Size(70, 25)
        Me.bt일괄변경.TabIndex = 182
        Me.bt일괄변경.TabStop = False
        Me.bt일괄변경.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954000)
        Me.bt일괄변경.UseVisualStyleBackColor = False
        '
        'dt체크기준일
        '
        Me.dt체크기준일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dt체크기준일.CustomFormat = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954012)
        Me.dt체크기준일.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt체크기준일.Location = New System.Drawing.Point(312, 231)
        Me.dt체크기준일.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954046)
        Me.dt체크기준일.Size = New System.Drawing.Size(108, 21)
        Me.dt체크기준일.TabIndex = 183
        '
        'lb체크기준일
        '
        Me.lb체크기준일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb체크기준일.AutoSize = True
        Me.lb체크기준일.Location = New System.Drawing.Point(222, 235)
        Me.lb체크기준일.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954064)
        Me.lb체크기준일.Size = New System.Drawing.Size(65, 12)
        Me.lb체크기준일.TabIndex = 184
        Me.lb체크기준일.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954082)
        '
        'lb전표저장일
        '
        Me.lb전표저장일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb전표저장일.AutoSize = True
        Me.lb전표저장일.Location = New System.Drawing.Point(222, 261)
        Me.lb전표저장일.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954096)
        Me.lb전표저장일.Size = New System.Drawing.Size(65, 12)
        Me.lb전표저장일.TabIndex = 185
        Me.lb전표저장일.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954114)
        '
        'bt체크전일
        '
        Me.bt체크전일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt체크전일.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954128), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt체크전일.Location = New System.Drawing.Point(291, 231)
        Me.bt체크전일.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954136)
        Me.bt체크전일.Size = New System.Drawing.Size(19, 22)
        Me.bt체크전일.TabIndex = 196
        Me.bt체크전일.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954152)
        Me.bt체크전일.UseVisualStyleBackColor = True
        '
        'bt체크후일
        '
        Me.bt체크후일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt체크후일.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954158), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt체크후일.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt체크후일.Location = New System.Drawing.Point(422, 231)
        Me.bt체크후일.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954166)
        Me.bt체크후일.Size = New System.Drawing.Size(19, 22)
        Me.bt체크후일.TabIndex = 195
        Me.bt체크후일.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954182)
        Me.bt체크후일.UseVisualStyleBackColor = True
        '
        'bt저장전일
        '
        Me.bt저장전일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장전일.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954188), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장전일.Location = New System.Drawing.Point(291, 256)
        Me.bt저장전일.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954196)
        Me.bt저장전일.Size = New System.Drawing.Size(19, 22)
        Me.bt저장전일.TabIndex = 198
        Me.bt저장전일.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954212)
        Me.bt저장전일.UseVisualStyleBackColor = True
        '
        'bt저장후일
        '
        Me.bt저장후일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장후일.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954218), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장후일.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장후일.Location = New System.Drawing.Point(422, 256)
        Me.bt저장후일.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954226)
        Me.bt저장후일.Size = New System.Drawing.Size(19, 22)
        Me.bt저장후일.TabIndex = 197
        Me.bt저장후일.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954242)
        Me.bt저장후일.UseVisualStyleBackColor = True
        '
        'ck견적매출저장
        '
        Me.ck견적매출저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck견적매출저장.AutoSize = True
        Me.ck견적매출저장.BackColor = System.Drawing.Color.Transparent
        Me.ck견적매출저장.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954248), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck견적매출저장.Location = New System.Drawing.Point(118, 259)
        Me.ck견적매출저장.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954262)
        Me.ck견적매출저장.Size = New System.Drawing.Size(106, 19)
        Me.ck견적매출저장.TabIndex = 199
        Me.ck견적매출저장.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954282)
        Me.ck견적매출저장.UseVisualStyleBackColor = False
        '
        'Fp내부
        '
        Me.Fp내부.AccessibleDescription = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954300)
        Me.Fp내부.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp내부.BackColor = System.Drawing.SystemColors.Control
        Me.Fp내부.Location = New System.Drawing.Point(0, 66)
        Me.Fp내부.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954308)
        Me.Fp내부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS내부})
        Me.Fp내부.Size = New System.Drawing.Size(706, 154)
        Me.Fp내부.TabIndex = 200
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954320), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp내부.TextTipAppearance = TipAppearance2
        Me.Fp내부.Visible = False
        '
        'FpS내부
        '
        Me.FpS내부.Reset()
        Me.FpS내부.SheetName = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954328)
        Me.FpS내부.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS내부.ColumnCount = 5
        Me.FpS내부.RowCount = 10
        Me.FpS내부.AutoUpdateNotes = True
        Me.FpS내부.RowHeader.Columns.Default.Resizable = False
        Me.FpS내부.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        '예약거래
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 286)
        Me.Controls.Add(Me.ck견적매출저장)
        Me.Controls.Add(Me.bt저장전일)
        Me.Controls.Add(Me.bt저장후일)
        Me.Controls.Add(Me.bt체크전일)
        Me.Controls.Add(Me.bt체크후일)
        Me.Controls.Add(Me.lb전표저장일)
        Me.Controls.Add(Me.lb체크기준일)
        Me.Controls.Add(Me.dt체크기준일)
        Me.Controls.Add(Me.bt일괄변경)
        Me.Controls.Add(Me.bt일괄삭제)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dt예약기준일)
        Me.Controls.Add(Me.bt전자계산서)
        Me.Controls.Add(Me.bt거래표)
        Me.Controls.Add(Me.bt전표저장)
        Me.Controls.Add(Me.dt전표저장일)
        Me.Controls.Add(Me.ck전체보기)
        Me.Controls.Add(Me.ck예약자동알림)
        Me.Controls.Add(Me.Fp)
        Me.Controls.Add(Me.lb예약대상)
        Me.Controls.Add(Me.cb휴일넘김)
        Me.Controls.Add(Me.cb반복주기)
        Me.Controls.Add(Me.bt예약추가변경)
        Me.Controls.Add(Me.Fp내부)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(723, 325)
        Me.Name = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954344)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954356)
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp내부, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS내부, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents bt예약추가변경 As System.Windows.Forms.Button
    Friend WithEvents cb휴일넘김 As System.Windows.Forms.ComboBox
    Friend WithEvents cb반복주기 As System.Windows.Forms.ComboBox
    Friend WithEvents lb예약대상 As System.Windows.Forms.Label
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps As FarPoint.Win.Spread.SheetView
    Friend WithEvents ck예약자동알림 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전체보기 As System.Windows.Forms.CheckBox
    Friend WithEvents dt전표저장일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt전표저장 As System.Windows.Forms.Button
    Friend WithEvents bt거래표 As System.Windows.Forms.Button
    Friend WithEvents bt전자계산서 As System.Windows.Forms.Button
    Friend WithEvents dt예약기준일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt일괄삭제 As System.Windows.Forms.Button
    Friend WithEvents bt일괄변경 As System.Windows.Forms.Button
    Friend WithEvents dt체크기준일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lb체크기준일 As System.Windows.Forms.Label
    Friend WithEvents lb전표저장일 As System.Windows.Forms.Label
    Friend WithEvents bt체크전일 As System.Windows.Forms.Button
    Friend WithEvents bt체크후일 As System.Windows.Forms.Button
    Friend WithEvents bt저장전일 As System.Windows.Forms.Button
    Friend WithEvents bt저장후일 As System.Windows.Forms.Button
    Friend WithEvents ck견적매출저장 As System.Windows.Forms.CheckBox
    Friend WithEvents Fp내부 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS내부 As FarPoint.Win.Spread.SheetView

End Class
