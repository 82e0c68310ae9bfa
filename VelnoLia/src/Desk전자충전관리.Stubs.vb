Imports System.Data.OleDb

Partial Public Class Desk전자충전관리

    ''' <summary>
    ''' Font of the rows marked OrangeRed (set only in that branch of the row colouring).
    ''' </summary>
    Private 강조행폰트 As Font

    ''' <summary>
    ''' Steps whose bodies are not in the sources: the query set-up, the account-row pick, the end of a
    ''' grid edit, the search, the store of the last numbers, the two connection checks (answer: not
    ''' connected) and the two slip writers (answer: not written). They keep the callers' contracts.
    ''' </summary>
    Private Sub F조회하기_준비(ByVal nRow As Integer)
    End Sub
    Private Sub F계좌행선택(ByVal nRow As Integer)
    End Sub
    Private Sub F편집종료(ByVal is편집종료 As Boolean)
    End Sub
    Private Sub F검색실행(ByVal a As Object, ByVal b As EventArgs)
    End Sub
    Private Sub isv(ByVal sKey As String, ByVal oValue As Object, ByVal is저장 As Boolean)
    End Sub
    Private Function isu() As Boolean
        Return False
    End Function
    Private Function itc() As Boolean
        Return False
    End Function
    Private Function 전표작성() As Boolean
        Return False
    End Function
    Private Function 매출전표작성() As Boolean
        Return False
    End Function

End Class
