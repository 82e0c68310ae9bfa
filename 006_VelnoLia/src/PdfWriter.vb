Namespace Global.PdfSharp.Pdf.IO
    ''' <summary>
    ''' The object-stream writer that PdfItem.WriteObject takes. No class of the program derives
    ''' from PdfItem, so nothing writes through it; the program's PDF files are saved by the PDFsharp
    ''' library's own PdfDocument.Save (util.vb).
    ''' </summary>
    Friend NotInheritable Class PdfWriter
    End Class
End Namespace
