Partial Public Class CHOGE
    Inherits System.Windows.Forms.Form

    Dim cn As OleDb.OleDbConnection
    Dim RTYPE As String
    ''' <summary>
    ''' Read at the same index as ListView1's items, so both arrays must stay in step with the
    ''' list's order and count.
    ''' </summary>
    Dim YYYYYMMDD As Integer()
    Dim vacCODE As String()

    ''' <summary>
    ''' Searches forward through vacCODE for the text in tb계정과목명, selecting and scrolling to the
    ''' first match after the current item; with no match the selection is left as it was.
    ''' </summary>
    Private Sub bt반복_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt반복.Click
        Dim MYCNT, I As Integer
        ' The loop body is empty on purpose: it leaves MYCNT at the last selected index, or at 0
        ' when nothing is selected.
        For Each MYCNT In ListView1.SelectedIndices
        Next

        ' Starts one past the current item so repeated clicks step to the next match; on the last
        ' item it checks that item again, and the search never wraps back to the top.
        If MYCNT < vacCODE.Length - 1 Then
            MYCNT = MYCNT + 1
        End If

        For I = MYCNT To vacCODE.Length - 1
            If drAT(Me.tb계정과목명.Text, STRT(vacCODE(I), "다빈치", ""), False) > 0 Then
                ListView1.Items(I).Selected = True
                ListView1.EnsureVisible(I)
                SETCOLOR()
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Click does not fire on programmatic selection, so radio변경 calls this directly after
    ''' selecting item 0.
    ''' </summary>
    Private Sub ListView1내부(ByVal a As Object, ByVal b As EventArgs) Handles ListView1.Click
        Dim MYCNT As Integer
        For Each MYCNT In ListView1.SelectedIndices
        Next
        ' Fills the account fields from the arrays at the selected index, which is 0 when nothing
        ' is selected.
        tb계정번호.Text = Val(YYYYYMMDD(MYCNT))
        tb계정코드.Text = drLEFT(vacCODE(MYCNT), 4)
        SETCOLOR()

        ' Item 0 belongs to the cash reports, so clicking it while no cash-type report is checked
        ' switches to rd현금; radio변경 then calls back here with rd현금 checked, so the calls do not
        ' loop.
        If ((rd현금품목.Checked = False) And (rd현금.Checked = False) And (rd자금출납부.Checked = False)) And MYCNT = 0 Then
            rd현금.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Runs for both the button being cleared and the one being checked, and rereads all buttons
    ''' each time, so the final state does not depend on which event came last.
    ''' </summary>
    Private Sub radio변경(ByVal a As Object, ByVal b As EventArgs) Handles rd현금품목.CheckedChanged, rd현금.CheckedChanged, rd원장.CheckedChanged, rd총계정.CheckedChanged, rd자금출납부.CheckedChanged
        If rd현금.Checked = True Or rd자금출납부.Checked = True Then
            ck건별합산.Enabled = True
        Else
            ck건별합산.Enabled = False
        End If
        ' A MAINWORK of "P" disables the checkbox whatever report is chosen.
        If MAINWORK = "P" Then
            ck건별합산.Enabled = False
        End If
        ' Cash reports always use the first list item, so the list and the search fields are
        ' locked while one is chosen.
        If rd현금.Checked = True Or rd현금품목.Checked = True Or rd자금출납부.Checked = True Then
            ListView1.Items(0).Selected = True
            ListView1내부(a, b)
            ListView1.Enabled = False
            Me.tb계정과목명.Enabled = False
            bt반복.Enabled = False
            tb계정과목명.Enabled = False
            tb계정번호.Enabled = False
            tb계정코드.Enabled = False
        Else
            ListView1.Enabled = True
            Me.tb계정과목명.Enabled = True
            bt반복.Enabled = True
            tb계정과목명.Enabled = True
            tb계정번호.Enabled = True
            tb계정코드.Enabled = True
        End If
        If rd현금품목.Checked = True Then
            Me.Text = "현금품목별"
        Else
            If rd현금.Checked = True Then
                Me.Text = "현금명세서"
            Else
                If rd원장.Checked = True Then
                    Me.Text = "원장출력"
                Else
                    If rd총계정.Checked = True Then
                        Me.Text = "총계정"
                    Else
                        If rd자금출납부.Checked = True Then
                            Me.Text = "자금출납부"
                        End If
                    End If
                End If
            End If
        End If
        SETCOLOR()
    End Sub

    ''' <summary>
    ''' Repaints every item after any selection change, blue for selected and light yellow for the
    ''' rest.
    ''' </summary>
    Private Sub SETCOLOR()
        Dim I As Integer
        For I = 0 To ListView1.Items.Count - 1
            If ListView1.Items(I).Selected = True Then
                ListView1.Items(I).ForeColor = Color.White
                ListView1.Items(I).BackColor = Color.Blue
            Else
                ListView1.Items(I).ForeColor = Color.Black
                ListView1.Items(I).BackColor = Color.LightYellow
            End If
        Next
    End Sub

    Private Sub CHOGE_Edit(ByVal a As Object, ByVal b As EventArgs) Handles bt이월액수정.Click
        Dim MYFORM As GEIWOL_EDIT
        MYFORM = New GEIWOL_EDIT
        MYFORM.ShowDialog()
    End Sub

    Private Sub CHOGE_시작금액(ByVal a As Object, ByVal b As EventArgs) Handles bt현금시작금액.Click
        Dim MYCON As String
        MYCON = cYY(dt1.Value.Year)
        cn.Open()
        cmd = cn.CreateCommand
        ' Sums 1월분 over the rows whose A begins with '11'. This sum is the default starting amount
        ' that DATAREAD숫자 is given.
        cmd.CommandText = "SELECT SUM(1월분) FROM [" & YEAR4(MYCON) & "전표Y] WHERE LEFT(A,2)='11'"
        Dim MYPICGUM, MYSUMDR, MYSUMCR As Decimal
        MYPICGUM = NullToNum(cmd.ExecuteScalar)
        cn.Close()

        ' Nothing is written unless DATAREAD숫자 returns True.
        If DATAREAD숫자(YEAR4(MYCON) & "년월과목별잔액", MYPICGUM, config.xxPICGUM) = True Then
            Me.Cursor = Cursors.WaitCursor
            cn.Open()
            F현금시작금액지정(cn, MYCON, MYPICGUM)
            Dim Adp1 As OleDb.OleDbDataAdapter
            Dim Cdd As OleDb.OleDbCommandBuilder
            Dim MYTABLE As New DataTable
            MYTABLE = New DataTable
            Adp1 = New OleDb.OleDbDataAdapter("SELECT * From [" & YEAR4(MYCON) & "전표Y]", cn)
            Cdd = New OleDb.OleDbCommandBuilder(Adp1)
            Adp1.Fill(MYTABLE)
            Dim DataView1 As DataView
            DataView1 = New DataView(MYTABLE)
            DataView1.RowStateFilter = DataViewRowState.CurrentRows
            Dim I As Integer
            ' Totals the twelve monthly 발생금액 and 소멸금액 columns of the first row only; an empty
            ' table has no Item(0), so at least one row is required.
            For I = 1 To 12
                MYSUMDR = MYSUMDR + DataView1.Item(0)("발생금액" & STRZERO(I, 2))
                MYSUMCR = MYSUMCR + DataView1.Item(0)("소멸금액" & STRZERO(I, 2))
            Next
            DataView1.Item(0)("전월이월금액") = MYPICGUM
            ' Example: a starting amount of 1,000 with debits of 500 and credits of 200 gives 1월분
            ' = 1,300.
            DataView1.Item(0)("1월분") = MYPICGUM + MYSUMDR - MYSUMCR
            ' OleDbCommandBuilder writes the UPDATE from the SELECT, which needs a primary key on
            ' the table.
            Adp1.Update(MYTABLE)
            cn.Close()
            Me.Cursor = Cursors.Arrow
            SIGN("현금시작금액", 2, "첫달금액수정완료", True, False, True)
        End If
    End Sub

    Private Sub 취소버튼(ByVal a As Object, ByVal b As EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    Private Sub 인쇄버튼(ByVal a As Object, ByVal b As EventArgs) Handles bt인쇄.Click
        Dim MYMONTH As Integer
        Me.Cursor = Cursors.WaitCursor
        Me.MDAY1 = DTOC(dt1.Value, False, 0)
        Me.MDAY2 = DTOC(dt2.Value, False, 0)
        ' If DemoCheck rejects the date range, the cursor is restored and no print window is
        ' opened.
        If DemoCheck(MDAY1, MDAY2, MYEAR1, MYEAR2, True) = False Then
            Me.Cursor = Cursors.Arrow
            Return
        End If
        RTYPE = drLEFT(Me.MDAY1, 5)
        MYMONTH = MONTH(CTOD(YEAR4(RTYPE & "/01")))
        Me.o = New frmPRINT
        ' Registers the print window in al독립폼 paired with an empty string.
        al독립폼.Add(New Object() {o, ""})
        o.Text = Me.Text
        o.spEXTEND = New String(-1, -1) {}
        If rd현금품목.Checked = True Then
            o.c환경폭디폴트 = ""
            o.c환경폰트디폴트 = "12,돋움"
            o.Title = o.Text
            ' One row per printed column, with the format in the middle and the heading last: 10
            ' columns for cash-by-item, 6 for cash and 7 for ledger or general account.
            o.spFIELD = New String(,) {{"", "", ""}, {"", "", ""}, {"", "", ""}, {"", "", ""}, {"", "", ""}, {"", xxPICEA, ""}, {"", xxPICPR, ""}, {"", xxPICGUM, "입금"}, {"", xxPICGUM, "출금"}, {"", xxPICGUM, "잔액"}}
            o.fp정의(True, True)
            F현금원장(o)
        Else
            If rd현금.Checked = True Then
                o.c환경폭디폴트 = ""
                o.c환경폰트디폴트 = "14,돋움"
                o.Title = o.Text
                o.spFIELD = New String(,) {{"", "", ""}, {"", "", ""}, {"", "", ""}, {"", xxPICGUM, "입금"}, {"", xxPICGUM, "출금"}, {"", xxPICGUM, "잔액"}}
                o.fp정의(True, True)
                F현금원장(o)
            Else
                If rd자금출납부.Checked = True Then
                    ' This branch sets none of o's layout here and leaves it to F자금출납부.
                    F자금출납부()
                Else
                    o.c환경폭디폴트 = ""
                    o.c환경폰트디폴트 = "10,돋움"
                    ' Ledger and general-account reports share the same columns and title routine
                    ' and differ only in Title.
                    If rd원장.Checked = True Then
                        o.Title = "원장"
                    Else
                        o.Title = "총계정"
                    End If
                    o.spFIELD = New String(,) {{"", "", ""}, {"", "", ""}, {"", "", ""}, {"", "", ""}, {"", xxPICGUM, "입금>출금"}, {"", xxPICGUM, "출금>입금"}, {"", xxPICGUM, "잔액"}}
                    o.fp정의(True, True)
                    F계정원장(o)
                End If
            End If
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
