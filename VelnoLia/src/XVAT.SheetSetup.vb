Imports FarPoint.Win.Spread

Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F시트지우기 resets this to 0 along with s거래처명 whenever the sheet's input cells are cleared.
    ''' </summary>
    Private i거래처코드 As Integer
    Private s거래처명 As String
    ''' <summary>
    ''' Prefix text that rd매출_CheckedChanged sets on each sales/purchases switch. F시트꾸미기 puts it in the sheet title
    ''' and rd매출_CheckedChanged puts it in the tab caption, so rd매출_CheckedChanged must run before F시트꾸미기.
    ''' </summary>
    Private avic As String
    ''' <summary>
    ''' Compared against fixed strings in F버튼사용설정 to decide which save and registration buttons are
    ''' enabled.
    ''' </summary>
    Private avis As String
    ''' <summary>
    ''' i품목열 through i비고열 are the item-row columns (rows 13 to 16) that F시트셀목록작성 copies into 시트셀목록: item,
    ''' spec, quantity, unit price, supply, VAT and remark, where F수정시트채우기 writes them.
    ''' </summary>
    Private i품목열 As Integer = 2
    Private i규격열 As Integer = 8
    Private i수량열 As Integer = 11
    Private i단가열 As Integer = 14
    Private i공급가열 As Integer = 19
    Private i세액열 As Integer = 25
    Private i비고열 As Integer = 30

    ''' <summary>
    ''' Each method here returns at once, doing nothing, when the guard call with its own number
    ''' returns false. Otherwise this method appends the fixed cells and then the item and footer
    ''' cells. It only appends, so each extra call adds the same entries again.
    ''' </summary>
    Private Sub F시트셀목록작성()
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21072) Then
            Return
        End If
        시트셀목록.Add(New Integer(1) {0, 26})
        시트셀목록.Add(New Integer(1) {0, 29})
        시트셀목록.Add(New Integer(1) {1, 26})
        시트셀목록.Add(New Integer(1) {2, 11})
        시트셀목록.Add(New Integer(1) {2, 20})
        시트셀목록.Add(New Integer(1) {2, 27})
        시트셀목록.Add(New Integer(1) {3, 20})
        시트셀목록.Add(New Integer(1) {3, 27})
        시트셀목록.Add(New Integer(1) {4, 20})
        시트셀목록.Add(New Integer(1) {5, 20})
        시트셀목록.Add(New Integer(1) {5, 27})
        시트셀목록.Add(New Integer(1) {6, 20})
        시트셀목록.Add(New Integer(1) {6, 27})
        시트셀목록.Add(New Integer(1) {7, 20})
        시트셀목록.Add(New Integer(1) {8, 20})
        시트셀목록.Add(New Integer(1) {2, 4})
        시트셀목록.Add(New Integer(1) {2, 11})
        시트셀목록.Add(New Integer(1) {3, 4})
        시트셀목록.Add(New Integer(1) {3, 11})
        시트셀목록.Add(New Integer(1) {4, 4})
        시트셀목록.Add(New Integer(1) {5, 4})
        시트셀목록.Add(New Integer(1) {5, 11})
        시트셀목록.Add(New Integer(1) {6, 4})
        시트셀목록.Add(New Integer(1) {6, 11})
        시트셀목록.Add(New Integer(1) {7, 4})
        시트셀목록.Add(New Integer(1) {8, 4})
        시트셀목록.Add(New Integer(1) {10, 0})
        시트셀목록.Add(New Integer(1) {10, 4})
        시트셀목록.Add(New Integer(1) {10, 17})
        시트셀목록.Add(New Integer(1) {10, 25})
        시트셀목록.Add(New Integer(1) {11, 4})
        ' Runs for idx 0 to 3, covering rows 13 to 16 with nine cells each (36 entries). The first
        ' two columns are fixed; the rest come from the column fields.
        Dim idx As Integer = 0
        Do
            시트셀목록.Add(New Integer(1) {13 + idx, 0})
            시트셀목록.Add(New Integer(1) {13 + idx, 1})
            시트셀목록.Add(New Integer(1) {13 + idx, Me.i품목열})
            시트셀목록.Add(New Integer(1) {13 + idx, Me.i규격열})
            시트셀목록.Add(New Integer(1) {13 + idx, Me.i수량열})
            시트셀목록.Add(New Integer(1) {13 + idx, Me.i단가열})
            시트셀목록.Add(New Integer(1) {13 + idx, Me.i공급가열})
            시트셀목록.Add(New Integer(1) {13 + idx, Me.i세액열})
            시트셀목록.Add(New Integer(1) {13 + idx, Me.i비고열})
            idx = idx + 1
        Loop While idx <= 3
        ' A single cell at row 17, column 29, between the item rows and the row-18 cells.
        시트셀목록.Add(New Integer(1) {17, 29})
        idx = 0
        ' Runs for idx 0 to 4, so row 18 gets columns 0, 5, 10, 15 and 20.
        Do
            시트셀목록.Add(New Integer(1) {18, 5 * idx})
            idx = idx + 1
        Loop While idx <= 4
    End Sub

    ''' <summary>
    ''' Only the tab radio buttons follow the enable argument. The four buttons below get their
    ''' state from avis, the menu item and the sales choice whatever the argument is.
    ''' </summary>
    Private Sub F버튼사용설정(ByVal enable As Boolean)
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21076) Then
            Return
        End If
        Me.rdtab전체.Enabled = enable
        Me.rdtab종이계산서.Enabled = enable
        Me.rdtab전자계산서.Enabled = enable
        Me.rdtab전자미전송.Enabled = enable
        Me.rdtab국세청제출.Enabled = enable
        Me.rdtab외부전자계산서.Enabled = enable
        Me.rdtab수정계산서.Enabled = enable
        Me.rdtab무효계산서.Enabled = enable
        ' Supplier registration needs both the multiple-supplier menu item enabled and avis
        ' differing from its string.
        Me.bt공급자등록.Enabled = Me.ctm복수공급자선택.Enabled AndAlso (Me.avis <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3868956))
        Me.bt저장.Enabled = (Me.avis <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3868964))
        Me.bt저장후종이인쇄.Enabled = (Me.avis <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3868972))
        ' Save-then-electronic-issue is only possible for sales: with purchases checked it stays
        ' disabled whatever avis holds.
        Me.bt저장후전자발행.Enabled = (Me.avis <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3868980)) AndAlso Me.rd매출.Checked
    End Sub

    ''' <summary>
    ''' Visibility is first reset to all shown, so buttons hidden for a previous tab come back, and
    ''' then the checked tab hides its own set. If no listed tab is checked, as with the all tab,
    ''' everything stays shown.
    ''' </summary>
    Private Sub sbRadioCheck()
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21080) Then
            Return
        End If
        bt수정.Visible = True
        bt인쇄.Visible = True
        bt수정계산서.Visible = True
        bt메일재전송공급자인쇄.Visible = True
        bt삭제.Visible = True
        bt승인취소.Visible = True
        bt전자계산서.Visible = True
        bt국세청전송.Visible = True
        ck유효건.Visible = True
        ck전자신고예정포함.Visible = True

        ' The branches are tried in order and only the first checked tab applies.
        If rdtab종이계산서.Checked = True Then
            bt수정계산서.Visible = False
            bt메일재전송공급자인쇄.Visible = False
            bt승인취소.Visible = False
            bt국세청전송.Visible = False
        ElseIf rdtab전자계산서.Checked = True Then
            bt수정.Visible = False
            bt삭제.Visible = False
            bt전자계산서.Visible = False
        ElseIf rdtab전자미전송.Checked = True Then
            bt수정.Visible = False
            bt수정계산서.Visible = False
            bt삭제.Visible = False
            bt전자계산서.Visible = False
        ElseIf rdtab국세청제출.Checked = True Then
            bt수정.Visible = False
            bt삭제.Visible = False
            bt승인취소.Visible = False
            bt전자계산서.Visible = False
            bt국세청전송.Visible = False
        ElseIf rdtab외부전자계산서.Checked = True Then
            '전자계산서->외부에서 발행한것
            bt수정.Visible = False
            bt수정계산서.Visible = False
            bt메일재전송공급자인쇄.Visible = False
            bt승인취소.Visible = False
            bt전자계산서.Visible = False
            bt국세청전송.Visible = False
        ElseIf rdtab수정계산서.Checked = True Then
            '수정계산서
            bt수정.Visible = False
            bt삭제.Visible = False
            bt전자계산서.Visible = False
        ElseIf rdtab무효계산서.Checked = True Then
            bt수정.Visible = False
            bt인쇄.Visible = False
            bt수정계산서.Visible = False
            bt메일재전송공급자인쇄.Visible = False
            bt승인취소.Visible = False
            bt전자계산서.Visible = False
            bt국세청전송.Visible = False
            ck유효건.Visible = False
            ck전자신고예정포함.Visible = False
        End If


        ' Applied after the tab branches so that, for purchases, the electronic-invoice button is
        ' hidden on every tab, including tabs that showed it.
        If rd매입.Checked Then
            bt전자계산서.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Styles the given sheet from the current choices: grid and text colours from WORK, the title
    ''' in cell (0,0) from avic plus a tax-free or taxable suffix, and the labels in row 2 at
    ''' columns 0 and 16 from sales or purchases.
    ''' </summary>
    Private Sub F시트꾸미기(ByVal sheet As SheetView)
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21084) Then
            Return
        End If
        If Me.WORK = 1 Then
            Dim lineColor As Color
            lineColor = New Color
            ' Each colour part is a string parsed as base 16. Color.FromArgb throws if a parsed
            ' part falls outside 0 to 255.
            lineColor = Color.FromArgb(Convert.ToInt16(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3868988), 16), Convert.ToInt16(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3868996), 16), Convert.ToInt16(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869004), 16))
            sheet.VerticalGridLine = New GridLine(GridLineType.Flat, lineColor)
            sheet.HorizontalGridLine = New GridLine(GridLineType.Flat, lineColor)
            sheet.DefaultStyle.ForeColor = Color.Red
        Else
            sheet.VerticalGridLine = New GridLine(GridLineType.Flat, Color.Blue)
            sheet.HorizontalGridLine = New GridLine(GridLineType.Flat, Color.Blue)
            sheet.DefaultStyle.ForeColor = Color.Blue
        End If
        If Me.rd면세.Checked Then
            sheet.Cells(0, 0).Text = Me.avic & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869012)
        Else
            sheet.Cells(0, 0).Text = Me.avic & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869028)
        End If
        If Me.rd매출.Checked Then
            sheet.Cells(2, 0).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869044)
            sheet.Cells(2, 16).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869054)
        Else
            sheet.Cells(2, 0).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869068)
            sheet.Cells(2, 16).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869082)
        End If
    End Sub

    ''' <summary>
    ''' Blanks every cell listed in 시트셀목록, so it clears nothing unless F시트셀목록작성 has filled the list. It
    ''' then resets i거래처코드, s거래처명 and the customer code label and text box.
    ''' </summary>
    Private Sub F시트지우기(ByVal sheet As SheetView)
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21088) Then
            Return
        End If
        Dim first As Integer = 0
        Dim idx As Integer
        Dim last As Integer = 시트셀목록.Count - 1
        ' With an empty list, last is -1 and the loop body never runs. Each entry is read through
        ' late-bound indexing of the stored Integer array.
        For idx = first To last
            Dim rowIdx As Integer = CInt(시트셀목록(idx)(0))
            Dim colIdx As Integer = CInt(시트셀목록(idx)(1))
            sheet.Cells(rowIdx, colIdx).Text = ""
        Next
        Me.i거래처코드 = 0
        Me.s거래처명 = ""
        lb거래처코드.Text = ""
        tb거래처.Text = ""
    End Sub

    ''' <summary>
    ''' One switch changes Checked on both radio buttons and raises the event on each, so this
    ''' handler can run twice per switch. Both runs read rd매출.Checked and so set the same state.
    ''' </summary>
    Private Sub rd매출_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rd매출.CheckedChanged, rd매입.CheckedChanged
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21092) Then
            Return
        End If
        If rd매출.Checked Then
            ' Sales: red styling, the sales-only buttons and menu items shown, and columns 0 to 1
            ' tinted MistyRose.
            Me.WORK = 1
            Me.avic = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869092)
            rd매출.ForeColor = Color.Red
            rd매입.ForeColor = Color.Gray
            Me.fpS.Columns(0, 1).BackColor = Color.MistyRose
            Me.fpS.Columns(0).Visible = True
            bt인쇄.Enabled = True
            bt전자계산서.Visible = True
            bt국세청전송.Visible = True
            bt승인취소.Visible = True
            ctm공급자전자계산서.Visible = True
            ctm1건1장.Visible = True
            ctm2건1장.Visible = True
            ctm공급받는자용전자인쇄조회.Visible = True
            bt메일재전송공급자인쇄.Visible = True
        Else
            ' This branch covers every case where sales is not checked. It hides the
            ' electronic-issue, tax-office send, approval-cancel and mail buttons and the related
            ' menu items, and tints the same columns LightCyan.
            Me.WORK = 2
            Me.avic = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869100)
            rd매출.ForeColor = Color.Gray
            rd매입.ForeColor = Color.Blue
            Me.fpS.Columns(0, 1).BackColor = Color.LightCyan
            Me.fpS.Columns(0).Visible = True
            bt인쇄.Enabled = True
            bt전자계산서.Visible = False
            ctm1건1장.Visible = False
            ctm2건1장.Visible = False
            ctm공급받는자용전자인쇄조회.Visible = False
            bt국세청전송.Visible = False
            bt승인취소.Visible = False
            ctm공급자전자계산서.Visible = False
            bt메일재전송공급자인쇄.Visible = False
        End If
        ' The tab caption uses the avic value just set, and the tab is disabled after every
        ' switch.
        Me.TabPage2.Text = Me.avic & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869108)
        Me.TabPage2.Enabled = False
        ck수금액기준.Visible = util.BooIF((WORK = 1), True, False)


        ' The data reload with an empty argument happens only when is로드완료 is true and only after all
        ' the styling above.
        If Not Me.is로드완료 Then
            Return
        End If
        Me.F읽기("")
    End Sub

    ''' <summary>
    ''' Shows how many e-invoices remain at the host service. With the host not OK or no network
    ''' connection, it shows one fixed message and skips the query.
    ''' </summary>
    Private Sub avko()
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21096) Then
            Return
        End If
        If config.is호스트OK = False Then
            lb잔여건수.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869124)
            Return
        End If
        If util.IsNetworkConnected = False Then
            lb잔여건수.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869124)
            Return
        End If

        Dim tba1 As String = util.STRT(VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869144), "", "", False, 0), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869156), "")
        Dim tba2 As String = util.STRT(VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869162), "", "", False, 0), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869170), "")
        Dim dt1 As DataTable
        Dim sql As String
        Dim total As Integer
        Dim t_used As Integer
        Dim t_max_cnt As Integer

        ' tba2 is spliced in before tba1, each between fixed query pieces, so swapping them
        ' changes the query.
        sql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869176) & tba2 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869298) & tba1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869358)

        Try
            ' Only the first returned row is read. If no rows come back, the label is blanked.
            dt1 = UtilWebService.QryHome(sql, True)
            If dt1.Rows.Count > 0 Then
                Dim dr1 As DataRow = dt1.Rows(0)
                t_used = Convert.ToInt32(util.NullToNum(dr1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869436))))
                t_max_cnt = Convert.ToInt32(util.NullToNum(dr1(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869458))))
                ' Remaining count is maximum minus used: for example, a maximum of 100 with 37
                ' used gives 63. If used exceeds the maximum, say 105 of 100, the result is -5 and
                ' is formatted as it stands.
                total = t_max_cnt - t_used

                ' The formatted count is wrapped between a fixed prefix and suffix.
                lb잔여건수.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869478) & util.TRA(CDec(total), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869492), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869506), -1, -1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3869512)
                dr1 = Nothing
            Else
                lb잔여건수.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub


End Class
