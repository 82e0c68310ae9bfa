<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_History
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver)
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(J_History))
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.fp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btn모든내역 = New System.Windows.Forms.LinkLabel()
        Me.btn조회 = New System.Windows.Forms.Button()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lb회사정보 = New System.Windows.Forms.Label()
        Me.btn새로고침 = New System.Windows.Forms.Button()
        Me.lb안내 = New System.Windows.Forms.Label()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, "
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.SystemColors.Control
        Me.fp.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 50)
        Me.fp.Name = "fp"
        Me.fp.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp_Sheet1})
        Me.fp.Size = New System.Drawing.Size(1088, 410)
        Me.fp.TabIndex = 158
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fp_Sheet1
        '
        Me.fp_Sheet1.Reset()
        Me.fp_Sheet1.SheetName = "Sheet1"
        Me.fp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fp_Sheet1.ColumnCount = 8
        Me.fp_Sheet1.RowCount = 10
        Me.fp_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fp_Sheet1.AutoUpdateNotes = True
        Me.fp_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.fp_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = ""
        Me.fp_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = ""
        Me.fp_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = ""
        Me.fp_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = ""
        Me.fp_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = ""
        Me.fp_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = ""
        Me.fp_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = ""
        Me.fp_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fp_Sheet1.ColumnHeader.DefaultStyle.Border = LineBorder1
        Me.fp_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.fp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fp_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fp_Sheet1.Columns.Get(0).Label = ""
        Me.fp_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fp_Sheet1.Columns.Get(0).Width = 92.0!
        Me.fp_Sheet1.Columns.Get(1).Label = ""
        Me.fp_Sheet1.Columns.Get(1).Width = 128.0!
        Me.fp_Sheet1.Columns.Get(2).Label = ""
        Me.fp_Sheet1.Columns.Get(2).Width = 111.0!
        Me.fp_Sheet1.Columns.Get(3).Label = ""
        Me.fp_Sheet1.Columns.Get(3).Width = 111.0!
        Me.fp_Sheet1.Columns.Get(4).Label = ""
        Me.fp_Sheet1.Columns.Get(4).Width = 129.0!
        Me.fp_Sheet1.Columns.Get(5).Label = ""
        Me.fp_Sheet1.Columns.Get(5).Width = 117.0!
        Me.fp_Sheet1.Columns.Get(6).Label = ""
        Me.fp_Sheet1.Columns.Get(6).Width = 486.0!
        Me.fp_Sheet1.Columns.Get(7).Label = ""
        Me.fp_Sheet1.Columns.Get(7).Width = 54.0!
        Me.fp_Sheet1.DefaultStyle.Locked = True
        Me.fp_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.fp_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fp_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fp_Sheet1.RowHeader.DefaultStyle.Border = LineBorder2
        Me.fp_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.fp_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fp_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.fp_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fp_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Panel7.Controls.Add(Me.btn모든내역)
        Me.Panel7.Controls.Add(Me.btn조회)
        Me.Panel7.Controls.Add(Me.dt2)
        Me.Panel7.Controls.Add(Me.dt1)
        Me.Panel7.Controls.Add(Me.Label2)
        Me.Panel7.Controls.Add(Me.lb회사정보)
        Me.Panel7.Controls.Add(Me.btn새로고침)
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1088, 51)
        Me.Panel7.TabIndex = 202
        '
        'btn모든내역
        '
        Me.btn모든내역.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.btn모든내역.AutoSize = True
        Me.btn모든내역.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn모든내역.LinkColor = System.Drawing.Color.White
        Me.btn모든내역.Location = New System.Drawing.Point(531, 20)
        Me.btn모든내역.Name = "btn모든내역"
        Me.btn모든내역.Size = New System.Drawing.Size(107, 15)
        Me.btn모든내역.TabIndex = 214
        Me.btn모든내역.TabStop = True
        Me.btn모든내역.Text = ""
        Me.btn모든내역.VisitedLinkColor = System.Drawing.Color.White
        '
        'btn조회
        '
        Me.btn조회.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.btn조회.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn조회.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn조회.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn조회.ForeColor = System.Drawing.Color.White
        Me.btn조회.Image = CType(resources.GetObject("btn조회.Image"), System.Drawing.Image)
        Me.btn조회.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn조회.Location = New System.Drawing.Point(445, 11)
        Me.btn조회.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn조회.Name = "btn조회"
        Me.btn조회.Size = New System.Drawing.Size(72, 30)
        Me.btn조회.TabIndex = 213
        Me.btn조회.Text = ""
        Me.btn조회.UseVisualStyleBackColor = False
        '
        'dt2
        '
        Me.dt2.CustomFormat = ""
        Me.dt2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(294, 16)
        Me.dt2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(141, 23)
        Me.dt2.TabIndex = 211
        '
        'dt1
        '
        Me.dt1.CustomFormat = ""
        Me.dt1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(132, 16)
        Me.dt1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(141, 23)
        Me.dt1.TabIndex = 210
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(275, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 16)
        Me.Label2.TabIndex = 212
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb회사정보
        '
        Me.lb회사정보.AutoSize = True
        Me.lb회사정보.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb회사정보.ForeColor = System.Drawing.Color.White
        Me.lb회사정보.Location = New System.Drawing.Point(30, 16)
        Me.lb회사정보.Name = "lb회사정보"
        Me.lb회사정보.Size = New System.Drawing.Size(69, 20)
        Me.lb회사정보.TabIndex = 163
        Me.lb회사정보.Text = ""
        '
        'btn새로고침
        '
        Me.btn새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn새로고침.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn새로고침.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.btn새로고침.FlatAppearance.BorderSize = 0
        Me.btn새로고침.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn새로고침.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn새로고침.ForeColor = System.Drawing.Color.White
        Me.btn새로고침.Image = CType(resources.GetObject("btn새로고침.Image"), System.Drawing.Image)
        Me.btn새로고침.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn새로고침.Location = New System.Drawing.Point(963, 0)
        Me.btn새로고침.Name = "btn새로고침"
        Me.btn새로고침.Size = New System.Drawing.Size(107, 51)
        Me.btn새로고침.TabIndex = 162
        Me.btn새로고침.Text = ""
        Me.btn새로고침.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn새로고침.UseVisualStyleBackColor = False
        '
        'lb안내
        '
        Me.lb안내.AutoSize = True
        Me.lb안내.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb안내.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lb안내.Location = New System.Drawing.Point(334, 201)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(412, 20)
        Me.lb안내.TabIndex = 205
        Me.lb안내.Text = ""
        '
        'J_History
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1088, 459)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.fp)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(785, 315)
        Me.Name = "J_History"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lb회사정보 As System.Windows.Forms.Label
    Friend WithEvents btn새로고침 As System.Windows.Forms.Button
    Friend WithEvents btn모든내역 As System.Windows.Forms.LinkLabel
    Friend WithEvents btn조회 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lb안내 As System.Windows.Forms.Label
End Class
