Partial Public Class XVAT

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' pWork is the invoice side (WORK); pSearch, when given, is searched for once the window
    ''' is shown (s초기검색어).
    ''' </summary>
    Public Sub New(ByVal pWork As Integer, Optional ByVal pSearch As String = "")
        InitializeComponent()
        WORK = pWork
        s초기검색어 = pSearch
    End Sub

    ''' <summary>
    ''' Column index of a sheet field, looked up through the form's fp유틸 f.
    ''' </summary>
    Private Function pos(ByVal nStr As String, Optional ByVal is오류창표시 As Boolean = True, Optional ByVal is확장필드검사 As Boolean = True) As Integer
        Return f.pos(nStr, is오류창표시, is확장필드검사)
    End Function

End Class
