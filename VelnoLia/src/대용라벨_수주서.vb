''' <summary>
''' Holds the two sheet templates that ILEST clones for its order (수주서) prints: Fp대용S, the page of the
''' statement print (rows 0 to 5 header, item rows 6 to 44, a totals row after), and myDaeYongS, the
''' mini-printer label (rows 0 to 7 header lines, row 8 the column captions, items appended from row 9).
''' The form is never shown; only its sheets are used.
''' </summary>
Public Class 대용라벨_수주서
    Inherits System.Windows.Forms.Form

    Friend WithEvents Fp대용 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp대용S As FarPoint.Win.Spread.SheetView
    Friend WithEvents myDaeYong As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myDaeYongS As FarPoint.Win.Spread.SheetView

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Fp대용 = New FarPoint.Win.Spread.FpSpread
        Me.Fp대용S = New FarPoint.Win.Spread.SheetView
        Me.myDaeYong = New FarPoint.Win.Spread.FpSpread
        Me.myDaeYongS = New FarPoint.Win.Spread.SheetView
        CType(Me.Fp대용, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp대용S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myDaeYong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myDaeYongS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fp대용
        '
        Me.Fp대용.Location = New System.Drawing.Point(0, 0)
        Me.Fp대용.Name = "Fp대용"
        Me.Fp대용.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp대용S})
        Me.Fp대용.Size = New System.Drawing.Size(660, 700)
        '
        'Fp대용S
        '
        Me.Fp대용S.SheetName = "Sheet1"
        Me.Fp대용S.ColumnCount = 10
        Me.Fp대용S.RowCount = 46
        Me.Fp대용S.ColumnHeader.Visible = False
        Me.Fp대용S.RowHeader.Visible = False
        '
        'myDaeYong
        '
        Me.myDaeYong.Location = New System.Drawing.Point(670, 0)
        Me.myDaeYong.Name = "myDaeYong"
        Me.myDaeYong.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myDaeYongS})
        Me.myDaeYong.Size = New System.Drawing.Size(400, 700)
        '
        'myDaeYongS
        '
        Me.myDaeYongS.SheetName = "Sheet1"
        Me.myDaeYongS.ColumnCount = 9
        Me.myDaeYongS.RowCount = 9
        Me.myDaeYongS.RowHeader.Visible = False
        '
        '대용라벨_수주서
        '
        Me.ClientSize = New System.Drawing.Size(1080, 710)
        Me.Controls.Add(Me.Fp대용)
        Me.Controls.Add(Me.myDaeYong)
        Me.Name = "대용라벨_수주서"
        Me.Text = "대용라벨_수주서"
        CType(Me.Fp대용, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp대용S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myDaeYong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myDaeYongS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
End Class
