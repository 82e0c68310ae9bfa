<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GuraeGet카드_opt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GuraeGet카드_opt))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.fp1 = New FarPoint.Win.Spread.FpSpread
        Me.fp1_sheet1 = New FarPoint.Win.Spread.SheetView
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btn확인 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp1_sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fp1
        '
        Me.fp1.AccessibleDescription = "fp1, Sheet1, Row 0, Column 2, "
        Me.fp1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp1.BackColor = System.Drawing.SystemColors.Control
        Me.fp1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp1.Location = New System.Drawing.Point(1, 42)
        Me.fp1.Name = "fp1"
        Me.fp1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.fp1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp1_sheet1})
        Me.fp1.Size = New System.Drawing.Size(281, 228)
        Me.fp1.TabIndex = 157
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp1.TextTipAppearance = TipAppearance1
        Me.fp1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fp1_sheet1
        '
        Me.fp1_sheet1.Reset()
        Me.fp1_sheet1.SheetName = "Sheet1"
        Me.fp1_sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fp1_sheet1.ColumnCount = 1
        Me.fp1_sheet1.RowCount = 10
        Me.fp1_sheet1.AutoUpdateNotes = True
        Me.fp1_sheet1.ColumnHeader.Cells.Get(0, 0).Value = "통장명"
        Me.fp1_sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fp1_sheet1.Columns.Get(0).Label = "통장명"
        Me.fp1_sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fp1_sheet1.Columns.Get(0).Width = 224.0!
        Me.fp1_sheet1.DefaultStyle.Locked = True
        Me.fp1_sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.fp1_sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fp1_sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.fp1_sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fp1_sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fp1_sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb검색
        '
        Me.tb검색.Location = New System.Drawing.Point(43, 12)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(226, 21)
        Me.tb검색.TabIndex = 159
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'btn확인
        '
        Me.btn확인.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn확인.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.btn확인.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btn확인.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btn확인.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn확인.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn확인.Image = CType(resources.GetObject("btn확인.Image"), System.Drawing.Image)
        Me.btn확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn확인.Location = New System.Drawing.Point(146, 276)
        Me.btn확인.Name = "btn확인"
        Me.btn확인.Size = New System.Drawing.Size(123, 28)
        Me.btn확인.TabIndex = 161
        Me.btn확인.Text = "확인"
        Me.btn확인.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(10, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 25)
        Me.Button1.TabIndex = 37
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = False
        '
        'GuraeGet카드_opt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(281, 310)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn확인)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.fp1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(297, 349)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(297, 349)
        Me.Name = "GuraeGet카드_opt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "카드 선택"
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp1_sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fp1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp1_sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btn확인 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
