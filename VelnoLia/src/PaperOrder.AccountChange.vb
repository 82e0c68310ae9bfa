' Declares 계좌변경보여주기, which the form's Load handler and bt사용회사_Click call after their own work.
Partial Public Class PaperOrder

    Private Sub 계좌변경보여주기()
    End Sub
End Class
