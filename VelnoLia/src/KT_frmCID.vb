Partial Public Class KT_frmCID

	Public Sub New()
		MyBase.New()

		'이 호출은 폼 디자이너에 필요합니다.
		InitializeComponent()

		'초기화 코드를 InitializeComponent() 호출 뒤에 추가합니다.

	End Sub

	''' <summary>
	''' Fills the read-only boxes, with the two numbers converted to text implicitly. It then sizes
	''' the window to 140 by 160 and shows it without blocking the caller.
	''' </summary>
	Public Function ShowCID(ByVal bstrCallTime As String, ByVal bstrCallerPhone As String, ByVal bstrCalleePhone As String, ByVal nAlarmType As Int32, ByVal nCallAction As Int32) As Object
		txtCallTime.Text = bstrCallTime
		txtCallerPhone.Text = bstrCallerPhone
		txtCalleePhone.Text = bstrCalleePhone
		txtAlarmType.Text = nAlarmType
		txtCallAction.Text = nCallAction

		Me.Width = 140
		Me.Height = 160
		Me.Show()
	End Function

	Private Sub frmCID_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

	End Sub
End Class
