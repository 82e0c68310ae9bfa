''' <summary>
''' Empty fixed-size dialog centred on screen; its constructor only runs InitializeComponent.
''' </summary>
Public Class Form00
    Public Sub New()
        MyBase.New()

        '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
        '사용하여 수정할 수 있습니다.
        'Windows Form 디자이너를 여기에 수정하지 마십시오.
        InitializeComponent()

    End Sub
End Class
