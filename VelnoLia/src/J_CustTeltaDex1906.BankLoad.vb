' Loads bank transactions from a query into the fpS spreadsheet, one grid row per record, and
' fills the total labels at the end. Grid columns are found by name through ColMap.pos. For each
' record the code sets the amounts, a status text, a combo of follow-up actions, and the locks and
' colours. Some withdrawal rows trigger a second scalar query that replaces SACODE before it is
' written to the grid. Nothing runs unless cns.en(12292) is true.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    Private Sub LoadBankTransactions(ByVal sqlText As String, ByVal mode As String)
        '----------------------------------------------------------------- [DB 접속 및 입금내역 가져온다]
        If cns.en(12292) Then

            ' SearchTime records when this load started.
            SearchTime = Now
            Me.Cursor = Cursors.WaitCursor

            Dim conn As New OleDbConnection(config.ConnStr)
            ' The connection is opened explicitly, so Fill leaves it open. Both exit paths
            ' therefore close it themselves: the Fill failure path and the end of the method.
            conn.Open()

            Dim da As New OleDbDataAdapter(sqlText, conn)
            Dim dt As New DataTable

            Try
                ' On failure the message is appended to lb안내 in red and the grid keeps its
                ' previous contents.
                da.Fill(dt)
            Catch ex As Exception
                lb안내.Text += e0.ms + ex.Message
                lb안내.ForeColor = Color.Red
                conn.Close()
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End Try

            ' Setting RowCount to 0 first drops the rows of the previous load, so the new rows
            ' start blank before InitRow runs on each.
            fpS.RowCount = 0
            fpS.RowCount = dt.Rows.Count

            Dim SD As String = J_DTOC(dt1.Value, True, 0)
            Dim ED As String = J_DTOC(dt2.Value, True, 0)

            Dim tot_val As Decimal
            Dim tot_val_cnt As Decimal
            Dim subs As String
            Dim aadate As Date

            '입금 - 가수금 - 입금.출금이 존재하는 경우
            Dim sum_in As Decimal
            Dim sum_in_cnt As Decimal
            Dim sum_out As Decimal
            Dim sum_out_cnt As Decimal

            '총 가지급금
            Dim sum_DRCR_Val_수금아님 As Decimal
            Dim sum_DRCR_Val_수금아님_cnt As Decimal
            '총 건수
            Dim sum_cnt As Decimal

            If dt.DefaultView.Count > 0 Then

                lb계좌내역안내.Visible = False

                Dim insertion_price As Decimal
                Dim WithDrawal_price As Decimal
                For i As Integer = 0 To dt.DefaultView.Count - 1
                    Dim dr As DataRowView = dt.DefaultView.Item(i)

                    Call InitRow(i)
                    fpS.Cells(i, ColMap.pos("JUK", True, True)).Value = "CUSTBARO"

                    subs = util.NullToStr(dr("TRDATE"))
                    subs = util.SUBS(subs, 0, 4) + "-" + util.SUBS(subs, 5, 2) + "-" + util.SUBS(subs, 7, 2)
                    aadate = Date.Parse(subs)

                    fpS.Cells(i, ColMap.pos("거래일자", True, True)).Text = util.NullToStr(dr("TRDATE"))
                    ' The 내용 column holds the built date string and the weekday from util.YOIL,
                    ' each followed by a tab.
                    fpS.Cells(i, ColMap.pos("내용", True, True)).Value = subs.Replace("""", "") + e0.TAB + util.YOIL(aadate, False) + e0.TAB
                    fpS.Cells(i, ColMap.pos("잘잔고", True, True)).Value = util.NullToNum(dr("STDANJ"))
                    fpS.Cells(i, ColMap.pos("적요", True, True)).Value = util.NullToStr(dr("TXDESC"))
                    fpS.Cells(i, ColMap.pos("거래점", True, True)).Value = util.NullToStr(dr("TXOFFICE"))


                    insertion_price = util.NullToNum(dr("INPRC"))
                    WithDrawal_price = util.NullToNum(dr("OUTPRC"))

                    ' The totals include every row whatever its status, and sum_cnt counts all
                    ' rows.
                    sum_in += insertion_price
                    sum_out += WithDrawal_price

                    sum_cnt += 1

                    ' Cells show the amount formatted by util.TRA with a 원 suffix. The raw
                    ' decimals feed the totals.
                    fpS.Cells(i, ColMap.pos("INPRC", True, True)).Value = util.TRA(CDec(util.drVAL(util.NullToStr(dr("INPRC")), True)), """", "원", 0, -1)
                    fpS.Cells(i, ColMap.pos("OUTPRC", True, True)).Value = util.TRA(CDec(util.drVAL(util.NullToStr(dr("OUTPRC")), True)), """", "원", 0, -1)
                    fpS.Cells(i, ColMap.pos("총잔액", True, True)).Value = util.TRA(CDec(util.drVAL(util.NullToStr(dr("ACCVAL")), True)), """", "원", 0, -1)

                    fpS.Cells(i, ColMap.pos("CD", True, True)).Text = util.NullToStr(dr("TXDESC"))

                    fpS.Cells(i, ColMap.pos("가수금번호", True, True)).ForeColor = Color.Black
                    fpS.Cells(i, ColMap.pos("가지급금번호", True, True)).ForeColor = Color.Black
                    fpS.Cells(i, ColMap.pos("거래처코드", True, True)).ForeColor = Color.Black

                    Dim IN_LUD As String = util.NullToStr(dr("LUD"))
                    Dim DATE1 As String = dt1.Value.ToString("yyyy-MM-dd")
                    Dim DATE2 As String = dt2.Value.ToString("yyyy-MM-dd")

                    Dim SuccessColumn As New ComboBoxCellType
                    Dim UnsuccessfulColumn As New ComboBoxCellType

                    Dim aaARR() As String = { _
                    "{Setup;가수금반제}", _
                    "{Setup;가수금처리}", _
                    "{Text;가수금입금확인}", _
                    "{Setup;입금확인}", _
                    "{Setup;가지급금반제}" _
                    }


                    Dim bbARR() As String = { _
                    "{Setup;가수금반제}", _
                    "{Text;가수금입금확인}", _
                    "{Setup;가지급금반제}", _
                    "{Text;가지급금입금확인}" _
                    }

                    ' Rows with a deposit get the four-item action list, which includes 가지급금입금확인.
                    ' All other rows get the five-item list, despite the variable names.
                    If insertion_price > 0 Then
                        UnsuccessfulColumn.Items = bbARR
                        fpS.Cells(i, ColMap.pos("성공실패", True, True)).CellType = UnsuccessfulColumn
                    Else
                        SuccessColumn.Items = aaARR
                        fpS.Cells(i, ColMap.pos("성공실패", True, True)).CellType = SuccessColumn
                    End If


                    ' The deposit branch wins when a row has both amounts. For example, INPRC 1000
                    ' and OUTPRC 500 add 1000 to sum_in and 500 to sum_out, but only sum_in_cnt
                    ' goes up by one.
                    If insertion_price > 0 Then
                        sum_in_cnt += 1
                        ' The lock applies only if the cell already reads 완료 at this point.
                        ' BANKControl_CodeNameText has not yet run for this row.
                        If fpS.Cells(i, ColMap.pos("가수금번호", True, True)).Value = "완료" Then
                            fpS.Cells(i, ColMap.pos("가수금번호", True, True)).Locked = True
                            fpS.Cells(i, ColMap.pos("잘잔고", True, True)).BackColor = aaCOLORJ
                            fpS.Cells(i, ColMap.pos("거래일자", True, True)).BackColor = aaCOLORJ
                            fpS.Cells(i, ColMap.pos("거래처코드", True, True)).Locked = True
                        End If
                        ' RDAMT at most 0 with CJUCNT 0 marks the row 미처리 and adds it to the
                        ' unprocessed deposit totals. CJUCNT 1 shows 완료. Any other case shows
                        ' CJUCNT, so RDAMT 300 with CJUCNT 0 shows 0, and RDAMT 0 with CJUCNT 2
                        ' shows 2.
                        If util.NullToNum(dr("RDAMT")) <= 0 And util.NullToNum(dr("CJUCNT")) = 0 Then
                            REM ------------------------------------------------------------------------- [가수금 미처리 COLOR CODE]
                            fpS.Cells(i, ColMap.pos("성공실패", True, True)).Text = "미처리"
                            fpS.Cells(i, ColMap.pos("성공실패", True, True)).ForeColor = Color.OrangeRed
                            fpS.Cells(i, ColMap.pos("거래일자", True, True)).ForeColor = Color.OrangeRed
                            tot_val_cnt += 1
                            tot_val += insertion_price
                        ElseIf util.NullToNum(dr("RDAMT")) <= 0 And util.NullToNum(dr("CJUCNT")) = 1 Then
                            fpS.Cells(i, ColMap.pos("성공실패", True, True)).Text = "완료"
                        Else
                            fpS.Cells(i, ColMap.pos("성공실패", True, True)).Text = util.NullToNum(dr("CJUCNT"))
                        End If
                    ElseIf WithDrawal_price > 0 Then
                        sum_out_cnt += 1
                        If fpS.Cells(i, ColMap.pos("가지급금번호", True, True)).Value = "완료" Then
                            fpS.Cells(i, ColMap.pos("가지급금번호", True, True)).Locked = True
                            fpS.Cells(i, ColMap.pos("잘잔고", True, True)).BackColor = aaCOLORJ
                            fpS.Cells(i, ColMap.pos("거래일자", True, True)).BackColor = aaCOLORJ
                            fpS.Cells(i, ColMap.pos("거래처코드", True, True)).Locked = True
                        End If
                        ' Same rules as deposits, but the colour is blue and unprocessed rows go
                        ' into the sum_DRCR_Val_수금아님 totals.
                        If util.NullToNum(dr("RDAMT")) <= 0 And util.NullToNum(dr("CJUCNT")) = 0 Then
                            REM ------------------------------------------------------------------------- [가지급금 미처리 COLOR CODE]
                            fpS.Cells(i, ColMap.pos("성공실패", True, True)).Text = "미처리"
                            fpS.Cells(i, ColMap.pos("성공실패", True, True)).ForeColor = Color.Blue
                            fpS.Cells(i, ColMap.pos("거래일자", True, True)).ForeColor = Color.Blue
                            sum_DRCR_Val_수금아님_cnt += 1
                            sum_DRCR_Val_수금아님 += WithDrawal_price
                        ElseIf util.NullToNum(dr("RDAMT")) <= 0 And util.NullToNum(dr("CJUCNT")) = 1 Then
                            fpS.Cells(i, ColMap.pos("성공실패", True, True)).Text = "완료"
                        Else
                            fpS.Cells(i, ColMap.pos("성공실패", True, True)).Text = util.NullToNum(dr("CJUCNT"))
                        End If
                    Else
                        ' With neither amount positive, the status cell shows RDAMT instead.
                        fpS.Cells(i, ColMap.pos("성공실패", True, True)).Text = util.NullToNum(dr("RDAMT"))
                    End If


                    ' SACODE and SANAME are shared class fields, overwritten for every row.
                    SACODE = util.NullToStr(dr("SACODE"))
                    SANAME = util.NullToStr(dr("SANAME"))
                    '회사명 찾으니

                    Call BANKControl_CodeNameText(fpS, i, SACODE)

                    Dim xPKG() As String = util.drSPLIT(SACODE, """", 13, 1000)

                    ' The second lookup runs only for rows with a withdrawal whose SACODE split
                    ' has an empty item 11.
                    If xPKG(11) = "" And util.NullToNum(dr("OUTPRC")) > 0 Then

                        Dim RCTNO_ As String = util.NullToStr(dr("RCTNO"))
                        ' RCTNO needs at least 8 characters or Substring throws. For example,
                        ' "12345678" becomes "34-56-78".
                        RCTNO_ = RCTNO_.Substring(2, 2) + "-" + RCTNO_.Substring(4, 2) + "-" + RCTNO_.Substring(6, 2)

                        ' A separate connection is opened and closed for each such row, so the
                        ' outer connection stays free.
                        Dim conn2 As New OleDbConnection(config.ConnStr)
                        conn2.Open()
                        Dim cmd2 As OleDbCommand = conn2.CreateCommand

                        Dim SQL As String

                        If xPKG(7) = "" Then

                            Dim GuBun_ As String
                            ' Both amounts can be positive here, in which case GURARR(16) is
                            ' chosen over GURARR(126).
                            If insertion_price > 0 Then
                                GuBun_ = config.GURARR(16)
                            ElseIf WithDrawal_price > 0 Then
                                GuBun_ = config.GURARR(126)
                            End If

                            Dim SACODE_PKG() As String
                            SACODE_PKG = util.drSPLIT(SACODE, """", 12, 1000)

                            SQL = ""
                            SQL = ""
                            SQL += ""
                            SQL += ""
                            SQL += ""
                            SQL += ""
                            SQL += "" + RCTNO_ + "" + CStr(util.NullToNum(dr("SARNO"))) + ""
                            SQL += ""
                            SQL += ""
                            SQL += "" + xPKG(3) + ""
                            SQL += "" + SACODE_PKG(0) + "" + SACODE_PKG(1) + "" + SACODE_PKG(4) + "" + SACODE_PKG(5) + "" + SACODE_PKG(6) + ""
                            SQL += "" + util.NullToStr(dr("LUD")) + ""
                            SQL += ""
                            SQL += ""
                            SQL += ""
                            SQL += "" + RCTNO_ + "" + CStr(util.NullToNum(dr("SARNO"))) + ""
                            SQL += "" + RCTNO_ + "" + CStr(util.NullToNum(dr("SARNO"))) + ""
                            SQL += "" + SACODE + "" + GuBun_ + ""
                            SQL += "" + util.NullToStr(dr("LUD")) + ""
                            SQL += ""
                            SQL += ""

                        ElseIf xPKG(7) <> "" Then

                            SQL = ""
                            SQL = ""
                            SQL += "" + SACODE + ""
                            SQL += "" + util.NullToStr(dr("LUD")) + ""
                            SQL += ""

                        End If

                        cmd2 = conn2.CreateCommand
                        cmd2.CommandText = SQL
                        ' ExecuteScalar returns the first column of the first row. With no rows it
                        ' returns Nothing, which then becomes SACODE.
                        Dim RetBACCNONAME As String = cmd2.ExecuteScalar

                        conn2.Close()

                        SACODE = RetBACCNONAME
                        Call BANKControl_CodeNameText(fpS, i, SACODE)

                    End If

                    REM ------------------------------------------------------------------------- [회원번호 인지??]
                    fpS.Cells(i, ColMap.pos("적요추가정리", True, True)).Text = SANAME
                    ' 조정 shows CJUCNT, the same count that drives the status text and the locking
                    ' below.
                    fpS.Cells(i, ColMap.pos("조정", True, True)).Value = util.NullToNum(dr("CJUCNT"))

                    fpS.Cells(i, ColMap.pos("계좌번호", True, True)).Text = SACODE
                    fpS.Cells(i, ColMap.pos("계좌코드", True, True)).Text = SANAME
                    REM ------------------------------------------------------------------------- [입금확인 후 전부 처리]
                    If util.NullToNum(dr("FGREG")) = 1 Then

                        For k As Integer = 0 To fpS.ColumnCount - 1
                            fpS.Cells(i, k).ForeColor = Color.Gray
                            fpS.Cells(i, k).BackColor = aaCOLORJ
                        Next

                        fpS.Cells(i, ColMap.pos("거래처코드", True, True)).Locked = True

                    End If
                    REM ------------------------------------------------------------------------- [잠금]
                    If util.NullToNum(dr("CJUCNT")) > 0 Then
                        fpS.Cells(i, ColMap.pos("거래일자", True, True)).Locked = True
                        For k As Integer = 0 To fpS.ColumnCount - 1
                            fpS.Cells(i, k).BackColor = aaCOLORJ
                        Next
                    End If

                    REM ---------------------------------------------------------------------- [잔고]
                    fpS.Cells(i, ColMap.pos("잔고", True, True)).Text = util.NullToNum(dr("BALANCE"))

                    REM ------------------------------------------------------------------------- [마지막으로 생각]
                    fpS.Cells(i, ColMap.pos("성공", True, True)).BackColor = Color.White
                    fpS.Cells(i, ColMap.pos("성공", True, True)).ForeColor = Color.Black
                    dr = Nothing

                Next

            Else
                ' With no rows all totals stay 0, and the labels below still show them.
                lb계좌내역안내.Visible = True
                MsgBox("검색된 리스트가 없습니다.")
            End If

            conn.Close()

            lb총입금액.Text = util.TRA(sum_in, """", vbNullString, -1, -1).Trim
            lb총입금_건수.Text = util.TRA(sum_in_cnt, """", vbNullString, -1, -1).Trim
            lb총출금액.Text = util.TRA(sum_out, """", vbNullString, -1, -1).Trim
            lb총출금_건수.Text = util.TRA(sum_out_cnt, """", vbNullString, -1, -1).Trim

            lb총가수금.Text = util.TRA(tot_val, """", vbNullString, -1, -1).Trim
            lb총가수금_건수.Text = util.TRA(tot_val_cnt, """", vbNullString, -1, -1).Trim
            lb총가지급금.Text = util.TRA(sum_DRCR_Val_수금아님, """", vbNullString, -1, -1).Trim
            lb총가지급금_건수.Text = util.TRA(sum_DRCR_Val_수금아님_cnt, """", vbNullString, -1, -1).Trim
            lb총건수.Text = util.TRA(sum_cnt, """", vbNullString, -1, -1).Trim

            ' Runs after every row is done and repaints the background of columns 0 to 9 on all
            ' rows. The aaCOLORJ tint set earlier therefore stays visible only from column 10
            ' onward.
            For col As Integer = 0 To 9
                For row As Integer = 0 To fpS.RowCount - 1
                    fpS.Cells(row, col).BackColor = ColorTranslator.FromHtml("#DEFEB3")
                Next
            Next

            lbColor거래처중복.Visible = False
            lb거래처중복.Visible = False


            ' The cursor is restored only here and on the Fill failure path.
            Me.Cursor = Cursors.Arrow

        End If

    End Sub

End Class
