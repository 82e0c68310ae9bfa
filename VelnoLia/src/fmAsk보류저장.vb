Imports System.Windows.Forms

''' <summary>
''' Hold confirmation dialog; btOk and pnInfo are not declared here, so they come from the fmAsk
''' base.
''' </summary>
Public Class fmAsk보류저장

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


#End Region

    Private Sub fmAsk보류저장_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not acVBHelper.enOkNhWuVuCNOPbMVj.e6EgGHlmH(5288) Then : Exit Sub : End If
        ' Without the mini printer both boxes are disabled, yet they are still loaded from
        ' settings below, so the saved choice shows but cannot be changed.
        If modCommon.SetInfo.isSelectedMiniPrt = False Then
            ck내역인쇄.Enabled = False
            ck인쇄보관용.Enabled = False
        End If

        ' Every caption is built by prefixing SujuName to a fixed suffix.
        Me.Text = modCommon.SetInfo.SujuName & acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044320)
        pnInfo.TitleText = modCommon.SetInfo.SujuName & acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044330)
        Me.lblTitleSujuGum.Text = modCommon.SetInfo.SujuName & acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044356)
        Me.lblTitleSujuEa.Text = modCommon.SetInfo.SujuName & acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044364)
        Me.btOk.CaptionText = modCommon.SetInfo.SujuName & acVBHelper.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1044372)
        ' Setting Checked raises CheckedChanged when the value changes, which writes SujuPrint
        ' back unchanged and shows the keep box.
        Me.ck내역인쇄.Checked = modCommon.SetInfo.SujuPrint
        Me.ck인쇄보관용.Checked = modCommon.SetInfo.SujuPrintKeep
    End Sub

    ''' <summary>
    ''' The keep box is visible only while detail printing is checked; hiding it keeps its Checked
    ''' value and SujuPrintKeep.
    ''' </summary>
    Private Sub ck내역인쇄_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck내역인쇄.CheckedChanged
        If Me.ck내역인쇄.Checked = True Then
            Me.ck인쇄보관용.Visible = True
        Else
            Me.ck인쇄보관용.Visible = False
        End If
        modCommon.SetInfo.SujuPrint = Me.ck내역인쇄.Checked
    End Sub

    ''' <summary>
    ''' Saved to shared settings on each toggle, whether or not the dialog is later confirmed.
    ''' </summary>
    Private Sub ck인쇄보관용_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck인쇄보관용.CheckedChanged
        modCommon.SetInfo.SujuPrintKeep = Me.ck인쇄보관용.Checked
    End Sub
End Class
