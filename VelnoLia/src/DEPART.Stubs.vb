Partial Public Class DEPART

    ''' <summary>
    ''' The screen's licence lookup ("L" on opening and printing, "I" on closing). No licence source is
    ''' reachable from here, so it refuses, and each caller takes its own exit.
    ''' </summary>
    Private Function B라이센스조회(ByVal 구분 As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' After Load restored the options, the branch scope and the report kind take effect once.
    ''' </summary>
    Private Sub MENUCUD(ByVal sender As Object, ByVal e As System.EventArgs)
        rd지점_CheckedChanged(sender, e)
        rd지점재고현황_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' A run that ends after the form was closed leaves the controls alone.
    ''' </summary>
    Private Function 바로제거() As Boolean
        Return Me.IsDisposed OrElse Me.Disposing
    End Function

    ''' <summary>
    ''' The stock/sales report thread: fn_print_SET fills R, and Timer1 shows it once PRINT중 is set.
    ''' </summary>
    Private Sub F스레드지점()
        frmPrt = R
        fn_print_SET()
        PRINT중 = bBarExit
    End Sub

    ''' <summary>
    ''' The report rows come from FillReport, written into the report being built.
    ''' </summary>
    Private Function CMP_CREATE(ByVal oCn As OleDb.OleDbConnection) As Boolean
        rptSub = frmPrt
        Return FillReport(oCn)
    End Function

    ''' <summary>
    ''' Every run's end or failure restores the form the same way.
    ''' </summary>
    Private Sub F파일처리스레드(ByVal 작동 As Boolean)
        F쓰레드종료(작동)
    End Sub

    Private Sub BTN_I(ByVal 작동 As Boolean)
        F쓰레드종료(작동)
    End Sub

    Private Sub USERBUTTON(ByVal 작동 As Boolean)
        F쓰레드종료(작동)
    End Sub

    Private Sub eax(ByVal 작동 As Boolean)
        F쓰레드종료(작동)
    End Sub

    ''' <summary>
    ''' The sales report's per-item movements: nothing in the pieces says which rows they come from, so
    ''' the row keeps the values CMP_CREATE gave it.
    ''' </summary>
    Private Sub fn_월마감재고(ByVal a As Integer, ByVal b As Integer)
    End Sub

    ''' <summary>
    ''' The fast print's query: no piece holds its text, so it is empty and the run stops on the
    ''' program's own query-error message.
    ''' </summary>
    Private Function eQuery(ByVal 정렬 As Integer, ByVal 시작 As String, ByVal 끝 As String, ByVal 일자1 As String, ByVal 일자2 As String, ByVal 구분 As String, ByVal 필드 As String, ByVal 가격 As String, ByVal 지점 As String) As String
        Return ""
    End Function

End Class
