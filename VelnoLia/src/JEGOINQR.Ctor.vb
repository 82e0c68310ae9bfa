Partial Public Class JEGOINQR

    ''' <summary>
    ''' The item lookup as menuGO.F폼객체 opens it: P1 is the search it starts with (sql검색, none from
    ''' the menu) and P2 tells the menu window (True) from a pick-up popup.
    ''' </summary>
    Public Sub New(Optional ByVal P1 As Object = Nothing, Optional ByVal P2 As Object = Nothing)
        MyBase.New()
        InitializeComponent()
        sql검색 = If(P1 Is Nothing, "", CStr(P1))
        is메인메뉴 = If(P2 Is Nothing, False, CBool(P2))
    End Sub

End Class
