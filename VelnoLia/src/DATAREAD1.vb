Public Class DATAREAD1
#Region " Spread관련 "
    ''' <summary>
    ''' The caller sets cGet before showing the form and reads it afterwards: OK stores the typed
    ''' text in it and Cancel clears it. c메시지 only fills the label.
    ''' </summary>
    Public cGet As String
    Public c메시지 As String

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub DATAREAD1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        End If
        tb1.Text = cGet

        ' The preset text is selected, so typing replaces it.
        tb1.SelectAll()

        lb메시지.Text = c메시지
    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        cGet = tb1.Text
        ' When the form is shown with ShowDialog, setting DialogResult closes it and returns that
        ' result.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        cGet = ""
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Enter and Escape only reach this handler after Timer1_Tick turns on KeyPreview.
    ''' </summary>
    Private Sub DATAREAD1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                bt확인_Click(sender, e)

            Case System.Windows.Forms.Keys.Escape
                bt취소_Click(sender, e)

        End Select
    End Sub

    ''' <summary>
    ''' Timer1 starts enabled with a 10 ms interval and disables itself here, so this runs once. It
    ''' hides bt더미, which has TabIndex 0, and gives focus to tb1.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        bt더미.Visible = False
        tb1.Focus() '포커스
        Timer1.Enabled = False
        Me.KeyPreview = True

    End Sub


End Class
