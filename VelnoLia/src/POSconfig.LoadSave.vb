Imports VelnoLia.clsSetInfo
Imports VelnoLia.config

Partial Public Class POSconfig
    Inherits System.Windows.Forms.Form

#Region " Windows 폼 디자이너에서 생성한 코드 "



#End Region

    ''' <summary>
    ''' Reuses the form that menuGO.F폼존재 returns for widSPACE, or creates a new frmSPACE when it
    ''' returns Nothing, then shows it modally in normal state with minimizing turned off.
    ''' </summary>
    Private Sub bt여백환경_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles bt여백환경.Click
        Dim frm As Form
        frm = menuGO.F폼존재(ehDrugNet.widSPACE, "")
        If frm Is Nothing Then frm = New frmSPACE
        frm.WindowState = FormWindowState.Normal
        frm.MinimizeBox = False
        frm.ShowDialog()
    End Sub


    ''' <summary>
    ''' Same pattern as bt여백환경_Click: an existing frm단가처리법 window is reused if F폼존재 finds one, and
    ''' it is shown modally so this dialog waits until it closes.
    ''' </summary>
    Private Sub bt단가처리법_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles bt단가처리법.Click
        Dim frm As Form
        frm = menuGO.F폼존재(ehDrugNet.widFrm단가처리법, "")
        If frm Is Nothing Then frm = New frm단가처리법
        frm.WindowState = FormWindowState.Normal
        frm.MinimizeBox = False
        frm.ShowDialog()
    End Sub

    Private Sub POSconfig_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim gubunStr As String = "금전함카드결제제외"
        ' Stores "1" when card payments are excluded from the cash drawer, otherwise "0".
        cfg(gubunStr, StrIF(ck금전함카드결제제외.Checked, "1", "0"))
    End Sub

    Private Sub POSconfig_Load(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim gubunStr As String
        Dim gubunDecimal As Decimal

        ' A cfgFCOLOR of 0 keeps the system colour. Any other value applies cfg가변창바탕색 and passes
        ' the new BackColor to F버튼색상처리 with every button on the form.
        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg가변창바탕색

            F버튼색상처리(BackColor, btCancle, btSave, btSearchDcCode, _
                            btSearchJiJomCode, btSearchSawonCode, btSearchSomaeCode, _
                            btSelectPrt, bt단가처리법, bt여백환경, bt출력대분류)
        End If

        ' Fills the 지점, 매출 customer, discount item and staff labels before anything else.
        ' btSave_Click later reads those labels back as codes.
        DisplayBasicCodeInfo()
        gbBasicCode.Enabled = True

        tbItemNameVAT.Text = SetInfo.ItemNameVat
        tbItemNameNoVat.Text = SetInfo.ItemNameNoVat
        cbCallVatItemNameForm.Checked = SetInfo.CallVatItemNameForm

        chkDoVat.Checked = SetInfo.DoVat

        chkPrtVatNoCalc.Checked = SetInfo.PrtVatNoCalc
        chkPrtVatCalc.Checked = SetInfo.PrtVatCalc

        ' The box is ticked only when the stored number is 0. btSave_Click writes "0" for ticked
        ' and "1" for unticked, so the value round-trips.
        gubunStr = "품목란부가세포함인쇄"
        ck품목란금액부가세포함인쇄.Checked = (cfg숫자(gubunStr, gubunDecimal, "") = 0)

        tbSujuName.Text = SetInfo.SujuName

        ' Each radio pair is set True first and then given the stored value, and its partner is
        ' set to the opposite. This leaves exactly one button of the pair checked whatever state
        ' the designer left.
        rd금전함사용.Checked = True
        rd금전함사용.Checked = SetInfo.UseDrawer
        rd금전함사용안함.Checked = Not rd금전함사용.Checked

        ' Ticked only when the stored number equals 1. Any other value, including 0, leaves card
        ' payments counted by the drawer.
        gubunStr = "금전함카드결제제외"
        ck금전함카드결제제외.Checked = BooIF((cfg숫자(gubunStr, gubunDecimal, "") = 1), True, False)

        UpDown수량허용자리수.Value = SetInfo.AutoNum
        UpDown매출할인버림자릿수.Value = SetInfo.매출할인버림자릿수

        tbPrtName.Text = SetInfo.PrtName
        tbprtTopMargin.Text = SetInfo.PrtTopMargin.ToString
        tbprtLeftMargin.Text = SetInfo.PrtLeftMargin.ToString
        ' Forcing True first means a stored False produces a True-to-False change. That raises
        ' CheckedChanged, so rb프린터직접연결방식콤포트_CheckedChanged enables the driver-name and margin
        ' controls and disables the port list.
        rb프린터직접연결방식콤포트.Checked = True
        rb프린터직접연결방식콤포트.Checked = SetInfo.PrtDirect

        rbSelectNormalPrt.Checked = True
        rbSelectMiniPrt.Checked = SetInfo.isSelectedMiniPrt

        rb프린터드라이버방식.Checked = Not rb프린터직접연결방식콤포트.Checked
        ' Same ordering as the printer mode: a stored False raises CheckedChanged, so
        ' cbIpgumList_CheckedChanged disables cbPrtJan.
        cbIpgumList.Checked = True
        cbIpgumList.Checked = SetInfo.PrtIpgumList
        cbPrtJan.Checked = SetInfo.PrtJan
        rbShortCutType1.Checked = True
        rbShortCutType1.Checked = SetInfo.ShortCut_Type1
        rbShortCutType2.Checked = Not rbShortCutType1.Checked

        rbRound.Checked = SetInfo.Round
        rbCut.Checked = Not rbRound.Checked

        tbItemNameVAT.Text = SetInfo.ItemNameVat
        tbItemNameNoVat.Text = SetInfo.ItemNameNoVat
        tbRTitle.Text = SetInfo.RecieptTitle

        Select Case SetInfo.ScrResolution
            Case eScrResolution.scr1024x768
                rbScr1024x768.Checked = True
            Case eScrResolution.scr1280x1024
                rbscr1280x1024.Checked = True
            Case Else
                rbScr1024x600.Checked = True
        End Select

        ' The customer-screen pairing is scr1280x1024 to rbScr1024x768고객, scr1024x600 to
        ' rbscr1280x1024고객, and anything else to OFF. The save code in btSave_Click uses the same
        ' pairing in reverse, so both must change together.
        Select Case SetInfo.ScrResolution고객
            Case eScrResolution.scr1280x1024
                rbScr1024x768고객.Checked = True
            Case eScrResolution.scr1024x600
                rbscr1280x1024고객.Checked = True
            Case Else
                rbscr고객OFF.Checked = True
        End Select

        ' The list order is "사용안함" at index 0, then every serial port name the machine reports,
        ' then USB1 to USB4 at the end.
        cbPrtPort.Items.Add("사용안함")
        For i = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            cbPrtPort.Items.Add(My.Computer.Ports.SerialPortNames(i))
        Next

        cbPrtPort.Items.Add("USB1")
        cbPrtPort.Items.Add("USB2")
        cbPrtPort.Items.Add("USB3")
        cbPrtPort.Items.Add("USB4")

        ' A match counts only at index 1 or above, because index 0 is "사용안함". With ports COM1 and
        ' COM3 the list is 사용안함, COM1, COM3, USB1 to USB4. A saved "COM3" selects index 2, while
        ' an unknown or blank name selects index 6, the last entry, USB4.
        cbPrtPort.SelectedIndex = IIf(cbPrtPort.FindStringExact(SetInfo.PrtPort) > 0, cbPrtPort.FindStringExact(SetInfo.PrtPort), cbPrtPort.Items.Count - 1)

        ckEaHap.Checked = True
        ckEaHap.Checked = SetInfo.EaHap

        ck단위보이게.Checked = SetInfo.ShowDanwi
        ck단위대신박스입수.Checked = SetInfo.단위대신박스입수

        ' Each scanner list is built the same way, but an unmatched saved name falls back to index
        ' 0, "사용안함", rather than the last entry.
        cbSCANNER1PORT.Items.Add("사용안함")
        For i = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            cbSCANNER1PORT.Items.Add(My.Computer.Ports.SerialPortNames(i))
        Next
        cbSCANNER1PORT.SelectedIndex = IIf(cbSCANNER1PORT.FindStringExact(SetInfo.Scanner1Port) > 0, cbSCANNER1PORT.FindStringExact(SetInfo.Scanner1Port), 0)

        cbSCANNER2PORT.Items.Add("사용안함")
        For i = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            cbSCANNER2PORT.Items.Add(My.Computer.Ports.SerialPortNames(i))
        Next
        cbSCANNER2PORT.SelectedIndex = IIf(cbSCANNER2PORT.FindStringExact(SetInfo.Scanner2Port) > 0, cbSCANNER2PORT.FindStringExact(SetInfo.Scanner2Port), 0)

        ckSCANNER1CUT.Checked = True
        ckSCANNER1CUT.Checked = SetInfo.Scanner1Cut

        ckSCANNER2CUT.Checked = True
        ckSCANNER2CUT.Checked = SetInfo.Scanner2Cut

        rbJikyong.Checked = True
        rbJikyong.Checked = IIf(SetInfo.PanmeType = ePanmeType.직영형, True, False)
        rbJijom.Checked = Not rbJikyong.Checked
        ' 지점 information is taken from the settings only under the 지점형 sales type. Under 직영형 the
        ' box is shown unticked.
        If rbJijom.Checked Then
            cbUseJijomInfo.Checked = SetInfo.UseJijomInfo
        Else
            cbUseJijomInfo.Checked = False
        End If
        cbAllowIpgum.Checked = SetInfo.AllowIpgum

        rbCardPay_Novan.Checked = IIf(SetInfo.CardPayType = eCardPayType.수기입력형, True, False)
        rbCardPay_Van.Checked = Not rbCardPay_Novan.Checked
        cbGuraeChange.Checked = SetInfo.GuraeChange
        cbInserItem.Checked = SetInfo.InsertItem
        ck바코드비고검색.Checked = SetInfo.FindBigoCode

        ck수주를견적으로대체.Checked = SetInfo.수주를견적으로대체
        ck최근거래내역창띄우기.Checked = SetInfo.ck최근거래내역창띄우기
        ck마이너스기호반품인식.Checked = SetInfo.ck마이너스기호반품인식
        ck전표저장실시간체크.Checked = SetInfo.ck전표저장실시간체크

        rd포인트_거래처별.Checked = True
        rd포인트_거래처별.Checked = SetInfo.포인트_거래처별
        rd포인트_결재방법별.Checked = Not SetInfo.포인트_거래처별
        tb포인트_카드.Text = SetInfo.포인트_카드
        tb포인트_현금비카드.Text = SetInfo.포인트_현금비카드

    End Sub

    ''' <summary>
    ''' One clsDbDrGurae instance serves both the 지점 and 매출 lookups. A code is looked up only when
    ''' it is above 0, so the -1 that btSave_Click writes for no 지점 leaves that label untouched.
    ''' When Find returns False, the labels also keep their designer text.
    ''' </summary>
    Private Sub DisplayBasicCodeInfo()
        Dim gu As New clsDbDrGurae
        Dim gd As New clsDbDrItem
        Dim sawon As New clsDbDrSawon

        If SetInfo.JijomCode > 0 Then
            If gu.Find(SetInfo.JijomCode) Then
                lblJijomCode.Text = gu.Info("코드").ToString
                lblJiJomName.Text = gu.Info()("거래처명")
            End If
        End If

        If SetInfo.SomaeCode > 0 Then
            If gu.Find(SetInfo.SomaeCode) Then
                lblSomaeCode.Text = gu.Info("코드").ToString
                lblSomaeName.Text = gu.Info()("거래처명")
            End If
        End If

        If SetInfo.DcCode > 0 Then
            If gd.Find(SetInfo.DcCode) Then
                lblDcCode.Text = gd.Info("코드").ToString
                lblDcName.Text = gd.Info()("품목명")
            End If
        End If

        If SetInfo.SawonCode > 0 Then
            If sawon.Find(SetInfo.SawonCode) Then
                lblSawonCode.Text = sawon.Info("코드").ToString
                lblSawonName.Text = sawon.Info("성명")
            End If
        End If

    End Sub


    Private Sub btSave_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btSave.Click
        Dim gubunStr As String = "품목란부가세포함인쇄"

        ' All three checks return before any SetInfo property is written, so a refused save leaves
        ' every setting as it was.
        If lblSomaeCode.Text = "" Then
            MessageBox.Show("매출 거래처가 선택되지않았습니다.", "주의요망", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        If lblDcCode.Text = "" Then
            MessageBox.Show("할인/추가 품목이 선택되지 않았습니다.", "주의요망", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        If lblSawonCode.Text = "" Then
            MessageBox.Show(SetInfo.SawonTitleName & "(매출)이 선택되지 않았습니다.", "주의요망", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        SetInfo.ItemNameVat = tbItemNameVAT.Text
        SetInfo.ItemNameNoVat = tbItemNameNoVat.Text
        SetInfo.CallVatItemNameForm = cbCallVatItemNameForm.Checked

        SetInfo.isSelectedMiniPrt = Me.rbSelectMiniPrt.Checked

        SetInfo.PrtDirect = rb프린터직접연결방식콤포트.Checked

        ' Choosing "사용안함" does not overwrite PrtPort, so the previously saved port is kept. The
        ' scanner ports below store "사용안함" directly.
        If cbPrtPort.SelectedItem <> "사용안함" Then
            SetInfo.PrtPort = cbPrtPort.SelectedItem
        End If

        SetInfo.PrtName = tbPrtName.Text

        SetInfo.RecieptTitle = tbRTitle.Text
        SetInfo.PrtJan = cbPrtJan.Checked
        SetInfo.PrtIpgumList = cbIpgumList.Checked

        SetInfo.PrtVatCalc = chkPrtVatCalc.Checked
        SetInfo.PrtVatNoCalc = chkPrtVatNoCalc.Checked

        cfg(gubunStr, StrIF(ck품목란금액부가세포함인쇄.Checked, "0", "1"))

        SetInfo.EaHap = ckEaHap.Checked

        SetInfo.ShowDanwi = ck단위보이게.Checked
        SetInfo.단위대신박스입수 = ck단위대신박스입수.Checked

        SetInfo.Scanner1Port = cbSCANNER1PORT.SelectedItem
        SetInfo.Scanner2Port = cbSCANNER2PORT.SelectedItem
        SetInfo.Scanner1Cut = ckSCANNER1CUT.Checked
        SetInfo.Scanner2Cut = ckSCANNER2CUT.Checked

        ' The labels hold the code text from DisplayBasicCodeInfo, so CInt turns it back into the
        ' numeric code.
        SetInfo.SomaeCode = CInt(lblSomaeCode.Text)
        SetInfo.DcCode = CInt(lblDcCode.Text)
        SetInfo.SawonCode = CInt(lblSawonCode.Text)
        ' A blank 지점 label stores -1. DisplayBasicCodeInfo skips codes that are not above 0, so
        ' the label stays blank on the next load.
        If lblJijomCode.Text <> "" Then
            SetInfo.JijomCode = CInt(lblJijomCode.Text)
            SetInfo.UseJijomInfo = cbUseJijomInfo.Checked
        Else
            SetInfo.JijomCode = -1
        End If
        SetInfo.ItemNameVat = tbItemNameVAT.Text
        SetInfo.ItemNameNoVat = tbItemNameNoVat.Text

        SetInfo.SujuName = tbSujuName.Text

        ' Non-numeric margin text stores 0. CInt rounds decimal input, half to even, so "12.5"
        ' becomes 12.
        If IsNumeric(tbprtTopMargin.Text) Then
            SetInfo.PrtTopMargin = CInt(tbprtTopMargin.Text)
        Else
            SetInfo.PrtTopMargin = 0
        End If

        If IsNumeric(tbprtLeftMargin.Text) Then
            SetInfo.PrtLeftMargin = CInt(tbprtLeftMargin.Text)
        Else
            SetInfo.PrtLeftMargin = 0
        End If

        SetInfo.DoVat = chkDoVat.Checked

        SetInfo.Round = rbRound.Checked
        SetInfo.ShortCut_Type1 = rbShortCutType1.Checked
        SetInfo.UseDrawer = rd금전함사용.Checked
        SetInfo.AllowIpgum = cbAllowIpgum.Checked

        SetInfo.PanmeType = IIf(rbJikyong.Checked, ePanmeType.직영형, ePanmeType.지점형)
        If rbJijom.Checked Then
            SetInfo.UseJijomInfo = cbUseJijomInfo.Checked
        Else
            SetInfo.UseJijomInfo = False
        End If

        If rbScr1024x768.Checked Then
            SetInfo.ScrResolution = eScrResolution.scr1024x768
        ElseIf rbscr1280x1024.Checked Then
            SetInfo.ScrResolution = eScrResolution.scr1280x1024
        Else
            SetInfo.ScrResolution = eScrResolution.scr1024x600
        End If

        ' This is the reverse of the load pairing: the 1024x768 button stores scr1280x1024, the
        ' 1280x1024 button stores scr1024x600, and OFF stores scr1024x768.
        If rbScr1024x768고객.Checked Then
            SetInfo.ScrResolution고객 = eScrResolution.scr1280x1024
        ElseIf rbscr1280x1024고객.Checked Then
            SetInfo.ScrResolution고객 = eScrResolution.scr1024x600
        Else
            SetInfo.ScrResolution고객 = eScrResolution.scr1024x768
        End If
        If rbCardPay_Novan.Checked Then
            SetInfo.CardPayType = eCardPayType.수기입력형
        Else
            SetInfo.CardPayType = eCardPayType.밴결재모듈형
        End If

        SetInfo.AutoNum = Me.UpDown수량허용자리수.Value
        SetInfo.매출할인버림자릿수 = Me.UpDown매출할인버림자릿수.Value

        SetInfo.InsertItem = cbInserItem.Checked
        SetInfo.GuraeChange = cbGuraeChange.Checked
        SetInfo.FindBigoCode = ck바코드비고검색.Checked

        SetInfo.수주를견적으로대체 = ck수주를견적으로대체.Checked
        SetInfo.ck최근거래내역창띄우기 = ck최근거래내역창띄우기.Checked
        SetInfo.ck마이너스기호반품인식 = ck마이너스기호반품인식.Checked
        SetInfo.ck전표저장실시간체크 = ck전표저장실시간체크.Checked

        SetInfo.포인트_거래처별 = rd포인트_거래처별.Checked
        SetInfo.포인트_카드 = tb포인트_카드.Text
        SetInfo.포인트_현금비카드 = tb포인트_현금비카드.Text

        ' When the form is shown with ShowDialog, setting DialogResult closes it and hands OK back
        ' to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btCancle_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btCancle.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Direct port connection and printer-driver mode are mutually exclusive. Direct mode uses only
    ''' the port list, while driver mode uses the printer name, the select button and the margins.
    ''' </summary>
    Private Sub rb프린터직접연결방식콤포트_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb프린터직접연결방식콤포트.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            cbPrtPort.Enabled = True
            btSelectPrt.Enabled = False
            tbPrtName.Enabled = False
            tbprtLeftMargin.Enabled = False
            tbprtTopMargin.Enabled = False
        Else
            cbPrtPort.Enabled = False
            btSelectPrt.Enabled = True
            tbPrtName.Enabled = True
            tbprtLeftMargin.Enabled = True
            tbprtTopMargin.Enabled = True
        End If
    End Sub


    Private Sub btSelectPrt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btSelectPrt.Click
        ' Only the chosen printer's name is kept. The dialog's other print settings are discarded.
        Dim dg As New System.Windows.Forms.PrintDialog
        Dim dialRtn As DialogResult
        dialRtn = dg.ShowDialog()
        If dialRtn = DialogResult.OK Then
            tbPrtName.Text = dg.PrinterSettings.PrinterName
        End If
    End Sub


    ''' <summary>
    ''' Printing the balance is offered only while the deposit list is printed, so cbPrtJan is
    ''' disabled otherwise.
    ''' </summary>
    Private Sub cbIpgumList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIpgumList.CheckedChanged
        If cbIpgumList.Checked Then
            cbPrtJan.Enabled = True
        Else
            cbPrtJan.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Ticking chkPrtVatNoCalc clears chkPrtVatCalc. Unticking it leaves chkPrtVatCalc as it is.
    ''' </summary>
    Private Sub chkPrtVatNoCalc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPrtVatNoCalc.CheckedChanged
        If Me.chkPrtVatNoCalc.Checked Then
            Me.chkPrtVatCalc.Checked = False
        End If
    End Sub
End Class
