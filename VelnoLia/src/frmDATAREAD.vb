Option Explicit On

Public Class frmDATAREAD

	Public Sub New()
		MyBase.New()

		'Windows Form 디자이너에 필요한 호출입니다.
		InitializeComponent()
		Me.KeyPreview = True

		'InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.

	End Sub

	Public cGet1 As String
	Public cGet2 As String
	Public c메시지 As String

	''' <summary>
	''' Copies the caller-set fields into the controls when the form loads. A Nothing message leaves
	''' the label empty, which replaces its designer text.
	''' </summary>
	Private Sub frmDATAREAD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		tb1.Text = cGet1
		tb2.Text = cGet2
		lb메시지.Text = c메시지
	End Sub

	Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
		' After OK, cGet1 and cGet2 hold the edited text. Assigning DialogResult closes a dialog
		' opened with ShowDialog.
		cGet1 = tb1.Text
		cGet2 = tb2.Text
		Me.DialogResult = DialogResult.OK
	End Sub

	Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
		' Cancel clears both values, so callers see Nothing instead of stale input.
		cGet1 = Nothing
		cGet2 = Nothing
		Me.DialogResult = DialogResult.Cancel
	End Sub

	Private Sub frmDATAREAD_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
		Select Case e.KeyCode
			Case Keys.Enter
				' The keyboard paths reuse the button handlers, so Enter and Escape give the same
				' results as clicking.
				bt확인_Click(sender, e)
			Case Keys.Escape
				bt취소_Click(sender, e)
		End Select
	End Sub

End Class
