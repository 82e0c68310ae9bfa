''' <summary>
''' Declares UserControl3, whose Button1 layout is built by its designer part.
''' </summary>
Public Class UserControl3

End Class
