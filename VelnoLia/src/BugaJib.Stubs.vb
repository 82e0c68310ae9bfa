Imports System.Data.OleDb

Partial Public Class BugaJib

    ''' <summary>
    ''' The print worker that bt인쇄 starts: it reads the customer list (MST_PROCESS) and then reports
    ''' done, so Timer1 returns the form to idle. No piece holds the result sheet's layout or fill, so
    ''' with no sheet there is nothing to show.
    ''' </summary>
    Private Sub OKSTSET_sub()
        MST_PROCESS()
        not_ok2process = (f3Jib Is Nothing)
        ok2process = True
    End Sub

    ''' <summary>
    ''' The file job reads the slips over drCN, opened here on the program's database.
    ''' </summary>
    Private Sub file_설정()
        drCN = New OleDbConnection(config.ConnStr)
        drCN.Open()
    End Sub

    ''' <summary>
    ''' Nothing in the pieces says which slips these read: the lists stay as File_Clear / F합계표초기화 left them.
    ''' </summary>
    Private Sub file_read1()
    End Sub

    Private Sub bmk()
    End Sub

    Private Sub bmp()
    End Sub

End Class
