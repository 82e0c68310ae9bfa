Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Management
Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

#Region "Windows Form 디자이너에서 사용되었습니다."

#End Region

    ''' <summary>
    ''' Each VC_CON field is paired with a value field: form_close passes the VC_CON field to
    ''' util.cfg as the first argument, together with a value that differs from the value field it
    ''' is compared against.
    ''' </summary>
    Private VC_CON As String
    Private VN_Card속성명 As String
    Private VN_Card기본경로 As String
    Private VC_CON2 As String
    Private VN_Card속성명2 As String
    Private VN_Card기본경로2 As String
    Private VC_CON3 As String
    Private VN_Card속성명4 As String
    Private VN_Card속성명3 As String
    Private VC_CON4 As String
    Private VN_Card속성명6 As String
    Private VN_Card속성명5 As String

    ''' <summary>
    ''' Runs two gates in turn. The first closes the form when config.cfgFWORK_알디스 is zero. The
    ''' second closes the form when both rights checks fail.
    ''' </summary>
    Private Sub Is라이센스(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFWORK_알디스 = 0 Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2140684))
            Me.Close()
        End If
        ' Because Not and And are combined, the form stays open if either ChkPass call succeeds,
        ' the one with 86 or the one with 87; both calls are always evaluated.
        If Not config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2140726), 86, "") And Not config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2140734), 87, "") Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2140742))
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes up to four settings on closing, each only when its value has changed.
    ''' </summary>
    Private Sub form_close(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' When this call returns True, the handler leaves at once and no setting is written.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(11716) Then Exit Sub
        Me.WindowState = FormWindowState.Normal
        ' A path is written only when it is non-empty and differs from its compared field. For
        ' example, if VN_Card속성명 and VN_Card기본경로 hold the same path, nothing is written, and an
        ' empty VN_Card기본경로 is never written.
        If VN_Card속성명 <> VN_Card기본경로 And VN_Card기본경로 <> "" Then util.cfg(VC_CON, VN_Card기본경로)
        If VN_Card속성명2 <> VN_Card기본경로2 And VN_Card기본경로2 <> "" Then util.cfg(VC_CON2, VN_Card기본경로2)
        ' The payment-type value is rebuilt on every close: rb여신 checked gives the first fixed
        ' string, and any other choice gives the second.
        If rb여신.Checked Then
            VN_Card속성명3 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2140772)
        Else
            VN_Card속성명3 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2140778)
        End If
        ' The payment type is saved only when the rebuilt value differs from VN_Card속성명4.
        If VN_Card속성명4 <> VN_Card속성명3 Then util.cfg(VC_CON3, VN_Card속성명3)
        ' The card-company value comes from util.drSTR, called with the combo's current
        ' SelectedIndex and 3.
        VN_Card속성명5 = util.drSTR(cb카드명.SelectedIndex, 3)
        ' As with the payment type, the card company is written only when it differs from
        ' VN_Card속성명6.
        If VN_Card속성명6 <> VN_Card속성명5 Then util.cfg(VC_CON4, VN_Card속성명5)
    End Sub
End Class
