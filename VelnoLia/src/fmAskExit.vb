Partial Public Class fmAskExit
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

	Private Sub btExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btExit.Click
		ExitKey()
	End Sub

	''' <summary>
	''' Load hides the form and Shown reveals it, so the info sound below plays only once the
	''' dialog is actually on screen.
	''' </summary>
	Private Sub fmAskExit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Visible = False
	End Sub

	Private Sub fmAskExit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
		Me.Visible = True

		modSound.InfoSound()

	End Sub

	Private Sub btCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCancel.Click
		CancelKey()
	End Sub
	''' <summary>
	''' Setting DialogResult closes a modal dialog, so the caller reads OK as the user
	''' confirming that the program should close.
	''' </summary>
	Private Sub ExitKey()
		Me.DialogResult = DialogResult.OK
	End Sub
	Private Sub CancelKey()
		Me.DialogResult = DialogResult.Cancel
	End Sub
	''' <summary>
	''' Enter confirms and Escape cancels; only Enter is marked handled, so Escape still passes
	''' on to any further key processing.
	''' </summary>
	Private Sub fmAskExit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Select Case e.KeyCode
			Case Keys.Return
				e.Handled = True
				ExitKey()
			Case Keys.Escape
				e.Handled = False
				CancelKey()
		End Select

	End Sub
End Class
