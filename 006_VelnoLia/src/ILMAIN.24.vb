Imports System.Data.OleDb

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

    ' Methods ILMAIN and its Ecount piece call that no piece held any more, written from their callers.

    ''' <summary>
    ''' True when line nLine of the two-row grid holds an entry (its customer cell is set); wog takes
    ''' the first line without one as the bottom blank line.
    ''' </summary>
    Private Function wqk(ByVal nLine As Integer) As Boolean
        Return util.drVAL(fpS.Cells(L1(nLine), f.pos("거래처그리드", True, True)).Text, True) <> 0
    End Function

    ''' <summary>
    ''' Run before every button and label action: the active grid row's data is settled first,
    ''' as wpl does before the other actions.
    ''' </summary>
    Private Sub m기본자료설정()
        wpl()
    End Sub

    ''' <summary>After a day button: the work date follows the picker and the calendar is redrawn.</summary>
    Private Sub m날짜()
        mDate = DTOC(dt날짜.Value, False, 0)
        wlp = True
    End Sub

    ''' <summary>Enter on the date (input modes 1-2 and 3-4): input continues at the customer box.</summary>
    Private Sub F입력_상차(ByVal sender As Object, ByVal e As EventArgs)
        wlo = True
    End Sub

    Private Sub F청과_창고(ByVal sender As Object, ByVal e As EventArgs)
        wlo = True
    End Sub

    ''' <summary>Shows (True) or locks (False) the work grid once the date check has passed.</summary>
    Private Sub F작업화면표시(ByVal isShow As Boolean)
        fp.Enabled = isShow
    End Sub

    ''' <summary>Gate before the customer search: it runs only with something typed to search for.</summary>
    Private Function F거래처입력() As Boolean
        Return tb거래처.Text.Trim <> ""
    End Function

    ' Smallest bodies (nothing at the call sites says more): see the report.
    Private Function F거래처선택그리드(ByVal DB As OleDbConnection, ByVal b As Boolean) As Boolean
        Return True
    End Function
    Private Sub wql(ByVal lines As ArrayList, ByVal values As ArrayList, ByVal mode As String, ByVal b As Boolean)
    End Sub
    Private Sub m삭제취소종료처리(ByVal lines As ArrayList, ByVal values As ArrayList, ByVal mode As String, ByVal b As Boolean)
        wql(lines, values, mode, b)
    End Sub
    Private Sub m결과줄()
    End Sub
    Private Sub m계산서폭이()
    End Sub
    Private Sub m품명폭이()
    End Sub
    Private Sub m거래처폭이()
    End Sub
    Private Sub m계산서출력()
    End Sub
    Private Sub m영세율()
    End Sub
End Class
