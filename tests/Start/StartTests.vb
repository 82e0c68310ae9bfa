Imports System.Data.OleDb
Imports VelnoLia

''' <summary>
''' The program's own steps behind the licence check (MainStart.ThreadMainStart) on a new database: the structure
''' upgrade seeds the shared settings, the year check makes this year's tables and logs each one.
''' </summary>
Public Class StartTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    <Fact>
    Public Sub StartSeedsSettingsAndMakesThisYearsTables()
        Dim yy As String = util.cYY(config.x가상시계.Year)
        Using conn As New OleDbConnection(ProgramStart.Database)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand
            cmd.CommandText = "SELECT xmemo FROM SVcfg WHERE xitem = ?"
            cmd.Parameters.AddWithValue("@xitem", "프로그램구분")
            Assert.Equal("1", cmd.ExecuteScalar())
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT COUNT(*) FROM 작업로그 WHERE 정보 LIKE ?"
            cmd.Parameters.AddWithValue("@정보", "%테이블생성.결제구분" & yy & ".%")
            Assert.Equal(1, CInt(cmd.ExecuteScalar()))
        End Using
        Assert.True(config.x초기화)
        Assert.DoesNotContain(ProgramStart.StartMessages, Function(m) m.Contains("기장처리계정명칭") OrElse m.Contains("MMYY") OrElse m.Contains("CommandText"))
    End Sub

End Class
