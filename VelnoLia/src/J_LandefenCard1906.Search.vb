Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Web.Mail

Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    Private Sub zvg()
        Dim vcommand As System.Data.OleDb.OleDbDataAdapter
        Dim vBuilder As System.Data.OleDb.OleDbCommandBuilder
        Dim vConn As System.Data.OleDb.OleDbConnection
        Dim vDset As DataTable
        Dim vSql, where, 이름 As String
        Dim t처방일자, t발행일자 As String

        Dim 가수금 As Decimal
        Dim 가수금건수 As Decimal
        Dim 총계금액 As Decimal
        Dim 총건수 As Decimal
        Dim 총매입금액 As Decimal
        Dim 총매입건수 As Decimal
        Dim 총취소금액 As Decimal
        Dim 총취소건수 As Decimal

        ' The query is built for exactly one card company, because the 장소 prefix filter below uses
        ' the selected name; for the all-companies entry it warns, calls zug(False) and leaves the
        ' grid and totals untouched.
        If cb카드명.Text = "전 체" Then
            MsgBox("1개의 카드사를 선택 하셔야 조회가능합니다")
            Me.zug(False)
            Exit Sub
        End If

        ' Both ends of the range are turned into text by J_config.J_DTOC and compared as text
        ' against 발행일자, which the display code below reads as an 8-character yyyyMMdd string.
        t처방일자 = J_config.J_DTOC(dt1.Value, True, 0)
        t발행일자 = J_config.J_DTOC(dt2.Value, True, 0)

        Dim t카드명 As String = util.After(cb카드명.Text, "[")

        이름 = MainUt.F순상호(tb검색.Text.Trim)

        vcommand = New OleDb.OleDbDataAdapter
        vConn = New OleDb.OleDbConnection(config.ConnStr)

        vSql = ""
        where = ""

        ' The status filter has three forms: all statuses, the "미수금" entry mapped to 상태='?', and
        ' any other zqv value compared directly with 상태; each form keeps the date range and the 전체
        ' condition.
        If zqv = "전 체" Then
            where = "WHERE  MSTDB.발행일자>='" & t처방일자 & "' and MSTDB.발행일자<='" & t발행일자 & "' and MSTDB.발행일자<='" & t발행일자 & "' and MSTDB.전체 ='{VCS}'"
        ElseIf zqv = "미수금" Then
            where = "WHERE  MSTDB.발행일자>='" & t처방일자 & "' and MSTDB.발행일자<='" & t발행일자 & "' and MSTDB.상태='?' and MSTDB.전체 ='{VCS}'"
        Else
            where = "WHERE  MSTDB.발행일자>='" & t처방일자 & "' and MSTDB.발행일자<='" & t발행일자 & "' and MSTDB.상태='" & zqv & "' and MSTDB.발행일자<='" & t발행일자 & "' and MSTDB.상태='" & zqv & "' and MSTDB.전체 ='{VCS}'"
        End If

        이름 = 이름.Replace("VCS", "")
        If 이름 <> "" Then
            where &= " AND (MSTDB.cid like ? OR MSTDB.TELNO like ? OR MSTDB.전체 like ?" & _
                                        " OR MSTDB.성명 like ? OR MSTDB.사업자NO like ? OR MSTDB.승인번호 like ?" & _
                                        " OR MSTDB.카드번호 like ? OR MSTDB.거래처 like ? OR MSTDB.전체 like ?)"
        End If

        Select Case cb검색.SelectedIndex
            Case 0
            Case 1
                where += ""
        End Select

        ' 전체 is built as 삼성SMS/board/이메일, so a search term can match any of those three fields;
        ' rows are ordered by 장소, then 발행일자, then SEQ2.
        vSql = "SELECT *,CONCAT(삼성SMS,'/',board,'/',이메일,'') AS 전체" & _
               " From CARD_ALLDB AS MSTDB  " & _
                    where & _
             " AND STR(MSTDB.cid," & zry & ") <> ''" & _
             " AND 장소 Like '" & t카드명 & "%' order by 장소,발행일자,SEQ2 "
        vcommand = New System.Data.OleDb.OleDbDataAdapter(vSql, vConn)
        If 이름 <> "" Then
            Dim n As Integer
            ' Every placeholder gets the same contains-pattern; for example, a search of kim binds
            ' "%kim%" nine times.
            For n = 1 To 9
                vcommand.SelectCommand.Parameters.AddWithValue("@p" & n, "%" & 이름 & "%")
            Next
        End If
        vBuilder = New System.Data.OleDb.OleDbCommandBuilder(vcommand)
        vDset = New DataTable
        vcommand.Fill(vDset)

        ' Setting RowCount to 0 first drops every row and its cell styling from the previous
        ' search before the grid is sized to the new result.
        fpS.RowCount = 0
        fpS.RowCount = vDset.Rows.Count
        ' The bar steps once per row, so its maximum equals the row count, and the percentage is
        ' that ratio rounded to an Integer: with 3 rows, one step gives 33.33, shown as 33%.
        JProgressBar.Maximum = vDset.Rows.Count

        If vDset.DefaultView.Count > 0 Then
            lb카드내역안내.Visible = False
            Dim per As Integer = JProgressBar.Value / JProgressBar.Maximum * 100

            Dim j As Integer
            For j = 0 To vDset.DefaultView.Count - 1
                JProgressBar.PerformStep()
                per = JProgressBar.Value / JProgressBar.Maximum * 100
                lbPer.Text = per.ToString() & "%"
                With vDset.DefaultView.Item(j)
                    ' 색변경(j) runs before the explicit cell writes below, so those writes win for
                    ' any column they both fill.
                    Call 색변경(j)
                    ' The payment-method column is given a three-item combo cell type, and each
                    ' row starts as "일반(CARD)" whatever the record holds.
                    Dim items As String() = New String() {"환불금", "일반(CARD)", "미수금"}

                    zsp.Items = items
                    fpS.Columns(zrt.pos("결제수단", True, True)).CellType = zsp
                    fpS.Cells(j, zrt.pos("결제수단", True, True)).Value = "일반(CARD)"

                    Dim t발행 As String = util.NullToStr(.Item("발행일자"))
                    ' A 발행일자 shorter than 8 characters makes Substring throw and ends the whole
                    ' load; the date is shown as yyyy-MM-dd followed by the weekday in brackets.
                    Dim t발행일 As String = t발행.Substring(0, 4) & "-" & t발행.Substring(4, 2) & "-" & t발행.Substring(6, 2)
                    fpS.Cells(j, zrt.pos("발행일자", True, True)).Value = t발행일 & "(" & util.YOIL(DateTime.Parse(t발행일), False) & ")"

                    Dim t입금시간 As String = util.NullToStr(.Item("입금시간"))
                    ' 입금시간 is read as HHmmss: "093015" becomes "09:30:15", and a shorter value
                    ' is shown as it is.
                    If t입금시간.Length >= 6 Then
                        fpS.Cells(j, zrt.pos("입금시간", True, True)).Value = t입금시간.Substring(0, 2) & ":" & t입금시간.Substring(2, 2) & ":" & t입금시간.Substring(4, 2)
                    Else
                        fpS.Cells(j, zrt.pos("입금시간", True, True)).Value = t입금시간
                    End If

                    fpS.Cells(j, zrt.pos("삼성카드번호", True, True)).Value = util.NullToStr(.Item("카드번호"))

                    Dim t카드번호 As String = util.NullToStr(.Item("카드번호"))
                    ' The card number is split with util.SUBS into 3, 2 and 5 characters taken
                    ' from offsets 0, 4 and 6.
                    fpS.Cells(j, zrt.pos("카드번호", True, True)).Value = util.SUBS(t카드번호, 0, 3) & "-" & util.SUBS(t카드번호, 4, 2) & "-" & util.SUBS(t카드번호, 6, 5)

                    fpS.Cells(j, zrt.pos("공급가", True, True)).Value = util.TRA(util.drVAL(util.NullToStr(.Item("금액")), True), "9,999,999,999", "# ,##0", 0, -1)
                    fpS.Cells(j, zrt.pos("부가세", True, True)).Value = util.TRA(util.drVAL(util.NullToStr(.Item("부가세")), True), "9,999,999,999", "# ,##0", 0, -1)

                    fpS.Cells(j, zrt.pos("승인번호", True, True)).Value = util.NullToStr(.Item("승인번호"))
                    fpS.Cells(j, zrt.pos("거래처번호", True, True)).Value = util.NullToStr(.Item("거래처"))
                    fpS.Cells(j, zrt.pos("환자성명", True, True)).Value = util.NullToStr(.Item("성명"))
                    fpS.Cells(j, zrt.pos("사업자NO", True, True)).Value = util.NullToStr(.Item("삼성SMS"))

                    Dim 금액 As Decimal = util.NullToNum(.Item("금액"))
                    총계금액 += 금액
                    총건수 += 1

                    ' A row counts toward the unassigned total only when its refund amount is zero
                    ' or less and its 가수금 flag is 0.
                    If (util.NullToNum(.Item("환불금액")) <= 0) And (util.NullToNum(.Item("가수금")) = 0) Then
                        가수금 += 금액
                        가수금건수 += 1
                    End If
                    ' The sale type is read from the grid cell, not from the query row, and must
                    ' match "취  소" with two spaces; matching rows add to the cancel totals and all
                    ' others to the purchase totals, so the two counts always add up to 총건수.
                    If fpS.Cells(j, zrt.pos("판매구분", True, True)).Value = "취  소" Then
                        fpS.Cells(j, zrt.pos("판매구분", True, True)).ForeColor = Color.FromArgb(255, 0, 6)
                        총취소금액 += 금액
                        총취소건수 += 1
                    Else
                        fpS.Cells(j, zrt.pos("판매구분", True, True)).ForeColor = Color.Black
                        총매입금액 += 금액
                        총매입건수 += 1
                    End If

                    ' The outer test reads the refund and 가수금 values already in the grid cells,
                    ' while the inner tests read the database fields, so the label shown depends
                    ' on both.
                    If util.drVAL(CStr(fpS.Cells(j, zrt.pos("환불금액", True, True)).Value), True) > 0 Or util.drVAL(CStr(fpS.Cells(j, zrt.pos("가수금", True, True)).Value), True) < 0 Then
                        If (util.NullToNum(.Item("환불금액")) <= 0) And (util.NullToNum(.Item("가수금")) = 0) Then
                            fpS.Cells(j, zrt.pos("환불금액", True, True)).Text = "가수금액"
                            fpS.Cells(j, zrt.pos("환불금액", True, True)).ForeColor = Color.Blue
                            fpS.Cells(j, zrt.pos("메모", True, True)).ForeColor = Color.Blue
                        Else
                            If (util.NullToNum(.Item("환불금액")) <= 0) And (util.NullToNum(.Item("가수금")) = 1) Then
                                fpS.Cells(j, zrt.pos("환불금액", True, True)).Text = "가수금액"
                            Else
                                fpS.Cells(j, zrt.pos("환불금액", True, True)).Text = CStr(util.NullToNum(.Item("환불금액")))
                            End If
                        End If
                    Else
                        fpS.Cells(j, zrt.pos("환불금액", True, True)).Text = ""
                    End If
                    fpS.Cells(j, zrt.pos("예정일자", True, True)).BackColor = zst
                    fpS.Cells(j, zrt.pos("예정일자", True, True)).Locked = True

                    ' ztp is passed to zvx with the grid and the row, and then whatever value it
                    ' holds is written into the DRCODE column.
                    ztp = ""
                    ztp = util.NullToStr(.Item("예정일자"))
                    zvx(fpS, j, ztp)
                    fpS.Cells(j, zrt.pos("DRCODE", True, True)).Text = ztp

                    fpS.Cells(j, zrt.pos("환자증례", True, True)).Text = CStr(util.NullToNum(.Item("증례")))
                    fpS.Cells(j, zrt.pos("성별", True, True)).Text = CStr(util.NullToNum(.Item("거래처전화")))

                    ' A row whose 미수여부 is 1 is greyed across every column with the zss background,
                    ' and its SEQ cell is locked.
                    Dim 미수여부 As Decimal = util.NullToNum(.Item("미수여부"))
                    If 미수여부 = 1 Then
                        Dim kk As Integer = 0
                        For kk = 0 To fpS.ColumnCount - 1
                            fpS.Cells(j, kk).ForeColor = Color.Gray
                            fpS.Cells(j, kk).BackColor = zss
                        Next
                        fpS.Cells(j, zrt.pos("SEQ", True, True)).Locked = True
                    End If
                    fpS.Cells(j, zrt.pos("거래처번호", True, True)).Text = util.NullToStr(.Item("주소지"))
                    fpS.Cells(j, zrt.pos("환자성명", True, True)).BackColor = Color.White
                    If fpS.Cells(j, zrt.pos("판매구분", True, True)).Value <> "취  소" Then
                        fpS.Cells(j, zrt.pos("판매구분", True, True)).ForeColor = Color.Black
                    Else
                        fpS.Cells(j, zrt.pos("판매구분", True, True)).ForeColor = Color.FromArgb(255, 0, 6)
                    End If
                End With
            Next
        Else
            lb카드내역안내.Visible = True
            lb카드내역안내.Text = "조회하실 내용이 없습니다"
        End If

        Dim ii As Integer
        Dim jj As Integer

        ' This pass runs after all per-row styling, so columns 0 to zsn get the pale yellow
        ' background on every row, replacing any background set earlier in those columns.
        For ii = 0 To zsn
            For jj = 0 To fpS.RowCount - 1
                fpS.Cells(jj, ii).BackColor = ColorTranslator.FromHtml("#F7F3CE")
            Next
        Next

        ' 총건수 is shown in two labels, lb총_건수 and lb총건수, both with the same value.
        lb총금액.Text = util.TRA(총계금액, "9,999,999,999", "# ,##0", -1, -1).Trim()
        lb총_건수.Text = util.TRA(총건수, "9,999,999,999", "# ,##0", -1, -1).Trim()
        lb총매입금액.Text = util.TRA(총매입금액, "9,999,999,999", "# ,##0", -1, -1).Trim()
        lb총매입_건수.Text = util.TRA(총매입건수, "9,999,999,999", "# ,##0", -1, -1).Trim()
        lb총취소금액.Text = util.TRA(총취소금액, "9,999,999,999", "# ,##0", -1, -1).Trim()
        lb총취소_건수.Text = util.TRA(총취소건수, "9,999,999,999", "# ,##0", -1, -1).Trim()
        lb총가수금.Text = util.TRA(가수금, "9,999,999,999", "# ,##0", -1, -1).Trim()
        lb총가수금_건수.Text = util.TRA(가수금건수, "9,999,999,999", "# ,##0", -1, -1).Trim()
        lb총건수.Text = util.TRA(총건수, "9,999,999,999", "# ,##0", -1, -1).Trim()

        Call zun()
        lbColor거래처중복.Visible = False
        lb거래처중복.Visible = False
    End Sub

    Private Sub zvh(ByVal a As Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Enter in the search box marks the key as handled and runs btDB검색_Click with the same sender and
        ' event arguments, just as a search request would.
        If b.KeyCode = Keys.Enter Then
            b.Handled = True
            btDB검색_Click(a, b)
        End If
    End Sub
    Private Sub zvi(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt액셀출력.Click
        Dim ExcelFile As String = util.F엑셀파일저장폴더()
        ' The export is done entirely by zvo.
        Call zvo()
    End Sub

    Private Sub zvj(ByVal a As Object, ByVal b As System.EventArgs) Handles bt오늘.Click
        ' Setting both ends to the same day limits the range to today's records.
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    Private Sub zvk(ByVal a As Object, ByVal b As System.EventArgs) Handles bt금월.Click
        Try
            ' The month is taken from config.x가상시계, not the system clock: the first eight characters
            ' of its yyyy-MM-dd text plus "01" give the start, and util.ENDDAY gives the last day of
            ' that month.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 8) & "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))
        Catch exp As Exception
        End Try
    End Sub

End Class
