Imports System.Data.OleDb

Partial Public Class Schedule

    ''' <summary>
    ''' Shows the day grid again (the whole screen is read and drawn by F화면설정맨뒤); a is the row to select.
    ''' </summary>
    Private Sub F데이터출력(Optional ByVal a As Integer = -1)
        F화면설정맨뒤(a)
    End Sub

    ''' <summary>
    ''' Input fields of a schedule entry: locked (True) after a refresh, open (False) while adding or editing.
    ''' </summary>
    Private Sub F필드입력(ByVal is잠금 As Boolean)
        tb비고.ReadOnly = is잠금
        cb반복주기.Enabled = Not is잠금
        cb알람.Enabled = Not is잠금
    End Sub
    Private Sub akts(ByVal is잠금 As Boolean)
        F필드입력(is잠금)
    End Sub

    ''' <summary>
    ''' Rows of the day grid whose save-state cell (col저장) holds a mark are shown in the info colour;
    ''' nRow -1 repaints every row.
    ''' </summary>
    Private Sub F입력변화체크화면색칠(ByVal nRow As Integer)
        Dim r1 As Integer = nRow, r2 As Integer = nRow
        If nRow < 0 Then r1 = 0 : r2 = FpDayS.RowCount - 1
        For r As Integer = r1 To r2
            If FpDayS.Cells(r, col저장).Text.Trim <> "" Then
                FpDayS.Rows(r).BackColor = SystemColors.Info
            Else
                FpDayS.Rows(r).BackColor = Color.Empty
            End If
        Next
    End Sub

    ''' <summary>
    ''' Height for a week row: one text line per entry of tArr1 (and per line break inside it).
    ''' </summary>
    Private Function F주간행높이(ByVal tArr1 As ArrayList, ByVal tArr3 As ArrayList) As Integer
        Dim n줄 As Integer = 0
        For Each s As Object In tArr1
            n줄 += CStr(s).Split(New String() {vbCrLf}, StringSplitOptions.None).Length
        Next
        Return n줄 * Me.Font.Height + 4
    End Function

    ''' <summary>
    ''' No link to another record is made from this screen.
    ''' </summary>
    Private Function F링크ID() As String
        Return "0"
    End Function

    ''' <summary>
    ''' Start-time text of a saved entry; only the unused F데이터저장 asks for it and no source of it is known.
    ''' </summary>
    Private Function F시작시간() As String
        Return ""
    End Function

    ''' <summary>
    ''' Steps of the screen set-up whose work is not known: the tab's basic layout, the month grid's
    ''' final touch, the font change of the colour display. They do nothing.
    ''' </summary>
    Private Sub F화면설정기본()
    End Sub
    Private Sub aksu()
    End Sub
    Private Sub F글자폰트변경()
    End Sub

End Class
