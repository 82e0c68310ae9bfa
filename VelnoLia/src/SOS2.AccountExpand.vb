Imports System.Data.OleDb

Partial Module SOS2

    ''' <summary>
    ''' Returns True only for revision 700; every other value shows a message box first and returns
    ''' False.
    ''' </summary>
    Public Function isF회계계정확대() As Boolean
        Dim cn As OleDbCommand
        Dim dbport As New OleDbConnection(ConnStr)
        Dim Sql As String
        dbport.Open()
        cn = dbport.CreateCommand
        Sql = "select VersionRev from WaterSaleCount"
        cn.CommandText = Sql
        ' ExecuteScalar reads the first row's first column. An empty table gives Nothing, which
        ' CInt turns into 0, so it takes the Else branch.
        Dim Rev As Integer
        Try
            Rev = CInt(cn.ExecuteScalar())
        Finally
            cn.Dispose()
            dbport.Close()
        End Try
        If Rev = 700 Then
            Return True
        ElseIf Rev = 400 Then
            MsgBox("샘플상사 공영차고지가 시스템 시작 됐습니다. 계정과목 확대 버젼 불가", MsgBoxStyle.Information, "버젼 불일치")
            Return False
        Else
            MsgBox("버젼 확인 불가", MsgBoxStyle.Critical)
            Return False
        End If
    End Function

End Module
