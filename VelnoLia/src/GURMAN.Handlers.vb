Imports System.Data.OleDb

Partial Public Class GURMAN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F기간요약작성 compares these with the first five characters of row fields, so each one works as a
    ''' period key: uod gives index 0, uoc index 1 and uob index 2.
    ''' </summary>
    Private uob, uoc, uod As String
    ''' <summary>
    ''' m출력양식 is only updated while m로드완료 is true, so layout changes made before that flag is set are
    ''' ignored.
    ''' </summary>
    Private m로드완료 As Boolean : Private m출력양식 As Integer
    Private uou As String
    Private uov As String
    Private uow As String
    Private uox As String
    Private uoy As String
    Private uoz As String
    Private upa As String
    Private upb As String
    Private upc As String
    Private upd As String
    Private m전표거래처명 As String
    Private m전표대체처명 As String
    Private upg As String
    Private uph As Integer : Private upi, upj, upk As Decimal
    Private upl As String
    Private upm As String
    Private upn As String
    Private upo As String
    Private upp As String
    Private upq As String
    Private ups As String
    Private upt As String
    Private upu As Integer
    Private upy As Integer
    Private upz As Integer
    Private uqb As Decimal
    Private uqc As Decimal
    ''' <summary>
    ''' uwi is passed to G_EDIT and becomes true after each lookup, and pressing Enter resets it to
    ''' false. uwj is cleared whenever a lookup fails or the dialog closes.
    ''' </summary>
    Private uwi As Boolean : Private uwj As String
    ''' <summary>
    ''' uzo holds labels in column 1 and formatted values in column 2, rows 1 to 9. m소계출력 and m집계합산 are
    ''' 1-based, so 0 means no choice has been made yet.
    ''' </summary>
    Private m거래자료 As DataTable : Private uzo(,) As String : Private m소계출력, m집계합산 As Integer

    ''' <summary>
    ''' The list is rebuilt only on OK, from checked dialog rows only: subitem 1 becomes the text
    ''' and subitem 7 the second column. uwj is cleared even on cancel.
    ''' </summary>
    Private Sub bt복수거래처선택_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt복수거래처선택.Click
        Dim c As New SEL_CUST : c.ShowDialog() : If c.DialogResult = DialogResult.OK Then
            Dim d, e As Integer : Dim f As Boolean : lv복수거래처.Items.Clear()
            For d = 0 To c.ListView1.Items.Count - 1 : f = False
                If c.ListView1.Items(d).Checked Then : e = lv복수거래처.Items.Count
                    lv복수거래처.Items.Add(c.ListView1.Items(d).SubItems(1).Text)
                    lv복수거래처.Items(e).SubItems.Add(c.ListView1.Items(d).SubItems(7).Text)
                    lv복수거래처.Items(e).Checked = True
                End If
            Next d
        End If : uwj = "" : c.Close()
    End Sub
    ''' <summary>
    ''' Enter follows the same path as the lookup button, but first resets uwi to false.
    ''' </summary>
    Private Sub tb거래처_KeyUp(ByVal a As System.Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        If b.KeyCode = Keys.Enter Then b.Handled = True : uwi = False : Call bt거래처_Click(a, b)
    End Sub
    Private Sub bt거래처_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt거래처.Click
        Me.Cursor = Cursors.WaitCursor : lv복수거래처.Focus()
        ' A positive first element counts as a found customer. Its second element becomes the only
        ' list entry, and the first element is stored as that entry's subitem.
        Dim c() As String : c = G_EDIT(0, tb거래처.Text, False, uwi, False, False) : uwi = True
        If CDbl(c(0)) > 0 Then : lv복수거래처.Items.Clear() : lv복수거래처.Items.Add(c(1))
            lv복수거래처.Items(0).SubItems.Add(c(0)) : lv복수거래처.Items(0).Checked = True
            uwj = CStr(GuraeRead("1744924", CInt(c(0)), False, False)) : bt인쇄.Focus()
        Else : uwj = "" : End If
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Esc closes the form (KeyPreview lets the form see the key first).
    ''' </summary>
    Private Sub GURMAN_KeyDown(ByVal a As System.Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case b.KeyCode
            Case Keys.Escape 'Esc버튼 누르면 닫기
                b.Handled = True : Me.Close()
        End Select
    End Sub
    Private Sub cb출력양식_SelectedIndexChanged(ByVal a As System.Object, ByVal b As System.EventArgs) Handles cb출력양식.SelectedIndexChanged
        If m로드완료 Then : m출력양식 = cb출력양식.SelectedIndex + 1
            ' bt양식변경_Click only accepts layouts 1, 4 and 6, and passes 37, 38 and 39 to frm양식변경. For all
            ' other layouts the button is disabled.
            If m출력양식 = 1 Or m출력양식 = 4 Or m출력양식 = 6 Then
                bt양식변경.Enabled = ChkPass("1744934", 70, "") : F라이트제한()
            Else : bt양식변경.Enabled = False : End If
        End If
    End Sub
    Private Sub cb소계출력_SelectedIndexChanged(ByVal a As System.Object, ByVal b As System.EventArgs) Handles cb소계출력.SelectedIndexChanged
        m소계출력 = cb소계출력.SelectedIndex + 1
    End Sub
    Private Sub cb집계합산_SelectedIndexChanged(ByVal a As System.Object, ByVal b As System.EventArgs) Handles cb집계합산.SelectedIndexChanged
        m집계합산 = cb집계합산.SelectedIndex + 1
    End Sub
    Private Sub tb거래처_GotFocus(ByVal a As System.Object, ByVal b As System.EventArgs) Handles tb거래처.GotFocus
        Select Case cfgFHAN_ON1
            Case 1 : tb거래처.ImeMode = Windows.Forms.ImeMode.Hangul
            Case 2 : tb거래처.ImeMode = Windows.Forms.ImeMode.Alpha
        End Select
    End Sub
    Private Sub F기간요약작성(ByVal a As FarPoint.Win.Spread.SheetView)
        ' Produces no output when MISUCHECK returns false.
        If MISUCHECK("1744942", MONTHCH2(uot, "1744956"), Nothing) = False Then Exit Sub
        Dim b As OleDbConnection, c As OleDbDataAdapter, d() As String, e As DataTable, g(), h(), l() As Decimal
        Dim o, u, w, x, y As String, i, j, k, q, t As Integer
        b = New OleDbConnection(ConnStr) : e = New DataTable
        ' One query runs per calendar year. For example, if uod falls in 2021 and uot in 2023,
        ' three queries fill the same DataTable, so their rows accumulate.
        i = CTOD(uod & "1744962").Year : j = CTOD(uot).Year
        ReDim g(2), h(2), l(2)
        For k = i To j
            o = "1744972" & cYY(k) & "1745030" & mCust & "1745164" & mCust & "1745190" & uod & "1745228" & uot & "1745272"
            c = New OleDbDataAdapter(o, b) : c.Fill(e)
        Next k
        ' h collects kind 3 rows only when a field equals 98, plus kind 9 rows. g collects kinds
        ' 2, 5, 11 and 12 only for rows matching mCust. A row whose key matches no period is
        ' skipped. If two keys are equal, the first branch wins.
        For k = 0 To e.Rows.Count - 1
            t = e.Rows(k).Item("1745278")
            Select Case t
                Case 3 : If e.Rows(k).Item("1745290") = 98 Then
                        u = drLEFT(e.Rows(k).Item("1745310"), 5)
                        If u = uod Then : h(0) += e.Rows(k).Item("1745324")
                        ElseIf u = uoc Then : h(1) += e.Rows(k).Item("1745334")
                        ElseIf u = uob Then : h(2) += e.Rows(k).Item("1745344")
                        End If : End If
                Case 9 : w = drLEFT(e.Rows(k).Item("1745354"), 5)
                    If w = uod Then : h(0) += e.Rows(k).Item("1745368")
                    ElseIf w = uoc Then : h(1) += e.Rows(k).Item("1745378")
                    ElseIf w = uob Then : h(2) += e.Rows(k).Item("1745388")
                    End If
                Case 2, 5, 11 : If e.Rows(k).Item("1745398") = mCust Then : x = drLEFT(e.Rows(k).Item("1745410"), 5)
                        If x = uod Then : g(0) += e.Rows(k).Item("1745424")
                        ElseIf x = uoc Then : g(1) += e.Rows(k).Item("1745434")
                        ElseIf x = uob Then : g(2) += e.Rows(k).Item("1745444")
                        End If : End If
                Case 12 : If e.Rows(k).Item("1745454") = mCust Then : y = drLEFT(e.Rows(k).Item("1745470"), 5)
                        If y = uod Then : g(0) += e.Rows(k).Item("1745484")
                        ElseIf y = uoc Then : g(1) += e.Rows(k).Item("1745494")
                        ElseIf y = uob Then : g(2) += e.Rows(k).Item("1745504")
                        End If : End If
            End Select
        Next k
        ' Opening balances are computed only for uod and uoc, so l(2) stays zero. The third
        ' period's last row uses m잔액 instead.
        d = New String() {uod, uoc}
        For k = 0 To 1 : e = New DataTable
            c = New OleDbDataAdapter("1745514" & drLEFT(d(k), 2) & "1745554" & mCust, b) : c.Fill(e)
            If e.Rows.Count > 0 Then : l(k) = e.Rows(0).Item("1745582")
                ' Adds the base column and then monthly columns 01 up to the month taken from key
                ' characters 4–5. For example, a month of 03 sums the base plus columns 01, 02 and
                ' 03.
                For q = 1 To CInt(drVAL(SUBS(d(k), 4, 2), True)) : l(k) += e.Rows(0).Item("1745596" & STRZERO(q, 2))
                Next q
            End If
        Next k
        ' Rows follow the order g, h, l for each period in turn.
        uzo(1, 2) = TRG(g(0), xxPICGUM, "1745602") : uzo(2, 2) = TRG(h(0), xxPICGUM, "1745608") : uzo(3, 2) = TRG(l(0), xxPICGUM, "1745614")
        uzo(4, 2) = TRG(g(1), xxPICGUM, "1745620") : uzo(5, 2) = TRG(h(1), xxPICGUM, "1745626") : uzo(6, 2) = TRG(l(1), xxPICGUM, "1745632")
        uzo(7, 2) = TRG(g(2), xxPICGUM, "1745638") : uzo(8, 2) = TRG(h(2), xxPICGUM, "1745644") : uzo(9, 2) = TRG(m잔액, xxPICGUM, "1745650")
        ' The 13 new rows are laid out as a title at k, nine value rows at k+1 to k+9, a two-row
        ' merged cell at k+10 and k+11, and a footer at k+12.
        k = a.RowCount : a.RowCount += 13 : a.Cells(k, 0).ColumnSpan = a.ColumnCount
        a.Cells(k, 0).Text = CStr(GuraeRead("1745656", mCust, False, False))
        ' This merge covers the 11 rows from k+1 to k+11 to the right of column 2, leaving that
        ' area blank beside the boxed values.
        a.Cells(k + 1, 3).ColumnSpan = a.ColumnCount - 3 : a.Cells(k + 1, 3).RowSpan = 11
        For q = 1 To 9 : k += 1 : a.Cells(k, 0).ColumnSpan = 2
            a.Cells(k, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            a.Cells(k, 0).Text = uzo(q, 1) : a.Cells(k, 2).Text = uzo(q, 2)
        Next q
        k += 2 : a.Cells(k - 1, 0).ColumnSpan = 2 : a.Cells(k - 1, 0).RowSpan = 2 : a.Cells(k - 1, 2).RowSpan = 2
        ' The box runs from the first value row to the end of the two-row cell, because k is then
        ' the last merged row.
        a.Cells(k - 1, 0).Text = "1745670" : BOX(a, k - 10, 0, k, 2, True) : k += 1
        a.Cells(k, 0).ColumnSpan = a.ColumnCount : a.Cells(k, 0).Text = svCOMPB1
    End Sub
    Private Sub bt양식변경_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt양식변경.Click
        Select Case m출력양식
            Case 1 : Dim c As New frm양식변경(37) : c.ShowDialog() : c.Dispose()
            Case 4 : Dim d As New frm양식변경(38) : d.ShowDialog() : d.Dispose()
            Case 6 : Dim h As New frm양식변경(39) : h.ShowDialog() : h.Dispose()
        End Select
    End Sub
    ''' <summary>
    ''' The row must exist in m거래자료. Columns read without NullToStr or NullToNum must hold values, or
    ''' the implicit conversions fail.
    ''' </summary>
    Public Sub F레코드읽기(ByVal nRecn As Integer)
        Dim Q_VAT As Integer, WR As DataRow : WR = m거래자료.Rows(nRecn)
        upz = WR.Item("1745682") : m거래일자 = WR.Item("1745700") : upy = WR.Item("1745714") : m전표구분 = WR.Item("1745724")
        m전표거래처 = WR.Item("1745736") : m전표대체처 = WR.Item("1745748") : upu = WR.Item("1745764") : m전표수량 = WR.Item("1745784")
        uqb = WR.Item("1745792") : uqc = WR.Item("1745802") : m전표금액 = WR.Item("1745816") : m전표부가세 = WR.Item("1745826")
        ups = WR.Item("1745836") : upt = NullToStr(WR.Item("1745848")) : m전표거래처명 = WR.Item("1745862") : m전표대체처명 = WR.Item("1745878")
        upd = WR.Item("1745896") : upg = WR.Item("1745912") : uou = WR.Item("1745928") : uov = WR.Item("1745940")
        uow = WR.Item("1745950") : upi = WR.Item("1745964") : uox = WR.Item("1745974") : uoy = NullToStr(WR.Item("1745988"))
        uph = WR.Item("1746002") : uoz = NullToStr(WR.Item("1746022")) : upa = NullToStr(WR.Item("1746034"))
        upb = NullToStr(WR.Item("1746048")) : Q_VAT = WR.Item("1746062") : upj = NullToNum(WR.Item("1746076"))
        upk = NullToNum(WR.Item("1746090"))
        ' An index outside a세무처리, such as -1 or the array length, falls back to entry 0.
        If Q_VAT >= 0 And Q_VAT <= a세무처리.Length - 1 Then : upc = a세무처리(Q_VAT)
        Else : upc = a세무처리(0) : End If
        ' The six derived fields are cleared when F특수업종(17) is false, so values from an earlier
        ' record are never carried over.
        If F특수업종(17) Then
            upl = F철강통합_변환(uov, uow, uoy, "1746102", m전표수량, uqc, m전표금액, upt)
            upm = F철강통합_변환(uov, uow, uoy, "1746118", m전표수량, uqc, m전표금액, upt)
            upn = F철강통합_변환(uov, uow, uoy, "1746134", m전표수량, uqc, m전표금액, upt)
            upo = F철강통합_변환(uov, uow, uoy, "1746152", m전표수량, uqc, m전표금액, upt)
            upp = F철강통합_변환(uov, uow, uoy, "1746168", m전표수량, uqc, m전표금액, upt)
            upq = F철강통합_변환(uov, uow, uoy, "1746184", m전표수량, uqc, m전표금액, upt)
        Else : upl = "" : upm = "" : upn = "" : upo = "" : upp = "" : upq = ""
        End If : WR = Nothing
    End Sub
End Class
