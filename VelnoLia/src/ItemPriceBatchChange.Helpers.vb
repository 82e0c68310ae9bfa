' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class ItemPriceBatchChange
    ''' <summary>
    ''' The guard that Load and the handlers that change prices ask first: while paramInvalid is
    ''' True the screen stays empty and nothing is written.
    ''' </summary>
    Private ReadOnly pclsSsecuMgr As New clsSsecuMgr

    Private NotInheritable Class clsSsecuMgr
        ' The screen may work only while the system is in use (Initial.시스템사용).
        Public Function paramInvalid() As Boolean
            Return Not Initial.시스템사용
        End Function
    End Class

    ''' <summary>
    ''' The name of the part-group table (P년도Table("physic")) and the base of the group item tables
    ''' (P년도Table() + "_" + number). The names are hidden text, so they come from the runtime.
    ''' </summary>
    Private Function P년도Table(Optional ByVal kind As String = "") As String
        Return HiddenRuntime.eaFkVdCf4("P년도Table" & kind)
    End Function
End Class
