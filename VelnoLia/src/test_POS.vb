''' <summary>
''' Adds no members; its designer partial sets the fixed-size dialog with key preview.
''' </summary>
Public Class test_POS

End Class
