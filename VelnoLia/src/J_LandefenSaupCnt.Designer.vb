<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_LandefenSaupCnt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(J_LandefenSaupCnt))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver)
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, True, True, False, True)
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim LineBorder3 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver)
        Dim LineBorder4 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, True, True, False, True)
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.btn모든내역 = New System.Windows.Forms.LinkLabel
        Me.btn조회 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.btn새로고침 = New System.Windows.Forms.Button
        Me.lb회사정보 = New System.Windows.Forms.Label
        Me.fp1 = New FarPoint.Win.Spread.FpSpread
        Me.fp1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.fp2 = New FarPoint.Win.Spread.FpSpread
        Me.fp2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel7.SuspendLayout()
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.fp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.Panel7.Controls.Add(Me.btn모든내역)
        Me.Panel7.Controls.Add(Me.btn조회)
        Me.Panel7.Controls.Add(Me.dt2)
        Me.Panel7.Controls.Add(Me.dt1)
        Me.Panel7.Controls.Add(Me.Label2)
        Me.Panel7.Controls.Add(Me.btn새로고침)
        Me.Panel7.Controls.Add(Me.lb회사정보)
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1007, 51)
        Me.Panel7.TabIndex = 204
        '
        'btn모든내역
        '
        Me.btn모든내역.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.btn모든내역.AutoSize = True
        Me.btn모든내역.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn모든내역.LinkColor = System.Drawing.Color.White
        Me.btn모든내역.Location = New System.Drawing.Point(686, 17)
        Me.btn모든내역.Name = "btn모든내역"
        Me.btn모든내역.Size = New System.Drawing.Size(107, 15)
        Me.btn모든내역.TabIndex = 219
        Me.btn모든내역.TabStop = True
        Me.btn모든내역.Text = "◀ 모든 내역 보기"
        Me.btn모든내역.VisitedLinkColor = System.Drawing.Color.White
        '
        'btn조회
        '
        Me.btn조회.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.btn조회.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.btn조회.FlatAppearance.BorderSize = 0
        Me.btn조회.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn조회.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn조회.ForeColor = System.Drawing.Color.White
        Me.btn조회.Image = CType(resources.GetObject("btn조회.Image"), System.Drawing.Image)
        Me.btn조회.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn조회.Location = New System.Drawing.Point(600, 9)
        Me.btn조회.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn조회.Name = "btn조회"
        Me.btn조회.Size = New System.Drawing.Size(72, 30)
        Me.btn조회.TabIndex = 218
        Me.btn조회.Text = "조회"
        Me.btn조회.UseVisualStyleBackColor = False
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy년 MM월 dd일"
        Me.dt2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(449, 12)
        Me.dt2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(141, 23)
        Me.dt2.TabIndex = 216
        '
        'dt1
        '
        Me.dt1.CustomFormat = "yyyy년 MM월 dd일"
        Me.dt1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(287, 12)
        Me.dt1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(141, 23)
        Me.dt1.TabIndex = 215
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(430, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 16)
        Me.Label2.TabIndex = 217
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn새로고침
        '
        Me.btn새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn새로고침.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.btn새로고침.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.btn새로고침.FlatAppearance.BorderSize = 0
        Me.btn새로고침.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn새로고침.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn새로고침.ForeColor = System.Drawing.Color.White
        Me.btn새로고침.Image = CType(resources.GetObject("btn새로고침.Image"), System.Drawing.Image)
        Me.btn새로고침.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn새로고침.Location = New System.Drawing.Point(883, 0)
        Me.btn새로고침.Name = "btn새로고침"
        Me.btn새로고침.Size = New System.Drawing.Size(107, 48)
        Me.btn새로고침.TabIndex = 169
        Me.btn새로고침.Text = "    새로고침"
        Me.btn새로고침.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn새로고침.UseVisualStyleBackColor = False
        '
        'lb회사정보
        '
        Me.lb회사정보.AutoSize = True
        Me.lb회사정보.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb회사정보.ForeColor = System.Drawing.Color.White
        Me.lb회사정보.Location = New System.Drawing.Point(20, 17)
        Me.lb회사정보.Name = "lb회사정보"
        Me.lb회사정보.Size = New System.Drawing.Size(254, 17)
        Me.lb회사정보.TabIndex = 168
        Me.lb회사정보.Text = "Dr.검진보고서, 검진사업체 실적통계"
        '
        'fp1
        '
        Me.fp1.AccessibleDescription = ""
        Me.fp1.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp1.Location = New System.Drawing.Point(0, 0)
        Me.fp1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fp1.Name = "fp1"
        Me.fp1.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp1_Sheet1})
        Me.fp1.Size = New System.Drawing.Size(1007, 249)
        Me.fp1.TabIndex = 203
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp1.TextTipAppearance = TipAppearance1
        Me.fp1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fp1_Sheet1
        '
        Me.fp1_Sheet1.Reset()
        Me.fp1_Sheet1.SheetName = "Sheet1"
        Me.fp1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fp1_Sheet1.ColumnCount = 13
        Me.fp1_Sheet1.RowCount = 10
        Me.fp1_Sheet1.AutoUpdateNotes = True
        Me.fp1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fp1_Sheet1.ColumnHeader.DefaultStyle.Border = LineBorder1
        Me.fp1_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.fp1_Sheet1.ColumnHeader.DefaultStyle.Parent = ""
        Me.fp1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fp1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fp1_Sheet1.RowHeader.DefaultStyle.Border = LineBorder2
        Me.fp1_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.fp1_Sheet1.RowHeader.DefaultStyle.Parent = ""
        Me.fp1_Sheet1.Rows.Default.Height = 25.0!
        Me.fp1_Sheet1.Rows.Get(0).Height = 26.0!
        Me.fp1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 46)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.fp2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.fp1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1007, 505)
        Me.SplitContainer1.SplitterDistance = 252
        Me.SplitContainer1.TabIndex = 205
        '
        'fp2
        '
        Me.fp2.AccessibleDescription = ""
        Me.fp2.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp2.Location = New System.Drawing.Point(0, 0)
        Me.fp2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fp2.Name = "fp2"
        Me.fp2.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp2_Sheet1})
        Me.fp2.Size = New System.Drawing.Size(1007, 252)
        Me.fp2.TabIndex = 204
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp2.TextTipAppearance = TipAppearance2
        Me.fp2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fp2_Sheet1
        '
        Me.fp2_Sheet1.Reset()
        Me.fp2_Sheet1.SheetName = "Sheet1"
        Me.fp2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fp2_Sheet1.ColumnCount = 13
        Me.fp2_Sheet1.RowCount = 10
        Me.fp2_Sheet1.AutoUpdateNotes = True
        Me.fp2_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fp2_Sheet1.ColumnHeader.DefaultStyle.Border = LineBorder3
        Me.fp2_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.fp2_Sheet1.ColumnHeader.DefaultStyle.Parent = ""
        Me.fp2_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fp2_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fp2_Sheet1.RowHeader.DefaultStyle.Border = LineBorder4
        Me.fp2_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.fp2_Sheet1.RowHeader.DefaultStyle.Parent = ""
        Me.fp2_Sheet1.Rows.Default.Height = 25.0!
        Me.fp2_Sheet1.Rows.Get(0).Height = 26.0!
        Me.fp2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'J_LandefenSaupCnt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 550)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel7)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "J_LandefenSaupCnt"
        Me.Text = "검진사업체 실적통계(알디스)"
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.fp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btn새로고침 As System.Windows.Forms.Button
    Friend WithEvents lb회사정보 As System.Windows.Forms.Label
    Friend WithEvents fp1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents fp2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btn모든내역 As System.Windows.Forms.LinkLabel
    Friend WithEvents btn조회 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
