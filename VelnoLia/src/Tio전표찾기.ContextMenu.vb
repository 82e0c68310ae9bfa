Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form


    Private Sub ContextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
        Dim I As Integer
        Dim 전체건수, 견적건수, 정산건수, 주문건수, 배포건수, 출하건수, 예약건수, 결재건수, 문의건수, 발주건수 As Integer

        For I = 0 To fps.RowCount - 1
            ' A row counts only if its checkbox in column 0 is ticked and it is not hidden by
            ' filtering.
            If fps.Cells(I, 0).Value = True Then
                If fps.Rows(I).Visible Then
                    전체건수 += 1

                    ' Types not listed here still add to the total but to no type count, so they
                    ' make the selection count as mixed.
                    Select Case CInt(drVAL(fps.Cells(I, fp그리드유틸.pos("전표종류")).Text))
                        Case eTableCode.입고 : 배포건수 += 1
                        Case eTableCode.출하 : 출하건수 += 1
                        Case eTableCode.발주 : 발주건수 += 1
                        Case eTableCode.정산 : 정산건수 += 1
                        Case eTableCode.주문 : 주문건수 += 1
                        Case eTableCode.예약 : 예약건수 += 1
                        Case eTableCode.문의 : 문의건수 += 1
                        Case eTableCode.결재입력 : 결재건수 += 1
                        Case eTableCode.견적 : 견적건수 += 1
                    End Select
                End If
            End If
        Next

        ctm계정일괄변경.Visible = False
        ctm계정일괄변경2.Visible = False

        ' When nothing is selected, only these three items are disabled; the two account items
        ' were already hidden above.
        If 전체건수 = 0 Then
            ctm단가재계산저장.Enabled = False
            ctm날짜거래처사원변경.Enabled = False
            ctm발수신변경.Enabled = False
        Else
            ctm단가재계산저장.Enabled = MainUt.VIP유료() AndAlso ChkPass("단가재계산저장", 26)
            ctm날짜거래처사원변경.Enabled = ChkPass("날짜거래처사원일괄변경", eAuth.날짜거래처사원일괄변경)
            ' Enabled only when cfgFWORK equals 8; the click handler itself still requires exactly
            ' one selected row.
            ctm발수신변경.Enabled = BooIF(cfgFWORK = 8, True, False)

            ' This matches a type only when every selected slip is of that type. For example, 3
            ' checked 출하 slips give 출하건수 = 3, which equals the total. A mix such as 2 입고 and 1 출하
            ' gives a total of 3, matches no case, and both account items stay hidden.
            Select Case 전체건수
                Case 배포건수
                    ctm계정일괄변경.Text = "입고계정변경" : ctm계정일괄변경.Visible = ChkPass("전표계정변경")
                    ctm계정일괄변경2.Text = "입고원가변경" : ctm계정일괄변경2.Visible = ChkPass("전표원가변경")
                Case 출하건수
                    ctm계정일괄변경.Text = "출하계정변경" : ctm계정일괄변경.Visible = ChkPass("전표계정변경")
                    ctm계정일괄변경2.Text = "출하원가변경" : ctm계정일괄변경2.Visible = ChkPass("전표원가변경")
                Case 발주건수
                    ctm계정일괄변경.Text = "발주계정변경" : ctm계정일괄변경.Visible = ChkPass("전표계정변경")
                    ctm계정일괄변경2.Text = "발주원가변경" : ctm계정일괄변경2.Visible = ChkPass("전표원가변경")
                Case 정산건수
                    ctm계정일괄변경.Text = "정산계정변경" : ctm계정일괄변경.Visible = ChkPass("전표계정변경")
                    ctm계정일괄변경2.Text = "정산원가변경" : ctm계정일괄변경2.Visible = ChkPass("전표원가변경")
                ' Order, reservation, inquiry and approval slips get only the first item; the cost
                ' item stays hidden.
                Case 주문건수
                    ctm계정일괄변경.Text = "주문계정변경" : ctm계정일괄변경.Visible = ChkPass("전표계정변경")
                Case 예약건수
                    ctm계정일괄변경.Text = "예약계정변경" : ctm계정일괄변경.Visible = ChkPass("전표계정변경")
                Case 문의건수
                    ctm계정일괄변경.Text = "문의계정변경" : ctm계정일괄변경.Visible = ChkPass("전표계정변경")
                Case 결재건수
                    ctm계정일괄변경.Text = "결재계정변경" : ctm계정일괄변경.Visible = ChkPass("전표계정변경")
                Case 견적건수
                    ctm계정일괄변경.Text = "견적계정변경" : ctm계정일괄변경.Visible = ChkPass("전표계정변경")
                    ctm계정일괄변경2.Text = "견적원가변경" : ctm계정일괄변경2.Visible = ChkPass("전표원가변경")
            End Select
        End If

        ' This is set apart from the total. It is enabled when exactly one checked, visible slip
        ' is a 견적, even if slips of other types are also selected.
        ctm견적서복수거래처로일괄등록.Enabled = (견적건수 = 1)

    End Sub

    Private Sub ctm발수신변경_Click(sender As Object, e As EventArgs) Handles ctm발수신변경.Click
        Dim 전체건수 As Integer
        Dim bfr As String
        Dim mrow As Integer

        If fps.RowCount = 0 Then Exit Sub
        ' The loop stops at the second selected row, and the check after the loop catches the case
        ' of no selection.
        For I As Integer = 0 To fps.RowCount - 1
            If fps.Cells(I, 0).Value = True Then
                If fps.Rows(I).Visible Then
                    mrow = I
                    전체건수 += 1
                    If 전체건수 > 1 Then
                        MsgBox("발수신 변경은 한 건만 선택하여 가능합니다.") : Exit Sub
                    End If
                End If
            End If
        Next

        If 전체건수 <> 1 Then
            MsgBox("발수신 변경은 한 건만 선택하여 가능합니다.") : Exit Sub
        End If

        bfr = SUBS(fps.Cells(mrow, fp그리드유틸.pos("코드")).Text, 3)
        mKind = drVAL(fps.Cells(mrow, fp그리드유틸.pos("전표종류")).Text) : mJunNo = drVAL(fps.Cells(mrow, fp그리드유틸.pos("전표번호")).Text) : p거래처코드 = drVAL(fps.Cells(mrow, fp그리드유틸.pos("거래처코드")).Text)

        Dim frm As New LanlaBex
        frm.pkind = mKind
        frm.p청구 = p거래처코드
        frm.p발신 = drVAL(fps.Cells(mrow, fp그리드유틸.pos("시스템")).Text)
        frm.p수신 = drVAL(fps.Cells(mrow, fp그리드유틸.pos("수신")).Text)

        ' If the dialog is cancelled, nothing is written, logged or refreshed.
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim cmd1 As OleDb.OleDbCommand = ParamConn.CreateCommand
            ' The table name is "S" plus the first two characters of bfr. OleDb binds "?"
            ' placeholders by position, so the AddWithValue order below must follow the
            ' placeholder order; the parameter names are ignored.
            cmd1.CommandText = "UPDATE S" & drLEFT(bfr, 2) & " SET 청구 = ?, 발신 = ?, 수신 = ?, 작업구분 = ? WHERE 코드 = ? AND 전표번호 = ? AND 청구 = ?"
            cmd1.Parameters.AddWithValue("@청구", frm.p청구)
            cmd1.Parameters.AddWithValue("@발신", frm.p발신)
            cmd1.Parameters.AddWithValue("@수신", frm.p수신)
            cmd1.Parameters.AddWithValue("@작업구분", frm.pkind)
            cmd1.Parameters.AddWithValue("@코드", bfr)
            cmd1.Parameters.AddWithValue("@전표번호", mJunNo)
            cmd1.Parameters.AddWithValue("@거래처코드", p거래처코드)
            cmd1.ExecuteNonQuery()
            MainUt.F작업로그기록(ParamConn, bfr & " -> " & mJunNo, "발수신변경", False, , , "")

            ' This runs after the update, so the receivables check sees the new billing party.
            MISUCHECK("", bfr)

            MsgBox("완료하였습니다.", MsgBoxStyle.Information, "")

            ' Reloads the grid so the changed row shows its new values.
            Call FFF검색(False)

        End If


    End Sub

End Class
