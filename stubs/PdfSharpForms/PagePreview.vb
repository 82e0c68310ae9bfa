' Stand-in for PDFsharp's WinForms preview control (PdfSharp.Forms.PagePreview), which the GDI build of the
' PDFsharp package served here does not carry: it shows the blank page at PageSize, scaled to fit (the one
' caller sets no render function, so there is nothing to draw on it).
Imports PdfSharp.Drawing

Namespace Global.PdfSharp.Forms
    Public Class PagePreview
        Inherits System.Windows.Forms.Control

        Private mPageSize As XSize = New XSize(595, 842)

        Public Sub New()
            Me.Dock = System.Windows.Forms.DockStyle.Fill
            Me.BackColor = System.Drawing.SystemColors.ControlDark
            Me.DoubleBuffered = True
        End Sub

        ''' <summary>Page size in points (1/72 inch).</summary>
        Public Property PageSize As XSize
            Get
                Return mPageSize
            End Get
            Set(ByVal value As XSize)
                mPageSize = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            If mPageSize.Width <= 0 OrElse mPageSize.Height <= 0 Then Exit Sub
            Dim 여백 As Single = 8
            Dim 배율 As Double = Math.Min((Me.ClientSize.Width - 2 * 여백) / mPageSize.Width, (Me.ClientSize.Height - 2 * 여백) / mPageSize.Height)
            If 배율 <= 0 Then Exit Sub
            Dim w As Single = CSng(mPageSize.Width * 배율), h As Single = CSng(mPageSize.Height * 배율)
            Dim x As Single = (Me.ClientSize.Width - w) / 2, y As Single = (Me.ClientSize.Height - h) / 2
            e.Graphics.FillRectangle(System.Drawing.Brushes.White, x, y, w, h)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, x, y, w, h)
        End Sub
    End Class
End Namespace
