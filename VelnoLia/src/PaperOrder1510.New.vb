Partial Public Class PaperOrder1510

    ''' <summary>
    ''' Customer fields (keys 상호, 대표자, 사업자번호, 주소1, 주소2, 전화, 핸드폰, 업태, 종목, 작성자), the
    ''' order mode ("수정" for an existing order) and the order number, as handed over by the order list.
    ''' </summary>
    Private p거래처 As Collection
    Private p구분 As String = ""
    Private p주문번호 As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal 거래처 As Collection, ByVal 구분 As String, ByVal 주문번호 As Integer)
        InitializeComponent()
        p거래처 = 거래처
        p구분 = 구분
        p주문번호 = 주문번호
    End Sub
End Class
