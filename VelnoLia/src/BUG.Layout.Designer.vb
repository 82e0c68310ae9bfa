Partial Class BUG
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.bt나중에 = New System.Windows.Forms.Button()
        Me.bt업데이트 = New System.Windows.Forms.Button()
        Me.Fp = New FarPoint.Win.Spread.FpSpread()
        Me.tb버전업내용 = New System.Windows.Forms.TextBox()
        Me.FpS = New FarPoint.Win.Spread.SheetView()
        Me.SuspendLayout()
        '
        'bt나중에
        '
        Me.bt나중에.Location = New System.Drawing.Point(8, 8)
        Me.bt나중에.Name = "bt나중에"
        Me.bt나중에.Size = New System.Drawing.Size(90, 25)
        Me.bt나중에.TabIndex = 0
        Me.bt나중에.Text = "나중에"
        '
        'bt업데이트
        '
        Me.bt업데이트.Location = New System.Drawing.Point(104, 8)
        Me.bt업데이트.Name = "bt업데이트"
        Me.bt업데이트.Size = New System.Drawing.Size(90, 25)
        Me.bt업데이트.TabIndex = 1
        Me.bt업데이트.Text = "업데이트"
        '
        'tb버전업내용
        '
        Me.tb버전업내용.Location = New System.Drawing.Point(200, 8)
        Me.tb버전업내용.Name = "tb버전업내용"
        Me.tb버전업내용.Size = New System.Drawing.Size(120, 21)
        Me.tb버전업내용.TabIndex = 2
        '
        'Fp
        '
        Me.Fp.Location = New System.Drawing.Point(8, 41)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(976, 240)
        Me.Fp.TabIndex = 3
        '
        'FpS
        '
        Me.FpS.SheetName = "FpS"
        '
        'BUG
        '
        Me.ClientSize = New System.Drawing.Size(992, 297)
        Me.Controls.Add(Me.bt나중에)
        Me.Controls.Add(Me.bt업데이트)
        Me.Controls.Add(Me.Fp)
        Me.Controls.Add(Me.tb버전업내용)
        Me.Name = "BUG"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
