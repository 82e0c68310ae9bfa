''' <summary>
''' Declares no members of its own; the grid and window setup live in the designer partial.
''' </summary>
Public Class ASP_viewer

End Class
