''' <summary>
''' Declares an empty UserControl2 class with no members of its own.
''' </summary>
Public Class UserControl2

End Class
