''' <summary>
''' A serious error noted by a screen (JEGOINQR) for Main to take up on its next tick: 발생Code says
''' which error it is (0 for none), 에러제목 and 에러메시지 give the caption and text of the question
''' Main then asks. Main sets 발생Code back to 0 once it has taken the error.
''' </summary>
Public Class ErrorCritical
    Public 발생Code As Integer = 0
    Public 에러제목 As String = ""
    Public 에러메시지 As String = ""
End Class
