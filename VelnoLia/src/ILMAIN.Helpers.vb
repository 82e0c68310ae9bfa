Imports System.Data.OleDb

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

    ' Methods ILMAIN and its Ecount piece call that no piece held any more, written from their callers.

    ''' <summary>
    ''' True when line nLine of the two-row grid holds an entry (its customer cell is set); F빈줄 takes
    ''' the first line without one as the bottom blank line.
    ''' </summary>
    Private Function F입력줄여부(ByVal nLine As Integer) As Boolean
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
        m달력표시요청 = True
    End Sub

    ''' <summary>Enter on the date (input modes 1-2 and 3-4): input continues at the customer box.</summary>
    Private Sub F입력_상차(ByVal sender As Object, ByVal e As EventArgs)
        m거래처포커스요청 = True
    End Sub

    Private Sub F청과_창고(ByVal sender As Object, ByVal e As EventArgs)
        m거래처포커스요청 = True
    End Sub

    ''' <summary>Shows (True) or locks (False) the work grid once the date check has passed.</summary>
    Private Sub F작업화면표시(ByVal isShow As Boolean)
        fp.Enabled = isShow
    End Sub

    ''' <summary>Gate before the customer search: it runs only with something typed to search for.</summary>
    Private Function F거래처입력() As Boolean
        Return tb거래처.Text.Trim <> ""
    End Function

    ''' <summary>
    ''' Puts entries into the grid, one row array per entry for its first sheet row (lines) and its second
    ''' (values): "Copy" above the selected line, "Copy2" below it. With b the arrays are the cell values
    ''' ctm삭제_Click kept, last removed first, so each goes in at the same line; else the copy buffer's
    ''' texts, in their order.
    ''' </summary>
    Private Sub F줄삽입(ByVal lines As ArrayList, ByVal values As ArrayList, ByVal mode As String, ByVal b As Boolean)
        If lines Is Nothing OrElse lines.Count = 0 Then Exit Sub
        Dim n As Integer = F줄번호(fpS.ActiveRowIndex) + IIf(mode = "Copy2", 1, 0)
        For j As Integer = 0 To lines.Count - 1
            Dim r As Integer = L1(n + IIf(b, 0, j))
            fpS.AddRows(r, 2)
            For k As Integer = 0 To fpS.ColumnCount - 1
                If b Then fpS.Cells(r, k).Value = lines(j)(k) : fpS.Cells(r + 1, k).Value = values(j)(k) Else fpS.Cells(r, k).Text = lines(j)(k) : fpS.Cells(r + 1, k).Text = values(j)(k)
            Next
        Next
        Dim cn As New OleDbConnection(config.ConnStr)
        cn.Open()
        Try
            wno(cn, n, -1, False)
        Finally
            cn.Close()
        End Try
        m전표시트.SCR_SUM전체재계산() : F합계표시()
        m변경됨 = True
        F줄이동(n)
    End Sub

    ''' <summary>
    ''' The undo of the deletes: the entries they kept go back above the active line, where the last
    ''' delete left it.
    ''' </summary>
    Private Sub m삭제취소종료처리(ByVal lines As ArrayList, ByVal values As ArrayList, ByVal mode As String, ByVal b As Boolean)
        F줄삽입(lines, values, mode, b)
    End Sub

    ' Smallest bodies (nothing at the call sites says more): see the report.
    Private Function F거래처선택그리드(ByVal DB As OleDbConnection, ByVal b As Boolean) As Boolean
        Return True
    End Function
    Private Sub m결과줄()
    End Sub
    Private Sub m계산서폭이()
    End Sub
    Private Sub m계산서출력()
    End Sub
    Private Sub m영세율()
    End Sub
End Class
