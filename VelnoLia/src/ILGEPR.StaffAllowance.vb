Partial Public Class ILGEPR

    ''' <summary>
    ''' Collects the staff allowance rows of the day (al사원수당: per staff member the ten cell texts
    ''' of one printed row, the total row last). Its query is in no part, so it collects nothing and
    ''' the staff section prints its header alone.
    ''' </summary>
    Private Sub 사원수당합계1(ByVal 연결 As System.Data.OleDb.OleDbConnection, ByVal 작업일자 As String)
    End Sub

End Class
