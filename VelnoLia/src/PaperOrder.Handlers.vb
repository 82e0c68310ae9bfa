Partial Public Class PaperOrder

    ''' <summary>
    ''' The placeholders of the order text (#C선생님#, #C회사명#, #C회사전화#, #C회사주소#), set by New.
    ''' </summary>
    Dim m치환문자열(3) As String

    ''' <summary>
    ''' Escape in the grid (Fp_KeyUp) leaves the order form, as 취소 does, without ordering or
    ''' printing.
    ''' </summary>
    Private Sub bt처리이전_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
