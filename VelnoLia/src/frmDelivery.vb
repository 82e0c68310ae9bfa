Imports VelnoLia.modCommon

''' <summary>
''' Fills the dialog from the first row of the given table and from SetInfo, and on Print writes
''' every field and print choice back to SetInfo. Entries leave the dialog only through SetInfo; the
''' dialog result tells the caller which printer path applies: OK with the mini printer, Yes without
''' it, Cancel otherwise. The list and small-paper check boxes exclude each other through their
''' CheckedChanged handlers.
''' </summary>
Public Class frmDelivery

    ''' <summary>
    ''' Only row 0 is read, so the table must hold at least one row.
    ''' </summary>
    Private dt As DataTable

    Public Sub New(ByVal dt As DataTable)

        ' 이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.
        Me.dt = dt
    End Sub

    Private Sub frmDvyList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If SetInfo.isSelectedMiniPrt = False Then Me.cbDvPrtKeep.Visible = False
        Me.tbCompanyD.Text = SetInfo.companyD
        Me.tbTelD.Text = SetInfo.telD
        Me.tbJusoD.Text = SetInfo.JusoD.Trim


        Me.tbDvComp.Text = SetInfo.DVCompany
        Me.tbDvTel.Text = SetInfo.DVTel
        Me.tbDvCost.Text = SetInfo.DVCost
        Me.tbDvPrtMemo.Text = SetInfo.DVMemo

        Me.tbToCompany.Text = dt.Rows(0).Item("OTHERCOMPANY")
        Me.tbToJuso.Text = dt.Rows(0).Item("OTHERADDR")
        Me.tbToJuso2.Text = dt.Rows(0).Item("OTHERADDR2")
        Me.tbToTel.Text = dt.Rows(0).Item("OTHERTEL")
        ' A second phone is appended after a comma, so "02-111" and "010-222" show as
        ' "02-111,010-222".
        If IsDBNull(dt.Rows(0).Item("OTHERTEL2")) = False And dt.Rows(0).Item("OTHERTEL2").ToString.Length <> 0 Then
            Me.tbToTel.Text += "," & dt.Rows(0).Item("OTHERTEL2")
        End If


        Me.cbDvPrtDetail.Checked = True
        ' Setting these fires the CheckedChanged handlers: if both Detail and List were saved as
        ' checked, the later List assignment clears Detail.
        Me.cbDvPrtDetail.Checked = SetInfo.DVPrintDetail
        Me.cbDvPrtKeep.Checked = SetInfo.DVPrintKEEP
        Me.cbDvPrtGum.Checked = SetInfo.DVPrintGUM
        Me.cbDvPrtList.Checked = SetInfo.DVPrintList
    End Sub


    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        SetInfo.companyD = Me.tbCompanyD.Text
        SetInfo.telD = Me.tbTelD.Text
        SetInfo.JusoD = Me.tbJusoD.Text

        SetInfo.DVCompany = Me.tbDvComp.Text
        SetInfo.DVTel = Me.tbDvTel.Text
        SetInfo.DVCost = Me.tbDvCost.Text
        SetInfo.DVMemo = Me.tbDvPrtMemo.Text

        ' Neither radio button starts checked, so the kind stays empty unless the user picks one.
        If rbDvKind1.Checked Then
            SetInfo.DVKind = "후착"
        ElseIf rbDvKind2.Checked Then
            SetInfo.DVKind = "현착"
        Else
            SetInfo.DVKind = ""
        End If

        SetInfo.ToCompanyD = Me.tbToCompany.Text
        SetInfo.ToJusoD = Me.tbToJuso.Text
        SetInfo.ToJuso2D = Me.tbToJuso2.Text
        SetInfo.ToTelD = Me.tbToTel.Text


        SetInfo.DVPrintDetail = Me.cbDvPrtDetail.Checked
        SetInfo.DVPrintKEEP = Me.cbDvPrtKeep.Checked
        SetInfo.DVPrintGUM = Me.cbDvPrtGum.Checked
        SetInfo.DVPrintList = Me.cbDvPrtList.Checked

        ' The result tells the caller which printer path to take.
        If (SetInfo.isSelectedMiniPrt = True) Then
            Me.DialogResult = DialogResult.OK
        Else
            Me.DialogResult = DialogResult.Yes
        End If

    End Sub

    ''' <summary>
    ''' Focus is set in Shown because a control takes focus only once the form is visible.
    ''' </summary>
    Private Sub frmDvyList_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.tbDvPrtMemo.Focus()
    End Sub

    ''' <summary>
    ''' Keeps at most one of the two delivery slip types checked.
    ''' </summary>
    Private Sub cbDvPrtList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDvPrtList.CheckedChanged
        If cbDvPrtList.Checked Then cbDvPrtDetail.Checked = False
    End Sub

    Private Sub cbDvPrtDetail_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDvPrtDetail.CheckedChanged
        If cbDvPrtDetail.Checked Then cbDvPrtList.Checked = False
    End Sub
End Class
