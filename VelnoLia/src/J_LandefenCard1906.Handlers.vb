' Loads one page of ledger rows for the selected client into the fpS sheet, formats each row, and
' sums amount and count totals into the summary labels. The search button checks the selection
' first. It calls zug(True) before the work and zug(False) after it. When rb여신 is checked it hands
' off to 카드매출내역불러오기; otherwise it calls zut. A timer clears the busy state whenever J_config flags
' an error. Other buttons save the form and column layout into per-mode strings, or move the date
' range to the previous month.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Net.Mail
Imports Microsoft.Win32
Imports System.Data
Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Layout string for the 여신 mode (zqe) or the client mode (zqk), built by zuw as the geometry
    ''' prefix zrr followed by the column widths.
    ''' </summary>
    Dim zqe As String
    Dim zqk As String
    ''' <summary>
    ''' zss is the back colour of deleted rows, and zst is the back colour of the locked 구분 cell.
    ''' </summary>
    Dim zss As System.Drawing.Color
    Dim zst As System.Drawing.Color
    ''' <summary>
    ''' Holds each row's 적요수정 text while it is passed to zvx, before it is written into the cell.
    ''' </summary>
    Dim ztp As String

    ''' <summary>
    ''' Reads at most 20 거래원장 rows, starting at offset zry, within the dt1..dt2 range. It fills one
    ''' sheet row per record and accumulates the totals shown in the labels.
    ''' </summary>
    Private Sub zut()
        Dim MyCb As OleDbCommandBuilder
        Dim MyDt As DataTable
        Dim mySql, strFROM As String
        Dim 금액 As Decimal
        Dim sFDate, sTDate As String
        Dim 총금액, 총건수 As Decimal
        Dim 총입금금액, 총입금건수, 총취소금액, 총취소건수, 총가수금, 총가수금건수 As Decimal

        총금액 = 0 : 총건수 = 0

        총입금금액 = 0 : 총입금건수 = 0
        총취소금액 = 0 : 총취소건수 = 0
        총가수금 = 0 : 총가수금건수 = 0

        ' With no client selected, the busy state is reset through zun and zug(False) before
        ' returning, so the form does not stay locked.
        If cb카드명.Text = "" Then
            MsgBox("조회할 거래처 아이디를 선택해 주세요")
            zun()
            zug(False)
            Exit Sub
        End If

        ' Both bounds are compared as text against 거래일 in the query.
        sFDate = J_config.J_DTOC(dt1.Value, True, 0)
        sTDate = J_config.J_DTOC(dt2.Value, True, 0)

        Dim Str거래처 As String

        Str거래처 = util.After(cb카드명.Text, "_")

        Dim MyDa As New OleDbDataAdapter
        Dim MyCn As New OleDbConnection(config.ConnStr)

        ' Both branches skip rows with 상태 'ZZ' or a non-empty 적요. Ordering by date, time and
        ' number gives each page the same row order.
        If zqv = "" Then
            strFROM = "where 상태 <> 'ZZ' and 거래일>='" & sFDate & "' and 거래일<='" & sTDate & "' " & vbCrLf & _
               "AND  매출처=? AND 적요=''  order by 거래일, 시간, 번호 "
        ElseIf zqv = "" Then
            strFROM = "" & sFDate & "" & sTDate & ""
        Else
            strFROM = "where 상태 <> 'ZZ' and 거래일>='" & sFDate & "' and 거래일<='" & sTDate & "' " & vbCrLf & _
               "AND 지사코드='" & zqv & "' AND (팀코드='" & sTDate & "' or 팀코드='' or 팀코드 is null) " & vbCrLf & _
               "AND  매출처='" & zqv & "' AND 적요=''  order by 거래일, 시간, 번호 "
        End If

        ' For example, zry = 40 returns the 41st through 60th matching rows.
        mySql = "Select *, 거래처 from 거래원장 " & vbCrLf & strFROM & vbCrLf & " limit " & zry & ", 20 "

        MyDa = New OleDbDataAdapter(mySql, MyCn)
        ' Only this branch's query has the "?" placeholder, so the client parameter is bound only
        ' here.
        If zqv = "" Then
            MyDa.SelectCommand.Parameters.AddWithValue("?", Str거래처)
        End If
        MyCb = New OleDbCommandBuilder(MyDa)
        MyDt = New Data.DataTable
        MyDa.Fill(MyDt)

        ' Setting RowCount to zero first clears the previous result before the sheet is sized to
        ' the new one.
        fpS.RowCount = 0
        fpS.RowCount = MyDt.Rows.Count
        JProgressBar.Maximum = MyDt.Rows.Count

        Dim Dr As DataRowView
        Dim i, j As Integer
        Dim a, b, c, d As String
        Dim vals() As String
        Dim iper As Integer

        If MyDt.DefaultView.Count > 0 Then
            lb카드내역안내.Visible = False

            ' Runs only when rows exist, so Maximum is not zero here. For example, with Value 5
            ' and Maximum 20, lbPer shows 25%.
            iper = (JProgressBar.Value / JProgressBar.Maximum) * 100

            For i = 0 To MyDt.DefaultView.Count - 1
                Me.JProgressBar.PerformStep()
                iper = (JProgressBar.Value / JProgressBar.Maximum) * 100
                Me.lbPer.Text = iper.ToString & "%"

                Dr = MyDt.DefaultView.Item(i)

                '구분 자료 처리.............
                색변경(i)
                vals = {"거래입력", "입금", "출금"}
                zsp.Items = vals
                fpS.Columns(zrt.pos("구분", True, True)).CellType = zsp

                zxd(CInt(zrq(1)), i)

                a = util.NullToStr(Dr("거래일"))

                ' 거래일 is yyyyMMdd text, so it needs at least 8 characters; it becomes yyyy-MM-dd
                ' followed by the weekday from util.YOIL.
                b = a.Substring(0, 4) & "-" & a.Substring(4, 2) & "-" & a.Substring(6, 2)
                fpS.Cells(i, zrt.pos("거래일", True, True)).Value = b & "  " & util.YOIL(DateTime.Parse(b), False) & ""

                d = util.NullToStr(Dr("시간"))
                ' 시간 is HHmmss text, which needs 6 characters, shown as HH:mm:ss.
                fpS.Cells(i, zrt.pos("시간", True, True)).Value = d.Substring(0, 2) & ":" & d.Substring(2, 2) & ":" & d.Substring(4, 2)

                fpS.Cells(i, zrt.pos("적요", True, True)).Value = util.NullToStr(Dr("적요"))

                c = util.NullToStr(Dr("가맹점번호"))
                c = c.Replace("-", "")
                fpS.Cells(i, zrt.pos("가맹점번호", True, True)).Value = util.SUBS(c, 0, 3) & "-" & util.SUBS(c, 4, 2) & "-" & util.SUBS(c, 6, 5)

                fpS.Cells(i, zrt.pos("입금액", True, True)).Value = util.TRA(util.drVAL(util.NullToStr(Dr("입금액")), True), "000,000,000,000", "", 0, -1)
                fpS.Cells(i, zrt.pos("출금액", True, True)).Value = util.TRA(util.drVAL(util.NullToStr(Dr("출금액")), True), "000,000,000,000", "", 0, -1)
                fpS.Cells(i, zrt.pos("사용자", True, True)).Value = util.NullToStr(Dr("사용자"))
                fpS.Cells(i, zrt.pos("", True, True)).Value = util.NullToStr(Dr(""))
                fpS.Cells(i, zrt.pos("", True, True)).Value = util.NullToStr(Dr(""))

                fpS.Cells(i, zrt.pos("구분", True, True)).BackColor = zst
                fpS.Cells(i, zrt.pos("구분", True, True)).Locked = True
                fpS.Cells(i, zrt.pos("구분", True, True)).Value = util.NullToStr(Dr("구분"))

                금액 = util.NullToNum(Dr(""))
                총금액 = 총금액 + 금액
                총건수 = 총건수 + 1
                ' A row with 입금액 ≤ 0 and 출금액 = 0 also counts toward the 가수금 totals.
                If util.NullToNum(Dr("입금액")) <= 0 And util.NullToNum(Dr("출금액")) = 0 Then
                    총가수금 = 총가수금 + 금액
                    총가수금건수 = 총가수금건수 + 1
                End If

                ' Each row lands in exactly one of the cancel total (red) or the deposit total
                ' (black), so 총건수 equals 총입금건수 plus 총취소건수.
                If fpS.Cells(i, zrt.pos("입금액건", True, True)).Value = "매출" Then
                    fpS.Cells(i, zrt.pos("입금액건", True, True)).ForeColor = Color.FromArgb(255, 0, 6)
                    총취소금액 = 총취소금액 + 금액
                    총취소건수 = 총취소건수 + 1
                Else
                    fpS.Cells(i, zrt.pos("입금액건", True, True)).ForeColor = Color.Black
                    총입금금액 = 총입금금액 + 금액
                    총입금건수 = 총입금건수 + 1
                End If

                ' A nonzero 입금액건 picks the 잔액 text: 가수금 in blue under the 126 condition, 출금 when
                ' 출금액 is 1, otherwise the stored 잔액. A zero value leaves the cell blank.
                If util.drVAL(fpS.Cells(i, zrt.pos("입금액건", True, True)).Value, True) > 0 Or util.drVAL(fpS.Cells(i, zrt.pos("입금액건", True, True)).Value, True) < 0 Then
                    If util.NullToNum(Dr("입금액")) <= 0 And util.NullToNum(Dr("출금액")) = 0 Then
                        fpS.Cells(i, zrt.pos("잔액", True, True)).Text = "가수금"
                        fpS.Cells(i, zrt.pos("입금액건", True, True)).ForeColor = Color.Blue
                        fpS.Cells(i, zrt.pos("잔액", True, True)).ForeColor = Color.Blue
                    ElseIf util.NullToNum(Dr("입금액")) <= 0 And util.NullToNum(Dr("출금액")) = 1 Then
                        fpS.Cells(i, zrt.pos("잔액", True, True)).Text = "출금"
                    Else
                        fpS.Cells(i, zrt.pos("잔액", True, True)).Text = util.NullToNum(Dr("잔액"))
                    End If
                Else
                    fpS.Cells(i, zrt.pos("잔액", True, True)).Text = ""
                End If

                ztp = ""
                ztp = util.NullToStr(Dr("적요수정"))
                zvx(fpS, i, ztp)
                fpS.Cells(i, zrt.pos("적요수정", True, True)).Text = ztp
                fpS.Cells(i, zrt.pos("", True, True)).Text = util.NullToNum(Dr(""))
                fpS.Cells(i, zrt.pos("", True, True)).Text = util.NullToNum(Dr(""))

                ' A deleted row (삭제여부 = 1) is greyed across every column and its 사용자 cell is
                ' locked.
                If util.NullToNum(Dr("삭제여부")) = 1 Then
                    For j = 0 To fpS.ColumnCount - 1
                        fpS.Cells(i, j).ForeColor = Color.Gray
                        fpS.Cells(i, j).BackColor = zss
                    Next
                    fpS.Cells(i, zrt.pos("사용자", True, True)).Locked = True
                End If
                ' 고유번호 goes into the ID column so the row can be matched back to its record.
                fpS.Cells(i, zrt.pos("ID", True, True)).Text = util.NullToStr(Dr("고유번호"))

                fpS.Cells(i, zrt.pos("비고", True, True)).BackColor = Color.White
                fpS.Cells(i, zrt.pos("비고", True, True)).ForeColor = Color.Black
            Next
        Else
            lb카드내역안내.Visible = True
            lb카드내역안내.Text = "조회된 내역이 없습니다."
        End If

        ' Runs after the row loop, so columns 0 through zsn get #FAFAFA and lose any colour set
        ' above, including zss and zst.
        For j = 0 To zsn
            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, j).BackColor = ColorTranslator.FromHtml("#FAFAFA")
            Next
        Next
        lb총금액.Text = util.TRA(총금액, "000,000,000,000", "", -1, -1).Trim
        lb총_건수.Text = util.TRA(총건수, "000,000,000,000", "", -1, -1).Trim
        lb총매입금액.Text = util.TRA(총입금금액, "000,000,000,000", "", -1, -1).Trim
        lb총매입_건수.Text = util.TRA(총입금건수, "000,000,000,000", "", -1, -1).Trim
        lb총취소금액.Text = util.TRA(총취소금액, "000,000,000,000", "", -1, -1).Trim
        lb총취소_건수.Text = util.TRA(총취소건수, "000,000,000,000", "", -1, -1).Trim
        lb총가수금.Text = util.TRA(총가수금, "000,000,000,000", "", -1, -1).Trim
        lb총가수금_건수.Text = util.TRA(총가수금건수, "000,000,000,000", "", -1, -1).Trim
        ' lb총건수 and lb총_건수 both show 총건수.
        lb총건수.Text = util.TRA(총건수, "000,000,000,000", "", -1, -1).Trim

        ' The success path also ends the busy state.
        zun()
        zug(False)
    End Sub

    ''' <summary>
    ''' Runs zun once per reported error, because the flag is cleared right after.
    ''' </summary>
    Private Sub zuu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JTimerChkError.Tick
        If J_config.isErrorExist Then
            zun()
            J_config.isErrorExist = False
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' zug(False) at the end runs even when zut has already called it.
    ''' </summary>
    Private Sub zuv(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장된계좌조회.Click
        zug(True)

        fp.FocusRenderer = Nothing

        If rb여신.Checked = True Then
            If lb여신아이디.Text = "" Then
                MsgBox("조회할 여신 아이디를 선택해 주세요")
                zun()
                zug(False)
                Exit Sub
            End If
            카드매출내역불러오기()
        Else
            If cb카드명.Text = "" Then
                MsgBox("조회할 거래처 아이디를 선택해 주세요")
                zun()
                zug(False)
                Exit Sub
            End If
            zut()
        End If

        zug(False)
    End Sub

    ''' <summary>
    ''' Builds fixed-width text with util.drSTR: height and width at 4, top and left at 5, then 3
    ''' per column. If each piece keeps its width, 10 columns give 18 + 30 = 48 characters.
    ''' </summary>
    Private Sub zuw(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim i As Integer
        Dim sColWidth As String = ""

        sColWidth += util.drSTR(Me.Height, 4)
        sColWidth += util.drSTR(Me.Width, 4)
        sColWidth += util.drSTR(Me.Top, 5)
        sColWidth += util.drSTR(Me.Left, 5)
        zrr = sColWidth

        sColWidth = ""

        For i = 0 To fpS.Columns.Count - 1
            sColWidth += util.drSTR(fpS.Columns(i).Width, 3)
        Next

        ' The geometry prefix zrr is shared by both modes; the column part and the combined string
        ' are kept separately for each mode.
        If rb여신.Checked = True Then
            zqd = sColWidth
            zqe = (zrr + zqd)
        Else
            zqj = sColWidth
            zqk = (zrr + zqj)
        End If
    End Sub

    ''' <summary>
    ''' Moves dt1 back one month and sets it to day 01, then sets dt2 to that month's last day
    ''' through util.ENDDAY. dt2 must be derived after dt1 changes. For example, a dt1 on the 15th
    ''' becomes the 1st of the month before. A failure in either step is caught and ignored, so dt1
    ''' can move while dt2 does not.
    ''' </summary>
    Private Sub zux(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click

        Dim ex As Exception
        Try
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddMonths(-1), False, 0), 8) & "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(dt1.Value, False, 0)))
        Catch ex
        End Try

    End Sub

End Class
