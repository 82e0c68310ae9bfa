Imports VelnoLia.util
''' <summary>
''' The caller sets n총인쇄건수 and c과세 before showing the dialog and then reads DialogResult.
''' </summary>
Public Class eTaxPrAsk

    Public n총인쇄건수 As Integer
    Public c과세 As String = ""

    Sub New()
        InitializeComponent()
    End Sub
    Private Sub prEtaxAsk_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close, including Cancel and Escape, so the radio choice is saved as
        ' "1" or "0" even when printing is cancelled.
        cfg("전자계산서_거래명세표포함", StrIF(rd전자거래명세표포함.Checked, "1", "0"))
    End Sub
    Private Sub EtaxAsk_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Enter and Escape reuse the button handlers, so keyboard and mouse close the dialog the
        ' same way.
        If e.KeyCode = Keys.Enter Then
            bt확인_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            bt취소_Click(sender, e)
        End If
    End Sub
    Private Sub EtaxAsk_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
        End If
        ' With n총인쇄건수 = 3, the title gains "  /  총 인쇄 : 3건".
        Me.Text += "  /  총 인쇄 : " & n총인쇄건수 & "건"
        pb과세.Visible = False
        pb면세.Visible = False
        pb영세.Visible = False
        bt도움말.Visible = False
        ' All three images share one location, so only one is shown. Any unrecognised value,
        ' including the empty default, falls back to the 과세 image.
        Select Case c과세
            Case "과세"
                pb과세.Visible = True

            Case "면세"
                pb면세.Visible = True
                bt도움말.Visible = True

            Case "영세"
                pb영세.Visible = True

            Case Else
                pb과세.Visible = True
        End Select
        ' Only a stored value of 1 changes the choice; otherwise the designer default rd전자계산서only
        ' stays checked.
        If cfg숫자("전자계산서_거래명세표포함") = 1 Then rd전자거래명세표포함.Checked = True
    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        DialogResult = Windows.Forms.DialogResult.OK : Me.Close()
    End Sub
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        DialogResult = Windows.Forms.DialogResult.Cancel : Me.Close()
    End Sub
    Private Sub bt도움말_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim dlg As New QNAhelp
        dlg.url = UtilWebService.url_Help(1585)
        dlg.Show()
    End Sub
End Class
