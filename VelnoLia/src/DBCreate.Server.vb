' VelnoLia's callers of DBCreate (ElsaRen's DBCreate.vb, compiled in) pass whether the statement is for the server.
Partial Module DBCreate
    ''' <summary>
    ''' The CREATE TABLE text of DBCreate1(cFILE), written in Access DDL. For the server (isServer)
    ''' the Access memo type becomes SQL Server's ntext; the callers adapt the rest themselves.
    ''' </summary>
    Public Function DBCreate1(ByVal cFILE As String, ByVal isServer As Boolean) As String
        ' YEAR is the main program's own template (the setup has none): MakeYearTable renames it to a year's table
        ' (DBUtil.F양식테이블명), and YYCHECK fills and reads these columns.
        If cFILE = "YEAR" Then Return "CREATE TABLE YEAR (계정인덱스 int NOT NULL,연도 decimal(18,2),결산년도 decimal(18,2),개월수 decimal(18,2),월계 decimal(18,2),누계 decimal(18,2),일자 nvarchar(8))"
        Dim s As String = DBCreate1(cFILE)
        If isServer Then s = Replace(s, " memo", " ntext", , , CompareMethod.Binary)
        Return s
    End Function
End Module
