' Stand-in for the "ADODB.View" object that _error_report.Print_A4 creates through CreateObject (COM, not here): it keeps the printer name written to it.

Namespace Global.ADODB

    <System.Runtime.InteropServices.ProgId("ADODB.View")>
    Public Class View
        ''' <summary>The last text written.</summary>
        Public Property Text As String

        Public Sub write(text As String)
            Me.Text = text
        End Sub
    End Class

End Namespace
