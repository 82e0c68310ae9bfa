Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports dzSql
Imports System.Threading.Thread

Partial Public Class Tio전표찾기
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the per-year receivables table from the first two characters of a date. Those
    ''' characters are pasted into SQL text, so anything other than two digits raises
    ''' ArgumentException. For example, "24..." gives MISU24, and "2A..." throws.
    ''' </summary>
    Private Function MISU테이블(ByVal aDate As String) As String
        Dim aYY As String = CStr(drLEFT(aDate, 2))
        If aYY.Length <> 2 OrElse Not Char.IsDigit(aYY, 0) OrElse Not Char.IsDigit(aYY, 1) Then
            Throw New ArgumentException("일자 형식이 올바르지 않습니다: " & aDate)
        End If
        Return "MISU" & aYY
    End Function

    ''' <summary>
    ''' Mode 0 only shows a message once a ticked row exists. Any other Mode is pasted into the SQL
    ''' as the new MODEGB value for the selected rows in both the MISU and VATSHEET tables.
    ''' </summary>
    Private Sub 대체취소(ByVal Mode As Integer, ByVal aSub As String)  '//Mode=0:원장데이타복구, 1=전표번호변경
        Dim vJunNoLst As ArrayList
        vJunNoLst = New ArrayList
        If fps.RowCount = 0 Then Exit Sub
        ' This first pass only counts ticked rows for the confirmation prompt; rows hidden in the
        ' grid are ignored even when ticked.
        For X As Integer = 0 To fps.RowCount - 1
            If fps.Cells(X, 0).Value = True AndAlso fps.Rows(X).Visible Then
                mJunNo = drVAL(fps.Cells(X, fp그리드유틸.pos("전표번호", True, True)).Text, True)
                vJunNoLst.Add(mJunNo)
            End If
        Next X
        If vJunNoLst.Count = 0 Then
            MsgBox("대체취소 할 전표가 선택 되지 않았습니다", MsgBoxStyle.Critical, "취소")
            Exit Sub
        End If
        If Mode = 0 Then
            MsgBox("삭제전표 복구기능 (현재개발중)", MsgBoxStyle.Critical, "원장데이타복구")
            Exit Sub
        End If

        Dim aIpgum, aDrCrName As String
        If MsgBox("[" & vJunNoLst.Count & "]개의 전표를 " & aSub & "로 변경합니다~" & vbCr & "" & "계속 진행하시겠습니까?", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then Exit Sub
        Dim a대체전표 As New TIOSHEET

        Dim cur As Integer
        Dim aJunNo As Integer
        Dim mITcod As Integer
        Dim e As OleDbCommand
        For cur = 0 To fps.RowCount - 1
            If fps.Cells(cur, 0).Value = True AndAlso fps.Rows(cur).Visible Then
                ' A row linked to stock movements ends the whole run rather than skipping that
                ' row. Rows processed before it in this loop have already been updated and stay
                ' changed.
                If fps.Cells(cur, fp그리드유틸.pos("수불연결", True, True)).Value = True Then
                    MsgBox("수불자료가 연결되어 있어 삭제 불가능합니다.", MsgBoxStyle.OkOnly) : Exit Sub
                End If
                ' The shortened date string keys JUNDATE, selects the MISU table and, through
                ' YEAR4, the VATSHEET period, so all three must agree.
                aIpgum = SUBS(fps.Cells(cur, fp그리드유틸.pos("일자", True, True)).Text, 3, 10000000)
                aJunNo = drVAL(fps.Cells(cur, fp그리드유틸.pos("전표번호", True, True)).Text, True)
                mITcod = drVAL(fps.Cells(cur, fp그리드유틸.pos("관리번호", True, True)).Text, True)
                aDrCrName = fps.Cells(cur, fp그리드유틸.pos(config.SaName("거래처"), True, True)).Text
                e = ParamConn.CreateCommand
                '================================================================================================
                e.CommandText = "SELECT JUNTITLE.JUNNO  FROM JUNTITLE WHERE JUNDATE=? and JUNNO=?"
                e.Parameters.Clear()
                e.Parameters.AddWithValue("?", aIpgum)
                e.Parameters.AddWithValue("?", aJunNo)
                rd전표 = e.ExecuteReader
                If rd전표.Read = True Then
                    MsgBox(aIpgum & "일자, [" & aJunNo & "]번 전표, '" & rd전표("관리번호") & "', " & vbCr & "" & NullToStr(rd전표("금액")) & "원" & vbCr & "전표 자료가 이미 존재합니다.  실행이 취소 되었습니다" & vbCr & "사용자프로그램 문제(고객센터 연락하시오)", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "전표중복")
                    rd전표.Close() : Exit Sub
                End If
                rd전표.Close()

                ' Matching on date, voucher number and item code limits the change to this one
                ' item line; other items of the same voucher keep their MODEGB.
                e.CommandText = "UPDATE " & MISU테이블(aIpgum) & " SET MODEGB=" & Mode & " WHERE JUNDATE=? AND JUNNO=? AND ITEMCOD=?"
                e.Parameters.Clear()
                e.Parameters.AddWithValue("?", aIpgum)
                e.Parameters.AddWithValue("?", aJunNo)
                e.Parameters.AddWithValue("?", mITcod)
                e.ExecuteNonQuery()

                ' VATSHEET rows are keyed by YEAR4 of the date, not by the full date, with the
                ' same voucher number and item code.
                e.CommandText = "UPDATE VATSHEET SET MODEGB=" & Mode & " WHERE YYMM=? AND JUNNO=? AND ITEMCOD=?"
                e.Parameters.Clear()
                e.Parameters.AddWithValue("?", YEAR4(aIpgum))
                e.Parameters.AddWithValue("?", aJunNo)
                e.Parameters.AddWithValue("?", mITcod)
                e.ExecuteNonQuery()

                ' Each row is logged only after both updates have run, and MISUCHECK is then
                ' called for that row's date.
                MainUt.F작업로그기록(ParamConn, aIpgum & " " & aJunNo & " " & aDrCrName & " " & aSub, "전표변경", False, "", 0, "-")
                MainUt.MISUCHECK("", aIpgum, Nothing)
            End If
        Next cur
        ' Reached only when no row triggered an early exit.
        MsgBox("완료되었습니다", MsgBoxStyle.Information, aSub)
    End Sub

    ''' <summary>
    ''' For each ticked visible row, detaches the item from the receivable record and deletes the
    ''' matching DRCR detail rows, after the same selection check, confirmation and stock-link
    ''' refusal as 대체취소.
    ''' </summary>
    Private Sub 대체이동()
        Dim vJunNoLst As ArrayList
        vJunNoLst = New ArrayList
        If fps.RowCount = 0 Then Exit Sub
        For X As Integer = 0 To fps.RowCount - 1
            If fps.Cells(X, 0).Value = True AndAlso fps.Rows(X).Visible Then
                mJunNo = drVAL(fps.Cells(X, fp그리드유틸.pos("전표번호", True, True)).Text, True)
                vJunNoLst.Add(mJunNo)
            End If
        Next X
        If vJunNoLst.Count = 0 Then
            MsgBox("대체이동 할 전표가 선택 되지 않았습니다", MsgBoxStyle.Critical, "취소")
            Exit Sub
        End If

        Dim aIpgum, aDrCrName As String
        If MsgBox("[" & vJunNoLst.Count & "]개의 전표를 " & config.SaName("거래처") & "로 이동합니다~" & vbCr & "" & "계속 진행하시겠습니까?", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then Exit Sub
        Dim a대체전표 As New TIOSHEET

        Dim cur As Integer
        Dim aJunNo As Integer
        Dim mITcod As Integer
        Dim e As OleDbCommand
        For cur = 0 To fps.RowCount - 1
            If fps.Cells(cur, 0).Value = True AndAlso fps.Rows(cur).Visible Then
                If fps.Cells(cur, fp그리드유틸.pos("수불연결", True, True)).Value = True Then
                    MsgBox("수불자료가 연결되어 있어 이동이 불가능 합니다.", MsgBoxStyle.OkOnly) : Exit Sub
                End If
                aIpgum = SUBS(fps.Cells(cur, fp그리드유틸.pos("일자", True, True)).Text, 3, 10000000)
                aJunNo = drVAL(fps.Cells(cur, fp그리드유틸.pos("전표번호", True, True)).Text, True)
                mITcod = drVAL(fps.Cells(cur, fp그리드유틸.pos("관리번호", True, True)).Text, True)
                aDrCrName = fps.Cells(cur, fp그리드유틸.pos(config.SaName("거래처"), True, True)).Text
                e = ParamConn.CreateCommand
                '================================================================================================
                e.CommandText = "UPDATE " & MISU테이블(aIpgum) & " SET ITEMCOD=0 WHERE JUNDATE=? AND JUNNO=? AND ITEMCOD=?"
                e.Parameters.Clear()
                e.Parameters.AddWithValue("?", aIpgum)
                e.Parameters.AddWithValue("?", aJunNo)
                e.Parameters.AddWithValue("?", mITcod)
                e.ExecuteNonQuery()

                ' DRCR detail rows are matched by the YEAR4 period rather than by the full date.
                e.CommandText = "DELETE FROM DRCR WHERE YYMM=? AND JUNNO=? AND ITEMCOD=?"
                e.Parameters.Clear()
                e.Parameters.AddWithValue("?", YEAR4(aIpgum))
                e.Parameters.AddWithValue("?", aJunNo)
                e.Parameters.AddWithValue("?", mITcod)
                e.ExecuteNonQuery()

                ' Logged under 품명회수 with the date, voucher number and account name, then MISUCHECK
                ' runs for that date.
                MainUt.F작업로그기록(ParamConn, aIpgum & " " & aJunNo & " " & aDrCrName, "품명회수", False, "", 0, "-")
                MainUt.MISUCHECK("", aIpgum, Nothing)
            End If
        Next cur
        MsgBox("완료되었습니다", MsgBoxStyle.Information, "대체이동")
    End Sub


End Class
