Partial Class k_hap
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Fp매출갑 = New FarPoint.Win.Spread.FpSpread()
        Me.Fp매출을 = New FarPoint.Win.Spread.FpSpread()
        Me.Fp매입갑 = New FarPoint.Win.Spread.FpSpread()
        Me.Fp전자매출갑 = New FarPoint.Win.Spread.FpSpread()
        Me.Fp매출갑S = New FarPoint.Win.Spread.SheetView()
        Me.Fp매출을S = New FarPoint.Win.Spread.SheetView()
        Me.Fp매입갑S = New FarPoint.Win.Spread.SheetView()
        Me.Fp전자매출갑S = New FarPoint.Win.Spread.SheetView()
        Me.SuspendLayout()
        '
        'Fp매출갑
        '
        Me.Fp매출갑.Location = New System.Drawing.Point(8, 16)
        Me.Fp매출갑.Name = "Fp매출갑"
        Me.Fp매출갑.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp매출갑S})
        Me.Fp매출갑.Size = New System.Drawing.Size(976, 240)
        Me.Fp매출갑.TabIndex = 0
        '
        'Fp매출을
        '
        Me.Fp매출을.Location = New System.Drawing.Point(8, 264)
        Me.Fp매출을.Name = "Fp매출을"
        Me.Fp매출을.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp매출을S})
        Me.Fp매출을.Size = New System.Drawing.Size(976, 240)
        Me.Fp매출을.TabIndex = 1
        '
        'Fp매입갑
        '
        Me.Fp매입갑.Location = New System.Drawing.Point(8, 512)
        Me.Fp매입갑.Name = "Fp매입갑"
        Me.Fp매입갑.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp매입갑S})
        Me.Fp매입갑.Size = New System.Drawing.Size(976, 240)
        Me.Fp매입갑.TabIndex = 2
        '
        'Fp전자매출갑
        '
        Me.Fp전자매출갑.Location = New System.Drawing.Point(8, 760)
        Me.Fp전자매출갑.Name = "Fp전자매출갑"
        Me.Fp전자매출갑.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp전자매출갑S})
        Me.Fp전자매출갑.Size = New System.Drawing.Size(976, 240)
        Me.Fp전자매출갑.TabIndex = 3
        '
        'Fp매출갑S
        '
        Me.Fp매출갑S.SheetName = "Fp매출갑S"
        ' The summary forms: the cells the print fills reach row 36, column 13 (continuation: 33, 10).
        Me.Fp매출갑S.RowCount = 37
        Me.Fp매출갑S.ColumnCount = 14
        '
        'Fp매출을S
        '
        Me.Fp매출을S.SheetName = "Fp매출을S"
        Me.Fp매출을S.RowCount = 34
        Me.Fp매출을S.ColumnCount = 11
        '
        'Fp매입갑S
        '
        Me.Fp매입갑S.SheetName = "Fp매입갑S"
        Me.Fp매입갑S.RowCount = 37
        Me.Fp매입갑S.ColumnCount = 14
        '
        'Fp전자매출갑S
        '
        Me.Fp전자매출갑S.SheetName = "Fp전자매출갑S"
        Me.Fp전자매출갑S.RowCount = 37
        Me.Fp전자매출갑S.ColumnCount = 14
        '
        'k_hap
        '
        Me.ClientSize = New System.Drawing.Size(992, 1016)
        Me.Controls.Add(Me.Fp매출갑)
        Me.Controls.Add(Me.Fp매출을)
        Me.Controls.Add(Me.Fp매입갑)
        Me.Controls.Add(Me.Fp전자매출갑)
        Me.Name = "k_hap"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
