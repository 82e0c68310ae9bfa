Partial Public Class WS_ITEM

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' p검색 is the extra item condition (sql검색); p메인메뉴 is True when the list is opened from
    ''' the main menu rather than as a picking dialog.
    ''' </summary>
    Public Sub New(ByVal p검색 As String, ByVal p메인메뉴 As Boolean)
        InitializeComponent()
        sql검색 = p검색
        is메인메뉴 = p메인메뉴
    End Sub

End Class
