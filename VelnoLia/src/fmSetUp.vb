Imports System.IO.StreamReader
Imports System.Drawing.Printing

''' <summary>
''' Settings dialog that copies the shared SetInfo values into its controls on load and writes most
''' of them back only when the confirm button is pressed. Cancel leaves SetInfo unchanged.
''' </summary>
Public Class fmSetUp

    ''' <summary>
    ''' Becomes True when a connection check succeeds or when stored SQL Server settings are loaded.
    ''' Any edit to the four SQL fields resets it to False.
    ''' </summary>
    Private bXdbConfirm As Boolean = False
    ''' <summary>
    ''' Becomes True when an MDB path comes from stored settings or from the file dialog.
    ''' </summary>
    Private bXdbDirSet As Boolean = False
    Private bFirstRun As Boolean = False
    Private WithEvents PDoc As PrintDocument

    ''' <summary>
    ''' The order of assignments matters here: several controls are set to one value and then to
    ''' another so that their CheckedChanged handlers run and leave dependent controls enabled or
    ''' disabled correctly.
    ''' </summary>
    Private Sub fmSetUp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = Me.Text & "  " & My.Application.Info.Title.ToString

        ' On first run the SQL fields stay empty and MDB is selected with a placeholder path.
        If SetInfo.FirstRun = False Then
            If SetInfo.Xdb = "MS-SQL" Then
                rbMSSQL.Checked = True
                tbHost.Text = SetInfo.XdbSource
                tbPass.Text = SetInfo.Xdbpass
                tbDb.Text = SetInfo.XdbDataBas
                tbUser.Text = SetInfo.XdbId
                ' This must come after the four text assignments, because each one raises
                ' tbHost_TextChanged, which clears the flag.
                bXdbConfirm = True
            Else
                rbMDB.Checked = True
                lblXdbDir.Text = SetInfo.XdbDir
                bXdbDirSet = True
            End If
        Else
            rbMDB.Checked = True
            lblXdbDir.Text = "ProgramFiles/Drnet/Data/Drnet.mdb"
        End If

        ' The designer default is unchecked. Checking it first guarantees that a stored False is a
        ' real change, so cbIpgumList_CheckedChanged runs and disables cbPrtJan.
        cbIpgumList.Checked = True
        cbIpgumList.Checked = SetInfo.PrtIpgumList

        cbPrtJan.Checked = SetInfo.PrtJan
        tbParam.Text = SetInfo.DrNetParam
        chkDoVat.Checked = SetInfo.DoVat
        chkPrtVat.Checked = SetInfo.PrtVat


        ' Both radio buttons are set explicitly, because setting one to False never checks its
        ' partner.
        rbUseDrawer.Checked = SetInfo.UseDrawer
        rbNoUseDrawer.Checked = Not rbUseDrawer.Checked

        ' When the stored value is False, checking rbA4Prt unchecks rbMiniPrt within GroupBox10.
        ' When it is True, rbA4Prt is set to False and rbMiniPrt stays checked.
        rbMiniPrt.Checked = True
        rbA4Prt.Checked = Not SetInfo.isSelectedMiniPrt

        tbPrtName.Text = SetInfo.PrtName
        tbprtTopMargin.Text = SetInfo.PrtTopMargin.ToString
        tbprtLeftMargin.Text = SetInfo.PrtLeftMargin.ToString
        rbRound.Checked = SetInfo.Round
        rbCut.Checked = Not rbRound.Checked
        ' Setting True first fires rbPrtDirect_CheckedChanged and enables the port list. A stored
        ' False then fires it again, which enables the Windows printer name and margin fields
        ' instead.
        rbPrtDirect.Checked = True
        rbPrtDirect.Checked = SetInfo.PrtDirect
        rbPrtNoDirect.Checked = Not rbPrtDirect.Checked
        tbSomaeCode.Text = SetInfo.SomaeCode.ToString
        tbFcode.Text = SetInfo.FreeCode
        tbVatRatio.Text = NumStr(SetInfo.VatRatio)
        tbRTitle.Text = SetInfo.RecieptTitle

        cbRunDrNet.Checked = SetInfo.RunDrNet
        LblDrNetDir.Text = SetInfo.DrNetPath

        ' Any stored value other than "CTRL_SPACE", including an empty one, selects Ctrl+Enter.
        ' This matches the only two values btSave_Click writes.
        Select Case SetInfo.ShortCutKey
            Case "CTRL_SPACE"
                rbKeyCtlSpace.Checked = True
            Case Else
                rbKeyCtlEnter.Checked = True
        End Select

        ' Index 0 is a placeholder, and btSave_Click never stores it.
        cbPrtPort.Items.Add("포트선택")

        Dim i As Integer

        For i = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            cbPrtPort.Items.Add(My.Computer.Ports.SerialPortNames(i))
        Next

        ' These three are always added, so a port the machine reports can appear twice. The first
        ' occurrence wins in FindStringExact.
        cbPrtPort.Items.Add("COM1")
        cbPrtPort.Items.Add("COM2")
        cbPrtPort.Items.Add("COM3")

        ' FindStringExact returns -1 for a missing name and 0 for the placeholder, and the
        ' condition rejects both; IIf evaluates both branches either way. For example, with ports
        ' COM1 and COM4 the list is [placeholder, COM1, COM4, COM1, COM2, COM3]. A stored "COM4"
        ' selects index 2, while an empty stored value selects index 5, COM3.
        cbPrtPort.SelectedIndex = IIf(cbPrtPort.FindStringExact(SetInfo.PrtPort) > 0, cbPrtPort.FindStringExact(SetInfo.PrtPort), cbPrtPort.Items.Count - 1)

    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so exactly one configuration panel is visible at a
    ''' time.
    ''' </summary>
    Private Sub rbMSSQL_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMDB.CheckedChanged, rbMSSQL.CheckedChanged
        If rbMDB.Checked = True Then
            pnConfigMdb.Visible = True
            pnConfigSQL.Visible = False
        Else
            pnConfigSQL.Visible = True
            pnConfigMdb.Visible = False
        End If
    End Sub


    Private Sub btChoose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChoose.Click
        OpenFileDialog.ShowDialog()
    End Sub

    Private Sub OpenFileDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog.FileOk
        ' The whole path is upper-cased and the startup folder prefix is removed. For example,
        ' with a startup path of C:\App, choosing C:\App\Data\drnet.mdb gives "DATA\DRNET.MDB". A
        ' file outside that folder keeps its full upper-cased path.
        lblXdbDir.Text = OpenFileDialog.FileName.ToUpper.Replace(Application.StartupPath.ToUpper & "\", "")
        bXdbDirSet = True
    End Sub

    Private Sub btCheckConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCheckConnect.Click
        ' All four values are required, including the password.
        If tbHost.Text.Trim = "" Or tbDb.Text.Trim = "" Or tbPass.Text.Trim = "" Or tbUser.Text.Trim = "" Then
            MessageBox.Show("모든 환경값을 입력해주세요", My.Application.Info.Title.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim iDb As clsDb = New clsDb(tbHost.Text, tbDb.Text, tbUser.Text, tbPass.Text)

            If iDb.CheckValidDb = True Then
                MessageBox.Show("연결 완료")
                bXdbConfirm = True
                btCheckConnect.Text = "연결확인"
                ' The button stays disabled until tbHost_TextChanged re-enables it after any field
                ' edit.
                btCheckConnect.Enabled = False
            Else
                MessageBox.Show("연결 실패")
                bXdbConfirm = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' All four SQL text boxes share this handler, so any edit invalidates a previous successful
    ''' check.
    ''' </summary>
    Private Sub tbHost_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbHost.TextChanged, tbDb.TextChanged, tbPass.TextChanged, tbUser.TextChanged
        bXdbConfirm = False
        btCheckConnect.Text = "연결확인"
        btCheckConnect.Enabled = True
    End Sub

    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        If rbMSSQL.Checked Then
            If bXdbConfirm = False Then
                MessageBox.Show("연결확인을 해주세요", My.Application.Info.Title.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            SetInfo.Xdb = "MS-SQL"
            SetInfo.XdbSource = tbHost.Text
            SetInfo.Xdbpass = tbPass.Text
            SetInfo.XdbDataBas = tbDb.Text
            SetInfo.XdbId = tbUser.Text
        Else
            If bXdbDirSet = False Then
                MessageBox.Show("데이터베이스 파일을 선택해주세요", My.Application.Info.Title.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            SetInfo.Xdb = "MDB"
            SetInfo.XdbDir = lblXdbDir.Text
        End If

        SetInfo.isSelectedMiniPrt = rbMiniPrt.Checked
        SetInfo.PrtDirect = rbPrtDirect.Checked
        ' When the placeholder is selected, the previously stored port is kept.
        If cbPrtPort.SelectedItem <> "포트선택" Then
            SetInfo.PrtPort = cbPrtPort.SelectedItem
        End If

        SetInfo.PrtName = tbPrtName.Text
        SetInfo.RecieptTitle = tbRTitle.Text
        SetInfo.PrtJan = cbPrtJan.Checked
        SetInfo.PrtIpgumList = cbIpgumList.Checked
        ' A blank or non-numeric margin is saved as 0. A numeric string is converted implicitly on
        ' assignment.
        If IsNumeric(tbprtTopMargin.Text) Then
            SetInfo.PrtTopMargin = tbprtTopMargin.Text
        Else
            SetInfo.PrtTopMargin = 0
        End If

        If IsNumeric(tbprtLeftMargin.Text) Then
            SetInfo.PrtLeftMargin = tbprtLeftMargin.Text
        Else
            SetInfo.PrtLeftMargin = 0
        End If

        ' An empty program path turns RunDrNet off, whatever the checkbox shows.
        If LblDrNetDir.Text.Trim = "" Then
            SetInfo.RunDrNet = False
            SetInfo.DrNetPath = ""
        Else
            SetInfo.RunDrNet = cbRunDrNet.Checked
            SetInfo.DrNetPath = LblDrNetDir.Text
        End If

        SetInfo.DrNetParam = tbParam.Text

        ' A blank or non-numeric code is saved as 0. FreeCode and VatRatio below follow the same
        ' rule.
        If tbSomaeCode.Text.Trim = "" Then
            SetInfo.SomaeCode = 0
        ElseIf IsNumeric(tbSomaeCode.Text.Trim) Then
            SetInfo.SomaeCode = tbSomaeCode.Text
        Else
            SetInfo.SomaeCode = 0
        End If

        If tbFcode.Text.Trim = "" Then
            SetInfo.FreeCode = 0
        ElseIf IsNumeric(tbFcode.Text.Trim) Then
            SetInfo.FreeCode = tbFcode.Text
        Else
            SetInfo.FreeCode = 0
        End If

        If tbVatRatio.Text.Trim = "" Then
            SetInfo.VatRatio = 0
        ElseIf IsNumeric(tbVatRatio.Text.Trim) Then
            SetInfo.VatRatio = tbVatRatio.Text
        Else
            SetInfo.VatRatio = 0
        End If

        If rbKeyCtlSpace.Checked Then
            SetInfo.ShortCutKey = "CTRL_SPACE"
        Else
            SetInfo.ShortCutKey = "CTRL_ENTER"
        End If

        SetInfo.Round = rbRound.Checked
        SetInfo.UseDrawer = rbUseDrawer.Checked
        SetInfo.DoVat = chkDoVat.Checked
        SetInfo.PrtVat = chkPrtVat.Checked
        ' Setting DialogResult closes the form when it is shown modally.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancle.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Only rbPrtDirect is handled. Because both radio buttons sit in GroupBox9, selecting the
    ''' other one unchecks this one and takes the else branch.
    ''' </summary>
    Private Sub rbPrtDirect_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPrtDirect.CheckedChanged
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

    Private Sub btSelectPrt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSelectPrt.Click
        Dim pd As New PrintDialog
        Dim userResp As DialogResult

        userResp = pd.ShowDialog
        If userResp = DialogResult.OK Then
            ' Only the printer name is taken from the dialog, and only when the user presses OK.
            ' The margins keep their typed values.
            tbPrtName.Text = pd.PrinterSettings.PrinterName
        End If
    End Sub

    Private Sub BtChooseDrNet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtChooseDrNet.Click
        OfdSelectDrNet.ShowDialog()
    End Sub

    Private Sub OfdSelectDrNet_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OfdSelectDrNet.FileOk
        ' The full selected path is stored, unlike the trimmed database path.
        LblDrNetDir.Text = OfdSelectDrNet.FileName
    End Sub


    Private Sub cbRunDrNet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRunDrNet.CheckedChanged
        If cbRunDrNet.Checked Then
            BtChooseDrNet.Enabled = True
            LblDrNetDir.Enabled = True
        Else
            BtChooseDrNet.Enabled = False
            LblDrNetDir.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Balance printing can be toggled only while list printing is on. btSave_Click still saves
    ''' cbPrtJan.Checked even while it is disabled.
    ''' </summary>
    Private Sub cbIpgumList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIpgumList.CheckedChanged
        If cbIpgumList.Checked Then
            cbPrtJan.Enabled = True
        Else
            cbPrtJan.Enabled = False
        End If
    End Sub
End Class
