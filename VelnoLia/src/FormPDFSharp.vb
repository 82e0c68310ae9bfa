Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp.Forms

''' <summary>
''' Demonstrates PDF file creation with PDFsharp.
''' </summary>
Partial Public Class FormPDFSharp
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs once when the form loads and draws everything onto a single PDF page. A running
    ''' vertical cursor (dy) and a left margin (padding) position each item, so reordering the draw
    ''' calls moves later items.
    ''' </summary>
    Private Sub FormPDFSharp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim document As New PdfDocument()
        Dim dy As Object = 100
        ' The left margin in points. It is also used as the title's y coordinate, and later it is
        ' shifted by 10 for the indented block.
        Dim padding As Double = 50

        '
        ' Create three simple fonts
        '
        Dim font1 As New XFont("Times New Roman", 18, XFontStyle.Bold)
        ' font2's measured height is the unit for every line advance below, even for the lines
        ' drawn in font3.
        Dim font2 As New XFont("Verdana", 12)
        Dim font3 As New XFont("Verdana", 12, XFontStyle.BoldItalic)

        '
        ' Create new page
        '
        Dim page As PdfPage = document.AddPage()


        '
        ' Get graphics context.
        '
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)

        '
        ' Get height of font. Must be done AFTER calling XGraphics.FromPdfPage!
        '
        Dim hgtFont2 As Double = font2.GetHeight(gfx)

        '
        ' Draw some text
        '
        gfx.DrawString("Hello, World!", font1, XBrushes.Black, padding, padding)
        ' This line starts the flow that is driven by dy. Every line after it adds a multiple of
        ' hgtFont2 to dy.
        gfx.DrawString("... and a hello from PDFsharp", font2, XBrushes.Black, padding, dy)
        dy += hgtFont2
        gfx.DrawString("Have a great day!", font2, XBrushes.Black, padding, dy)
        ' Advancing by two font heights leaves one blank line before the row of shapes. The arc,
        ' rays, rectangle and pie all share this row, which is 60 points tall.
        dy += 2 * hgtFont2

        '
        ' Create a red pen that is four point wide and has a dash style.
        '
        Dim pen As New XPen(XColors.Red, 4)
        ' Setting the dash style on this pen affects only the arc. The pen is replaced before the
        ' rectangle is drawn.
        pen.DashStyle = XDashStyle.Dash
        '
        ' Draw an arc with the pen.
        '
        gfx.DrawArc(pen, padding + 20, dy, 100, 60, 150, 120)
        '
        ' Save the graphic state in order to restore it
        ' after the transformations.
        '
        Dim graphicsState As XGraphicsState = gfx.Save()
        '
        ' Translate the origin of the coordinate system
        ' and use the DrawLine method to draw rays.
        '
        gfx.TranslateTransform(padding + 140, dy + 30)
        ' Draws 36 iterations at 10 degrees each. The rotation builds up on the translated origin,
        ' so the rays fan a full 360 degrees around the point (padding + 140, dy + 30), which is
        ' the vertical middle of the 60-point shape row.
        For idx As Integer = 0 To 359 Step 10
            gfx.RotateTransform(10)
            ' Each ray runs 30 points along the rotated x axis.
            gfx.DrawLine(XPens.DarkGreen, 0, 0, 30, 0)
        Next

        '
        ' Restore the graphics state to before translation and rotation.
        '
        gfx.Restore(graphicsState)

        '
        ' Create a rectangle.
        '
        Dim rect As New XRect(padding + 230, dy, 100, 60)
        ' The rectangle sits at x = 50 + 230 = 280. It is 100 by 60 points, matching the arc's
        ' bounding box.
        pen = New XPen(XColors.DarkBlue, 2.5)
        Dim color1 As XColor = XColor.FromKnownColor(System.Drawing.KnownColor.DarkBlue)
        Dim color2 As XColor = XColors.Red
        ' The vertical gradient mode blends from dark blue at the rectangle's top edge to red at
        ' its bottom.
        Dim brush As New XLinearGradientBrush(rect, color1, color2, XLinearGradientMode.Vertical)
        ' The 10 by 10 size sets how far each corner is rounded.
        gfx.DrawRoundedRectangle(pen, brush, rect, New XSize(10, 10))

        pen = New XPen(XColors.DarkOrange, 1.5)
        pen.DashStyle = XDashStyle.Dot
        ' The pie starts at x = 50 + 360 = 410. Its wedge begins at -130 degrees and sweeps 135
        ' degrees.
        gfx.DrawPie(pen, XBrushes.Blue, padding + (2 * 180), dy, 100, 60, -130, 135)

        ' Skips the 60-point shape row plus two font heights, so the paragraph that follows starts
        ' below the shapes.
        dy += 60 + (2 * hgtFont2)

        '
        ' More interesting stuff
        '
        gfx.DrawString("In PDFsharp you can only use TrueType fonts on all platforms. " + "TrueType files are compiled and stored in the generated PDF file.", font2, XBrushes.Black, padding, dy)
        ' A factor of 1.1 adds a little leading between lines compared with the plain
        ' single-height steps.
        dy += 1.1 * hgtFont2

        gfx.DrawString("You are using version ", font2, XBrushes.Black, padding, dy)
        ' Indents the next block by 10 points. The margin is restored after "Sample text line
        ' three."
        padding += 10
        dy += 1.1 * hgtFont2

        gfx.DrawString("This text was created by my simple test program.", font2, XBrushes.Black, padding, dy)
        dy += hgtFont2

        gfx.DrawString("Regards, Jordan", font2, XBrushes.Black, padding, dy)
        dy += hgtFont2

        gfx.DrawString("Sample text line one.", font2, XBrushes.Black, padding, dy)
        dy += hgtFont2

        gfx.DrawString("Sample text line two.", font2, XBrushes.Black, padding, dy)
        dy += hgtFont2

        gfx.DrawString("Sample text line three.", font2, XBrushes.Black, padding, dy)
        ' Undoes the earlier indent so later lines align with the first text column again.
        padding -= 10
        dy += 1.1 * hgtFont2

        gfx.DrawString("We are measuring at the beginning of letters.", font2, XBrushes.Black, padding, dy)
        ' A 2.2 factor leaves roughly one blank line before the bold italic lines.
        dy += 2.2 * hgtFont2

        gfx.DrawString("We are measuring each with different size.", font3, XBrushes.Firebrick, padding, dy)
        dy += 1.1 * hgtFont2

        gfx.DrawString("Sample text in bold italic.", font3, XBrushes.Firebrick, padding, dy)
        dy += 1.1 * hgtFont2

        '
        ' Draw a snow colored rectangle.
        ' Save and restore the graphic state around it.
        '
        graphicsState = gfx.Save()
        ' The height is 100 × √2 ≈ 141.4 points, so this rectangle has the same 1 : √2 side ratio
        ' as an A4 sheet.
        rect = New XRect(100, dy, 100, 100 * Math.Sqrt(2))
        gfx.DrawRectangle(XBrushes.Snow, rect)
        gfx.Restore(graphicsState)

        ' The preview control is created at the end of Load and added to the form's controls. Its
        ' page size is set to A4 through PageSizeConverter.
        Dim apr As New PagePreview()
        Me.Controls.Add(apr)
        apr.PageSize = PageSizeConverter.ToSize(PageSize.A4)

        ' Cleanup runs in a fixed order: the page first, then the graphics context, then the
        ' document. All drawing calls must come before gfx is disposed.
        page.Close()
        '
        ' Free unmanaged ressources.
        '
        gfx.Dispose()
        document.Save("FormPDFSharp.pdf")
        '
        ' Close() is recommended at this place to make sure
        ' everything is disposed and released before leaving this function.
        '
        document.Close()
        ' Dispose follows Close on the same document object.
        document.Dispose()
    End Sub
End Class
