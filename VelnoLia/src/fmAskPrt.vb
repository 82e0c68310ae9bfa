''' <summary>
''' Button clicks and the Enter, Esc and F1 keys all route into the public PrintKey, Previewkey and
''' CancleKey methods, so a derived form that overrides the two empty overridable ones gets the same
''' action from either path. Only cancelling acts here, by setting DialogResult. The form hides
''' itself on Load and shows and activates itself on Shown.
''' </summary>
Public Class fmAskPrt

    Private Sub Previewkey(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPreview.Click
        Previewkey()
    End Sub

    Private Sub PrintKey(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        PrintKey()
    End Sub

    ''' <summary>
    ''' Empty here, so printing happens only in an override.
    ''' </summary>
    Public Overridable Sub PrintKey()

    End Sub

    Public Overridable Sub Previewkey()

    End Sub

    Private Sub CancleKey(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        CancleKey()
    End Sub

    Public Sub CancleKey()
        ' On a form shown with ShowDialog, this closes it and returns Cancel to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Public Property FormText() As String
        Get
            Return Text
        End Get
        Set(ByVal Value As String)
            Text = Value
        End Set
    End Property

    Public Property TitleText() As String
        Get
            Return pnMsg.TitleText
        End Get
        Set(ByVal Value As String)
            pnMsg.TitleText = Value
        End Set
    End Property
    Public Property btPreviewVisible() As Boolean
        Get
            Return btPreview.Visible
        End Get
        Set(ByVal Value As Boolean)
            btPreview.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' KeyPreview is set in the designer, so this runs before the focused button sees the key.
    ''' </summary>
    Private Sub fmAskPrt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        KeySound()
        If e.KeyCode = Keys.Enter Then
            PrintKey()
            e.Handled = True
        ElseIf e.KeyCode = Keys.Escape Then
            CancleKey()
            e.Handled = True
        ElseIf e.KeyCode = Keys.F1 Then
            Previewkey()
            e.Handled = True
        Else
            ' Other keys pass on to the focused control.
            e.Handled = False
        End If
    End Sub

    Private Sub fmAskPrt_shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        Me.Visible = True
        Me.Activate()
        ' Pending window messages, such as painting, are processed before Domisol runs.
        Application.DoEvents()
        Domisol()
    End Sub

    Private Sub fmAskPrt_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Visible = False
    End Sub
End Class
