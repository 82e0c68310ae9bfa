<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ASP_viewer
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
        Dim TipAppearance11 As New FarPoint.Win.Spread.TipAppearance
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = StringTable.GetString(39480)
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fp.Location = New System.Drawing.Point(0, 0)
        Me.Fp.Name = StringTable.GetString(39542)
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(407, 661)
        Me.Fp.TabIndex = 106
        TipAppearance11.BackColor = System.Drawing.SystemColors.Info
        TipAppearance11.Font = New System.Drawing.Font(StringTable.GetString(39550), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance11.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance11
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = StringTable.GetString(39558)
        '   Formulas and custom names must be loaded with R1C1 reference style
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.ColumnCount = 2
        Me.FpS.RowCount = 5
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.ColumnHeader.Cells.Get(0, 0).Value = StringTable.GetString(39574)
        Me.FpS.ColumnHeader.Cells.Get(0, 1).Value = StringTable.GetString(39582)
        Me.FpS.Columns.Get(0).Label = StringTable.GetString(39592)
        Me.FpS.Columns.Get(0).Width = 77.0!
        Me.FpS.Columns.Get(1).Label = StringTable.GetString(39600)
        Me.FpS.Columns.Get(1).Width = 271.0!
        Me.FpS.RowHeader.Columns.Default.Resizable = False
        '   Restore the reference style to default for proper display
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ASP_viewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(407, 661)
        Me.Controls.Add(Me.Fp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringTable.GetString(39610)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringTable.GetString(39634)
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
End Class
