Partial Public Class BARCODE

    ''' <summary>
    ''' The program's command-line arguments (ato tests them for the "UseVanIValve" switch).
    ''' </summary>
    Private Shared ReadOnly CmdArgs As New List(Of String)(Environment.GetCommandLineArgs())

End Class
