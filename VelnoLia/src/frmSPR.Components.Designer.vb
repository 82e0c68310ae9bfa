Partial Class frmSPR
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Fp매출 = New FarPoint.Win.Spread.FpSpread()
        Me.Fp매입 = New FarPoint.Win.Spread.FpSpread()
        Me.FpS매출 = New FarPoint.Win.Spread.SheetView()
        Me.FpS매입 = New FarPoint.Win.Spread.SheetView()
        Me.SuspendLayout()
        '
        'Fp매출
        '
        Me.Fp매출.Location = New System.Drawing.Point(8, 16)
        Me.Fp매출.Name = "Fp매출"
        Me.Fp매출.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS매출})
        Me.Fp매출.Size = New System.Drawing.Size(976, 240)
        Me.Fp매출.TabIndex = 0
        '
        'Fp매입
        '
        Me.Fp매입.Location = New System.Drawing.Point(8, 264)
        Me.Fp매입.Name = "Fp매입"
        Me.Fp매입.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS매입})
        Me.Fp매입.Size = New System.Drawing.Size(976, 240)
        Me.Fp매입.TabIndex = 1
        '
        'FpS매출
        '
        Me.FpS매출.SheetName = "FpS매출"
        '
        'FpS매입
        '
        Me.FpS매입.SheetName = "FpS매입"
        '
        'frmSPR
        '
        Me.ClientSize = New System.Drawing.Size(992, 520)
        Me.Controls.Add(Me.Fp매출)
        Me.Controls.Add(Me.Fp매입)
        Me.Name = "frmSPR"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
