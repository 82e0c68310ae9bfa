Partial Class frmSpread
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Fp = New FarPoint.Win.Spread.FpSpread()
        Me.fp전표 = New FarPoint.Win.Spread.FpSpread()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Fp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.fp전표쉬트 = New FarPoint.Win.Spread.SheetView()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 25)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        '
        'Fp
        '
        Me.Fp.Location = New System.Drawing.Point(8, 41)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp_Sheet1})
        Me.Fp.Size = New System.Drawing.Size(976, 240)
        Me.Fp.TabIndex = 1
        '
        'fp전표
        '
        Me.fp전표.Location = New System.Drawing.Point(8, 289)
        Me.fp전표.Name = "fp전표"
        Me.fp전표.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp전표쉬트})
        Me.fp전표.Size = New System.Drawing.Size(976, 240)
        Me.fp전표.TabIndex = 2
        '
        'Fp_Sheet1
        '
        Me.Fp_Sheet1.SheetName = "Fp_Sheet1"
        '
        'fp전표쉬트
        '
        Me.fp전표쉬트.SheetName = "fp전표쉬트"
        '
        'frmSpread
        '
        Me.ClientSize = New System.Drawing.Size(992, 545)
        Me.Controls.Add(Me.Fp)
        Me.Controls.Add(Me.fp전표)
        Me.Controls.Add(Me.Button1)
        Me.Name = "frmSpread"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
