''' <summary>
''' Both paths leave the barcode in config.xSerialBacodeText and return DialogResult OK: either
''' the timer sees that field filled, or a value typed in tb영수증스캔 is copied into it.
''' </summary>
Public Class POS영수증스캔

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub

    Private Sub POS영수증스캔_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Ticks every 500 ms from the start, so text already in the field when the dialog
        ' opens closes it on the first tick.
        If config.xSerialBacodeText.Text <> "" Then
            Timer1.Enabled = False
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub bt입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt입력.Click
        ' Whitespace-only input leaves the dialog open, and " 123 " is stored as "123".
        If tb영수증스캔.Text.Trim <> "" Then
            Timer1.Enabled = False
            config.xSerialBacodeText.Text = tb영수증스캔.Text.Trim
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub tb영수증스캔_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb영수증스캔.KeyUp
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Enter goes through the same check as the button.
            bt입력_Click(sender, e)
        End If
    End Sub
End Class
