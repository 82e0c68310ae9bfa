Option Strict Off
Option Explicit On

''' <summary>
''' Shows a notice that closes on a timer tick, an OK click or mouse-up, or Enter/Escape; the public
''' flag gates the click and key paths and the pause button's visibility.
''' </summary>
Public Class frmSIGN

    Public is엔터이벤트등 As Boolean = True

    Private Sub frmSIGN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyDown see Enter/Escape even when a button has focus.
        Me.KeyPreview = True
        ' Zero keeps system colours; otherwise the menu colour applies to the form and OK button.
        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt확인)
        End If
        btPause.Visible = is엔터이벤트등
    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        If is엔터이벤트등 = False Then Exit Sub
        ' Disposing the timer first stops any further Tick from firing.
        Timer1.Dispose()
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Close()
    End Sub

    Private Sub frmSIGN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If is엔터이벤트등 = False Then Exit Sub

        Select Case e.KeyCode
            Case Keys.Escape, Keys.Enter
                Timer1.Dispose()
                e.Handled = True
                SendKeys.Send("{ESC}")
                Me.Close()
        End Select
    End Sub

    Private Sub btPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPause.Click
        ' Disabling the button makes pausing one-way.
        btPause.Enabled = False
        Timer1.Stop()
    End Sub


    Private Sub bt확인_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt확인.MouseUp
        ' Closes on mouse release whatever is엔터이벤트등 holds.
        Me.Close()
    End Sub
End Class
