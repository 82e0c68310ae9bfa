Partial Class frm월이하자료삭제

    ''' <summary>
    ''' pMode picks backup ("월이전자료 백업") or restore (Fname).
    ''' </summary>
    Public Sub New(ByVal pMode As String)
        InitializeComponent()
        Fname = pMode
    End Sub

End Class
