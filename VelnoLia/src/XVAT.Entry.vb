Imports System.Data.OleDb

Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

#Region "신규 수정취소"

    ''' <summary>
    ''' Saving is handed entirely to F계산서저장; this handler does no checks of its own.
    ''' </summary>
    Private Sub XVAT_bt저장_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt저장.Click
        F계산서저장()
    End Sub

    Private Sub XVAT_bt입력취소_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt입력취소.Click
        ' When avis is "신규" the cancel goes through without a prompt; otherwise it only goes ahead
        ' if the user answers Yes.
        If avis = "신규" OrElse MsgBox("입력상태를 취소합니다.", MsgBoxStyle.YesNo, "입력취소") = MsgBoxResult.Yes Then
            ' Cancelling returns to the first tab and re-enables it, calls F버튼사용설정(True), then
            ' disables TabPage2.
            TabControl1.SelectedIndex = 0
            TabPage1.Enabled = True
            F버튼사용설정(True)
            TabPage2.Enabled = False
        End If
    End Sub

#End Region

#Region "업로드/다운로드"

    Private Sub XVAT_bt불러오기_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt불러오기.Click
        ' F읽기 is called with an empty argument, and the row count of fpS afterwards decides
        ' whether to show the "no slips" message.
        F읽기("")
        If fpS.RowCount = 0 Then
            util.SIGN("등록된 전표가 없습니다.", 2, , True, False, True)
        End If

    End Sub

#End Region

#Region "TabPage1 TabPage2 입력항목 (매출 매입)"

    ''' <summary>
    ''' One handler serves all three radio buttons, so cell (17,29) always ends up showing the
    ''' caption of the checked button, or blank when 공란 is the one checked.
    ''' </summary>
    Private Sub XVAT_rd영수_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rd영수.CheckedChanged, rd청구.CheckedChanged, rd공란.CheckedChanged
        If rd영수.Checked Then
            FpS매출.Cells(17, 29).Text = rd영수.Text
        ElseIf rd청구.Checked Then
            FpS매출.Cells(17, 29).Text = rd청구.Text
        Else
            FpS매출.Cells(17, 29).Text = ""
        End If
    End Sub

    Private Sub XVAT_tb거래처_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            eventArgs.Handled = True

            ' avik is cleared only on this Enter path, so G_EDIT gets False here. The bt거래처
            ' handler sets it back to True right after the call, so a plain button click passes
            ' True.
            avik = False
            XVAT_bt거래처_Click(eventSender, eventArgs)
        End If
    End Sub

    Private Sub XVAT_bt거래처_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt거래처.Click

        Dim 사입처 As String
        Me.Cursor = Cursors.WaitCursor
        ' i거래처코드 is reset before the lookup, so a failed or cancelled pick leaves it at 0, and
        ' bt거래검색 then refuses to search.
        i거래처코드 = 0

        With FpS매출

            ' G_EDIT returns an array whose element 0 is read as the numeric customer code and
            ' element 1 as the customer name.
            Dim 거래처() As String = MAINUT3.G_EDIT(0, tb거래처.Text, False, avik, False, False)
            avik = True

            ' Only a code above zero counts as a chosen customer; anything else takes the Else
            ' branch, which blanks the name fields.
            If CDbl(거래처(0)) > 0 Then
                i거래처코드 = CInt(거래처(0))
                s거래처명 = 거래처(1)
                tb거래처.Text = 거래처(1)
                Dim da As OleDbDataAdapter
                Dim cn As New OleDbConnection(config.ConnStr)
                ' The customer row is fetched by custno using the code just stored in i거래처코드.
                da = New OleDbDataAdapter("select * from xzcust where custno=" & i거래처코드, cn)
                Dim dt As New DataTable
                da.Fill(dt)

                Dim dr As DataRow = dt.Rows(0)
                .Cells(2, 20).Text = util.NullToStr(dr("param"))

                사입처 = util.NullToStr(dr("param41"))
                ' param41 is split on ";": the first piece is used as a substitute supplier name,
                ' and the second piece, converted by drVAL, picks the contact field below.
                Dim SS() As String = util.drSPLIT(사입처, ";", 2, 1000)
                사입처 = SS(0)
                Dim 사업자 As Integer = CInt(util.drVAL(SS(1), True))

                ' With no substitute name, the sheet gets companyname and the label uses the
                ' picked name s거래처명; otherwise the substitute name goes into both.
                If 사입처.Trim.Length = 0 Then
                    .Cells(3, 20).Text = util.NullToStr(dr("companyname"))
                    lb거래처코드.Text = s거래처명 & " " & i거래처코드 & "; "
                Else
                    .Cells(3, 20).Text = 사입처
                    lb거래처코드.Text = 사입처 & " " & i거래처코드 & "; "
                End If

                .Cells(3, 27).Text = util.prtSUBS(util.NullToStr(dr("notesa")), 1, 30)
                ' A second piece of zero puts attr into cell (4,20); any other number puts
                ' etaxmail there.
                If 사업자 = 0 Then
                    .Cells(4, 20).Text = util.NullToStr(dr("attr"))
                Else
                    .Cells(4, 20).Text = util.NullToStr(dr("etaxmail"))
                End If

                .Cells(5, 20).Text = util.NullToStr(dr("postno"))
                .Cells(5, 27).Text = util.NullToStr(dr("newpatientcd"))
                .Cells(7, 20).Text = util.NullToStr(dr("companyssumnum"))
                .Cells(8, 20).Text = util.NullToStr(dr("realcitizenno"))
                ' psectionid always goes into (2,27). Only when it is non-empty is (11,4)
                ' overwritten with a caption built from param39.
                Dim 공급받자 As String = util.NullToStr(dr("psectionid"))
                .Cells(2, 27).Text = 공급받자
                If 공급받자.Length > 0 Then
                    .Cells(11, 4).Text = "공급받자 " & util.NullToStr(dr("param39"))
                End If

                VatUtil.make부서담당combo(dt, cb부서담당호출)

                ' When WORK is 1 and param38 is positive, the supplier-side cells in columns 4 and
                ' 11 are each passed through sv공급자대체 with that value, using their current text as
                ' input. (2,11), (6,4) and (6,11) are blanked.
                Dim 담당 As Integer = Convert.ToInt32(util.NullToNum(dr("param38")))
                If WORK = 1 AndAlso 담당 > 0 Then
                    .Cells(2, 4).Text = VatUtil.sv공급자대체(.Cells(2, 4).Text, "", "", False, 담당)
                    .Cells(3, 4).Text = VatUtil.sv공급자대체(.Cells(3, 4).Text, "", "", False, 담당)
                    .Cells(3, 11).Text = VatUtil.sv공급자대체(.Cells(3, 11).Text, "", "", False, 담당)
                    .Cells(4, 4).Text = VatUtil.sv공급자대체(.Cells(4, 4).Text, "", "", False, 담당)
                    .Cells(5, 4).Text = VatUtil.sv공급자대체(.Cells(5, 4).Text, "", "", False, 담당)
                    .Cells(5, 11).Text = VatUtil.sv공급자대체(.Cells(5, 11).Text, "", "", False, 담당)
                    .Cells(2, 11).Text = ""
                    .Cells(6, 4).Text = ""
                    .Cells(6, 11).Text = ""
                    .Cells(7, 4).Text = VatUtil.sv공급자대체(.Cells(7, 4).Text, "", "", False, 담당)
                    .Cells(8, 4).Text = VatUtil.sv공급자대체(.Cells(8, 4).Text, "", "", False, 담당)
                End If
                dr = Nothing

            Else
                s거래처명 = ""
                tb거래처.Text = ""
                lb거래처코드.Text = ""
            End If
        End With

        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "TabPage3 세금계산서 입력항목"

    ''' <summary>
    ''' The issue date is written to (10,0) in the DTOC4 format every time the picker changes.
    ''' </summary>
    Private Sub XVAT_dt작성_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dt작성.ValueChanged
        With FpS매출
            .Cells(10, 0).Text = util.DTOC4(dt작성.Value, False)
        End With
    End Sub

    Private Sub XVAT_dt거래1_CloseUp(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles dt거래1.CloseUp, dt거래1.ValueChanged
        ' Each transaction-date picker writes to the sheet only while is로드완료 is True, so setting
        ' picker values while is로드완료 is False leaves rows 13–16 untouched. CloseUp and ValueChanged
        ' both fire it, which simply rewrites the same text.
        If Not is로드완료 Then Exit Sub
        With FpS매출
            ' Month and day are zero-padded to two digits; for example, 5 March gives "03" and
            ' "05". Picker 1 writes row 13, and pickers 2–4 write rows 14–16.
            .Cells(13, 0).Text = util.STRZERO(dt거래1.Value.Month, 2)
            .Cells(13, 1).Text = util.STRZERO(dt거래1.Value.Day, 2)
        End With
    End Sub

    Private Sub XVAT_dt거래2_CloseUp(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles dt거래2.CloseUp, dt거래2.ValueChanged
        If Not is로드완료 Then Exit Sub
        With FpS매출
            .Cells(14, 0).Text = util.STRZERO(dt거래2.Value.Month, 2)
            .Cells(14, 1).Text = util.STRZERO(dt거래2.Value.Day, 2)
        End With
    End Sub

    Private Sub XVAT_dt거래3_CloseUp(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles dt거래3.CloseUp, dt거래3.ValueChanged
        If Not is로드완료 Then Exit Sub
        With FpS매출
            .Cells(15, 0).Text = util.STRZERO(dt거래3.Value.Month, 2)
            .Cells(15, 1).Text = util.STRZERO(dt거래3.Value.Day, 2)
        End With
    End Sub

    Private Sub XVAT_dt거래4_CloseUp(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles dt거래4.CloseUp, dt거래4.ValueChanged
        If Not is로드완료 Then Exit Sub
        With FpS매출
            .Cells(16, 0).Text = util.STRZERO(dt거래4.Value.Month, 2)
            .Cells(16, 1).Text = util.STRZERO(dt거래4.Value.Day, 2)
        End With
    End Sub

#End Region

#Region "TabPage4 합계표 과세구분"

    Private Sub XVAT_rd과세_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rd과세.CheckedChanged, rd비과세.CheckedChanged, rd면세.CheckedChanged, rd영세.CheckedChanged

        ' 면세 and 영세 blank the headings in (9,17) and (12,25), and they clear and lock the tax
        ' column i세액열 in rows 13–16. 과세 and 비과세 restore those headings and unlock the column.
        If rd면세.Checked Or rd영세.Checked Then
            If rd영세.Checked Then
                FpS매출.Cells(0, 0).Text = avic & " 영세율 대상거래내역"
            Else
                FpS매출.Cells(0, 0).Text = avic & " 부가가치세 면세거래내역"
            End If
            FpS매출.Cells(9, 17).Text = ""
            FpS매출.Cells(12, 25).Text = ""
            For i As Integer = 13 To 16
                FpS매출.Cells(i, i세액열).Text = ""
                FpS매출.Cells(i, i세액열).Locked = True
            Next
        Else
            FpS매출.Cells(0, 0).Text = avic & " 부가가치세 과세거래내역"
            FpS매출.Cells(9, 17).Text = "② 미발행현금매출"
            FpS매출.Cells(12, 25).Text = "⑥ 일반매입분"
            For i As Integer = 13 To 16
                FpS매출.Cells(i, i세액열).Text = ""
                FpS매출.Cells(i, i세액열).Locked = False
            Next

        End If

        ' The split checkbox is usable only under 비과세. F시트합계 then re-totals the sheet, so after a
        ' 면세/영세 switch the totals carry zero tax.
        ck비과세나누기.Enabled = rd비과세.Checked
        F시트합계(FpS매출)

    End Sub

    Private Sub XVAT_bt거래검색_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt거래검색.Click

        Dim 공급가액총계, 세액총계 As Decimal

        Dim ad As OleDbDataAdapter
        Dim con As OleDbConnection
        Dim dt As DataTable

        Dim i, SANO As Integer
        Dim sGROUP As String

        ' A customer must have been picked first, because i거래처코드 is the filter for every query
        ' below.
        If i거래처코드 = 0 Then
            util.SIGN("거래처를 지정해야 합니다.", 2, , True, False, True)
            Exit Sub
        End If

        s조회시작일 = util.DTOC(dt거래검색1.Value, False, 0)
        s조회종료일 = util.DTOC(dt거래검색2.Value, False, 0)

        ' i조회시작연도 and i조회종료연도 are the years of the period's start and end. One table per year is
        ' queried, so a period spanning two years reads two tables.
        i조회시작연도 = util.CTOD(util.YEAR4(s조회시작일)).Year
        i조회종료연도 = util.CTOD(util.YEAR4(s조회종료일)).Year

        ' sGROUP only supplies the GROUP BY list, and it varies with WORK and the collection-basis
        ' checkbox. The select list is always *.
        If WORK = 1 Then
            If ck수금액기준.Checked Then
                sGROUP = "a.mid, a.jun_term, a.jeondat, a.deadat, a.sanja,  sum(a.amt) as 금액합"
            Else
                sGROUP = "a.mid, a.jun_term, a.jeondat, a.deadat, a.sanja, a.occurdat, a.occurney, a.disdrgno, a.chkdrgno, sum(a.amt) as 금액합"
            End If

        Else
            sGROUP = "a.mid, a.gotye, a.taxtype, a.accno, a.occurdat, sum(a.amt) as amt"
        End If

        Dim sSQL As String = ""
        con = New OleDbConnection(config.ConnStr)

        dt = New DataTable

        With FpS매출
            For i = i조회시작연도 To i조회종료연도

                ' Rows are kept when occurdat lies between s조회시작일 and s조회종료일 inclusive, taxtype is
                ' below 3 (3 or below under 영세), and the customer appears as either sanja or chkdrgno.
                sSQL = "select * from xvatdt" & util.cYY(i) & _
                         " a WHERE a.occurdat>='" & s조회시작일 & "' and a.occurdat<='" & s조회종료일 & "'" & _
                         " and a.taxtype" & IIf(rd영세.Checked, "<=3", "<3") & " and (a.sanja=" & i거래처코드 & " or a.chkdrgno=" & i거래처코드 & ")" & _
                         " group by " & sGROUP

                ad = New OleDbDataAdapter(sSQL, con)

                Try
                    ' Fill appends each year's rows to the same table. Any failure shows its
                    ' message and abandons the search before the sheet is touched.
                    ad.Fill(dt)

                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try

            Next

            If dt.Rows.Count = 0 Then
                MsgBox("검색 거래처가 데이타가 없습니다.")
                Exit Sub
            End If

            ' Sorting by taxtype then occurdat means the "first" text picked below is the earliest
            ' row of the lowest tax type.
            dt.DefaultView.Sort = "taxtype, occurdat"

            ' These hold the first dvat value seen, as text, for each case. MK1 is taxtype 0 under
            ' 과세, ME1 is 1 under 면세, EE1 is 3 under 영세, Remk is taxtype 0 otherwise, and SAB_remk
            ' is any row.
            Dim MK1 As String = ""
            Dim ME1 As String = ""
            Dim EE1 As String = ""
            Dim Remk As String = ""
            Dim SAB_remk As String = ""

            For i = 0 To dt.DefaultView.Count - 1
                Dim dv As DataRowView = dt.DefaultView(i)
                SANO = Convert.ToInt32(util.NullToNum(dv("taxtype")))
                d세액 = CDec(dv("vat"))
                avhp = CInt(dv("mid"))
                avhq = CInt(dv("sanja"))
                avhr = CInt(dv("chkdrgno"))
                avhw = CDec(dv("dvat"))
                ' Because of the ElseIf chain, a row can fill at most one of the first four, while
                ' SAB_remk always takes the very first row.
                If MK1 = "" And SANO = 0 And rd과세.Checked Then
                    MK1 = dv("dvat") & ""
                ElseIf ME1 = "" And SANO = 1 And rd면세.Checked Then
                    ME1 = dv("dvat") & ""
                ElseIf EE1 = "" And SANO = 3 And rd영세.Checked Then
                    EE1 = dv("dvat") & ""
                ElseIf Remk = "" And SANO = 0 Then
                    Remk = dv("dvat") & ""
                End If
                If SAB_remk = "" Then
                    SAB_remk = dv("dvat") & ""
                End If
                dv = Nothing

                ' On the collection basis only the supply total grows and the tax total stays 0.
                ' For example, a row with mid 1, dvat 1000 and vat 100 adds 1100, while mid 5 with
                ' the same amounts adds 1000.
                If WORK = 1 AndAlso ck수금액기준.Checked Then
                    If i거래처코드 = avhq Then
                        Select Case avhp
                            Case 1, 5, 8, 11, 30, 31
                                If avhp = 1 Or avhp = 11 Then
                                    공급가액총계 = 공급가액총계 + (avhw + d세액)
                                Else
                                    공급가액총계 = 공급가액총계 + avhw
                                End If
                        End Select
                    End If
                    ' Rows where the customer is chkdrgno count only for mid 12, which adds dvat
                    ' plus vat, and mid 28, which adds dvat.
                    If i거래처코드 = avhr Then
                        Select Case avhp
                            Case 12
                                공급가액총계 = 공급가액총계 + (avhw + d세액)
                            Case 28
                                공급가액총계 = 공급가액총계 + avhw
                        End Select
                    End If
                Else
                    ' Otherwise a row counts when the customer is sanja with mid up to 4 or equal
                    ' to 16, or is chkdrgno with mid 19, 20, 22 or 23.
                    If (i거래처코드 = avhq And (avhp <= 4 Or avhp = 16)) Or _
                    (i거래처코드 = avhr And (avhp = 19 Or avhp = 22 Or _
                    avhp = 23 Or avhp = 20)) Then
                        ' 과세 sums supply and tax of rows with nonzero vat. The other types sum
                        ' supply only, from zero-vat rows with taxtype 1 (면세), taxtype 3 (영세), or
                        ' any other taxtype (비과세).
                        If rd과세.Checked Then
                            If d세액 <> 0 Then
                                공급가액총계 = 공급가액총계 + avhw
                                세액총계 = 세액총계 + d세액
                            End If
                        ElseIf rd면세.Checked Then
                            If d세액 = 0 And SANO = 1 Then
                                공급가액총계 = 공급가액총계 + avhw
                            End If
                        ElseIf rd영세.Checked Then
                            If d세액 = 0 And SANO = 3 Then
                                공급가액총계 = 공급가액총계 + avhw
                            End If
                        Else
                            If d세액 = 0 And SANO <> 1 And SANO <> 3 Then
                                공급가액총계 = 공급가액총계 + avhw
                            End If

                        End If

                    End If
                End If

            Next

            ' The text chosen for the selected tax type goes to row 13, column i품목열. If that text
            ' is empty, it falls back to the first row's dvat.
            If rd과세.Checked Then
                .Cells(13, i품목열).Text = MK1
            ElseIf rd면세.Checked Then
                .Cells(13, i품목열).Text = ME1
            ElseIf rd영세.Checked Then
                .Cells(13, i품목열).Text = EE1
            Else
                .Cells(13, i품목열).Text = Remk
            End If
            If .Cells(13, i품목열).Text = "" Then
                .Cells(13, i품목열).Text = SAB_remk
            End If

            If rd비과세.Checked And ck비과세나누기.Checked Then
                ' Under 비과세 with the split checkbox, the total is treated as tax-inclusive: 11000
                ' gives 10000 and 1000, and 10500 gives round(9545.45) = 9545 and 955.
                Dim 공급가액 As Decimal = util.ROUND(CDec(공급가액총계 / 1.1), 0)
                Dim 세액 As Decimal = 공급가액총계 - 공급가액
                .Cells(13, i공급가열).Text = util.TRG(공급가액, config.xxPICGUM, "0")
                .Cells(13, i세액열).Text = util.TRG(세액, config.xxPICGUM, "0")
            Else
                .Cells(13, i공급가열).Text = util.TRG(공급가액총계, config.xxPICGUM)
                ' Under 면세 the tax cell is left alone; the tax-type handler has already cleared
                ' and locked it.
                If rd면세.Checked = False Then .Cells(13, i세액열).Text = util.TRG(세액총계, config.xxPICGUM)
            End If

            If ck미발행분.Checked Then
                Dim VAT As New VATMULTI
                Dim target As Integer
                ' The selected tax type maps to a target code of 0, 2, 4 or 1 for
                ' VATMULTI.XVAT_F거래검색.
                If rd과세.Checked Then
                    target = 0
                ElseIf rd면세.Checked Then
                    target = 2
                ElseIf rd영세.Checked Then
                    target = 4
                Else
                    target = 1
                End If
                VAT.XVAT_F거래검색(i거래처코드, dt거래검색1.Value, dt거래검색2.Value, 공급가액총계, 세액총계, target)
                ' In this branch, the totals as they stand after the call are written straight
                ' into row 13 and the summary cells, so rows 14–16 are not added in.
                .Cells(13, i공급가열).Text = util.TRG(공급가액총계, config.xxPICGUM, "0")
                .Cells(13, i세액열).Text = util.TRG(세액총계, config.xxPICGUM, "0")
                .Cells(10, 4).Text = util.TRG(공급가액총계, config.xxPICGUM)
                .Cells(10, 17).Text = util.TRG(세액총계, config.xxPICGUM)
                .Cells(18, 0).Text = util.TRG(공급가액총계 + 세액총계, config.xxPICGUM)
            Else
                ' Without the unissued option, the summary is rebuilt by F시트합계 from all four detail
                ' rows.
                F시트합계(FpS매출)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sums columns i공급가열 and i세액열 over rows 13–16 into d공급가합계 and d세액합계, then writes supply (10,4),
    ''' tax (10,17) and their sum (18,0). For example, supply 1000 and 2000 with tax 100 and 200
    ''' give 3000, 300 and 3300.
    ''' </summary>
    Private Sub F시트합계(ByVal sheet As FarPoint.Win.Spread.SheetView)

        ' Both totals are form fields that persist between calls, so they are zeroed before each
        ' re-summing.
        d공급가합계 = 0
        d세액합계 = 0
        For i As Integer = 0 To 3
            ' Each cell's Value goes through drVAL before being added, so each cell counts as
            ' whatever number drVAL gives for its text.
            d공급가합계 = CDec(d공급가합계 + util.drVAL(CStr(sheet.Cells(13 + i, i공급가열).Value), True))
            d세액합계 = CDec(d세액합계 + util.drVAL(CStr(sheet.Cells(13 + i, i세액열).Value), True))
        Next
        sheet.Cells(10, 4).Text = util.TRG(d공급가합계, config.xxPICGUM)
        sheet.Cells(10, 17).Text = util.TRG(d세액합계, config.xxPICGUM)
        sheet.Cells(18, 0).Text = util.TRG(d공급가합계 + d세액합계, config.xxPICGUM)

    End Sub

#End Region

End Class
