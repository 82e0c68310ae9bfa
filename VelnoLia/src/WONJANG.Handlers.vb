Imports dznet
Imports VelnoLia.ColumnWidth.arCOLS
Imports System.io
Imports VelnoLia.DWORD
Imports FarPoint.Excel
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports VelnoLia.MainUt
Partial Public Class WONJANG : Inherits System.Windows.Forms.Form

#Region " 내부 변수 "
    ''' <summary>
    ''' Adds the current line's values into running totals, so F현재행읽기 must already have loaded arwh,
    ''' arwi, d행수량 and i계정 for that line. Every call adds to the totals and nothing here resets
    ''' them.
    ''' </summary>
    Private Sub F합계누적()
        asbg += arwh : asbh += arwi : asaz += arwh : asba += arwi
        asbj += d행수량 : asbc += d행수량 : asbq += d행수량
        asbn += arwh : asbp += arwi
        ' For kinds 17, 18 and 19 the combined totals subtract arwi instead of adding it. For
        ' example, with arwh = 1000 and arwi = 100, i계정 = 18 adds 900 to asbi, asbb and asbo,
        ' while i계정 = 1 adds 1100.
        If i계정 = 17 Or i계정 = 18 Or i계정 = 19 Then
            asbi += arwh - arwi
            asbb += arwh - arwi
            asbo += arwh - arwi
        Else
            asbi += arwh + arwi
            asbb += arwh + arwi
            asbo += arwh + arwi
        End If
    End Sub
    ''' <summary>
    ''' Returns cost, margin and margin rate through ByRef arguments. The work runs only when
    ''' forceCalc is set or the print field list frm출력.spFIELD holds one of the three MISORIK fields.
    ''' When the work is skipped, or the trade kind is not listed, margin and marginRate become zero
    ''' and cost keeps whatever the caller passed in.
    ''' </summary>
    Private Sub F원가마진계산(ByVal datePrice As CDatePrice, ByVal code As String, ByVal itemId As Integer, ByVal tradeKind As Integer, ByVal priceKind As Integer, ByVal qty As Decimal, ByVal price As Decimal, ByVal amount As Decimal, ByVal branch As Integer, ByRef cost As Decimal, _
            ByRef margin As Decimal, ByRef marginRate As Decimal, Optional ByVal forceCalc As Boolean = False)
        If forceCalc OrElse (util.HSCAN(frm출력.spFIELD, "MISORIK") > -1 Or util.HSCAN(frm출력.spFIELD, "MISORIK1") > -1 Or util.HSCAN(frm출력.spFIELD, "MISORIK2") > -1) Then
            ' Only trade kinds 1, 3, 19 and 22 get a computed margin. Every other kind falls
            ' through to zero.
            Dim tradeKinds() As Integer = {1, 3, 19, 22}
            If util.ASCAN(tradeKinds, tradeKind) > -1 Then
                If qty >= 0 Then
                    cost = Q원가(datePrice, code, itemId, tradeKind, priceKind, qty, price, branch, -1, "")
                    margin = MainUt.ITEMMARG(priceKind, price, cost, qty)
                    ' The rate is a percentage of the amount, and a zero amount gives 0 instead of
                    ' a division error. For example, margin 200 on amount 1000 gives 20.
                    If amount = 0 Then marginRate = 0 Else marginRate = margin / amount * 100
                Else
                    ' With a negative quantity, svBANIB_SUN = 0 computes the margin and then flips
                    ' its sign. Any other value sets margin to 0 and leaves cost unassigned.
                    If svBANIB_SUN = 0 Then
                        cost = Q원가(datePrice, code, itemId, tradeKind, priceKind, qty, price, branch, -1, "")
                        margin = MainUt.ITEMMARG(priceKind, price, cost, qty)
                        margin = -margin
                    Else
                        margin = 0
                    End If
                    ' Dividing by the absolute amount makes the rate's sign follow the margin
                    ' alone. For example, margin -50 on amount -500 gives -10.
                    If amount = 0 Then marginRate = 0 Else marginRate = margin / util.ABS(amount) * 100
                End If
            Else
                margin = 0 : marginRate = 0
            End If
        Else
            margin = 0 : marginRate = 0
        End If
    End Sub
    ''' <summary>
    ''' Tests whether cGET lies in a slip-number range that starts at s적요 and ends d행수량 numbers
    ''' later. The cBIGO argument is replaced by the trimmed, upper-cased s적요 before use, and cGET
    ''' is upper-cased so the comparison ignores case.
    ''' </summary>
    Public Function SNFIND(ByVal cGET As String, ByVal cBIGO As String) As Boolean
        Dim 전표번호기호첫번째위치, 검색길이, i As Integer, cDUMP, cSRC의기호 As String
        검색길이 = util.LEN(cGET)
        cGET = cGET.ToUpper
        cBIGO = util.TRIM(s적요).ToUpper()
        If util.EMPTY(cBIGO) Or util.EMPTY(cGET) Then Return False
        전표번호기호첫번째위치 = 0
        ' Walks back from the last character while characters are digits, so the position ends at
        ' the start of the trailing numeric suffix.
        For i = util.LEN(cBIGO) To 1 Step -1
            If util.ISDIGIT(util.SUBS(cBIGO, i, 1)) Then
                전표번호기호첫번째위치 = i
            Else
                Exit For
            End If
        Next
        ' A start value with no trailing digits has no number to extend, so nothing matches.
        If 전표번호기호첫번째위치 = 0 Then Return False
        cSRC의기호 = util.drLEFT(cBIGO, 전표번호기호첫번째위치 - 1)
        ' Builds the range end as the same prefix plus (suffix + d행수량), zero-padded to the
        ' suffix's original width. For example, s적요 "AB0010" with d행수량 5 gives "AB0015", and then
        ' "AB0012" falls between the two by string comparison.
        cDUMP = cSRC의기호 & util.STRZERO(Val(util.SUBS(cBIGO, 전표번호기호첫번째위치, 10000000)) + d행수량, util.LEN(cBIGO) - util.LEN(cSRC의기호))
        If cGET >= cBIGO And cGET <= cDUMP Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The management-cost combo is usable only when a specific management cost is chosen instead
    ''' of all of them.
    ''' </summary>
    Private Sub rd관리비선택_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd관리비선택.CheckedChanged, rd전체관리비.CheckedChanged
        If rd전체관리비.Checked Then
            cb관리비.Enabled = False
        Else
            cb관리비.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Mouse clicks on the account list rerun the book-kind evaluation so the checked items are
    ''' read again.
    ''' </summary>
    Private Sub lst계정_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lst계정.MouseUp
        rd매입장_CheckedChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Recomputes the book kind i장부구분 from the radio buttons and the checked accounts, and sets the
    ''' window title. i장부구분 is -1 for sales, -2 for purchase, -3 for all accounts, -4 for the pair at
    ''' list indices 6 and 7, 0 for none, and otherwise the two leading digits of the single checked
    ''' item. bt양식변경_Click relies on i장부구분 to pick a layout.
    ''' </summary>
    Private Sub rd매입장_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd매입장.CheckedChanged, rd매출장.CheckedChanged, rd기타.CheckedChanged, ck전체계정.CheckedChanged, ck현금대체합산.CheckedChanged
        Dim index As Integer
        ' Empties a선택계정 so AADD rebuilds it from the current checks instead of appending to the
        ' previous selection.
        ReDim a선택계정(-1)
        For Each index In lst계정.CheckedIndices
            AADD(a선택계정, index)
        Next
        gb관리비.Enabled = True
        ck전체계정.Enabled = rd기타.Checked
        ' Outside all-accounts mode, each book option is enabled from its ChkPass result, and the
        ' account list follows the other-book option.
        If ck전체계정.Checked = False Then
            rd매출장.Enabled = ChkPass(dd매출, 6, "")
            rd매입장.Enabled = ChkPass(dd매입, 7, "")
            rd기타.Enabled = ChkPass(dd전표, 8, "")
            lst계정.Enabled = rd기타.Enabled
        End If
        If ck전체계정.Checked Then
            rd매출장.Enabled = False
            rd매입장.Enabled = False
            rd기타.Enabled = False
            lst계정.Enabled = False
            i장부구분 = -3
            Me.Text = "[전체계정]"
        ElseIf rd매출장.Checked Then
            lst계정.Enabled = False
            Me.Text = "[매출장]"
            i장부구분 = -1
        ElseIf rd매입장.Checked Then
            lst계정.Enabled = False
            Me.Text = "[매입장]"
            i장부구분 = -2
        ElseIf a선택계정.Length = 1 Then
            lst계정.Enabled = True
            ' The first two characters of the checked item become i장부구분, so an item starting "07"
            ' gives 7. KARR is then indexed with i장부구분 - 1.
            i장부구분 = Val(drLEFT(lst계정.Items(a선택계정(0)), 2))
            Select Case i장부구분
                Case 99
                    Me.Text = "[상장]"
                Case 98
                    Me.Text = "[인쇄된 상장]"
                Case 7, 8
                    If ck현금대체합산.Checked Then
                        Me.Text = "[현금대체합산]"
                    Else
                        Me.Text = "[" & prtSUBS(KARR(i장부구분 - 1), 4, 8) & "계정+대체]"
                    End If
                Case Else
                    Me.Text = "[" & prtSUBS(KARR(i장부구분 - 1), 4, 8) & "계정]"
            End Select
        ElseIf a선택계정.Length = 2 AndAlso ASCAN(a선택계정, 6) > -1 AndAlso ASCAN(a선택계정, 7) > -1 Then
            i장부구분 = -4
            Me.Text = "[계정+대체]"
        ElseIf a선택계정.Length > 1 Then
            i장부구분 = -3
            Me.Text = "[전체계정]"
            gb관리비.Enabled = False
        Else
            i장부구분 = 0
            Me.Text = "[계정과목에러]"
        End If
        ' Runs after the branches, so a disable from the multi-account case survives, and the
        ' group stays usable only for the other-book option.
        gb관리비.Enabled = rd기타.Checked And gb관리비.Enabled
        cb양식.Visible = rd기타.Checked
        ' Every branch above assigns Me.Text, so the suffix is appended once and never piles up.
        Me.Text = Text & "장부"
    End Sub

    ''' <summary>
    ''' Maps the book kind to a layout number for the layout dialog. For example, -1 gives 12 and -2
    ''' gives 40. When none of the listed kinds apply, the layout combo index 0, 1 or 2 chooses 42,
    ''' 53 or 54, and no selection leaves formNo at 0.
    ''' </summary>
    Private Sub bt양식변경_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        Dim formNo As Integer
        If i장부구분 = 13 Then
            formNo = 13
        ElseIf i장부구분 = 21 Then
            formNo = 14
        ElseIf i장부구분 = -1 Then
            formNo = 12
        ElseIf i장부구분 = -2 Then
            formNo = 40
        ElseIf i장부구분 = 7 Or i장부구분 = 8 Or i장부구분 = -4 Then
            formNo = 41
        Else
            Select Case cb양식.SelectedIndex
                Case 0
                    formNo = 42
                Case 1
                    formNo = 53
                Case 2
                    formNo = 54
            End Select
        End If

        Dim xJob As New frm양식변경(formNo)
        xJob.ShowDialog()
        xJob.Dispose()
    End Sub

    ''' <summary>
    ''' Checking the all-options box locks the individual print filters so they cannot be changed
    ''' one by one.
    ''' </summary>
    Private Sub ck전체_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck전체.CheckedChanged
        Dim allChecked As Boolean = ck전체.Checked
        ck단가.Enabled = Not allChecked
        ck수량.Enabled = Not allChecked
        ck금액.Enabled = Not allChecked
        ckVAT.Enabled = Not allChecked
        ck적요.Enabled = Not allChecked
        ck단가0.Enabled = Not allChecked
        ck부가0아님.Enabled = Not allChecked
        ck로트.Enabled = Not allChecked
        ck수량마이너스.Enabled = Not allChecked
        ck수량플러스.Enabled = Not allChecked
    End Sub


    ''' <summary>
    ''' Loads entry index of the parallel arrays into the current-line fields read by F합계누적, F원가마진계산 and
    ''' SNFIND. Every array must hold at least index + 1 entries.
    ''' </summary>
    Private Sub F현재행읽기(ByVal index As Integer)
        arwk = arwy(index)
        s전표 = CType(arwu(index), System.String)
        i거래처A = arxa(index)
        i품목 = arxb(index)
        i거래처B = arxd(index)

        s적요 = CType(arwv(index), System.String)
        arvu = CType(arww(index), System.String)
        arvv = CType(arwx(index), System.String)

        i계정 = arwz(index)
        d행수량 = arxh(index)
        arwf = arxi(index)
        d행단가 = arxj(index)
        arwh = arxk(index)
        arwi = arxl(index)
        i순번 = arxe(index)
        i사원 = arxc(index)
        arvy = arxf(index)
    End Sub
    ''' <summary>
    ''' Closes the form on Escape and marks the key as handled so it goes no further.
    ''' </summary>
    Private Sub WONJANG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the customer lookup starting from the text in the start box. A positive id in
    ''' result(0) narrows the range to that one customer, keeps the id in i선택거래처코드 and checks the
    ''' single-customer option.
    ''' </summary>
    Private Sub bt거래처_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        Dim result() As String
        Me.Cursor = Cursors.WaitCursor
        i선택거래처코드 = 0
        result = CType(G_EDIT(0, CType(tb거래처시작범위.Text, System.String), False, ascd, False, False), String())

        ' The lookup receives the flag value from before this line. Button clicks after the first
        ' pass True, while tb거래처시작범위_KeyDown clears it first so an Enter key passes False.
        ascd = True

        ' A zero or negative id leaves both boxes unchanged and i선택거래처코드 at 0.
        If CType(result(0), Double) > 0 Then
            tb거래처시작범위.Text = result(1)
            tb거래처끝범위.Text = result(1)
            i선택거래처코드 = CType(result(0), Integer)
            bt인쇄.Focus()
            ck개별거래처.Checked = True
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Enter in the start box runs the customer lookup with the flag cleared, then moves focus to
    ''' print.
    ''' </summary>
    Private Sub tb거래처시작범위_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처시작범위.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            ascd = False
            bt거래처_Click(sender, e)
            bt인쇄.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the end box only moves focus to print, without any lookup.
    ''' </summary>
    Private Sub tb거래처끝범위_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처끝범위.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.Handled = True

            bt인쇄.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for employees: a positive id fills both boxes and is stored in i선택사원코드, and there
    ''' is no repeat flag.
    ''' </summary>
    Private Sub bt사원_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt사원.Click
        Dim result() As String
        i선택사원코드 = 0
        result = CType(S_EDIT(0, CType(tb사원시작범위.Text, System.String), False, False), String())
        If CType(result(0), Double) > 0 Then
            tb사원시작범위.Text = result(1)
            tb사원끝범위.Text = result(1)
            i선택사원코드 = CType(result(0), Integer)
        End If
    End Sub

    Private Sub tb사원시작범위_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb사원시작범위.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            bt사원_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for items, with asce playing the role that ascd plays for customers, and the id
    ''' kept in i선택품목코드.
    ''' </summary>
    Private Sub bt품명_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt품명.Click
        i선택품목코드 = 0
        Dim result() As String
        result = CType(ITEMEDIT(0, tb품목시작범위.Text, "", False, asce, False, False, 0, ""), System.String())
        asce = True

        If CType(result(0), Double) > 0 Then
            i선택품목코드 = CType(result(0), Integer)
            tb품목시작범위.Text = result(1)
            tb품목끝범위.Text = result(1)
        End If
    End Sub

    Private Sub tb품목시작범위_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품목시작범위.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            asce = False
            bt품명_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' The print-all label shows only while both employee boxes are blank, and whitespace alone
    ''' counts as blank.
    ''' </summary>
    Private Sub tb사원끝범위_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb사원끝범위.TextChanged, tb사원시작범위.TextChanged
        If tb사원시작범위.Text.Trim = "" And tb사원끝범위.Text.Trim = "" Then
            lb사원전체출력.Visible = True
        Else
            lb사원전체출력.Visible = False
        End If
    End Sub
    Private Sub tb품목시작범위_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb품목시작범위.TextChanged, tb품목끝범위.TextChanged
        If tb품목시작범위.Text.Trim = "" And tb품목끝범위.Text.Trim = "" Then
            lb품목전체출력.Visible = True
        Else
            lb품목전체출력.Visible = False
        End If
    End Sub
    Private Sub tb거래처끝범위_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb거래처끝범위.TextChanged, tb거래처시작범위.TextChanged
        If tb거래처시작범위.Text.Trim = "" And tb거래처끝범위.Text.Trim = "" Then
            lb거래처전체출력.Visible = True
        Else
            lb거래처전체출력.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The layout button is disabled when the external-file option is checked, and otherwise
    ''' follows ChkPass.
    ''' </summary>
    Private Sub ck외부파일작성용_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck외부파일작성용.CheckedChanged
        If ck외부파일작성용.Checked Then
            bt양식변경.Enabled = False
        ElseIf Not ChkPass(dd양식관리, 70, "") Then
            bt양식변경.Enabled = False
        Else
            bt양식변경.Enabled = True
        End If
    End Sub

    Private Sub bt도움말_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim help As New QNAhelp
        help.url = UtilWebService.url_Help(1064)
        help.Show()
    End Sub

    ''' <summary>
    ''' Does nothing until is옵션색상사용 is set. When checked it sets both pickers to today. When unchecked
    ''' it spans the month of x가상시계, taking the first eight characters of DTOC output and appending
    ''' "01", with ENDDAY giving the last day.
    ''' </summary>
    Private Sub ck오늘_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        If Not is옵션색상사용 Then Return
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy년 M월 d일 dddd"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy년 M월 d일 dddd"
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01-01")
        dt2.MinDate = dt1.MinDate
        If ck오늘.Checked Then
            dt1.Value = Today
            dt2.Value = Today
        Else
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        End If
    End Sub
    Private Sub bt오늘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    ''' <summary>
    ''' Sunday is 0, so going back dayOfWeek + 7 days from dt1 lands on the Sunday of the previous
    ''' week, and dt2 becomes the Saturday after it. Any failure, such as a value below MinDate, is
    ''' swallowed and leaves the pickers as far as they got.
    ''' </summary>
    Private Sub bt전주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전주.Click
        Dim dayOfWeek As Integer
        dayOfWeek = dt1.Value.DayOfWeek
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1 * dayOfWeek - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' Moves dt1 back one day and makes the range that single day.
    ''' </summary>
    Private Sub bt전일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Spans the month of x가상시계, not the month shown in the pickers.
    ''' </summary>
    Private Sub bt금월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금월.Click

        Try
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & ("01"))
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Steps back one month from dt1 to its first day. dt2 is derived from the new dt1, so the
    ''' range covers exactly that month.
    ''' </summary>
    Private Sub bt전월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전월.Click

        Try
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddMonths(-1), False, 0), 8) & ("01"))
            dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value, False, 0)))
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Spans Sunday through Saturday of the week of x가상시계.
    ''' </summary>
    Private Sub bt금주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금주.Click

        Dim dayOfWeek As Integer

        dayOfWeek = x가상시계.DayOfWeek
        Try
            dt1.Value = CTOD(DTOC(x가상시계.AddDays(-1 * dayOfWeek), False, 0))
            dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - dayOfWeek), False, 0))
        Catch ex As Exception
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Builds both ends from the first four characters of DTOC output for x가상시계 followed by fixed
    ''' suffixes, and a failed conversion is swallowed.
    ''' </summary>
    Private Sub bt금년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-12-31")
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Same construction from dt1 moved back a year, and dt2 reads the already updated dt1.
    ''' </summary>
    Private Sub bt전년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Try
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 4) & "-12-31")
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

#End Region

End Class
