Partial Public Class BARCODE

    ''' <summary>
    ''' The program's command-line arguments (F외부제작행출력 tests them for the "UseVanIValve" switch).
    ''' </summary>
    Private Shared ReadOnly CmdArgs As New List(Of String)(Environment.GetCommandLineArgs())

End Class
