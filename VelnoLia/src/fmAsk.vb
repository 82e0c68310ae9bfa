Public Class fmAsk

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' This fires for the whole form because the designer sets KeyPreview, and the key sound
    ''' plays before any key is checked.
    ''' </summary>
    Private Sub fmAsk_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        modSound.KeySound()
        If e.KeyCode = Keys.Enter Then
            ' Enter and Escape are marked handled so the focused control does not also act on
            ' them.
            e.Handled = True : OkCommand()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True : CancelCommand()
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Setting DialogResult on a modally shown form closes it, so no Close call is needed here.
    ''' </summary>
    Private Sub OkCommand()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub CancelCommand()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Cancel also closes explicitly, which is needed when the form was not shown modally.
        Me.Close()
    End Sub

    Private Sub btOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOk.Click
        OkCommand()
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        CancelCommand()
    End Sub

    Private Sub fmAsk_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' DoEvents lets the now-visible form paint before SolSol runs.
        Me.Visible = True : Application.DoEvents() : SolSol()
    End Sub

    Private Sub fmAsk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays hidden during Load and is only revealed in the Shown handler.
        Me.Visible = False
    End Sub
End Class
