''' <summary>
''' Adds no members; its designer partial places two titled panels and a rounded button.
''' </summary>
Public Class test_Form1

End Class
