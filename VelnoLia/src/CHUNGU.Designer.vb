Partial Class CHUNGU
	Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CHUNGU))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.FromArgb(0, 0, 0)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.FromArgb(0, 0, 0)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.FromArgb(0, 0, 0)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim ImageCellType1 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.FromArgb(0, 0, 0)))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder3 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder4 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder5 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.FromArgb(0, 0, 0)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.FromArgb(0, 0, 0)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.FromArgb(0, 0, 0)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim ComplexBorder6 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder7 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder8 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder9 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)))
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder10 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder11 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder12 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder13 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder14 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder15 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder16 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder17 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder18 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder19 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder20 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.FromArgb(0, 0, 0)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder21 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.FromArgb(0, 0, 0)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), System.Drawing.Color.Black))
        Dim ComplexBorder22 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(2, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder23 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(2, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder24 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(2, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder25 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(2, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder26 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(2, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder27 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder28 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder29 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder30 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder31 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder32 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder33 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.FromArgb(0, 0, 0)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder34 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.FromArgb(0, 0, 0)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder35 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, System.Drawing.Color.FromArgb(0, 0, 0)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder36 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder37 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder38 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder39 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder40 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder41 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder42 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder43 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder44 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder45 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder46 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder47 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder48 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder49 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder50 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder51 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder52 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder53 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder54 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder55 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder56 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder57 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder58 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder59 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder60 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder61 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)))
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim cultureInfo As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("", False)
        Dim ComplexBorder62 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder63 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder64 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder65 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder66 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder67 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder68 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder69 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder70 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder71 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder72 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder73 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder74 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder75 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder76 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder77 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder78 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder79 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder80 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder81 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder82 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder83 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder84 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder85 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder86 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder87 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder88 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder89 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder90 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder91 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Me.gb거래처 = New System.Windows.Forms.GroupBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.lb거래처코드 = New System.Windows.Forms.Label
        Me.lb거래처 = New System.Windows.Forms.Label
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.bt전일 = New System.Windows.Forms.Button
        Me.bt전주 = New System.Windows.Forms.Button
        Me.bt전년 = New System.Windows.Forms.Button
        Me.bt금년 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.ck오늘 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.cb양식 = New System.Windows.Forms.ComboBox
        Me.gb출력양식 = New System.Windows.Forms.GroupBox
        Me.ck항목9개고정 = New System.Windows.Forms.CheckBox
        Me.myFp = New FarPoint.Win.Spread.FpSpread
        Me.myFps = New FarPoint.Win.Spread.SheetView
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.Fp태성 = New FarPoint.Win.Spread.FpSpread
        Me.Fp태성S = New FarPoint.Win.Spread.SheetView
        Me.Fp태성_Sheet2 = New FarPoint.Win.Spread.SheetView
        Me.Fp태성_Sheet3 = New FarPoint.Win.Spread.SheetView
        Me.ck선택사항 = New System.Windows.Forms.CheckBox
        Me.tb스킵위치 = New System.Windows.Forms.TextBox
        Me.ck미수금합계출력 = New System.Windows.Forms.CheckBox
        Me.cb일자표시 = New System.Windows.Forms.ComboBox
        Me.ck기간표시 = New System.Windows.Forms.CheckBox
        Me.dt3 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.ck계좌번호표시 = New System.Windows.Forms.CheckBox
        Me.fp고정 = New FarPoint.Win.Spread.FpSpread
        Me.fp고정S = New FarPoint.Win.Spread.SheetView
        Me.ck기간입금액_현재 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cb복수공급자선택 = New System.Windows.Forms.ComboBox
        Me.tb품목줄수 = New System.Windows.Forms.TextBox
        Me.lb품목줄수 = New System.Windows.Forms.Label
        Me.gb거래처.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gb출력양식.SuspendLayout()
        CType(Me.myFp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myFps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp태성, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp태성S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp태성_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp태성_Sheet3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp고정, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp고정S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gb거래처
        '
        Me.gb거래처.Controls.Add(Me.bt거래처)
        Me.gb거래처.Controls.Add(Me.tb거래처)
        Me.gb거래처.Controls.Add(Me.lb거래처코드)
        Me.gb거래처.Controls.Add(Me.lb거래처)
        Me.gb거래처.ForeColor = System.Drawing.Color.Black
        Me.gb거래처.Location = New System.Drawing.Point(8, 214)
        Me.gb거래처.Name = "gb거래처"
        Me.gb거래처.Size = New System.Drawing.Size(312, 104)
        Me.gb거래처.TabIndex = 0
        Me.gb거래처.TabStop = False
        Me.gb거래처.Text = "거래처"
        '
        'bt거래처
        '
        Me.bt거래처.BackColor = System.Drawing.Color.Transparent
        Me.bt거래처.Location = New System.Drawing.Point(16, 24)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(128, 32)
        Me.bt거래처.TabIndex = 54
        Me.bt거래처.Text = "선택"
        Me.bt거래처.UseVisualStyleBackColor = False
        '
        'tb거래처
        '
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(16, 64)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(128, 21)
        Me.tb거래처.TabIndex = 0
        '
        'lb거래처코드
        '
        Me.lb거래처코드.AutoSize = True
        Me.lb거래처코드.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처코드.Location = New System.Drawing.Point(160, 32)
        Me.lb거래처코드.Name = "lb거래처코드"
        Me.lb거래처코드.Size = New System.Drawing.Size(75, 12)
        Me.lb거래처코드.TabIndex = 78
        Me.lb거래처코드.Text = "거래처코드"
        '
        'lb거래처
        '
        Me.lb거래처.AutoSize = True
        Me.lb거래처.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처.Location = New System.Drawing.Point(160, 72)
        Me.lb거래처.Name = "lb거래처"
        Me.lb거래처.Size = New System.Drawing.Size(51, 12)
        Me.lb거래처.TabIndex = 79
        Me.lb거래처.Text = "거래처명"
        '
        'bt양식변경
        '
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Location = New System.Drawing.Point(432, 260)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(112, 40)
        Me.bt양식변경.TabIndex = 80
        Me.bt양식변경.Text = "양식등록"
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.bt전일)
        Me.GroupBox2.Controls.Add(Me.bt전주)
        Me.GroupBox2.Controls.Add(Me.bt전년)
        Me.GroupBox2.Controls.Add(Me.bt금년)
        Me.GroupBox2.Controls.Add(Me.bt금주)
        Me.GroupBox2.Controls.Add(Me.bt전월)
        Me.GroupBox2.Controls.Add(Me.bt금월)
        Me.GroupBox2.Controls.Add(Me.bt오늘)
        Me.GroupBox2.Controls.Add(Me.ck오늘)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.dt1)
        Me.GroupBox2.Controls.Add(Me.dt2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(408, 90)
        Me.GroupBox2.TabIndex = 84
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "조회기간"
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(153, 52)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 85
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(105, 52)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 84
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(8, 52)
        Me.bt전년.Name = "bt전년"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 83
        Me.bt전년.Text = "전년"
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(352, 52)
        Me.bt금년.Name = "bt금년"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 82
        Me.bt금년.Text = "금년"
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(254, 52)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 81
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(56, 52)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 80
        Me.bt전월.Text = "전월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(303, 52)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 79
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(204, 52)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 78
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(353, 22)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 77
        Me.ck오늘.Text = "오늘"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(172, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dt1
        '
        Me.dt1.CalendarFont = New System.Drawing.Font("굴림", 9.0!)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy-MM-dd"
        Me.dt1.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(8, 16)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(152, 26)
        Me.dt1.TabIndex = 38
        '
        'dt2
        '
        Me.dt2.CalendarFont = New System.Drawing.Font("굴림", 9.0!)
        Me.dt2.CustomFormat = "yyyy-MM-dd"
        Me.dt2.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(195, 16)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(152, 26)
        Me.dt2.TabIndex = 39
        '
        'cb양식
        '
        Me.cb양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb양식.Location = New System.Drawing.Point(16, 24)
        Me.cb양식.Name = "cb양식"
        Me.cb양식.Size = New System.Drawing.Size(232, 20)
        Me.cb양식.TabIndex = 85
        '
        'gb출력양식
        '
        Me.gb출력양식.Controls.Add(Me.lb품목줄수)
        Me.gb출력양식.Controls.Add(Me.tb품목줄수)
        Me.gb출력양식.Controls.Add(Me.ck항목9개고정)
        Me.gb출력양식.Controls.Add(Me.cb양식)
        Me.gb출력양식.Location = New System.Drawing.Point(8, 112)
        Me.gb출력양식.Name = "gb출력양식"
        Me.gb출력양식.Size = New System.Drawing.Size(312, 88)
        Me.gb출력양식.TabIndex = 2
        Me.gb출력양식.TabStop = False
        Me.gb출력양식.Text = "출력양식"
        '
        'ck항목9개고정
        '
        Me.ck항목9개고정.Location = New System.Drawing.Point(16, 56)
        Me.ck항목9개고정.Name = "ck항목9개고정"
        Me.ck항목9개고정.Size = New System.Drawing.Size(176, 24)
        Me.ck항목9개고정.TabIndex = 120
        Me.ck항목9개고정.Text = "품목갯수 9개로 고정"
        '
        'myFp
        '
        Me.myFp.AccessibleDescription = ""
        Me.myFp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myFp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myFp.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFp.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.myFp.Location = New System.Drawing.Point(216, 326)
        Me.myFp.Name = "myFp"
        Me.myFp.SelectionBlockOptions = CType(3, FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myFp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myFps})
        Me.myFp.Size = New System.Drawing.Size(32, 16)
        Me.myFp.TabIndex = 101
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myFp.TextTipAppearance = TipAppearance1
        Me.myFp.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        '
        'myFps
        '
        Me.myFps.Reset()
        Me.myFps.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.myFps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myFps.ColumnCount = 7
        Me.myFps.RowCount = 9
        Me.myFps.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("BlueAndSilver", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myFps.AutoUpdateNotes = True
        Me.myFps.Cells.Get(0, 0).ColumnSpan = 7
        Me.myFps.Cells.Get(0, 0).Font = New System.Drawing.Font("굴림", 21.75!, System.Drawing.FontStyle.Bold)
        Me.myFps.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Cells.Get(0, 0).RowSpan = 2
        Me.myFps.Cells.Get(0, 0).Value = "거 래 명 세 서"
        Me.myFps.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.Cells.Get(2, 0).ColumnSpan = 3
        Me.myFps.Cells.Get(2, 0).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Cells.Get(2, 0).Value = "납품일자 :  년    월    일"
        Me.myFps.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.Cells.Get(2, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.myFps.Cells.Get(3, 0).Font = New System.Drawing.Font("굴림", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(3, 0).Value = "홍길동 귀하"
        Me.myFps.Cells.Get(7, 0).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(7, 0).Value = "아래와 같이 체결되었습니다."
        Me.myFps.ColumnHeader.AutoText = CType(1, FarPoint.Win.Spread.HeaderAutoText)
        Me.myFps.ColumnHeader.Cells.Get(0, 0).Value = "품번"
        Me.myFps.ColumnHeader.Cells.Get(0, 1).Value = "품명/규격"
        Me.myFps.ColumnHeader.Cells.Get(0, 2).Value = "단위"
        Me.myFps.ColumnHeader.Cells.Get(0, 3).Value = "수량"
        Me.myFps.ColumnHeader.Cells.Get(0, 4).Value = "단가"
        Me.myFps.ColumnHeader.Cells.Get(0, 5).Value = "금액"
        Me.myFps.ColumnHeader.Cells.Get(0, 6).Value = "비고"
        Me.myFps.ColumnHeader.Columns.Default.Resizable = True
        Me.myFps.Columns.Default.Resizable = True
        Me.myFps.Columns.Get(0).Label = "품번"
        Me.myFps.Columns.Get(0).Width = 37.0!
        Me.myFps.Columns.Get(1).Label = "품명/규격"
        Me.myFps.Columns.Get(1).Width = 45.0!
        Me.myFps.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Columns.Get(2).Label = "단위"
        Me.myFps.Columns.Get(2).Width = 153.0!
        Me.myFps.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Columns.Get(3).Label = "수량"
        Me.myFps.Columns.Get(3).Width = 118.0!
        Me.myFps.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Columns.Get(4).Label = "단가"
        Me.myFps.Columns.Get(4).Width = 68.0!
        Me.myFps.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Columns.Get(5).Label = "금액"
        Me.myFps.Columns.Get(5).Width = 106.0!
        Me.myFps.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Columns.Get(6).Label = "비고"
        Me.myFps.Columns.Get(6).Width = 81.0!
        Me.myFps.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.DefaultStyle.Locked = False
        Me.myFps.DefaultStyle.Parent = "DataAreaDefault"
        Me.myFps.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.OperationMode = CType(1, FarPoint.Win.Spread.OperationMode)
        Me.myFps.PrintInfo.UseMax = False
        Me.myFps.RowHeader.Columns.Default.Resizable = False
        Me.myFps.RowHeader.Rows.Default.Resizable = True
        Me.myFps.Rows.Default.Resizable = True
        Me.myFps.Rows.Get(0).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(0).Height = 45.0!
        Me.myFps.Rows.Get(1).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(2).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(2).Height = 22.0!
        Me.myFps.Rows.Get(3).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(3).Height = 37.0!
        Me.myFps.Rows.Get(4).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(5).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(6).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(7).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(7).Height = 35.0!
        Me.myFps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(432, 60)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(112, 48)
        Me.bt취소.TabIndex = 112
        Me.bt취소.Text = "나가기"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(432, 12)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(112, 48)
        Me.bt인쇄.TabIndex = 1
        Me.bt인쇄.Text = "인  쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'Fp태성
        '
        Me.Fp태성.AccessibleDescription = ""
        Me.Fp태성.AllowCellOverflow = True
        Me.Fp태성.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Fp태성.BorderCollapse = CType(0, FarPoint.Win.Spread.BorderCollapse)
        Me.Fp태성.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.Fp태성.Location = New System.Drawing.Point(256, 326)
        Me.Fp태성.Name = "Fp태성"
        Me.Fp태성.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp태성S, Me.Fp태성_Sheet2, Me.Fp태성_Sheet3})
        Me.Fp태성.Size = New System.Drawing.Size(32, 16)
        Me.Fp태성.TabIndex = 113
        Me.Fp태성.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font("굴림", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Fp태성.TabStrip.ActiveSheetTab.Size = -1
        Me.Fp태성.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font("굴림", 8.0!)
        Me.Fp태성.TabStrip.DefaultSheetTab.Size = -1
        Me.Fp태성.TabStripPolicy = CType(0, FarPoint.Win.Spread.TabStripPolicy)
        Me.Fp태성.TabStripRatio = 0.6
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp태성.TextTipAppearance = TipAppearance2
        Me.Fp태성.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        '
        'Fp태성S
        '
        Me.Fp태성S.Reset()
        Me.Fp태성S.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp태성S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp태성S.ColumnCount = 5
        Me.Fp태성S.RowCount = 33
        Me.Fp태성S.AutoUpdateNotes = True
        Me.Fp태성S.Cells.Get(0, 0).ColumnSpan = 5
        Me.Fp태성S.Cells.Get(0, 0).Font = New System.Drawing.Font("굴림", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp태성S.Cells.Get(0, 0).Value = "거                래                 명                세               서  "
        Me.Fp태성S.Cells.Get(2, 3).ColumnSpan = 2
        Me.Fp태성S.Cells.Get(2, 3).Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(2, 3).Value = "           년          월           일"
        Me.Fp태성S.Cells.Get(3, 0).Border = ComplexBorder1
        Me.Fp태성S.Cells.Get(3, 0).ColumnSpan = 2
        Me.Fp태성S.Cells.Get(3, 0).Font = New System.Drawing.Font("굴림", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(3, 0).Locked = True
        Me.Fp태성S.Cells.Get(3, 0).Value = "TO :"
        Me.Fp태성S.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ImageCellType1.Style = CType(1, FarPoint.Win.RenderStyle)
        ImageCellType1.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType1.TransparencyTolerance = 0
        Me.Fp태성S.Cells.Get(3, 3).CellType = ImageCellType1
        Me.Fp태성S.Cells.Get(3, 3).ColumnSpan = 2
        Me.Fp태성S.Cells.Get(3, 3).Font = New System.Drawing.Font("굴림", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(3, 3).ForeColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.Fp태성S.Cells.Get(3, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp태성S.Cells.Get(3, 3).Locked = True
        Me.Fp태성S.Cells.Get(3, 3).Value = " "
        Me.Fp태성S.Cells.Get(3, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(4, 3).Border = ComplexBorder2
        TextCellType1.Multiline = True
        Me.Fp태성S.Cells.Get(4, 3).CellType = TextCellType1
        Me.Fp태성S.Cells.Get(4, 3).ColumnSpan = 2
        Me.Fp태성S.Cells.Get(4, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(4, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.Fp태성S.Cells.Get(4, 3).Locked = True
        Me.Fp태성S.Cells.Get(4, 3).RowSpan = 4
        Me.Fp태성S.Cells.Get(4, 3).Value = " "
        Me.Fp태성S.Cells.Get(4, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.Fp태성S.Cells.Get(5, 0).Border = ComplexBorder3
        Me.Fp태성S.Cells.Get(5, 0).ColumnSpan = 2
        Me.Fp태성S.Cells.Get(5, 0).Value = "귀사의 무궁한 발전을 기원합니다."
        Me.Fp태성S.Cells.Get(6, 0).Value = "다   음"
        Me.Fp태성S.Cells.Get(7, 0).Border = ComplexBorder4
        Me.Fp태성S.Cells.Get(7, 0).Value = "계 좌:"
        Me.Fp태성S.Cells.Get(7, 1).Border = ComplexBorder5
        Me.Fp태성S.Cells.Get(7, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.Fp태성S.Cells.Get(7, 1).Locked = True
        Me.Fp태성S.Cells.Get(7, 1).Value = 903600
        Me.Fp태성S.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(8, 0).Border = ComplexBorder6
        Me.Fp태성S.Cells.Get(8, 1).Border = ComplexBorder7
        Me.Fp태성S.Cells.Get(8, 2).Border = ComplexBorder8
        Me.Fp태성S.Cells.Get(8, 3).Border = ComplexBorder9
        Me.Fp태성S.Cells.Get(8, 3).CellType = TextCellType2
        Me.Fp태성S.Cells.Get(8, 3).ColumnSpan = 2
        Me.Fp태성S.Cells.Get(8, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(8, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.Fp태성S.Cells.Get(8, 3).Locked = True
        Me.Fp태성S.Cells.Get(8, 3).Value = "IBK(기업)- 000-000000-00-000"
        Me.Fp태성S.Cells.Get(8, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(9, 0).Border = ComplexBorder10
        Me.Fp태성S.Cells.Get(9, 0).Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp태성S.Cells.Get(9, 0).Locked = True
        Me.Fp태성S.Cells.Get(9, 0).Value = "품번"
        Me.Fp태성S.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(9, 1).Border = ComplexBorder11
        Me.Fp태성S.Cells.Get(9, 1).Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(9, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp태성S.Cells.Get(9, 1).Locked = True
        Me.Fp태성S.Cells.Get(9, 1).Value = "품명/규격"
        Me.Fp태성S.Cells.Get(9, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(9, 2).Border = ComplexBorder12
        Me.Fp태성S.Cells.Get(9, 2).Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(9, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp태성S.Cells.Get(9, 2).Locked = True
        Me.Fp태성S.Cells.Get(9, 2).Value = "단위"
        Me.Fp태성S.Cells.Get(9, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(9, 3).Border = ComplexBorder13
        Me.Fp태성S.Cells.Get(9, 3).Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(9, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp태성S.Cells.Get(9, 3).Locked = True
        Me.Fp태성S.Cells.Get(9, 3).Value = "수량"
        Me.Fp태성S.Cells.Get(9, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(9, 4).Border = ComplexBorder14
        Me.Fp태성S.Cells.Get(9, 4).Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(9, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp태성S.Cells.Get(9, 4).Locked = True
        Me.Fp태성S.Cells.Get(9, 4).Value = "금액"
        Me.Fp태성S.Cells.Get(9, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(10, 0).Border = ComplexBorder15
        Me.Fp태성S.Cells.Get(10, 0).Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp태성S.Cells.Get(10, 0).Locked = True
        Me.Fp태성S.Cells.Get(10, 0).Value = ""
        Me.Fp태성S.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(10, 1).Border = ComplexBorder16
        Me.Fp태성S.Cells.Get(10, 2).Border = ComplexBorder17
        Me.Fp태성S.Cells.Get(10, 3).Border = ComplexBorder18
        Me.Fp태성S.Cells.Get(10, 4).Border = ComplexBorder19
        Me.Fp태성S.Cells.Get(11, 0).Border = ComplexBorder20
        Me.Fp태성S.Cells.Get(11, 0).CellType = TextCellType3
        Me.Fp태성S.Cells.Get(11, 0).ColumnSpan = 5
        Me.Fp태성S.Cells.Get(11, 0).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.Fp태성S.Cells.Get(11, 0).Locked = True
        Me.Fp태성S.Cells.Get(11, 0).Value = "---이 하 여 백---"
        Me.Fp태성S.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(11, 4).Border = ComplexBorder21
        Me.Fp태성S.Cells.Get(11, 4).Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(11, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.Fp태성S.Cells.Get(11, 4).Locked = True
        Me.Fp태성S.Cells.Get(11, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(12, 0).BackColor = System.Drawing.Color.White
        Me.Fp태성S.Cells.Get(12, 0).ColumnSpan = 5
        Me.Fp태성S.Cells.Get(12, 0).Font = New System.Drawing.Font("굴림", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.Fp태성S.Cells.Get(12, 0).Locked = True
        Me.Fp태성S.Cells.Get(12, 0).Value = " ※ 특약 조건"
        Me.Fp태성S.Cells.Get(12, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(12, 1).BackColor = System.Drawing.Color.White
        Me.Fp태성S.Cells.Get(12, 1).Font = New System.Drawing.Font("굴림", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(12, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.Fp태성S.Cells.Get(12, 1).Locked = True
        Me.Fp태성S.Cells.Get(12, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(13, 0).ColumnSpan = 5
        Me.Fp태성S.Cells.Get(13, 0).Font = New System.Drawing.Font("굴림", 11.0!)
        Me.Fp태성S.Cells.Get(14, 0).ColumnSpan = 5
        Me.Fp태성S.Cells.Get(14, 0).Font = New System.Drawing.Font("굴림", 11.0!)
        Me.Fp태성S.Cells.Get(16, 0).Border = ComplexBorder22
        Me.Fp태성S.Cells.Get(16, 1).Border = ComplexBorder23
        Me.Fp태성S.Cells.Get(16, 2).Border = ComplexBorder24
        Me.Fp태성S.Cells.Get(16, 3).Border = ComplexBorder25
        Me.Fp태성S.Cells.Get(16, 4).Border = ComplexBorder26
        Me.Fp태성S.Cells.Get(17, 0).Border = ComplexBorder27
        Me.Fp태성S.Cells.Get(17, 1).Border = ComplexBorder28
        Me.Fp태성S.Cells.Get(17, 2).Border = ComplexBorder29
        Me.Fp태성S.Cells.Get(17, 3).Border = ComplexBorder30
        Me.Fp태성S.Cells.Get(17, 4).Border = ComplexBorder31
        Me.Fp태성S.Cells.Get(18, 0).Border = ComplexBorder32
        Me.Fp태성S.Cells.Get(18, 0).ColumnSpan = 2
        Me.Fp태성S.Cells.Get(18, 0).Font = New System.Drawing.Font("굴림", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(18, 0).Locked = True
        Me.Fp태성S.Cells.Get(18, 0).Value = "거래처명 :"
        Me.Fp태성S.Cells.Get(18, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(18, 1).Border = ComplexBorder33
        Me.Fp태성S.Cells.Get(18, 2).Border = ComplexBorder34
        Me.Fp태성S.Cells.Get(18, 2).Font = New System.Drawing.Font("굴림", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(18, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp태성S.Cells.Get(18, 2).RowSpan = 2
        Me.Fp태성S.Cells.Get(18, 2).Value = "인  수  자  :"
        Me.Fp태성S.Cells.Get(18, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.Fp태성S.Cells.Get(18, 3).Border = ComplexBorder35
        Me.Fp태성S.Cells.Get(18, 4).Border = ComplexBorder36
        Me.Fp태성S.Cells.Get(18, 4).Font = New System.Drawing.Font("굴림", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(18, 4).Locked = True
        Me.Fp태성S.Cells.Get(18, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(19, 0).Border = ComplexBorder37
        Me.Fp태성S.Cells.Get(19, 4).Border = ComplexBorder38
        Me.Fp태성S.Cells.Get(20, 0).Border = ComplexBorder39
        Me.Fp태성S.Cells.Get(20, 0).Font = New System.Drawing.Font("굴림", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(20, 0).Locked = True
        Me.Fp태성S.Cells.Get(20, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(20, 4).Border = ComplexBorder40
        Me.Fp태성S.Cells.Get(20, 4).Font = New System.Drawing.Font("굴림", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(20, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.Fp태성S.Cells.Get(20, 4).Locked = True
        Me.Fp태성S.Cells.Get(20, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(21, 0).Border = ComplexBorder41
        Me.Fp태성S.Cells.Get(21, 1).Font = New System.Drawing.Font("굴림", 11.0!)
        Me.Fp태성S.Cells.Get(21, 1).Value = ":          "
        Me.Fp태성S.Cells.Get(21, 4).Border = ComplexBorder42
        Me.Fp태성S.Cells.Get(21, 4).Font = New System.Drawing.Font("굴림", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(21, 4).Locked = True
        Me.Fp태성S.Cells.Get(21, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(22, 0).Border = ComplexBorder43
        Me.Fp태성S.Cells.Get(22, 4).Border = ComplexBorder44
        Me.Fp태성S.Cells.Get(23, 0).Border = ComplexBorder45
        Me.Fp태성S.Cells.Get(23, 0).Font = New System.Drawing.Font("굴림", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(23, 0).Locked = True
        Me.Fp태성S.Cells.Get(23, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(23, 1).Border = ComplexBorder46
        Me.Fp태성S.Cells.Get(23, 1).ColumnSpan = 4
        Me.Fp태성S.Cells.Get(23, 1).Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(23, 1).Value = "(주) 샘플상사"
        Me.Fp태성S.Cells.Get(24, 0).Border = ComplexBorder47
        Me.Fp태성S.Cells.Get(24, 4).Border = ComplexBorder48
        Me.Fp태성S.Cells.Get(25, 0).Border = ComplexBorder49
        Me.Fp태성S.Cells.Get(25, 0).Font = New System.Drawing.Font("굴림", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(25, 0).Locked = True
        Me.Fp태성S.Cells.Get(25, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(25, 4).Border = ComplexBorder50
        Me.Fp태성S.Cells.Get(25, 4).Font = New System.Drawing.Font("굴림", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(25, 4).Locked = True
        Me.Fp태성S.Cells.Get(25, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(26, 0).Border = ComplexBorder51
        Me.Fp태성S.Cells.Get(26, 0).Font = New System.Drawing.Font("굴림", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(26, 0).Locked = True
        Me.Fp태성S.Cells.Get(26, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(26, 1).ColumnSpan = 2
        Me.Fp태성S.Cells.Get(26, 1).Font = New System.Drawing.Font("굴림", 11.0!)
        Me.Fp태성S.Cells.Get(26, 1).Value = ":          "
        Me.Fp태성S.Cells.Get(26, 3).Border = ComplexBorder52
        Me.Fp태성S.Cells.Get(26, 3).ColumnSpan = 2
        Me.Fp태성S.Cells.Get(26, 3).Font = New System.Drawing.Font("굴림", 11.0!)
        Me.Fp태성S.Cells.Get(26, 3).Value = "연 : 육 : 인(印)"
        Me.Fp태성S.Cells.Get(26, 4).Border = ComplexBorder53
        Me.Fp태성S.Cells.Get(27, 0).Border = ComplexBorder54
        Me.Fp태성S.Cells.Get(27, 4).Border = ComplexBorder55
        Me.Fp태성S.Cells.Get(28, 0).Border = ComplexBorder56
        Me.Fp태성S.Cells.Get(28, 0).ColumnSpan = 5
        Me.Fp태성S.Cells.Get(28, 0).Font = New System.Drawing.Font("굴림", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(28, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp태성S.Cells.Get(28, 0).Locked = True
        Me.Fp태성S.Cells.Get(28, 0).Value = "래 중 재 료 부 위 기 재 표"
        Me.Fp태성S.Cells.Get(28, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(29, 0).Border = ComplexBorder57
        Me.Fp태성S.Cells.Get(29, 4).Border = ComplexBorder58
        Me.Fp태성S.Cells.Get(30, 0).Border = ComplexBorder59
        Me.Fp태성S.Cells.Get(30, 0).Font = New System.Drawing.Font("굴림", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(30, 0).Locked = True
        Me.Fp태성S.Cells.Get(30, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(30, 4).Border = ComplexBorder60
        Me.Fp태성S.Cells.Get(30, 4).Font = New System.Drawing.Font("굴림", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp태성S.Cells.Get(30, 4).Locked = True
        Me.Fp태성S.Cells.Get(30, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Cells.Get(31, 0).Border = ComplexBorder61
        Me.Fp태성S.Cells.Get(31, 0).ColumnSpan = 5
        Me.Fp태성S.Cells.Get(31, 0).Font = New System.Drawing.Font("굴림", 11.0!)
        Me.Fp태성S.Cells.Get(31, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp태성S.Cells.Get(31, 0).Locked = True
        Me.Fp태성S.Cells.Get(31, 0).Value = "이 하 여 백"
        Me.Fp태성S.Cells.Get(31, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp태성S.Columns.Default.Width = 64.0!
        Me.Fp태성S.Columns.Get(0).Width = 69.0!
        Me.Fp태성S.Columns.Get(1).Width = 183.0!
        Me.Fp태성S.Columns.Get(2).Width = 163.0!
        Me.Fp태성S.Columns.Get(3).Width = 127.0!
        Me.Fp태성S.Columns.Get(4).Width = 151.0!
        Me.Fp태성S.MaximumIterations = 100
        Me.Fp태성S.PrintInfo.Margin.Footer = 48
        Me.Fp태성S.PrintInfo.Margin.Header = 48
        Me.Fp태성S.PrintInfo.PageOrder = CType(1, FarPoint.Win.Spread.PrintPageOrder)
        Me.Fp태성S.PrintInfo.ShowBorder = False
        Me.Fp태성S.PrintInfo.ShowColor = True
        Me.Fp태성S.PrintInfo.ShowColumnHeaders = False
        Me.Fp태성S.PrintInfo.ShowGrid = False
        Me.Fp태성S.PrintInfo.ShowRowHeaders = False
        Me.Fp태성S.Protect = False
        Me.Fp태성S.RowHeader.Columns.Default.Resizable = False
        Me.Fp태성S.Rows.Default.Height = 18.0!
        Me.Fp태성S.Rows.Get(0).Height = 42.0!
        Me.Fp태성S.Rows.Get(1).Height = 30.0!
        Me.Fp태성S.Rows.Get(2).Height = 19.0!
        Me.Fp태성S.Rows.Get(3).Height = 29.0!
        Me.Fp태성S.Rows.Get(4).Height = 8.0!
        Me.Fp태성S.Rows.Get(5).Height = 30.0!
        Me.Fp태성S.Rows.Get(7).Height = 21.0!
        Me.Fp태성S.Rows.Get(8).Height = 31.0!
        Me.Fp태성S.Rows.Get(9).Height = 26.0!
        Me.Fp태성S.Rows.Get(10).Height = 21.0!
        Me.Fp태성S.Rows.Get(11).Height = 24.0!
        Me.Fp태성S.Rows.Get(12).Height = 30.0!
        Me.Fp태성S.Rows.Get(13).Height = 24.0!
        Me.Fp태성S.Rows.Get(14).Height = 23.0!
        Me.Fp태성S.Rows.Get(16).Height = 32.0!
        Me.Fp태성S.Rows.Get(18).Height = 38.0!
        Me.Fp태성S.Rows.Get(20).Height = 40.0!
        Me.Fp태성S.Rows.Get(21).Height = 36.0!
        Me.Fp태성S.Rows.Get(23).Height = 36.0!
        Me.Fp태성S.Rows.Get(25).Height = 19.0!
        Me.Fp태성S.Rows.Get(26).Height = 36.0!
        Me.Fp태성S.Rows.Get(28).Height = 42.0!
        Me.Fp태성S.Rows.Get(30).Height = 24.0!
        Me.Fp태성S.Rows.Get(31).Height = 38.0!
        Me.Fp태성S.SelectionPolicy = CType(2, FarPoint.Win.Spread.Model.SelectionPolicy)
        Me.Fp태성S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Fp태성_Sheet2
        '
        Me.Fp태성_Sheet2.Reset()
        Me.Fp태성_Sheet2.SheetName = "Sheet2"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp태성_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp태성_Sheet2.ColumnCount = 256
        Me.Fp태성_Sheet2.RowCount = 65536
        Me.Fp태성_Sheet2.AutoUpdateNotes = True
        Me.Fp태성_Sheet2.Columns.Default.Width = 64.0!
        Me.Fp태성_Sheet2.MaximumIterations = 100
        Me.Fp태성_Sheet2.PrintInfo.Margin.Footer = 48
        Me.Fp태성_Sheet2.PrintInfo.Margin.Header = 48
        Me.Fp태성_Sheet2.PrintInfo.PageOrder = CType(1, FarPoint.Win.Spread.PrintPageOrder)
        Me.Fp태성_Sheet2.PrintInfo.ShowBorder = False
        Me.Fp태성_Sheet2.PrintInfo.ShowColor = True
        Me.Fp태성_Sheet2.PrintInfo.ShowColumnHeaders = False
        Me.Fp태성_Sheet2.PrintInfo.ShowGrid = False
        Me.Fp태성_Sheet2.PrintInfo.ShowRowHeaders = False
        Me.Fp태성_Sheet2.Protect = False
        Me.Fp태성_Sheet2.Rows.Default.Height = 18.0!
        Me.Fp태성_Sheet2.SelectionPolicy = CType(2, FarPoint.Win.Spread.Model.SelectionPolicy)
        Me.Fp태성_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Fp태성_Sheet3
        '
        Me.Fp태성_Sheet3.Reset()
        Me.Fp태성_Sheet3.SheetName = "Sheet3"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp태성_Sheet3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp태성_Sheet3.ColumnCount = 256
        Me.Fp태성_Sheet3.RowCount = 65536
        Me.Fp태성_Sheet3.AutoUpdateNotes = True
        Me.Fp태성_Sheet3.Columns.Default.Width = 64.0!
        Me.Fp태성_Sheet3.MaximumIterations = 100
        Me.Fp태성_Sheet3.PrintInfo.Margin.Footer = 48
        Me.Fp태성_Sheet3.PrintInfo.Margin.Header = 48
        Me.Fp태성_Sheet3.PrintInfo.PageOrder = CType(1, FarPoint.Win.Spread.PrintPageOrder)
        Me.Fp태성_Sheet3.PrintInfo.ShowBorder = False
        Me.Fp태성_Sheet3.PrintInfo.ShowColor = True
        Me.Fp태성_Sheet3.PrintInfo.ShowColumnHeaders = False
        Me.Fp태성_Sheet3.PrintInfo.ShowGrid = False
        Me.Fp태성_Sheet3.PrintInfo.ShowRowHeaders = False
        Me.Fp태성_Sheet3.Protect = False
        Me.Fp태성_Sheet3.Rows.Default.Height = 18.0!
        Me.Fp태성_Sheet3.SelectionPolicy = CType(2, FarPoint.Win.Spread.Model.SelectionPolicy)
        Me.Fp태성_Sheet3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ck선택사항
        '
        Me.ck선택사항.Location = New System.Drawing.Point(432, 117)
        Me.ck선택사항.Name = "ck선택사항"
        Me.ck선택사항.Size = New System.Drawing.Size(80, 24)
        Me.ck선택사항.TabIndex = 114
        Me.ck선택사항.Text = "줄넘김:"
        '
        'tb스킵위치
        '
        Me.tb스킵위치.Location = New System.Drawing.Point(504, 117)
        Me.tb스킵위치.Name = "tb스킵위치"
        Me.tb스킵위치.Size = New System.Drawing.Size(40, 21)
        Me.tb스킵위치.TabIndex = 115
        '
        'ck미수금합계출력
        '
        Me.ck미수금합계출력.Location = New System.Drawing.Point(432, 140)
        Me.ck미수금합계출력.Name = "ck미수금합계출력"
        Me.ck미수금합계출력.Size = New System.Drawing.Size(120, 24)
        Me.ck미수금합계출력.TabIndex = 116
        Me.ck미수금합계출력.Text = "전기이월 합계출력"
        '
        'cb일자표시
        '
        Me.cb일자표시.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb일자표시.Location = New System.Drawing.Point(432, 236)
        Me.cb일자표시.Name = "cb일자표시"
        Me.cb일자표시.Size = New System.Drawing.Size(112, 20)
        Me.cb일자표시.TabIndex = 118
        Me.cb일자표시.TabStop = False
        '
        'ck기간표시
        '
        Me.ck기간표시.Location = New System.Drawing.Point(432, 163)
        Me.ck기간표시.Name = "ck기간표시"
        Me.ck기간표시.Size = New System.Drawing.Size(88, 24)
        Me.ck기간표시.TabIndex = 119
        Me.ck기간표시.Text = "기간표시"
        '
        'dt3
        '
        Me.dt3.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt3.Location = New System.Drawing.Point(72, 334)
        Me.dt3.Name = "dt3"
        Me.dt3.Size = New System.Drawing.Size(136, 21)
        Me.dt3.TabIndex = 120
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(16, 338)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 121
        Me.Label1.Text = "발행일자"
        '
        'ck계좌번호표시
        '
        Me.ck계좌번호표시.Location = New System.Drawing.Point(432, 188)
        Me.ck계좌번호표시.Name = "ck계좌번호표시"
        Me.ck계좌번호표시.Size = New System.Drawing.Size(112, 21)
        Me.ck계좌번호표시.TabIndex = 122
        Me.ck계좌번호표시.Text = "계좌번호 표시"
        '
        'fp고정
        '
        Me.fp고정.AccessibleDescription = ""
        Me.fp고정.BackColor = System.Drawing.SystemColors.Control
        Me.fp고정.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp고정.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.fp고정.Location = New System.Drawing.Point(296, 326)
        Me.fp고정.Name = "fp고정"
        Me.fp고정.SelectionBlockOptions = CType(3, FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp고정.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp고정S})
        Me.fp고정.Size = New System.Drawing.Size(32, 16)
        Me.fp고정.TabIndex = 123
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp고정.TextTipAppearance = TipAppearance3
        Me.fp고정.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.fp고정.Visible = False
        '
        'fp고정S
        '
        Me.fp고정S.Reset()
        Me.fp고정S.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.fp고정S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fp고정S.ColumnCount = 12
        Me.fp고정S.RowCount = 30
        Me.fp고정S.AutoUpdateNotes = True
        Me.fp고정S.Cells.Get(0, 0).ColumnSpan = 12
        Me.fp고정S.Cells.Get(0, 0).Font = New System.Drawing.Font("굴림", 21.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정S.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fp고정S.Cells.Get(0, 0).RowSpan = 2
        Me.fp고정S.Cells.Get(0, 0).Value = "거 래 명 세 서"
        Me.fp고정S.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fp고정S.Cells.Get(2, 0).ColumnSpan = 7
        Me.fp고정S.Cells.Get(2, 0).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(2, 7).ColumnSpan = 5
        Me.fp고정S.Cells.Get(3, 0).ColumnSpan = 6
        Me.fp고정S.Cells.Get(3, 6).Border = ComplexBorder62
        TextCellType4.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown
        Me.fp고정S.Cells.Get(3, 6).CellType = TextCellType4
        Me.fp고정S.Cells.Get(3, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fp고정S.Cells.Get(3, 6).RowSpan = 5
        Me.fp고정S.Cells.Get(3, 6).Value = "공 급 자"
        Me.fp고정S.Cells.Get(3, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fp고정S.Cells.Get(3, 7).Border = ComplexBorder63
        Me.fp고정S.Cells.Get(3, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(3, 7).Value = "사업자번호"
        Me.fp고정S.Cells.Get(3, 8).Border = ComplexBorder64
        Me.fp고정S.Cells.Get(3, 8).ColumnSpan = 4
        Me.fp고정S.Cells.Get(3, 8).Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(3, 9).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(3, 9).Border = ComplexBorder65
        Me.fp고정S.Cells.Get(3, 10).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(3, 10).Border = ComplexBorder66
        Me.fp고정S.Cells.Get(3, 11).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(3, 11).Border = ComplexBorder67
        Me.fp고정S.Cells.Get(4, 0).ColumnSpan = 6
        Me.fp고정S.Cells.Get(4, 6).Border = ComplexBorder68
        Me.fp고정S.Cells.Get(4, 7).Border = ComplexBorder69
        Me.fp고정S.Cells.Get(4, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(4, 7).Value = "상  호"
        Me.fp고정S.Cells.Get(4, 8).Border = ComplexBorder70
        Me.fp고정S.Cells.Get(4, 8).ColumnSpan = 2
        Me.fp고정S.Cells.Get(4, 9).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(4, 9).Border = ComplexBorder71
        Me.fp고정S.Cells.Get(4, 10).Border = ComplexBorder72
        Me.fp고정S.Cells.Get(4, 10).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(4, 10).Value = "대  표"
        Me.fp고정S.Cells.Get(4, 11).Border = ComplexBorder73
        Me.fp고정S.Cells.Get(5, 0).ColumnSpan = 6
        Me.fp고정S.Cells.Get(5, 6).Border = ComplexBorder74
        Me.fp고정S.Cells.Get(5, 7).Border = ComplexBorder75
        Me.fp고정S.Cells.Get(5, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(5, 7).Value = "소  재  지"
        Me.fp고정S.Cells.Get(5, 8).Border = ComplexBorder76
        Me.fp고정S.Cells.Get(5, 8).ColumnSpan = 4
        Me.fp고정S.Cells.Get(5, 9).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(5, 9).Border = ComplexBorder77
        Me.fp고정S.Cells.Get(5, 10).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(5, 10).Border = ComplexBorder78
        Me.fp고정S.Cells.Get(5, 11).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(5, 11).Border = ComplexBorder79
        Me.fp고정S.Cells.Get(6, 0).ColumnSpan = 6
        Me.fp고정S.Cells.Get(6, 6).Border = ComplexBorder80
        Me.fp고정S.Cells.Get(6, 7).Border = ComplexBorder81
        Me.fp고정S.Cells.Get(6, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(6, 7).Value = "업  태"
        Me.fp고정S.Cells.Get(6, 8).Border = ComplexBorder82
        Me.fp고정S.Cells.Get(6, 8).ColumnSpan = 2
        Me.fp고정S.Cells.Get(6, 9).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(6, 9).Border = ComplexBorder83
        Me.fp고정S.Cells.Get(6, 10).Border = ComplexBorder84
        Me.fp고정S.Cells.Get(6, 10).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(6, 10).Value = "종  목"
        Me.fp고정S.Cells.Get(6, 11).Border = ComplexBorder85
        Me.fp고정S.Cells.Get(7, 0).ColumnSpan = 6
        Me.fp고정S.Cells.Get(7, 6).Border = ComplexBorder86
        Me.fp고정S.Cells.Get(7, 7).Border = ComplexBorder87
        Me.fp고정S.Cells.Get(7, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(7, 7).Value = "전화번호"
        Me.fp고정S.Cells.Get(7, 8).Border = ComplexBorder88
        Me.fp고정S.Cells.Get(7, 8).ColumnSpan = 2
        Me.fp고정S.Cells.Get(7, 9).BackColor = System.Drawing.Color.Transparent
        Me.fp고정S.Cells.Get(7, 9).Border = ComplexBorder89
        Me.fp고정S.Cells.Get(7, 10).Border = ComplexBorder90
        Me.fp고정S.Cells.Get(7, 10).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(7, 10).Value = "팩  스"
        Me.fp고정S.Cells.Get(7, 11).Border = ComplexBorder91
        Me.fp고정S.Cells.Get(8, 0).ColumnSpan = 12
        Me.fp고정S.Cells.Get(9, 0).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 0).Value = "No"
        Me.fp고정S.Cells.Get(9, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(9, 1).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 1).Value = "월일"
        Me.fp고정S.Cells.Get(9, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(9, 3).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 3).Value = "명     세"
        Me.fp고정S.Cells.Get(9, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(9, 5).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold)
        Me.fp고정S.Cells.Get(9, 5).Value = "수 량"
        Me.fp고정S.Cells.Get(9, 7).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정S.Cells.Get(9, 7).Value = "단  가"
        Me.fp고정S.Cells.Get(9, 8).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정S.Cells.Get(9, 8).Value = "공 급 가 액"
        Me.fp고정S.Cells.Get(9, 9).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정S.Cells.Get(9, 9).Value = "부  가 세"
        Me.fp고정S.Cells.Get(9, 10).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fp고정S.Cells.Get(9, 10).Value = "합  계  금  액"
        Me.fp고정S.Cells.Get(9, 11).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp고정S.Cells.Get(9, 11).Value = "비고"
        Me.fp고정S.Cells.Get(10, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(10, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(10, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(10, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(10, 0).Value = 1
        Me.fp고정S.Cells.Get(10, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(10, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(10, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(11, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(11, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(11, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(11, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(11, 0).Value = 2
        Me.fp고정S.Cells.Get(11, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(11, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(11, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(12, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(12, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(12, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(12, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(12, 0).Value = 3
        Me.fp고정S.Cells.Get(12, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(12, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(12, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(13, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(13, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(13, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(13, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(13, 0).Value = 4
        Me.fp고정S.Cells.Get(13, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(13, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(13, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(14, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(14, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(14, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(14, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(14, 0).Value = 5
        Me.fp고정S.Cells.Get(14, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(14, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(14, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(15, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(15, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(15, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(15, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(15, 0).Value = 6
        Me.fp고정S.Cells.Get(15, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(15, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(15, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(16, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(16, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(16, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(16, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(16, 0).Value = 7
        Me.fp고정S.Cells.Get(16, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(16, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(16, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(17, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(17, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(17, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(17, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(17, 0).Value = 8
        Me.fp고정S.Cells.Get(17, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(17, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(17, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(18, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(18, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(18, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(18, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(18, 0).Value = 9
        Me.fp고정S.Cells.Get(18, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(18, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(18, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(19, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(19, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(19, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(19, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(19, 0).Value = 10
        Me.fp고정S.Cells.Get(19, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(19, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(19, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(20, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(20, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(20, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(20, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(20, 0).Value = 11
        Me.fp고정S.Cells.Get(20, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(20, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(20, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(21, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(21, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(21, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(21, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(21, 0).Value = 12
        Me.fp고정S.Cells.Get(21, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(21, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(21, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(22, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(22, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(22, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(22, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(22, 0).Value = 13
        Me.fp고정S.Cells.Get(22, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(22, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(22, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(23, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(23, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(23, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(23, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(23, 0).Value = 14
        Me.fp고정S.Cells.Get(23, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(23, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(23, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(24, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(24, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(24, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(24, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(24, 0).Value = 15
        Me.fp고정S.Cells.Get(24, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(24, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(24, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(25, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(25, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(25, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(25, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(25, 0).Value = 16
        Me.fp고정S.Cells.Get(25, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(25, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(25, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(26, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(26, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(26, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(26, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(26, 0).Value = 17
        Me.fp고정S.Cells.Get(26, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(26, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(26, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(27, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(27, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(27, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(27, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(27, 0).Value = 18
        Me.fp고정S.Cells.Get(27, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(27, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(27, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(28, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(28, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(28, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(28, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(28, 0).Value = 19
        Me.fp고정S.Cells.Get(28, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(28, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(28, 5).ColumnSpan = 2
        Me.fp고정S.Cells.Get(29, 0).ParseFormatInfo = CType(cultureInfo.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.fp고정S.Cells.Get(29, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.fp고정S.Cells.Get(29, 0).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.fp고정S.Cells.Get(29, 0).ParseFormatString = "#,##.###"
        Me.fp고정S.Cells.Get(29, 0).Value = 20
        Me.fp고정S.Cells.Get(29, 1).ColumnSpan = 2
        Me.fp고정S.Cells.Get(29, 3).ColumnSpan = 2
        Me.fp고정S.Cells.Get(29, 5).ColumnSpan = 2
        Me.fp고정S.ColumnHeader.AutoText = CType(1, FarPoint.Win.Spread.HeaderAutoText)
        Me.fp고정S.Columns.Get(0).Width = 32.0!
        Me.fp고정S.Columns.Get(1).Width = 123.0!
        Me.fp고정S.Columns.Get(6).Width = 25.0!
        Me.fp고정S.Columns.Get(9).Width = 85.0!
        Me.fp고정S.Columns.Get(10).Width = 85.0!
        Me.fp고정S.Columns.Get(11).Width = 100.0!
        Me.fp고정S.RowHeader.Columns.Default.Resizable = False
        Me.fp고정S.StartingColumnNumber = 0
        Me.fp고정S.StartingRowNumber = 0
        Me.fp고정S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.fp고정.SetViewportTopRow(0, 3)
        '
        'ck기간입금액_현재
        '
        Me.ck기간입금액_현재.Location = New System.Drawing.Point(432, 211)
        Me.ck기간입금액_현재.Name = "ck기간입금액_현재"
        Me.ck기간입금액_현재.Size = New System.Drawing.Size(120, 21)
        Me.ck기간입금액_현재.TabIndex = 124
        Me.ck기간입금액_현재.Text = "기간입금액 현재가"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(180, 398)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 15)
        Me.Label3.TabIndex = 184
        Me.Label3.Text = "공급자 선택"
        '
        'cb복수공급자선택
        '
        Me.cb복수공급자선택.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb복수공급자선택.Location = New System.Drawing.Point(12, 373)
        Me.cb복수공급자선택.MaxDropDownItems = 20
        Me.cb복수공급자선택.Name = "cb복수공급자선택"
        Me.cb복수공급자선택.Size = New System.Drawing.Size(256, 20)
        Me.cb복수공급자선택.TabIndex = 183
        '
        'tb품목줄수
        '
        Me.tb품목줄수.Location = New System.Drawing.Point(259, 56)
        Me.tb품목줄수.Name = "tb품목줄수"
        Me.tb품목줄수.Size = New System.Drawing.Size(40, 21)
        Me.tb품목줄수.TabIndex = 121
        '
        'lb품목줄수
        '
        Me.lb품목줄수.AutoSize = True
        Me.lb품목줄수.ForeColor = System.Drawing.Color.Blue
        Me.lb품목줄수.Location = New System.Drawing.Point(206, 61)
        Me.lb품목줄수.Name = "lb품목줄수"
        Me.lb품목줄수.Size = New System.Drawing.Size(53, 12)
        Me.lb품목줄수.TabIndex = 122
        Me.lb품목줄수.Text = "품목갯수"
        '
        'CHUNGU
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(562, 430)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cb복수공급자선택)
        Me.Controls.Add(Me.ck기간입금액_현재)
        Me.Controls.Add(Me.ck계좌번호표시)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb스킵위치)
        Me.Controls.Add(Me.dt3)
        Me.Controls.Add(Me.ck기간표시)
        Me.Controls.Add(Me.cb일자표시)
        Me.Controls.Add(Me.ck미수금합계출력)
        Me.Controls.Add(Me.ck선택사항)
        Me.Controls.Add(Me.gb출력양식)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.bt양식변경)
        Me.Controls.Add(Me.gb거래처)
        Me.Controls.Add(Me.myFp)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.Fp태성)
        Me.Controls.Add(Me.fp고정)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CHUNGU"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래처 원장"
        Me.gb거래처.ResumeLayout(False)
        Me.gb거래처.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gb출력양식.ResumeLayout(False)
        Me.gb출력양식.PerformLayout()
        CType(Me.myFp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myFps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp태성, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp태성S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp태성_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp태성_Sheet3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp고정, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp고정S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
