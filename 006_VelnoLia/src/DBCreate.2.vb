' VelnoLia's callers of DBCreate (ElsaRen's DBCreate.vb, compiled in) pass whether the statement is for the server.
Partial Module DBCreate
    ''' <summary>
    ''' The CREATE TABLE text of DBCreate1(cFILE), written in Access DDL. For the server (isServer)
    ''' the Access memo type becomes SQL Server's ntext; the callers adapt the rest themselves.
    ''' </summary>
    Public Function DBCreate1(ByVal cFILE As String, ByVal isServer As Boolean) As String
        Dim s As String = DBCreate1(cFILE)
        If isServer Then s = Replace(s, " memo", " ntext", , , CompareMethod.Binary)
        Return s
    End Function
End Module
