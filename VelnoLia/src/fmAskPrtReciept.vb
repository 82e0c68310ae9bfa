Partial Public Class fmAskPrtReciept

	''' <summary>
	''' The memo editor opens modally, preloaded with both memo lines from SetInfo; edits are
	''' written back only on OK, so cancelling leaves the stored memos unchanged.
	''' </summary>
	Private Sub LinkEditMemo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkEditMemo.LinkClicked
		Using fm As fmMemo = New fmMemo()
		With fm
			.tbMemo.Text = SetInfo.MiniMemo
			.tbMemo2.Text = SetInfo.MiniMemo2
			.ShowDialog()
			If .DialogResult = Windows.Forms.DialogResult.OK Then
				SetInfo.MiniMemo = .tbMemo.Text
				SetInfo.MiniMemo2 = .tbMemo2.Text
			End If
		End With
		End Using
	End Sub

	''' <summary>
	''' The designer sets btPreviewVisible to True, and this line turns it off again. Setting
	''' Checked here also fires the CheckStateChanged handlers below, which write the same
	''' values back to SetInfo.
	''' </summary>
	Private Sub fmAskPrtReciept_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		btPreviewVisible = False
		cbPrtKeep.Checked = SetInfo.PrtKeep
		cbprtMemo.Checked = SetInfo.PrtMemo
	End Sub

	''' <summary>
	''' The handlers below already save each change, so this write on closing repeats the same
	''' values.
	''' </summary>
	Private Sub fmAskPrtReciept_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		SetInfo.PrtKeep = cbPrtKeep.Checked
		SetInfo.PrtMemo = cbprtMemo.Checked
	End Sub
	''' <summary>
	''' The receipt data is kept from construction until PrintKey hands it to clsRecieptPrint.
	''' </summary>
	Private dt As DataTable
	Public Sub New(ByVal dt As DataTable)
		MyBase.New()
		InitializeComponent()
		Me.dt = dt
	End Sub
	''' <summary>
	''' DialogResult is set only after printing returns, so if printing throws, the dialog stays
	''' open.
	''' </summary>
	Public Overrides Sub PrintKey()
		Dim pt As clsRecieptPrint = New clsRecieptPrint(dt)
		pt.PrintReciept2MiniPrt()
		Me.DialogResult = DialogResult.OK
	End Sub
	Private Sub cbPrtKeep_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPrtKeep.CheckStateChanged
		SetInfo.PrtKeep = cbPrtKeep.Checked
	End Sub
	Private Sub cbprtMemo_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbprtMemo.CheckStateChanged
		SetInfo.PrtMemo = cbprtMemo.Checked
	End Sub
End Class
