Imports System.Data.OleDb

Partial Public Class Tio전표찾기

    ''' <summary>
    ''' Permission positions of this screen's rights row (the same position the Load handler checks for
    ''' ctm날짜거래처사원변경).
    ''' </summary>
    Private Enum eAuth
        날짜거래처사원일괄변경 = 81
    End Enum

    ''' <summary>
    ''' Unticks every row of the list after the ticked rows were printed.
    ''' </summary>
    Private Sub F선택행체크해제(ByVal a As Object, ByVal b As EventArgs)
        For i As Integer = 0 To fps.RowCount - 1
            fps.Cells(i, 0).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Runs the search of FFF검색 without the subtotal conversion: no conversion is known, the search goes on.
    ''' </summary>
    Private Function Fff소계미사용변환(ByVal ExpChk As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The statement view of the ticked slips (apar: orders only). No body of it is known; apar is reset.
    ''' </summary>
    Private Sub ctm거래표보기_Click(ByVal sender As Object, ByVal e As EventArgs)
        F거래표보기를_만든다(apar)
        apar = False
    End Sub
    Private Sub F거래표보기를_만든다(ByVal is수주만 As Boolean)
    End Sub

    ''' <summary>
    ''' Changes of the ticked slips (customer, date, staff, staff removal) and the stock update of a
    ''' deleted slip and the remote send: their SQL is not in the sources, so they change nothing
    ''' (the remote send reports failure).
    ''' </summary>
    Private Sub F거래처변경(ByVal nCust As Integer, ByVal sCustName As String)
    End Sub
    Private Sub F날짜변경(ByVal a연월일 As Date)
    End Sub
    Private Sub F사원변경(ByVal nSa As Integer, ByVal sSaName As String)
    End Sub
    Private Sub F사원삭제()
    End Sub
    Private Sub Stock(ByVal conn As OleDbConnection, ByVal 전표일자 As String, ByVal 전표번호 As Integer)
    End Sub
    Private Function FF원격전표전송(ByVal jukyo As String, ByVal nJunNo As Integer, ByVal mjno As Integer, ByVal slipno As Integer, ByVal cnAozy As OleDbConnection, ByVal cnRemot As OleDbConnection, ByRef bun As Integer) As Boolean
        Return False
    End Function

End Class
