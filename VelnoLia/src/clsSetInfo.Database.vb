Partial Public Class clsSetInfo

    ''' <summary>
    ''' The database kinds that Xdb holds, as the texts Xdb stores ("Access" or "Sql", the same
    ''' texts clsDbDrWait compares against), so Select Case SetInfo.Xdb can name them.
    ''' </summary>
    Public NotInheritable Class eDatabase
        Public Const Access As String = "Access"
        Public Const SQL As String = "Sql"
    End Class

End Class
