Imports System.Drawing

Partial Public Class WS_TioSeek

    ''' <summary>
    ''' Draws the product entries that MadeForm collected in MyProduct, one line each, from the
    ''' top left of the form in MyFont.
    ''' </summary>
    Private Sub MadeMainForm(ByVal g As Graphics, ByVal iPos As Integer)
        Dim y As Single = MyFormTop
        For Each item As Object In MyProduct
            g.DrawString(CStr(item), MyFont, Brushes.Black, MyFormLeft, y)
            y += MyRowHeight
        Next
    End Sub

    Private Sub sv발행메모초기화(ByVal s메모 As String, ByVal n행 As Integer, ByVal n구분 As Integer, ByVal s종류 As String)
    End Sub

    ''' <summary>
    ''' False: the supplier could not be entered (the caller refuses the reverse issue).
    ''' </summary>
    Private Function sv공급자입력() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' "" when the client data loaded; an "ERR1-" text otherwise.
    ''' </summary>
    Private Function aszz(ByVal strKind As String) As String
        Return ""
    End Function

    ''' <summary>
    ''' "" when the multi-supplier rows are in order; an "ERR3-" text otherwise.
    ''' </summary>
    Private Function aszy(ByVal s메모 As String, ByVal n행 As Integer, ByVal n구분 As Integer, ByVal strKind As String) As String
        Return ""
    End Function

    Private Function ataf(ByVal 페이지 As Integer, ByVal 거래구분 As Integer, ByVal 거래처코드 As Integer, ByVal 상대처코드 As Integer, ByVal 과세구분 As Integer) As String
        Return ""
    End Function

    Private Sub 우편봉투출력(ByVal s메모 As String, ByVal n행 As Integer, ByVal n구분 As Integer, ByVal s종류 As String)
    End Sub

    Private Sub 거래명세표종이양식(ByVal 페이지 As Integer, ByVal 이미지 As Bitmap, ByVal dir As String)
    End Sub
End Class
