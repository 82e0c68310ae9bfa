Partial Public Class MemberGtNew
    ''' <summary>
    ''' The frame's web-server flag that Load and the handlers of MemberGtNew.Load ask (Mdi_Main.bWebServer):
    ''' at "1" they return at once. This program has no such frame setting, so it stays "" and the
    ''' screen works as on a desk.
    ''' </summary>
    Private NotInheritable Class Mdi_Main
        Public Shared bWebServer As String = ""
    End Class
End Class
