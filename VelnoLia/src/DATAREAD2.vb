''' <summary>
''' Caller sets cGet, cGet2 and the two caption fields before showing the form, and Load copies them
''' into the text boxes and labels. OK copies both boxes back into cGet and cGet2, while Cancel sets
''' both to empty strings. Each handler sets DialogResult, which closes a modal dialog. A 10 ms
''' timer runs once after showing, then turns on KeyPreview, so Enter and Escape work only after
''' that tick.
''' </summary>
Public Class DATAREAD2
    Public cGet As String
    Public cGet2 As String
    Public c메시지 As String
    Public c메시지2 As String

    Private Sub DATAREAD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR = 0 Then Me.BackColor = System.Drawing.SystemColors.Control

        tb1.Text = cGet
        tb1.SelectAll()

        lb메시지.Text = c메시지
        tb2.Text = cGet2
        lb메시지2.Text = c메시지2

    End Sub
    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        cGet = tb1.Text
        cGet2 = tb2.Text

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        cGet = ""

        cGet2 = ""

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' Handles KeyUp, so the action happens when the key is released.
    ''' </summary>
    Private Sub Key_Press(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                bt확인_Click(sender, e)
            Case Keys.Escape
                bt취소_Click(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' The dummy button has TabIndex 0 and takes the first focus, so it is hidden and focus moves
    ''' to tb1.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        bt더미.Visible = False
        tb1.Focus()
        Timer1.Enabled = False
        Me.KeyPreview = True
    End Sub
    ''' <summary>
    ''' Selecting all on focus lets typing replace the old value.
    ''' </summary>
    Private Sub tb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb1.GotFocus
        tb1.SelectAll()
    End Sub

    Private Sub tb2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb2.GotFocus
        tb2.SelectAll()
    End Sub
End Class
