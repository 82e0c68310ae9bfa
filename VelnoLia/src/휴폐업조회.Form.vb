Option Explicit On 
Option Strict On


Public Class 휴폐업조회

    ''' <summary>
    ''' Set by the caller before showing; afterwards it holds the typed text on OK or an empty
    ''' string on Cancel.
    ''' </summary>
    Public cGet As String
    Public c메시지 As String

    Private Sub form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        End If

        Me.tb1.Text = cGet
        Me.tb1.SelectAll()
    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        cGet = Me.tb1.Text
        ' In a modal dialog, setting DialogResult closes the form and becomes the ShowDialog
        ' return value.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        cGet = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub form_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                bt확인_Click(sender, e)

            Case Keys.Escape
                bt취소_Click(sender, e)

        End Select
    End Sub

    ''' <summary>
    ''' Runs once, about 10 ms after the enabled timer starts: it hides the tab-index-0 button,
    ''' focuses the text box and only then turns on KeyPreview, so Enter and Escape reach
    ''' form_KeyUp.
    ''' </summary>
    Private Sub Form_timer(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.bt더미.Visible = False
        Me.tb1.Focus()
        Me.Timer1.Enabled = False
        Me.KeyPreview = True
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
