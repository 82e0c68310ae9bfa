Imports System.Data.OleDb

Partial Class XCARD

    ''' <summary>
    ''' Grid columns and reading are the layout and G_CARD steps of the other pieces (fp초기화, F카드목록읽기);
    ''' the other steps' bodies are not in the sources: the info line, the auxiliary grid click, the
    ''' totals, the VAT split, the logo, the terminal settings file, the post-approval step and the
    ''' work log. They keep the callers' contracts and do nothing else.
    ''' </summary>
    Private Sub fpSetColumn목록()
        fp초기화() : fp설정 = atph
    End Sub
    Private Sub fp자료읽기(ByVal cn As OleDbConnection, ByVal s조건 As String)
        F카드목록읽기(cn, s조건)
    End Sub
    Private Sub atpw()
    End Sub
    Private Sub infoDisp()
    End Sub
    Private Sub fp보조성_클릭(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub update부가세면세신용()
    End Sub
    Private Sub fp합계산출()
    End Sub
    Private Sub FirstData로고저장()
    End Sub
    Private Sub 실행종료한다()
    End Sub
    Private Sub 로그작업(ByVal conn As OleDbConnection, ByVal 전표일자 As String)
    End Sub
    Private Sub atqa(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Function atqv(ByVal path As String) As DataTable
        Return New DataTable
    End Function

    ''' <summary>
    ''' Empties the amount and approval boxes after a row was written.
    ''' </summary>
    Private Sub 입력화면클리어()
        tb승인금액.Text = "" : tb과세금액.Text = "" : tb부가세.Text = "" : tb면세금액.Text = ""
        tb승인번호.Text = "" : tb카드번호.Text = ""
    End Sub

End Class
