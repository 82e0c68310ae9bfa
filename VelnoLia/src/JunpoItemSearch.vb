Partial Public Class JunpoItemSearch
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Caller sets this before showing the dialog and reads it back after an OK result; the buttons
    ''' overwrite it with the text box contents.
    ''' </summary>
    Public p검색열 As String
    ''' <summary>
    ''' True after the single-search button or Enter, False after the repeat button.
    ''' </summary>
    Public is첫검색 As Boolean

    Private Sub JunpoItemSearch_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Private Sub JunpoItemSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        End If
        ' Prefill with the caller's term and select it all so typing replaces it.
        Me.tb1.Text = p검색열
        Me.tb1.SelectAll()
    End Sub

    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        is첫검색 = True
        p검색열 = Me.tb1.Text
        ' Setting OK closes a modal dialog, so both fields must be assigned first.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub bt반복_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt반복.Click
        is첫검색 = False
        p검색열 = Me.tb1.Text
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' The form sees keys from the text box only once KeyPreview is on, which Timer1_Tick sets.
    ''' </summary>
    Private Sub JunpoItemSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        Select Case e.KeyCode
            Case Keys.Enter
                bt검색_Click(sender, e)
            Case Keys.Escape
                ' Closing leaves both fields holding the caller's values.
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Runs once about 10 ms after start, then disables itself; Enter and Escape work only from
    ''' then on.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.bt더미.Visible() = False
        Me.tb1.Focus()
        Me.Timer1.Enabled() = False
        Me.KeyPreview = True
    End Sub
End Class
