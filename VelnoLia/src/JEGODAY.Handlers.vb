Imports System.Data.OleDb
Partial Public Class JEGODAY
    Inherits System.Windows.Forms.Form

    Private Is불러오기完료 As Boolean
    ''' <summary>
    ''' SHOW자료 only ever adds to t순번, so the row count carries on from any earlier call.
    ''' </summary>
    Dim t순번 As Integer
    ''' <summary>
    ''' t총수량 is only ever added to, so each row's 총수량 cell shows the running sum of every row so
    ''' far.
    ''' </summary>
    Dim t평균원가, t평균판매가, t총수량 As Decimal
    Private t합계금액, t제조원가, t제조판매가 As Decimal
    Private Fp As frmPRINT
    ''' <summary>
    ''' Holds the supplier code chosen in GET매입처, or 0 when nothing was picked.
    ''' </summary>
    Dim t매입처 As Integer

    ''' <summary>
    ''' For each row of Fp.fpS, this adds t제조원가 + t제조판매가 to the running t총수량. It then passes four
    ''' values through jegodayCALC_subponga, using the row's 구분 text as the rule, and writes them
    ''' back in "#,##0" form.
    ''' </summary>
    Private Sub SHOW자료(ByVal G As OleDbConnection)
        For I As Integer = 0 To Fp.fpS.RowCount - 1
            t순번 = t순번 + 1
            ' These two run before the row's 구분 and totals are read, in this order.
            SHOW자료1(I) : SHOW자료2(I)

            Dim t구분 As String = Fp.fpS.Cells(I, Fp.pos("구분", True)).Text

            ' Example: if the first row adds 100 and the second adds 50, the second row's 총수량
            ' shows 150.
            t총수량 = t총수량 + (t제조원가 + t제조판매가)
            Dim t총원가 As Decimal = jegodayCALC_subponga(t구분, t평균원가)
            Dim t총금액 As Decimal = jegodayCALC_subponga(t구분, t총수량)
            Dim t총판매액 As Decimal = jegodayCALC_subponga(t구분, t합계금액)
            Dim t판매가 As Decimal = jegodayCALC_subponga(t구분, t평균판매가)

            ' Only the first two characters of 구분, upper-cased, pick the branch. Rows starting
            ' with 매출, 타출 or 매입 get six cells written. Any other row gets only 총수량, 총금액 and 평균판매가,
            ' and its 합계금액, 총판매액 and 판매가 cells are left as they were.
            Select Case drLEFT(t구분, 2).ToUpper
                Case "매출", "타출", "매입"
                    Fp.fpS.Cells(I, Fp.pos("총수량", True)).Text = TRA(t총수량, "#,##0", "-", -1, -1)
                    Fp.fpS.Cells(I, Fp.pos("총금액", True)).Text = TRA(t총금액, "#,##0", "-", -1, -1)
                    Fp.fpS.Cells(I, Fp.pos("합계금액", True)).Text = TRA(t합계금액, "#,##0", "-", -1, -1)
                    Fp.fpS.Cells(I, Fp.pos("총판매액", True)).Text = TRA(t총판매액, "#,##0", "-", -1, -1)
                    Fp.fpS.Cells(I, Fp.pos("평균판매가", True)).Text = TRA(t평균판매가, "#,##0", "-", -1, -1)
                    Fp.fpS.Cells(I, Fp.pos("판매가", True)).Text = TRA(t판매가, "#,##0", "-", -1, -1)
                Case Else
                    Fp.fpS.Cells(I, Fp.pos("총수량", True)).Text = TRA(t총수량, "#,##0", "-", -1, -1)
                    Fp.fpS.Cells(I, Fp.pos("총금액", True)).Text = TRA(t총금액, "#,##0", "-", -1, -1)
                    Fp.fpS.Cells(I, Fp.pos("평균판매가", True)).Text = TRA(t평균판매가, "#,##0", "-", -1, -1)
            End Select

        Next I

    End Sub

    ''' <summary>
    ''' The rule text before the first "||" becomes X. The rest is cut into three numbers, which are
    ''' multiplied with ARG2. The product is then scaled by the factor that X selects.
    ''' </summary>
    Private Function jegodayCALC_subponga(ByVal ARG1 As String, ByVal ARG2 As Decimal) As Decimal
        Dim t순번, t공급가, t시작위치, t부가세, t리턴 As Decimal
        Dim X As String
        Dim t서브1, t서브2, t서브3 As String
        Dim t임시값 As Decimal
        t순번 = drAT("||", ARG1, False)
        X = drLEFT(ARG1, t순번 - 1)
        ARG1 = SUBS(ARG1, t순번 + 1, 10000000)

        ' Both variables take the same position, and the string is rebuilt from the text on either
        ' side of that separator.
        t순번 = drAT("||", ARG1, False) : t시작위치 = drAT("||", ARG1, False)
        ARG1 = drLEFT(ARG1, t순번 - 1) + SUBS(ARG1, t시작위치 + 1, 10000000)

        t순번 = drAT("||", ARG1, False)
        Dim t서브숫자 As String = SUBS(ARG1, t순번 + 1, 10000000)
        t서브1 = SUBS(ARG1, 1, t순번 - 1)
        ' The "[소비자가격]" marker splits the remaining text: what follows it becomes t서브2, and the
        ' part of ARG1 before it becomes t서브3.
        t시작위치 = drAT("[소비자가격]", t서브숫자, False)
        t서브숫자 = SUBS(t서브숫자, t시작위치 + 1, 10000000)
        t서브2 = TRIM(t서브숫자)
        t서브3 = SUBS(ARG1, t순번 + 1, t시작위치 - 1)
        t공급가 = drVAL(t서브1, True) : t부가세 = drVAL(t서브3, True) : t리턴 = drVAL(t서브2, True)
        ' Example: t공급가 2, t부가세 3, t리턴 5 and ARG2 10 give 300. Under 매입부가세포함 this becomes 300 * 2
        ' * 0.92 / 100 = 5.52.
        t임시값 = t공급가 * t부가세 * t리턴 * ARG2
        X = X.ToUpper
        ' Rules are tested in order and the first one found in X wins. The 포함 rules double the
        ' product and the 별도 rules do not.
        If drAT("매입부가세포함", X, False) > 0 Then
            Return CDbl(t임시값 * 2) * 0.92 / 100#
        ElseIf drAT("매입수수료포함", X, False) > 0 Then
            Return CDbl(t임시값 * 2) * 0.956 / 100#
        ElseIf drAT("매입부가세별도", X, False) > 0 Then
            Return CDbl(t임시값) * 0.92 / 100#
        ElseIf drAT("매입수수료별도", X, False) > 0 Then
            Return CDbl(t임시값) * 0.956 / 100#
        ElseIf drAT("매출부가세포함", X, False) > 0 Then
            Return CDbl(t임시값 * 2) * 0.92 / 100#
        ElseIf drAT("매출수수료포함", X, False) > 0 Then
            Return CDbl(t임시값 * 2) * 0.918 / 100#
        ElseIf drAT("매출부가세별도", X, False) > 0 Then
            Return CDbl(t임시값) * 0.92 / 100#
        ElseIf drAT("매출수수료별도", X, False) > 0 Then
            Return CDbl(t임시값) * 0.918 / 100#
        ElseIf drAT("타입부가세포함", X, False) > 0 Then
            Return CDbl(t임시값 * 2) * 0.92 / 100#
        ElseIf drAT("타입수수료포함", X, False) > 0 Then
            Return CDbl(t임시값 * 2) * 0.918 / 100#
        Else
            ' An X that matches none of the rules, including a 타입 별도 rule, yields 0.
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Escape closes the form and is marked handled; every other key passes through untouched.
    ''' </summary>
    Private Sub Key개별조작(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The stored value is the index plus one, so the first entry saves 1. The value is written
    ''' both to svFJEGOGUM and under the key "FjegoGum".
    ''' </summary>
    Private Sub GET재고평가법(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb재고평가법.SelectedIndexChanged
        If Is불러오기完료 = False Then Exit Sub
        svFJEGOGUM = cb재고평가법.SelectedIndex + 1
        Initial.svWrite("FjegoGum", PSTR(svFJEGOGUM), True, "")
    End Sub

    Private Sub CB양식GETS재고평가법(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        ' The dialog is shown modally with 48, and nothing is read back from it afterwards.
        Dim A = New frm양식변경(48)
        A.ShowDialog()
        A.Dispose()
    End Sub


    Private Sub SET양식변경(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb양식.SelectedIndexChanged
        ' The layout-change button is enabled only while the first layout entry is selected.
        If cb양식.SelectedIndex = 0 Then bt양식변경.Enabled = True Else bt양식변경.Enabled = False
    End Sub

    Private Sub GET날짜구하기(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged

        If Is불러오기完료 = False Then Exit Sub
        ' Every time the box is toggled, the format is reapplied and both pickers get a minimum
        ' date of January 1 of svSTARTYEAR.
        dt1.Format = DateTimePickerFormat.Custom : dt1.CustomFormat = "yyyy-MM-dd"
        dt2.Format = DateTimePickerFormat.Custom : dt2.CustomFormat = "yyyy-MM-dd"
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01-01")
        dt2.MinDate = dt1.MinDate
        If ck오늘.Checked Then
            dt1.Value = Today
            dt2.Value = Today
        Else
            ' The month start is the first eight characters of the DTOC text followed by "01"; the
            ' end comes from ENDDAY on the same text.
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        End If
    End Sub

    Private Sub GET오늘(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        ' This reads the system date, whereas the 금월, 금주 and 금년 buttons use x가상시계.
        dt1.Value = Today : dt2.Value = Today
    End Sub

    Private Sub GET금월(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금월.Click
        ' A conversion error is swallowed, so the pickers may keep their old values or be only
        ' partly updated.
        Try
            dt1.Value = CTOD(DRLEFT(DTOC(x가상시계, False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GET전주(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전주.Click
        Dim 임시 As Integer
        임시 = dt1.Value.DayOfWeek
        Try
            ' DayOfWeek counts from Sunday as 0. If dt1 is a Wednesday (3), it moves back 10 days
            ' to the previous week's Sunday, and dt2 lands on the Saturday after that.
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1 * 임시 - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GET전일(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            ' Both pickers end up on the day before dt1's old value.
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GET전월(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try


            ' dt1 is set first, so dt2's month end is worked out from the new dt1.
            dt1.Value = CTOD((DRLEFT(DTOC(dt1.Value.AddMonths(-1), False, 0), 8) & "01"))
            dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value, False, 0)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GET금주(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금주.Click
        Dim 임시 As Integer
        임시 = x가상시계.DayOfWeek
        Try
            ' This gives the Sunday-to-Saturday week holding x가상시계. On a Thursday (4), the range
            ' runs from 4 days back to 2 days ahead.
            dt1.Value = CTOD(DTOC(x가상시계.AddDays(-1 * 임시), False, 0))
            dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - 임시), False, 0))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GET금년(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            ' AddYears(0) leaves the date unchanged. The four-digit year of the DTOC text is joined
            ' to "-01-01" and "-12-31".
            dt1.Value = CTOD(DRLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(DRLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-12-31")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GET전년(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Try
            ' dt2 reads the new dt1, so this order must stay as it is.
            dt1.Value = CTOD(DRLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(DRLEFT(DTOC(dt1.Value, False, 0), 4) & "-12-31")

        Catch ex As Exception
        End Try
    End Sub

    Private Sub GET도움말(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim f As New QNAhelp
        ' The help window opens without blocking, using the address from
        ' UtilWebService.url_Help(229).
        f.url = UtilWebService.url_Help(229)
        f.Show()
    End Sub

    Private Sub GET매입처(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt매입처.Click
        ' t매입처 is reset first, so cancelling the pick leaves 0 and an empty label. s(0) is the
        ' code and s(1) the text shown after it.
        t매입처 = 0 : Dim s As String() = G_EDIT(0, "", False, True, False, False)
        If s(0) > 0 Then
            t매입처 = s(0)
            ' The label reads drSTR(t매입처, 6), then a comma, then s(1).
            lb매입처.Text = drSTR(t매입처, 6) & "," & s(1)
        Else
            lb매입처.Text = ""
        End If
    End Sub

End Class
