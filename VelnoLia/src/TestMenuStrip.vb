''' <summary>
''' Holds no code; the designer part builds every menu item, and none has a Click handler.
''' </summary>
Public Class TestMenuStrip

End Class
