Partial Public Class fmDalteVelMain
    Inherits VelnoLia.ucMain

    ''' <summary>
    ''' Owns the sale lines: created in POSStartProc with the message label, its PanmeDv is bound to
    ''' dgvJunpo, and every price, quantity, delete, discount and payment action goes through it
    ''' before ShowPanme refreshes the screen.
    ''' </summary>
    Dim xPanme As clsPanme
    ''' <summary>
    ''' Width left over for the itemName column after the fixed-width columns are subtracted in
    ''' POSStartProc.
    ''' </summary>
    Dim xVatWidth As Integer


    ''' <summary>
    ''' Opened in POSStartProc with OpenScanner and closed in the Closed handler with CloseScanner,
    ''' each paired with its configured port from SetInfo.
    ''' </summary>
    Dim xScan1Port, xScan2Port As IO.Ports.SerialPort


    ''' <summary>
    ''' Returns True only when SetInfo.FirstRun is set, whether the setup dialog was confirmed or
    ''' cancelled, so the caller closes the form after any first-time setup; on later runs it
    ''' returns False and startup continues.
    ''' </summary>
    Private Function CheckSetInfo() As Boolean
        If SetInfo.FirstRun = True Then
            Dim fmSetUp As New POSconfig
            fmSetUp.ShowDialog()
            If fmSetUp.DialogResult <> Windows.Forms.DialogResult.OK Then
                MessageBox.Show("최초 실행시 기본설정이 없으면 종료됩니다.", "기본설정 알림", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                MessageBox.Show("기타 정학한 설정은 추후 초기설정에서 [POS Option] 항목에서 가능합니다.", "기본설정 알림", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
            Return True
        End If
        Return False
    End Function
    Private Sub fmDalteVelMain_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Clears the running flag that Load sets to True.
        xDR_POS작동중 = False

        CloseScanner(xScan1Port, SetInfo.Scanner1Port)
        CloseScanner(xScan2Port, SetInfo.Scanner2Port)
        If xPOS고객화면 IsNot Nothing Then
            xPOS고객화면.Close()
            ' Setting the reference to Nothing makes any later IsNot Nothing check treat the
            ' customer display as gone.
            xPOS고객화면 = Nothing
        End If
    End Sub


    Private Sub fmDalteVelMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "LormeLia 약국 POS 화면"
        xDR_POS작동중 = True
        ' SetInfo is rebuilt on every load, before CheckSetInfo reads FirstRun.
        SetInfo = New clsSetInfo
        ' Kept hidden while the setup dialog may be showing.
        Me.Visible = False
        ' After first-time setup the form closes without POSStartProc, so xPanme stays Nothing and
        ' the scanners are not opened.
        If CheckSetInfo() Then Me.Close() : Exit Sub
        POSStartProc()
    End Sub

    ''' <summary>
    ''' Order matters: xPanme must exist before ShowPanme and before the grid is bound to
    ''' xPanme.PanmeDv, and the grid layout must finish before RunItem and before lblPosName reads
    ''' xPanme.PosName.
    ''' </summary>
    Private Sub POSStartProc()
        MakeMessage(lblMsg)
        lblTitlePosName.Text = SetInfo.SawonTitleName & ":"
        btumWait.CaptionText = SetInfo.SujuName
        btWait.CaptionText = SetInfo.SujuName
        GetSujuList()
        If SetInfo.GetCompanyInfo Then
            lblCompany.Text = SetInfo.Company
        End If
        ' Branch name and POS mode are read only when a branch code is set; with 0 the branch
        ' label is cleared and xPosMode keeps whatever value it had.
        If SetInfo.JijomCode > 0 Then
            lb지점명.Text = DBUtil.GuraeRead("지점명", SetInfo.JijomCode, False, False)
            ' Only the values 1 and 2 change xPosMode; any other value leaves it untouched.
            Select Case cfg숫자("기본환경:POS", "POS작동방식", "")
                Case 1
                    xPosMode = "자동거래수행"
                Case 2
                    xPosMode = "많은량/위탁거래"
            End Select
            Pos결재수단사용여부표시()
        Else
            lb지점명.Text = ""
        End If
        xPanme = New clsPanme(lblMsg)
        CurrentPanme = xPanme ' the same sale under the name the buttons of .4 use
        ShowPanme()
        OpenScanner(xScan1Port, SetInfo.Scanner1Port, SetInfo.Scanner1Cut)
        OpenScanner(xScan2Port, SetInfo.Scanner2Port, SetInfo.Scanner2Cut)
        ' Points the shared xSerialBacodeText at tbItem after both scanner ports are opened.
        xSerialBacodeText = tbItem

        With dgvJunpo
            .DataSource = xPanme.PanmeDv
            .Columns("pancode").Visible = False
            .Columns("gno").Visible = False
            .Columns("bunmName").Visible = False
            .Columns("bunmCode").Visible = False
            ' The column is found by the same SetInfo.SawonTitleName text used for the title
            ' label, not by a fixed name.
            .Columns(SetInfo.SawonTitleName).Visible = False
            .Columns("sunup").Visible = False
            .Columns("sgsek").Visible = False
            .Columns("yoyangName").Visible = False
            .Columns("order_no").Visible = False
            .Columns("sawon").Visible = False
            .Columns("samount").Visible = False
            .Columns("pkName").Visible = False
            .Columns("ysAmount").Visible = False
            .Columns("itemUid").Visible = False
            .Columns("nsu").Visible = False
            .Columns("gubunCode").Visible = False
            .Columns("부가세금액").Visible = False
            .Columns("hiddenCol1").Visible = False
            .Columns("hiddenCol2").Visible = False
            .Columns("hiddenCol3").Visible = False
            ' Sorting is turned off on every column so header clicks cannot reorder rows, which
            ' Row지움 and the discount methods address by row index.
            For x As Integer = 0 To dgvJunpo.Columns.Count - 1
                dgvJunpo.Columns(x).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            .Columns("jaegoEa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("isugaEa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("damulEa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ea").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("itemCode").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("gieEndDate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("JaegoVolume").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Negative amounts show in parentheses with no minus sign, so -1500 appears as
            ' (1,500).
            .Columns("dan").DefaultCellStyle.Format = "#,##0 ;(#,##0)"
            .Columns("amt").DefaultCellStyle.Format = "#,##0 ;(#,##0)"
            .Columns("dcAmt").DefaultCellStyle.Format = "#,##0 ;(#,##0)"
            .Columns("noVatAmt").DefaultCellStyle.Format = "#,##0 ;(#,##0)"
            .Columns("oneDayAmt").DefaultCellStyle.Format = "#,##0 ;(#,##0)"
            .Columns("번호").Width = 40
            .Columns("gieEndDate").Width = 90
            .Columns("jaegoVolume").Width = 45
            .Columns("ea").Width = 65
            .Columns("dan").Width = 75
            .Columns("amt").Width = 75
            .Columns("dcAmt").Width = 65
            ' itemName takes whatever width is left; when a VAT ratio is set but DoVat is False,
            ' oneDayAmt is also subtracted, e.g. a 900 wide grid with itemCode 100, gieEndDate 90,
            ' sawonName 80, jaegoVolume 45 and ea 65 leaves 900-3-100-90-80-45-65 = 517.
            If SetInfo.VatRatio > 0 AndAlso SetInfo.DoVat = False Then
                xVatWidth = .Width - 3 - .Columns("itemCode").Width - .Columns("gieEndDate").Width _
                                       - .Columns("sawonName").Width - .Columns("jaegoVolume").Width _
                                       - .Columns("ea").Width - .Columns("oneDayAmt").Width
            Else
                xVatWidth = .Width - 3 - .Columns("itemCode").Width - .Columns("gieEndDate").Width _
                                       - .Columns("sawonName").Width - .Columns("jaegoVolume").Width _
                                       - .Columns("ea").Width
            End If
            ' Showing danwi takes another 40 from the itemName width.
            If SetInfo.ShowDanwi = True Then
                .Columns("danwi").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("danwi").Visible = True
                If SetInfo.단위대신박스입수 Then
                    .Columns("danwi").HeaderText = "박스입수"
                Else
                    .Columns("danwi").HeaderText = "단위"
                End If
                .Columns("danwi").Width = 40
                xVatWidth -= .Columns("danwi").Width
            End If
            .Columns("itemName").Width = xVatWidth
            RunItem()
            lblPosName.Text = xPanme.PosName
        End With


    End Sub

    Private Function GetApplicationName() As String
        Dim aFileName As String = Application.ExecutablePath
        Dim aArrItem() As String = aFileName.Split(New Char() {"\"c})
        Return aArrItem(aArrItem.Length - 1)
    End Function

    ''' <summary>
    ''' Colours and fills the customer labels from one row: a 사용자컬러 value other than empty or a bare
    ''' "|," is split into HTML back and fore colours, otherwise customerBujum 1 to 9 picks a back
    ''' colour from mcolor.ac컬러, e.g. 3 uses ac컬러(2); any other customerBujum leaves the colour as
    ''' it was.
    ''' </summary>
    Private Sub ShowDgv(ByVal rr As DataRow)
        Dim 사용자컬러() As String
        Dim mcolor As XBROW

        Dim d As String = NullToStr(rr("사용자컬러"))
        Dim r As Integer = rr("customerBujum")
        mcolor = New XBROW()
        mcolor.F사용자컬러읽기("")
        If d.Trim.Length > 0 AndAlso d <> "|," Then
            사용자컬러 = drSPLIT(d, "|,", 2, 1000)
            lbl고객상호.BackColor = ColorTranslator.FromHtml(사용자컬러(0))
            lbl고객상호.ForeColor = ColorTranslator.FromHtml(사용자컬러(1))
        Else
            If r >= 1 And r <= 9 Then
                lbl고객상호.BackColor = mcolor.ac컬러((r - 1))
            End If
        End If
        lbl고객상호.Text = rr("gName")
        ' Phone and mobile number are joined with one space.
        lblGTel.Text = rr("TEL") & " " & rr("HP")
        lblGJuso.Text = rr("JUSO")

    End Sub

    ''' <summary>
    ''' These buttons only send an Enter keystroke through SendKey.
    ''' </summary>
    Private Sub bt단가_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFind.MouseDown, btnEnter.MouseDown, btumEnter.MouseDown
        SendKey("{ENTER}")
    End Sub

    Private Sub bt단가_MouseDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt단가.MouseDown, btumDanga.MouseDown
        단가변경()
    End Sub

    ''' <summary>
    ''' With a current row, hands tbItem's text to xPanme.Item keyed by that row's 번호 and refreshes;
    ''' otherwise shows the price-key message; the text box is cleared on both paths.
    ''' </summary>
    Private Sub 단가변경()
        If CheckCurrentPointCell() Then
            xPanme.Item(dgvJunpo.SelectedRows(0).Cells("번호").Value) = tbItem.Text
            ShowPanme()
        Else
            InfoMessage("", True) = eMsg.키기능_단가변경키
        End If
        ClearItemText()
    End Sub

    Private Sub bt감소Ea_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt감소Ea.MouseDown, btumDecEa.MouseDown
        DEC수량()
    End Sub

    ''' <summary>
    ''' Unlike 단가변경, this clears tbItem only on the failure path.
    ''' </summary>
    Private Sub DEC수량()
        If CheckCurrentPointCell() Then
            xPanme.DecEa(dgvJunpo.SelectedRows(0).Cells("번호").Value) = tbItem.Text
            ShowPanme()
        Else
            InfoMessage("", True) = eMsg.키기능_수량키
            ClearItemText()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors DEC수량 but through xPanme.IncEa.
    ''' </summary>
    Private Sub INC수량()

        If CheckCurrentPointCell() Then
            xPanme.IncEa(dgvJunpo.SelectedRows(0).Cells("번호").Value) = tbItem.Text
            ShowPanme()
        Else
            InfoMessage("", True) = eMsg.키기능_수량키
            ClearItemText()
        End If
    End Sub

    Private Sub bt증가Ea_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt증가Ea.MouseDown, btumIncEa.MouseDown
        INC수량()
    End Sub

    Private Sub bt지움_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt지움.MouseDown, btumDel.MouseDown
        Row지움()
    End Sub

    ''' <summary>
    ''' Captures the row index before deleting so the selection can be restored afterwards.
    ''' </summary>
    Private Sub Row지움()
        Dim r As Integer = 0
        If CheckCurrentPointCell() Then
            r = dgvJunpo.SelectedCells(0).RowIndex
            ' When the last row is deleted the index steps back one, e.g. with 5 rows and index 4
            ' selected r becomes 3, the new last row.
            If r = dgvJunpo.RowCount - 1 Then r = dgvJunpo.RowCount - 2
            xPanme.DelRow(dgvJunpo.SelectedRows(0).Cells("번호").Value)
            ' Checked again because deleting the only line leaves no row to select.
            If CheckCurrentPointCell() Then
                dgvJunpo.Rows(r).Cells("번호").Selected = True
                BarCodeCalc(r, False)
            End If
            ShowPanme()
        Else
            InfoMessage("", True) = eMsg.키기능_DEL키
            ClearItemText()
        End If
    End Sub

    Private Sub bt할인Gum_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt할인Gum.MouseDown, btumDcGum.MouseDown
        금액할인()
    End Sub

    ''' <summary>
    ''' Needs numeric text and a current row; And evaluates CheckCurrentPointCell even when the text
    ''' is not numeric. The True flag marks an amount discount, after which the first row is
    ''' selected and recalculated.
    ''' </summary>
    Private Sub 금액할인()

        If IsNumeric(tbItem.Text) And CheckCurrentPointCell() Then
            xPanme.Discount할인(tbItem.Text, True)
            dgvJunpo.Rows(0).Cells("번호").Selected = True
            BarCodeCalc(0, False)
            ShowPanme()
        Else
            InfoMessage("", True) = eMsg.키기능_금액할인
            ClearItemText()
        End If
    End Sub

    Private Sub bt할인Per_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt할인Per.MouseDown, btumDcPer.MouseDown
        율할인()
    End Sub

    Private Sub 율할인()
        If IsNumeric(tbItem.Text) And CheckCurrentPointCell() Then
            ' Only 0 to 100 inclusive is applied; a value such as 150 skips the discount silently
            ' but the screen is still refreshed.
            If 0 <= CDec(tbItem.Text) And CDec(tbItem.Text) <= 100 Then
                xPanme.Discount할인(tbItem.Text, False)
                dgvJunpo.Rows(0).Cells("번호").Selected = True
                BarCodeCalc(0, False)
            End If
            ShowPanme()
        Else
            InfoMessage("", True) = eMsg.키기능_할인율적용
            ClearItemText()
        End If
    End Sub

    Private Sub btnPayCash_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPayCash.MouseDown
        POS현금결재()
    End Sub
    Private Sub btPayCard_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btPayCard.MouseDown
        POS카드결재()
    End Sub
    Private Sub btPayEtc_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btPayEtc.MouseDown, btumPayEtc.MouseDown
        POS기타결재()
    End Sub

    ''' <summary>
    ''' Each payment method follows the same pattern: set the card flag, show the dialog panel, pump
    ''' messages, pay through xPanme, refresh, clear when the grid has emptied, hide the panel and
    ''' reactivate the form.
    ''' </summary>
    Private Sub POS현금결재()
        is카드결재처리중 = False
        pnDialog.Visible = True
        lbldialog.Text = "현금으로 결재하는 중입니다"
        ' Lets the dialog panel paint before Payment runs on the UI thread.
        Application.DoEvents()
        xPanme.Payment(clsPanme.ePayKind.현금결재)
        ShowPanme()
        ' An empty grid after refresh means the sale was cleared, so the screen is reset with
        ' ClearPanme(True).
        If dgvJunpo.RowCount = 0 Then
            ClearPanme(True)
        End If
        pnDialog.Visible = False
        Activate()
    End Sub

    Private Sub POS카드결재()
        ' Only the card path sets is카드결재처리중 to True; cash and other payment reset it to False.
        is카드결재처리중 = True
        pnDialog.Visible = True
        lbldialog.Text = "Card로 결재하는 중입니다"
        Application.DoEvents()
        xPanme.Payment(clsPanme.ePayKind.카드결재)

        ShowPanme()
        If dgvJunpo.RowCount = 0 Then
            ClearPanme(True)
        End If
        pnDialog.Visible = False
        Activate()

    End Sub
    Private Sub POS기타결재()

        is카드결재처리중 = False
        pnDialog.Visible = True
        ' Uses ePayKind.기타결재 for payment recorded as credit or settled on account.
        lbldialog.Text = "외상 또는 여신이 계산 하는것으로 결재하는 중입니다"
        Application.DoEvents()
        xPanme.Payment(clsPanme.ePayKind.기타결재)
        ShowPanme()
        If dgvJunpo.RowCount = 0 Then
            ClearPanme(True)
        End If
        pnDialog.Visible = False
        Activate()
    End Sub


End Class
