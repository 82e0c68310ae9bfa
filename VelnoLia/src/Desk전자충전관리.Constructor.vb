Partial Public Class Desk전자충전관리

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Gives back the two issue buttons that a click on either of them turns off while it works.
    ''' </summary>
    Private Sub 버튼복원()
        bt전자계산서.Enabled = True
        bt매출전표.Enabled = True
    End Sub

End Class
