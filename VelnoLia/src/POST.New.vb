Partial Public Class POST
    ''' <summary>
    ''' MAINUT3.ZipFind opens the dialog with the address typed so far as the search word; F검색 reads
    ''' it from tb검색. is우편번호5자리강제 asks for the postcode (single-page) search, so it sets
    ''' is우편번호 before Fp정의 reads the flags.
    ''' </summary>
    Public Sub New(ByVal c검색어 As String, Optional ByVal is우편번호5자리강제 As Boolean = False)
        MyBase.New()

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        is도로명주소 = True
        is우편번호 = is우편번호5자리강제
        Me.Fp정의()
        Me.기본값()
        Me.tb검색.Text = c검색어
    End Sub
End Class
