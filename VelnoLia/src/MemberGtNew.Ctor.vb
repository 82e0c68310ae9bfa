Partial Public Class MemberGtNew

    ''' <summary>
    ''' The card as its callers open it: agtn is the job shown in the title ("수정", "조회", "CHAIN_LINK"...)
    ''' and n회원번호 the number of the record to load (0 for a new one).
    ''' </summary>
    Public Sub New(ByVal pWORK As String, ByVal p번호 As Integer)
        Me.New()
        agtn = pWORK
        n회원번호 = p번호
    End Sub

    ''' <summary>
    ''' Scale flag of the MDI layout; this card keeps its designed size.
    ''' </summary>
    Private i_scale As Boolean

End Class
