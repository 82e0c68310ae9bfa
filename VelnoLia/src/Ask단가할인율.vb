Option Strict Off
Option Explicit On
''' <summary>
''' Modal prompt whose output is its DialogResult plus the raw text left in tb할인율; nothing here
''' parses or range-checks the percentage.
''' </summary>
Public Class Ask단가할인율
    Inherits System.Windows.Forms.Form

    Public Sub New() ' Form의 생성자: 초기화 코드를 여기에 추가하세요.
        MyBase.New()


        InitializeComponent()

        ' InitializeComponent(); 다음에 추가하세요.

    End Sub

    Private Sub Ask단가할인율_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        ' On a form shown with ShowDialog, setting DialogResult closes it and returns that value;
        ' the designer gives the buttons no DialogResult, so this handler is what ends the dialog.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Enter and Escape call the click handlers directly, so keyboard and mouse set the same
    ''' result.
    ''' </summary>
    Private Sub KeyEvent_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                e.Handled = True
                Me.bt확인_Click(sender, e)

            Case Keys.Escape
                e.Handled = True
                Me.bt취소_Click(sender, e)
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' The same mapping is attached to the rate text box, so the keys work while typing there;
    ''' other keys are left as typed.
    ''' </summary>
    Private Sub tb할인율_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb할인율.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                e.Handled = True
                Me.bt확인_Click(sender, e)

            Case Keys.Escape
                e.Handled = True
                Me.bt취소_Click(sender, e)
            Case Else
        End Select
    End Sub
End Class
