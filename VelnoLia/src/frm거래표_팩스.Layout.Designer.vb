Partial Class frm거래표_팩스
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Fp거래팩스15 = New FarPoint.Win.Spread.FpSpread()
        Me.Fp거래팩스48 = New FarPoint.Win.Spread.FpSpread()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.bt팩스 = New System.Windows.Forms.Button()
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.tb상호 = New System.Windows.Forms.Button()
        Me.tb팩스 = New System.Windows.Forms.Button()
        Me.Fp거래팩스15S = New FarPoint.Win.Spread.SheetView()
        Me.Fp거래팩스48S = New FarPoint.Win.Spread.SheetView()
        Me.PrtDlg = New System.Windows.Forms.PrintDialog()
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
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(104, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Button2"
        '
        'bt팩스
        '
        Me.bt팩스.Location = New System.Drawing.Point(200, 8)
        Me.bt팩스.Name = "bt팩스"
        Me.bt팩스.Size = New System.Drawing.Size(90, 25)
        Me.bt팩스.TabIndex = 2
        Me.bt팩스.Text = "팩스"
        '
        'bt종료
        '
        Me.bt종료.Location = New System.Drawing.Point(296, 8)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(90, 25)
        Me.bt종료.TabIndex = 3
        Me.bt종료.Text = "종료"
        '
        'tb상호
        '
        Me.tb상호.Location = New System.Drawing.Point(392, 8)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.Size = New System.Drawing.Size(90, 25)
        Me.tb상호.TabIndex = 4
        Me.tb상호.Text = "tb상호"
        '
        'tb팩스
        '
        Me.tb팩스.Location = New System.Drawing.Point(488, 8)
        Me.tb팩스.Name = "tb팩스"
        Me.tb팩스.Size = New System.Drawing.Size(90, 25)
        Me.tb팩스.TabIndex = 5
        Me.tb팩스.Text = "tb팩스"
        '
        'Fp거래팩스15
        '
        Me.Fp거래팩스15.Location = New System.Drawing.Point(8, 41)
        Me.Fp거래팩스15.Name = "Fp거래팩스15"
        Me.Fp거래팩스15.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp거래팩스15S})
        Me.Fp거래팩스15.Size = New System.Drawing.Size(976, 240)
        Me.Fp거래팩스15.TabIndex = 6
        '
        'Fp거래팩스48
        '
        Me.Fp거래팩스48.Location = New System.Drawing.Point(8, 289)
        Me.Fp거래팩스48.Name = "Fp거래팩스48"
        Me.Fp거래팩스48.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp거래팩스48S})
        Me.Fp거래팩스48.Size = New System.Drawing.Size(976, 240)
        Me.Fp거래팩스48.TabIndex = 7
        '
        'Fp거래팩스15S
        '
        Me.Fp거래팩스15S.SheetName = "Fp거래팩스15S"
        ' The statement template: header rows 0-8, 15 item rows from row 9, two footer rows.
        Me.Fp거래팩스15S.RowCount = 26
        Me.Fp거래팩스15S.ColumnCount = 27
        '
        'Fp거래팩스48S
        '
        Me.Fp거래팩스48S.SheetName = "Fp거래팩스48S"
        ' The statement template: header rows 0-8, 48 item rows from row 9, two footer rows.
        Me.Fp거래팩스48S.RowCount = 59
        Me.Fp거래팩스48S.ColumnCount = 27
        '
        'frm거래표_팩스
        '
        Me.ClientSize = New System.Drawing.Size(992, 545)
        Me.Controls.Add(Me.Fp거래팩스15)
        Me.Controls.Add(Me.Fp거래팩스48)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.bt팩스)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.tb상호)
        Me.Controls.Add(Me.tb팩스)
        Me.Name = "frm거래표_팩스"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
