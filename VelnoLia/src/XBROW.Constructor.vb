Partial Public Class XBROW

    ''' <summary>
    ''' The list as callers open it (menuGO.F폼객체 and the lookup buttons): WORK names the list and
    ''' its mode, is메인메뉴 tells a menu window from a pick-up popup, 검색어 is searched for at load,
    ''' and the fourth text is handed on to the card dialog (atgr).
    ''' </summary>
    Public Sub New(Optional ByVal WORK As String = "", Optional ByVal is메인메뉴 As Boolean = False, Optional ByVal 검색어 As String = "", Optional ByVal p인수 As String = "")
        MyBase.New()
        InitializeComponent()
        Me.WORK = WORK
        Me.is메인메뉴 = is메인메뉴
        s초기검색어 = 검색어
        tb검색.Text = 검색어
        atgr = p인수
    End Sub

    ''' <summary>
    ''' The due-management value of a row from its "기한관리" cell text; a value above zero keeps
    ''' the row from being picked until its papers are done.
    ''' </summary>
    Private Function 기한관리값(ByVal p값 As String) As Integer
        Return CInt(util.drVAL(p값, True))
    End Function

End Class
