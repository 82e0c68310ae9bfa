''' <summary>
''' Holds no logic. The designer part supplies the image, icon and layout.
''' </summary>
Public Class frmDDD

	Public Sub New()
		MyBase.New()

		'Windows Form 디자이너에 필요한 호출입니다.
		InitializeComponent()

		'InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.

	End Sub

End Class
