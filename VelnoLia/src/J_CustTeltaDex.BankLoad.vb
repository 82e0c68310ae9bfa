Imports VelnoLia.J_config
Imports DrMain
Imports VelnoLia.util
Imports VelnoLia.config
Imports LormeLia

Imports System.Data.OleDb
Imports VelnoLia.ISKANI

Partial Public Class J_CustTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the chosen partner's three values (code, name and third field) from the lookup dialog;
    ''' F거래처찾기_Click writes indexes 0 to 2 without allocating, so the array must already have at least three
    ''' elements.
    ''' </summary>
    Private a거래처정보() As String

    ''' <summary>
    ''' c행구분 and c상대출금구분 are overwritten for every row in aail with that row's 구분 and 상대출금구분, so after
    ''' a load they hold the last row's values; aaex is set by F거래처찾기_Click once a partner is chosen.
    ''' </summary>
    Private c행구분, c상대출금구분, aaex As String


    Private Sub aail()

        Dim str시작, str끝 As String
        Dim n1, n2, n3, n4 As Integer
        Dim nOutAua, nInAua As Decimal
        Dim nOutAua_Atot, nInAua_Atot As Decimal
        Dim n출금금액, n입금금액 As Decimal
        Dim n7 As Decimal

        str시작 = J_DTOC(dt1.Value, True, 0)
        str끝 = J_DTOC(dt2.Value, True, 0)

        ' The combo's placeholder text means no bank was chosen, so the load stops before any
        ' query and still runs the same F작업중표시(False) ending as a normal finish.
        If cb은행명.Text = "은행선택" Then
            MsgBox("은행선택 됐나 확인하세요!", MsgBoxStyle.OkOnly)
            F작업중표시(False)
            Exit Sub
        End If
        Dim i As Integer

        ' Percentage of the bar's current range, e.g. Value 30 with Maximum 120 gives 25.
        i = CInt((Me.JProgressBar.Value / Me.JProgressBar.Maximum) * 100) '진행율(%)

        lbPer.Text = i.ToString & "% 진행 중.."

        Dim strTet As String
        Dim str조건 As String

        Dim strBankKey As String
        ' The part of the combo text after "/" is bound as the 은행 parameter.
        strBankKey = After(cb은행명.Text, "/")

        Dim da As New OleDbDataAdapter
        Dim com As OleDbCommandBuilder
        Dim conn As OleDbConnection = New OleDbConnection(config.ConnStr)
        Dim lst값 As New List(Of String)

        ' In the passbook view, rows inside the range are included along with any earlier rows
        ' whose 변경순번 is zero or below, so older unposted entries carry forward into the list.
        If aafg = "통장입출보기" Then
            str조건 = "((일자>=? and 일자<=?) or (변경순번<=0 and 일자<=?))"
            lst값.AddRange(New String() {str시작, str끝, str끝})
        ElseIf aafg = "일당직" Then
            str조건 = "(일자>=? and 일자<=?)"
            lst값.AddRange(New String() {str시작, str끝})
        Else
            str조건 = "((일자>=? and 일자<=? and 구분=?) or (일자<=? and 구분=? and 변경순번<=0))"
            lst값.AddRange(New String() {str시작, str끝, aafg, str끝, aafg})
        End If

        ' OLE DB binds "?" markers by position, so lst값 must hold the filter values first, then
        ' 사업장, then 은행. For example, "일당직" gives two dates plus two keys, which makes four
        ' parameters.
        strTet = "select * from 통장입출 where " & str조건 & " and 사업장=? and 은행=? order by 일자, 번호,금액"
        lst값.Add(aaez)
        lst값.Add(strBankKey)

        da = New OleDbDataAdapter(strTet, conn)
        For Each str값 As String In lst값
            ' Nothing is replaced by an empty string so that each positional marker still gets a
            ' value.
            da.SelectCommand.Parameters.AddWithValue("?", If(str값, ""))
        Next
        com = New OleDbCommandBuilder(da)


        Dim Dt As New DataTable
        ' Fill opens the closed connection itself and closes it again afterward.
        da.Fill(Dt)
        ' Clearing to zero first drops the previous load's cells and colors before the sheet is
        ' resized to the new result.
        fpS.RowCount = 0
        fpS.RowCount = Dt.Rows.Count
        If Dt.DefaultView.Count > 0 Then

            lb통장내역안내.Visible = False
            ' The bar's maximum grows by the row count so that one PerformStep per row moves the
            ' percentage toward 100.
            Me.JProgressBar.Maximum = Me.JProgressBar.Maximum + Dt.Rows.Count

            Dim strIO As String '입금/출금여부
            Dim s As String

            Dim m As Integer

            Dim nn출금금액, nn입금금액 As Decimal
            For j As Integer = 0 To Dt.DefaultView.Count - 1

                Me.JProgressBar.PerformStep()
                i = CInt((Me.JProgressBar.Value / Me.JProgressBar.Maximum) * 100)
                '전송상태 많은 시간 걸리니까 표시해 준다.
                lbPer.Text = i.ToString & "% 진행중.."
                With Dt.DefaultView(j)

                    s = NullToStr(.Item("일자"))
                    ' Rebuilds the stored 일자 with dashes so that DateTime.Parse can read it; a
                    ' value that doesn't form a valid date makes Parse throw and ends the load.
                    s = SUBS(s, 0, 4) & "-" & SUBS(s, 5, 2) & "-" & SUBS(s, 7, 2)
                    Dim Wday As DateTime = DateTime.Parse(s)

                    fpS.Cells(j, aaef.pos("거래일자", True, True)).Text = NullToStr(.Item("일자"))
                    ' Display alias: the dashes become "월", then "일" and the weekday from YOIL are
                    ' appended.
                    fpS.Cells(j, aaef.pos("거래일자_별칭", True, True)).Value = s.Replace("-", "월") & "일" & YOIL(Wday, False) & "요일"
                    fpS.Cells(j, aaef.pos("금액", True, True)).Value = NullToNum(.Item("금액"))
                    fpS.Cells(j, aaef.pos("은행", True, True)).Value = NullToStr(.Item("은행"))
                    fpS.Cells(j, aaef.pos("적요", True, True)).Value = NullToStr(.Item("적요"))


                    nn출금금액 = NullToNum(.Item("출금금액"))
                    nn입금금액 = NullToNum(.Item("입금금액"))
                    n출금금액 = n출금금액 + nn출금금액
                    n입금금액 = n입금금액 + nn입금금액

                    ' The cell values come from drVAL and TRA rather than the raw fields.
                    fpS.Cells(j, aaef.pos("출금금액", True, True)).Value = TRA(drVAL(NullToStr(.Item("출금금액")), True), , , 0)

                    fpS.Cells(j, aaef.pos("입금금액", True, True)).Value = TRA(drVAL(NullToStr(.Item("입금금액")), True), , , 0)


                    fpS.Cells(j, aaef.pos("메모", True, True)).Value = TRA(drVAL(NullToStr(.Item("메모")), True), , , 0)

                    fpS.Cells(j, aaef.pos("번호", True, True)).Text = NullToStr(.Item("번호"))
                    fpS.Cells(j, aaef.pos("변경순번", True, True)).ForeColor = Color.Black
                    fpS.Cells(j, aaef.pos("번호", True, True)).ForeColor = Color.Black
                    fpS.Cells(j, aaef.pos("변경", True, True)).ForeColor = Color.Black
                    strIO = NullToStr(.Item("입금출금여부"))

                    Dim str1 As String
                    Dim Str2 As String

                    ' Both bounds are formatted as yyyy-MM-dd so that the string comparisons with
                    ' strIO below follow date order.
                    str1 = dt1.Value.ToString("yyyy-MM-dd")
                    Str2 = dt2.Value.ToString("yyyy-MM-dd")

                    ' A row with a positive withdrawal is handled here even if it also has a
                    ' deposit. An entry is unposted when 변경순번 <= 0 and 처리순번 = 0 (marked ◈), marked
                    ' △ when 처리순번 = 1, and otherwise shows its 변경순번.
                    If (nn출금금액 > 0) Then

                        If NullToNum(.Item("변경순번")) <= 0 And (NullToNum(.Item("처리순번")) = 0) Then
                            ' n1/nOutAua count only unposted rows whose 입금출금여부 string falls
                            ' between the picker bounds, while n2/nOutAua_Atot count every
                            ' unposted withdrawal loaded.
                            If str1 <= strIO And Str2 >= strIO Then
                                n1 = n1 + 1
                                nOutAua = nOutAua + nn출금금액
                            End If

                            fpS.Cells(j, aaef.pos("변경순번", True, True)).Text = "◈"
                            fpS.Cells(j, aaef.pos("변경순번", True, True)).ForeColor = Color.OrangeRed
                            fpS.Cells(j, aaef.pos("번호", True, True)).ForeColor = Color.OrangeRed
                            nOutAua_Atot = nOutAua_Atot + nn출금금액
                            n2 = n2 + 1

                        ElseIf NullToNum(.Item("변경순번")) <= 0 And (NullToNum(.Item("처리순번")) = 1) Then
                            fpS.Cells(j, aaef.pos("변경순번", True, True)).Text = "△"

                        Else
                            ' Only withdrawals that fall through to the last branch (neither
                            ' unposted case) add to n7, which is shown as 총잔액.
                            n7 = n7 + nn출금금액

                            fpS.Cells(j, aaef.pos("변경순번", True, True)).Text = NullToNum(.Item("변경순번"))
                        End If

                    ElseIf (nn입금금액 > 0) Then

                        If NullToNum(.Item("변경순번")) <= 0 And (NullToNum(.Item("처리순번")) = 0) Then
                            If str1 <= strIO And Str2 >= strIO Then
                                n3 = n3 + 1
                                nInAua = nInAua + nn입금금액
                            End If

                            fpS.Cells(j, aaef.pos("변경순번", True, True)).Text = "◈"
                            fpS.Cells(j, aaef.pos("변경순번", True, True)).ForeColor = Color.Blue
                            fpS.Cells(j, aaef.pos("번호", True, True)).ForeColor = Color.Blue
                            nInAua_Atot = nInAua_Atot + nn입금금액
                            n4 = n4 + 1

                        ElseIf NullToNum(.Item("변경순번")) <= 0 And (NullToNum(.Item("처리순번")) = 1) Then
                            fpS.Cells(j, aaef.pos("변경순번", True, True)).Text = "△"
                        Else
                            fpS.Cells(j, aaef.pos("변경순번", True, True)).Text = NullToNum(.Item("변경순번"))
                        End If

                    Else
                        ' Rows with neither amount positive get no mark or counting; they only
                        ' show 변경순번.
                        fpS.Cells(j, aaef.pos("변경순번", True, True)).Text = NullToNum(.Item("변경순번"))
                    End If

                    c행구분 = NullToStr(.Item("구분"))
                    c상대출금구분 = NullToStr(.Item("상대출금구분"))

                    ' F행채우기 receives the sheet, the row index and this row's 구분.
                    F행채우기(fpS, j, c행구분)

                    fpS.Cells(j, aaef.pos("상대출금구분", True, True)).Text = c상대출금구분

                    fpS.Cells(j, aaef.pos("상대출금", True, True)).Value = NullToNum(.Item("출금금액"))


                    fpS.Cells(j, aaef.pos("상대입금구분", True, True)).Text = c상대출금구분

                    ' This runs after the state coloring, so 언어 = 1 turns the whole row gray and
                    ' overrides the orange-red or blue marks.
                    If (NullToNum(.Item("언어")) = 1) Then
                        For m = 0 To fpS.ColumnCount - 1
                            fpS.Cells(j, m).ForeColor = Color.Gray
                        Next
                    End If

                    fpS.Cells(j, aaef.pos("처리순번", True, True)).Text = NullToNum(.Item("처리순번"))


                End With
            Next
        Else
            MsgBox("거래가 발생되지 않았습니다.", MsgBoxStyle.OkOnly)
            lb통장내역안내.Visible = True
        End If


        ' The summary is built from the accumulators after the loop, so an empty result shows zero
        ' totals.
        lb합계.Text = "입금: " & TRA(n입금금액, , , -1, -1).Trim & "  " & "출금: " & TRA(n출금금액, , , -1, -1).Trim & " " & "총잔액: " & TRA(n7, , , -1, -1).Trim
        ' Each pair reads as in-range / all-loaded, for both amount and count.
        lb가수금_가지급금.Text = "미결출금: " & TRA(nOutAua, , , -1, -1).Trim & "/ " & TRA(nOutAua_Atot, , , -1, -1).Trim & " 출금건수: " & n1 & "/ " & n2 _
                              & "  미결입금: " & TRA(nInAua, , , -1, -1).Trim & "/ " & TRA(nInAua_Atot, , , -1, -1).Trim & " 입금건수: " & n3 & "/ " & n4 & " "

        lbPer.Text = " "


        ' aagl gets the filled table only after every sheet row has been written.
        aagl(Dt)

        conn.Close()
        F그리드색상복구()

        F작업중표시(False)
    End Sub


    Private Sub F거래처찾기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        aadj = Now
        ' The lookup opens already seeded with the text currently in the partner box.
        Dim sp거래처 As New XBROW("거래처", False, tb거래처.Text, "")

        If sp거래처.ShowDialog() = DialogResult.OK Then

            Dim arr거래처() As String
            ' Only the first returned row is used, and only its first three columns.
            arr거래처 = New String() {CStr(sp거래처.retArr(0, 0)), CStr(sp거래처.retArr(0, 1)), CStr(sp거래처.retArr(0, 2))}
            ' A code that isn't positive leaves the box, the label and a거래처정보 unchanged.
            If drVAL(arr거래처(0), True) <= 0 Then Exit Sub
            a거래처정보(0) = arr거래처(0).ToString
            a거래처정보(1) = arr거래처(1).ToString
            a거래처정보(2) = arr거래처(2).ToString

            tb거래처.Text = arr거래처(1).ToString
            lb거래처코드.Text = arr거래처(0).ToString
            ' Marks that the partner fields were filled from this dialog.
            aaex = "폼으로부터 직접 채움"


        End If

    End Sub

End Class
