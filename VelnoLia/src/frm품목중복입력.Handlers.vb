#Region "프레임웍 불러오기"
Imports System.Data.SqlClient
Imports System.Windows.Forms.FormWindowState
Imports System.Drawing.Color
#End Region

Public Class frm품목중복입력

    ''' <summary>
    ''' Counts Timer1 ticks since the dialog was shown; KeyUp compares it with 10.
    ''' </summary>
    Dim _timer As Integer
   
    Private Sub bt확인_Click(sender As System.Object, e As System.EventArgs) Handles bt확인.Click
        Me.Close()
    End Sub

    'Esc, Enter를 누르면 창을 닫는다.
    Private Sub frm품목중복입력_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Enter or Escape closes the dialog only after at least 11 ticks; a key released earlier
        ' is ignored.
        If _timer > 10 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape) Then
            bt확인_Click(sender, e)
        End If
    End Sub

    Private Sub frm품목중복입력_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The form sees KeyUp even while a radio button or the button has focus.
        Me.KeyPreview = True
    End Sub

    Private Sub frm품목중복입력_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' The delay counts from when the dialog becomes visible, not from Load.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        _timer += 1
    End Sub
End Class
