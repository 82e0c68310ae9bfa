Imports System.Windows.Forms
Public Class QNAhelp
    ''' <summary>
    ''' Load navigates to this address, so set it, or use the url constructor, before the form is
    ''' shown.
    ''' </summary>
    Public url As String
    Public Sub New()

        ' 이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent()를 호출한 다음 초기화 코드를 추가하십시오.

    End Sub
    Public Sub New(ByVal url As String)
        ' 이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()
        ' InitializeComponent()를 호출한 다음 초기화 코드를 추가하십시오.
        Me.url = url
    End Sub
    Private Sub QNAhelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts a one-shot timer with the default 100 ms interval, so focus moves to the browser
        ' after Load returns and not during it.
        Timer1.Enabled = True
        Web.Navigate(url)
        ' Restores the arrow cursor on this form only; the caller's wait cursor is reset when its
        ' ShowDialog returns.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Web.Focus()
    End Sub

    Private Sub ctm이전_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm이전.Click
        Web.GoBack()
    End Sub
    Private Sub ctm다음_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm다음.Click
        Web.GoForward()
    End Sub

    Private Sub ctm홈_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm홈.Click
        Web.GoHome()
    End Sub

    Private Sub bt이전_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt이전.Click
        ' Any exception from history navigation is discarded here, unlike in the context menu
        ' handlers.
        Try
            Web.GoBack()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt다음_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다음.Click
        Try
            Web.GoForward()
        Catch ex As Exception

        End Try
    End Sub
End Class
