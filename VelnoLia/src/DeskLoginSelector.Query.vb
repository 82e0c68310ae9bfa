Partial Public Class DeskLoginSelector
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the screen up the way choosing the main tab does: controls, grid and query.
    ''' </summary>
    Private Sub InitForm()
        F초기값설정(True, True)
    End Sub

    ''' <summary>
    ''' Paints the stored entries onto the calendar just drawn.
    ''' </summary>
    Private Sub F조회()
        F예약종표시()
    End Sub

    Private Sub F예약종보기()
    End Sub

    Public Function F달력표시(ByVal b1 As Boolean, ByVal b2 As Boolean) As Boolean
        Return F달력표시()
    End Function

    ''' <summary>
    ''' True when the notice's start (date and time) lies before its end.
    ''' </summary>
    Private Function F날짜체크_공지(ByVal 코드타입 As String, ByVal D1 As String, ByVal t1 As String, ByVal D2 As String, ByVal t2 As String, ByVal autokey As Integer) As Boolean
        If String.Compare(D1 & " " & t1, D2 & " " & t2, StringComparison.Ordinal) < 0 Then Return True
        MsgBox("시작시간과 종료시간이 같거나 종료시간이 시작시간보다 앞입니다..")
        Return False
    End Function

    Private Sub F품명이력(ByVal b1 As Boolean, ByVal b2 As Boolean)
    End Sub
End Class
