<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ColorForeBackDial
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.Fp바탕색상 = New FarPoint.Win.Spread.FpSpread
        Me.Fp바탕색상_lstitem = New FarPoint.Win.Spread.SheetView
        Me.bt선택 = New System.Windows.Forms.Button
        Me.FontDlg = New System.Windows.Forms.FontDialog
        Me.Fp글씨색상 = New FarPoint.Win.Spread.FpSpread
        Me.Fp글씨색상_lstitem = New FarPoint.Win.Spread.SheetView
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb글씨체 = New System.Windows.Forms.TextBox
        Me.bt글씨체 = New System.Windows.Forms.Button
        Me.bt기본선택 = New System.Windows.Forms.Button
        CType(Me.Fp바탕색상, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp바탕색상_lstitem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp글씨색상, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp글씨색상_lstitem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fp바탕색상
        '
        Me.Fp바탕색상.AccessibleDescription = "Fp바탕색상, Sheet1, Row 0, Column 0, "
        Me.Fp바탕색상.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp바탕색상.BackColor = System.Drawing.SystemColors.Control
        Me.Fp바탕색상.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp바탕색상.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp바탕색상.Location = New System.Drawing.Point(0, 0)
        Me.Fp바탕색상.Name = "Fp바탕색상"
        Me.Fp바탕색상.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp바탕색상_lstitem})
        Me.Fp바탕색상.Size = New System.Drawing.Size(257, 323)
        Me.Fp바탕색상.TabIndex = 161
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp바탕색상.TextTipAppearance = TipAppearance1
        '
        'Fp바탕색상_lstitem
        '
        Me.Fp바탕색상_lstitem.Reset()
        Me.Fp바탕색상_lstitem.SheetName = "lstitem"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp바탕색상_lstitem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp바탕색상_lstitem.ColumnCount = 3
        Me.Fp바탕색상_lstitem.RowCount = 1
        Me.Fp바탕색상_lstitem.AutoUpdateNotes = True
        Me.Fp바탕색상_lstitem.ColumnHeader.Cells.Get(0, 0).Value = "색상"
        Me.Fp바탕색상_lstitem.ColumnHeader.Cells.Get(0, 2).Value = "Code"
        Me.Fp바탕색상_lstitem.ColumnHeader.Visible = False
        Me.Fp바탕색상_lstitem.Columns.Get(0).CellType = TextCellType1
        Me.Fp바탕색상_lstitem.Columns.Get(0).Label = "색상"
        Me.Fp바탕색상_lstitem.Columns.Get(0).Width = 39.0!
        Me.Fp바탕색상_lstitem.Columns.Get(1).Width = 100.0!
        Me.Fp바탕색상_lstitem.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.Fp바탕색상_lstitem.Columns.Get(2).Label = "Code"
        Me.Fp바탕색상_lstitem.Columns.Get(2).Locked = True
        Me.Fp바탕색상_lstitem.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp바탕색상_lstitem.Columns.Get(2).Width = 100.0!
        Me.Fp바탕색상_lstitem.RowHeader.Columns.Default.Resizable = False
        Me.Fp바탕색상_lstitem.RowHeader.Visible = False
        Me.Fp바탕색상_lstitem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt선택
        '
        Me.bt선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt선택.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt선택.ForeColor = System.Drawing.Color.Blue
        Me.bt선택.Location = New System.Drawing.Point(576, 329)
        Me.bt선택.Name = "bt선택"
        Me.bt선택.Size = New System.Drawing.Size(100, 38)
        Me.bt선택.TabIndex = 162
        Me.bt선택.Text = "선 택 (&S)"
        '
        'Fp글씨색상
        '
        Me.Fp글씨색상.AccessibleDescription = "Fp글씨색상, Sheet1, Row 0, Column 0, "
        Me.Fp글씨색상.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp글씨색상.BackColor = System.Drawing.SystemColors.Control
        Me.Fp글씨색상.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp글씨색상.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp글씨색상.Location = New System.Drawing.Point(263, 0)
        Me.Fp글씨색상.Name = "Fp글씨색상"
        Me.Fp글씨색상.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp글씨색상_lstitem})
        Me.Fp글씨색상.Size = New System.Drawing.Size(257, 323)
        Me.Fp글씨색상.TabIndex = 165
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp글씨색상.TextTipAppearance = TipAppearance2
        '
        'Fp글씨색상_lstitem
        '
        Me.Fp글씨색상_lstitem.Reset()
        Me.Fp글씨색상_lstitem.SheetName = "lstitem"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp글씨색상_lstitem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp글씨색상_lstitem.ColumnCount = 3
        Me.Fp글씨색상_lstitem.RowCount = 1
        Me.Fp글씨색상_lstitem.AutoUpdateNotes = True
        Me.Fp글씨색상_lstitem.ColumnHeader.Cells.Get(0, 0).Value = "색상"
        Me.Fp글씨색상_lstitem.ColumnHeader.Cells.Get(0, 2).Value = "Code"
        Me.Fp글씨색상_lstitem.ColumnHeader.Visible = False
        Me.Fp글씨색상_lstitem.Columns.Get(0).CellType = TextCellType2
        Me.Fp글씨색상_lstitem.Columns.Get(0).Label = "색상"
        Me.Fp글씨색상_lstitem.Columns.Get(0).Width = 39.0!
        Me.Fp글씨색상_lstitem.Columns.Get(1).Width = 100.0!
        Me.Fp글씨색상_lstitem.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.Fp글씨색상_lstitem.Columns.Get(2).Label = "Code"
        Me.Fp글씨색상_lstitem.Columns.Get(2).Locked = True
        Me.Fp글씨색상_lstitem.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp글씨색상_lstitem.Columns.Get(2).Width = 100.0!
        Me.Fp글씨색상_lstitem.RowHeader.Columns.Default.Resizable = False
        Me.Fp글씨색상_lstitem.RowHeader.Visible = False
        Me.Fp글씨색상_lstitem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(102, 343)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 12)
        Me.Label1.TabIndex = 166
        Me.Label1.Text = "바탕색상"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(355, 343)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 12)
        Me.Label2.TabIndex = 167
        Me.Label2.Text = "글씨색상"
        '
        'tb글씨체
        '
        Me.tb글씨체.Location = New System.Drawing.Point(576, 36)
        Me.tb글씨체.Name = "tb글씨체"
        Me.tb글씨체.Size = New System.Drawing.Size(100, 21)
        Me.tb글씨체.TabIndex = 163
        Me.tb글씨체.Text = "-Disable-"
        '
        'bt글씨체
        '
        Me.bt글씨체.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt글씨체.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt글씨체.Location = New System.Drawing.Point(576, 80)
        Me.bt글씨체.Name = "bt글씨체"
        Me.bt글씨체.Size = New System.Drawing.Size(100, 30)
        Me.bt글씨체.TabIndex = 164
        Me.bt글씨체.Text = "글꼴 범위(&F)"
        Me.bt글씨체.Visible = False
        '
        'bt기본선택
        '
        Me.bt기본선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt기본선택.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt기본선택.Location = New System.Drawing.Point(576, 293)
        Me.bt기본선택.Name = "bt기본선택"
        Me.bt기본선택.Size = New System.Drawing.Size(100, 30)
        Me.bt기본선택.TabIndex = 168
        Me.bt기본선택.Text = "기본 선택(&D)"
        '
        'ColorForeBackDial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(688, 384)
        Me.Controls.Add(Me.bt기본선택)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Fp글씨색상)
        Me.Controls.Add(Me.bt글씨체)
        Me.Controls.Add(Me.tb글씨체)
        Me.Controls.Add(Me.bt선택)
        Me.Controls.Add(Me.Fp바탕색상)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ColorForeBackDial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "색상 설정"
        CType(Me.Fp바탕색상, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp바탕색상_lstitem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp글씨색상, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp글씨색상_lstitem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Fp바탕색상 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp바탕색상_lstitem As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt선택 As System.Windows.Forms.Button
    Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents Fp글씨색상 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents tb글씨체 As System.Windows.Forms.TextBox
    Friend WithEvents bt글씨체 As System.Windows.Forms.Button
    Friend WithEvents Fp글씨색상_lstitem As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt기본선택 As System.Windows.Forms.Button
End Class
