Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.model


Partial Public Class frmEDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires on each selection change, so visibility tracks the current index; no selection (-1)
    ''' hides both controls.
    ''' </summary>
    Private Sub cb기본계정_SelectedIndexChanged(ByVal a As System.Object, ByVal b As System.EventArgs) Handles cb기본계정.SelectedIndexChanged

        ' Only indices 9 and 10 show the label.
        lb납품예정일.Visible = IIf(cb기본계정.SelectedIndex = 9 Or cb기본계정.SelectedIndex = 10, True, False)
        ' The picker mirrors the label, so both are always shown or hidden together.
        dt납품예정일.Visible = lb납품예정일.Visible
    End Sub
End Class
