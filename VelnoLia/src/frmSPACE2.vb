Public Class frmSPACE2
    ''' <summary>
    ''' Public fields, reachable by the screen that opens this dialog, holding the top, left and
    ''' bottom margins.
    ''' </summary>
    Public n여백상 As Integer, n여백좌 As Integer, n여백하 As Integer

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.

    End Sub

#Region "[ 이벤트 행위 ]"

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        ' Setting DialogResult on a form shown with ShowDialog closes it, and ShowDialog returns
        ' OK to the opener.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' This also closes the dialog, so ShowDialog returns Cancel.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmSPACE2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

#End Region

End Class
