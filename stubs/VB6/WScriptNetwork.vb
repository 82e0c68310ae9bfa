' Stand-in for the COM object WScript.Network (CreateObject("WScript.Network")): the called member, done with the framework and the local print system.
Imports System.Drawing.Printing

Namespace WScript

    Public Class Network

        ''' <summary>Makes an installed printer the default one; an unknown name throws as the COM object does.</summary>
        Public Sub SetDefaultPrinter(ByVal Printer As String)
            Dim known As Boolean = False
            For Each name As String In PrinterSettings.InstalledPrinters
                If String.Equals(name, Printer, StringComparison.OrdinalIgnoreCase) Then known = True
            Next
            If Not known Then Throw New ArgumentException("The printer name is not valid.", "Printer")
            ' Only Mono reaches this class (on Windows CreateObject finds the COM object): CUPS keeps the user's default printer, lpoptions -d sets it.
            Using p As Process = Process.Start(New ProcessStartInfo("lpoptions", "-d """ & Printer & """") With {.UseShellExecute = False, .CreateNoWindow = True})
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New InvalidOperationException("The default printer could not be set.")
            End Using
        End Sub

    End Class

End Namespace
