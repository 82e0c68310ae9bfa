''' <summary>
''' Adds no behaviour, and the window only shows its background image.
''' </summary>
Public Class 스마트폰긴급인증요청도움말

End Class
