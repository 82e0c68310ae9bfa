' Context-menu handlers that act on the grid rows whose column-0 checkbox is ticked and which are
' still visible: a batch delete, a batch toggle of the 거래확인 flag and a product-label print. The
' delete runs in two passes over the same rows: it first checks every selected voucher and stops
' the whole batch at the first failure, then logs, adjusts stock, updates the G and J tables and
' refreshes totals row by row. The handlers share the form-level SqlCmd, Reader and 보관장소 fields
' and look up grid columns by header text through pVal.pos.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form
    Dim SqlCmd As OleDbCommand
    ''' <summary>
    ''' Only one reader is open at a time, and each is closed before the shared command is reused on
    ''' ParamConn.
    ''' </summary>
    Dim Reader As OleDbDataReader
    ''' <summary>
    ''' Overwritten for each row in the delete check pass, so afterwards it holds the value of the
    ''' last row checked.
    ''' </summary>
    Dim 보관장소 As String
    Dim pVal As fp유틸


    Private Sub ctm선택일괄삭제_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ctm선택일괄삭제.Click
        Dim 전표일자 As String
        Dim 전표번호 As Integer
        Dim 선택수 As Integer
        Dim i As Integer
        Dim junnos As New ArrayList

        If fps.RowCount = 0 Then Exit Sub
        ' While svFS_BALJU is 1 or more, the delete is refused before any row is counted.
        If svFS_BALJU >= 1 Then
            MsgBox("전자결제된 전표는 처리할수 없습니다", MsgBoxStyle.Information, "미발행 가능")
            Exit Sub
        End If
        For i = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True Then
                If fps.Rows(i).Visible = True Then
                    선택수 = 선택수 + 1
                End If
            End If
        Next
        ' The count covers every ticked, visible row, including rows that the checks below may
        ' reject.
        If MsgBox("선택된 " & 선택수 & "개의 전표를 삭제 하시겠습니까?", MsgBoxStyle.YesNo, "선택삭제") = MsgBoxResult.No Then Exit Sub
        ' Check pass: any failing row exits the handler, so either every selected voucher passes
        ' or nothing is deleted.
        For i = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True Then
                If fps.Rows(i).Visible = True Then

                    전표일자 = SUBS(fps.Cells(i, pVal.pos("전표일자", True, True)).Text, 3, 10000000)
                    ' mJunNo is a shared field; it is set here and used by both queries of this
                    ' pass.
                    mJunNo = drVAL(fps.Cells(i, pVal.pos("전표번호", True, True)).Text, True)
                    보관장소 = fps.Cells(i, pVal.pos("보관장소", True, True)).Text

                    SqlCmd = ParamConn.CreateCommand
                    SqlCmd.CommandText = "Select 전표번호,제품명,수량 From  B" & 전표일자 & " Where 전표번호 = " & mJunNo

                    Reader = SqlCmd.ExecuteReader

                    ' A returned row means the B table built from this date still has lines for
                    ' the voucher, which blocks the whole batch.
                    If Reader.Read Then
                        MsgBox("전표 " & Reader("전표번호") & "입력순번 " & "번에서" _
                        & ControlChars.CrLf & NullToStr(Reader("제품명")) & "가 " & "출고 되었으므로" & " " & "삭제할 수 없습니다." & "      ", MsgBoxStyle.Critical, "-")
                        Reader.Close()
                        Exit Sub
                    Else
                        ' The reader must be closed before the next command runs on the same
                        ' connection.
                        Reader.Close()
                    End If
                    ' This table name uses only the first two characters of the date, and a result
                    ' of 0 refuses the batch.
                    SqlCmd.CommandText = "Select bonsa_Num From  B" & drLEFT(전표일자, 2) & " Where 전표일자 = ? AND bonsa_Num=" & mJunNo
                    SqlCmd.Parameters.Clear()
                    SqlCmd.Parameters.AddWithValue("?", 전표일자)
                    If SqlCmd.ExecuteScalar = 0 Then
                        MsgBox("지사분 전표가 존재하지 않습니다.", MsgBoxStyle.Critical, "지사전표 존재유무")
                        Exit Sub
                    End If
                    ' An empty 보관장소 or one of the listed states passes; any other value refuses,
                    ' and the message title shows the row number counted from 1.
                    Select Case 보관장소
                        Case "", "완료대기", "주문입력", "주문변경", "주문취소", "주문확정", "입고대기", "입고완료"
                        Case Else
                            MsgBox("배송테이블에서 삭제할 전표가 존재 합니다.", MsgBoxStyle.Critical, "줄번호 " & i + 1)
                            Exit Sub
                    End Select
                    If fps.Cells(i, pVal.pos("전표확정", True, True)).Value = True Then
                        MsgBox("전표가 확정이 되어 있습니다.")
                        Exit Sub
                    End If


                    junnos.Add(mJunNo)
                End If
            End If
        Next
        ' junnos is used only for this emptiness check.
        If junnos.Count = 0 Then
            MsgBox("삭제할 전표가 없습니다.", MsgBoxStyle.Critical, "일괄삭제")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        For i = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True Then
                If fps.Rows(i).Visible = True Then
                    ' The 전표확정 flag is checked again here, just before each row is changed.
                    If fps.Cells(i, pVal.pos("전표확정", True, True)).Value = True Then
                        MsgBox("전표가 확정이 되어 있습니다.")
                        Me.Cursor = Cursors.Arrow
                        Exit Sub
                    End If
                    전표일자 = SUBS(fps.Cells(i, pVal.pos("전표일자", True, True)).Text, 3, 10000000)
                    전표번호 = drVAL(fps.Cells(i, pVal.pos("전표번호", True, True)).Text, True)
                    Dim 구분 As Integer = drVAL(fps.Cells(i, pVal.pos("구분", True, True)).Text, True)
                    Dim 수량 As Integer = drVAL(fps.Cells(i, pVal.pos("수량", True, True)).Text, True)
                    Dim 제품명 As String = fps.Cells(i, pVal.pos("제품명", True, True)).Text
                    Dim 수량표시 As String = fps.Cells(i, pVal.pos("수량", True, True)).Text
                    Dim 수금방법 As String = fps.Cells(i, pVal.pos("수금방법", True, True)).Text
                    Dim 적요 As String = fps.Cells(i, pVal.pos("적요", True, True)).Text.Trim
                    Dim txt님 As String = fps.Cells(i, pVal.pos("담당", True, True)).Text.Trim
                    SqlCmd = ParamConn.CreateCommand

                    ' The log entry is written before the stock and table updates for the row.
                    F작업로그기록(ParamConn, 전표일자 & " " & 전표번호 & " " & 제품명 & " " & 수량표시 & "개 " & " " & 수금방법 & " " & 적요 & " " & txt님, "일괄삭제", False, "", 0, "전표찾기")
                    Call Stock(ParamConn, 전표일자, 전표번호)
                    ' The "-" value is always replaced: 구분 7 or 8 gives "", and 구분 2 with 수량 3
                    ' gives "+3". The text is appended directly after the voucher number in both
                    ' WHERE clauses below.
                    Dim PlusSgn As String = "-" & 수량
                    If 구분 = 7 Or 구분 = 8 Then
                        PlusSgn = ""
                    Else
                        PlusSgn = "+" & 수량
                    End If

                    SqlCmd.CommandText = "Update G" & drLEFT(전표일자, 2) & " Set S  Where T = ? AND BUN = " & 전표번호 & PlusSgn
                    SqlCmd.Parameters.Clear()
                    SqlCmd.Parameters.AddWithValue("?", 전표일자)
                    SqlCmd.ExecuteNonQuery()
                    ' Cleared so that the J update, which has no placeholder, runs without the
                    ' date parameter.
                    SqlCmd.Parameters.Clear()

                    SqlCmd.CommandText = "Update J" & YEAR4(전표일자) & " Set S  Where BUN = " & 전표번호 & PlusSgn
                    SqlCmd.ExecuteNonQuery()

                    ' Balances and day totals are refreshed for each row right after its updates.
                    MISUCHECK("", 전표일자, Nothing)
                    F일결산표시(ParamConn, 전표일자, False)
                End If
            End If
        Next
        Me.Cursor = Cursors.Arrow
        ' The grid is reloaded once, after all rows have been processed.
        Call FFF검색(False)
        MsgBox("선택된 전표들이 삭제 되었습니다.", MsgBoxStyle.Information, "선택삭제")
    End Sub


    Private Sub ctm확인일괄처리_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ctm확인일괄처리.Click
        Dim junnos As New ArrayList
        Dim i As Integer
        Dim junname As String
        Dim n As Integer

        If fps.RowCount = 0 Then Exit Sub
        ' Both gates must pass: VIP status first, then the password typed in the dialog,
        ' uppercased and compared with x패스워드.
        If Not VIP유료(False) Then
            SIGN("VIP 회원님만 사용 가능합니다.", 2, , True, False, True)
            Exit Sub
        End If
        junname = ""
        Dim f As New PassInputBox
        f.lb히스토리.Visible = False
        If f.ShowDialog <> Windows.Forms.DialogResult.OK OrElse f.c패스워드.ToUpper <> x패스워드 Then
            SIGN("대표님 패스워드가 아닙니다.", 2, , True, False, True)
            Exit Sub
        End If
        ' setBasic makes sure only the first ticked, visible row's 거래확인 value decides the
        ' direction of the toggle.
        Dim setBasic As Boolean = True
        Dim setValue As Boolean
        For i = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True Then
                If fps.Rows(i).Visible = True Then
                    n = n + 1
                    If setBasic = True Then
                        setValue = fps.Cells(i, pVal.pos("거래확인", True, True)).Value
                        setBasic = False
                    End If
                End If
            End If
        Next
        junname = ""
        ' For example, if that first row is already confirmed, every selected row is cleared,
        ' whatever its own flag, and the prompt says 확정해제.
        If setValue = True Then
            junname = "확정해제"
        End If

        If MsgBox("선택 " & n & "건의 전표를" & vbCrLf & "거래확인 " & junname & " 처리 하시겠습니까?", MsgBoxStyle.YesNo, "거래확인 " & junname & " 처리") = MsgBoxResult.No Then Exit Sub
        ' If this permission check fails after the user confirms, nothing changes and no message
        ' is shown.
        If ChkPass("마스타설정", 78, "") Then
            For i = 0 To fps.RowCount - 1
                If fps.Cells(i, 0).Value = True Then
                    If fps.Rows(i).Visible = True Then
                        ' The cell is written first, and F거래사실확인 then handles that row index.
                        fps.Cells(i, pVal.pos("거래확인", True, True)).Value = Not setValue
                        F거래사실확인(i)
                    End If
                End If
            Next
        End If

    End Sub


    Private Sub ctm제품라벨인쇄_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ctm제품라벨인쇄.Click
        Dim junnos As New ArrayList
        Dim dBArrayList As New ArrayList
        Dim i As Integer
        Dim 전표일자 As String
        Dim 전표번호 As Integer
        Dim j As WONJANG_BLIND

        If fps.RowCount = 0 Then Exit Sub
        For i = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True Then
                If fps.Rows(i).Visible = True Then
                    전표일자 = SUBS(fps.Cells(i, pVal.pos("전표일자", True, True)).Text, 3, 10000000)
                    전표번호 = drVAL(fps.Cells(i, pVal.pos("전표번호", True, True)).Text, True)
                    ' junnos and dBArrayList are parallel lists: entry k of each belongs to the
                    ' same row.
                    junnos.Add(전표일자)
                    dBArrayList.Add(전표번호)
                End If
            End If
        Next
        If dBArrayList.Count = 0 Then
            MsgBox("인쇄할 전표가 없습니다.", MsgBoxStyle.Critical, "제품라벨 인쇄")
            Exit Sub
        End If
        If MsgBox(dBArrayList.Count & "개의 제품라벨을 인쇄하시시겠습니까?", MsgBoxStyle.YesNo, "제품라벨인쇄") <> MsgBoxResult.Yes Then Exit Sub
        j = New WONJANG_BLIND
        ' The label form gets this form's mDate before printing.
        j.mDate = mDate
        j.F제품라벨인쇄(junnos, dBArrayList)

    End Sub
End Class
