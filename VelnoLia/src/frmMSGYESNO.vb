Public Class frmMSGYESNO

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    Private Sub frmMSGYESNO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub bt아니오_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt아니오.Click
        ' Setting DialogResult closes the form when it was opened with ShowDialog, returning No to
        ' the caller.
        Me.DialogResult = DialogResult.No
    End Sub

#Region "KeyUp Event Deligate"
    ''' <summary>
    ''' This handler only gets keys pressed on the buttons after Timer1_Tick turns KeyPreview on, so
    ''' keys released before then are ignored here.
    ''' </summary>
    Private Sub Form_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Select Case e.KeyCode
            Case Keys.Enter

                Call bt예_Click(sender, e)

            Case Keys.Escape

                Call bt아니오_Click(sender, e)
        End Select

    End Sub
#End Region

    Private Sub bt예_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt예.Click
        Me.DialogResult = DialogResult.Yes
    End Sub

    ''' <summary>
    ''' Runs about 10 ms after start. bt더미 has tab index 0 and holds the first focus; hiding it
    ''' moves focus to the next control.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        bt더미.Visible = False
        ' Disabling the timer makes this a one-shot step.
        Timer1.Enabled = False
        Me.KeyPreview = True
    End Sub
End Class
