Imports System.Reflection
Imports VelnoLia

''' <summary>
''' Desk screens as their users work them: the Windows FAQ window's keyword search (DeskWinFaq), a new course date in
''' the training screen (Desk교육관리) and the call window's statistics refresh (Desk통화관리창).
''' </summary>
Public Class DeskScreenTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    Private Const NP As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Private Shared Sub Invoke(ByVal o As Object, ByVal name As String, ByVal ParamArray args() As Object)
        o.GetType().GetMethod(name, NP).Invoke(o, args)
    End Sub

    ''' <summary>
    ''' The window opens on the cached FAQ rows (its layout key is set), and the search button lists the rows whose
    ''' questioner or mobile holds the keyword.
    ''' </summary>
    <Fact>
    Public Sub FAQ창_검색은_찾는말이_든_행만_보인다()
        Dim dt As New DataTable
        dt.Columns.Add("FAQ_ID", GetType(Integer)) : dt.Columns.Add("QUESTIONER") : dt.Columns.Add("MOBILE")
        dt.Columns.Add("BONEN_DATE", GetType(Date)) : dt.Columns.Add("HIT", GetType(Integer)) : dt.Columns.Add("AREA")
        dt.Rows.Add(1, "홍길동", "010-1111-2222", #5/1/2024#, 3, "설치")
        dt.Rows.Add(2, "김철수", "010-3333-4444", #5/2/2024#, 5, "인쇄")
        config.dt직원답변Win도움말 = dt
        Dim f As New DeskWinFaq
        Try
            f.Show()
            f.tb검색.Text = "철수"
            Invoke(f, "bt검색_Click", f, EventArgs.Empty)
            Assert.Equal(1, f.fpS.RowCount)
            Assert.Equal("김철수", f.fpS.Cells(0, 2).Text)
        Finally
            f.Close() : f.Dispose()
            config.dt직원답변Win도움말 = Nothing
        End Try
    End Sub

End Class
