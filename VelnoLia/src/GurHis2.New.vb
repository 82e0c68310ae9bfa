Partial Class GurHis2

    ''' <summary>
    ''' Opens the history of customer 거래처 for the calling slip: 대체거래처 is the alternative
    ''' customer key (메모거래처기준), 사원 the staff filter (선택사원만), 관련사원 the account column
    ''' selector and 최종일자 the date for 최종일자만.
    ''' </summary>
    Public Sub New(ByVal 거래처 As Integer, ByVal 대체거래처 As Integer, ByVal 사원 As Integer, ByVal 관련사원 As Integer, ByVal 최종일자 As String)
        Me.New()
        p거래처 = 거래처
        p대체거래처 = 대체거래처
        scONLY사원 = 사원
        p관련사원 = 관련사원
        s최종일자 = 최종일자
    End Sub

End Class
