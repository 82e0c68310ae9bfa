Public Class TeltaDexACC

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Holds the encrypted, joined account fields; it is set only when confirmation passes, so a
    ''' caller should read it only after DialogResult is OK, otherwise it stays empty.
    ''' </summary>
    Public p계좌정보 As String = ""

    Private Sub TeltaDexACC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        End If

        Dim value As String = ""
        Dim Values() As String

        value = util.cfgRead("계좌", "", "")
        value = util.STRT(value, "cfg", "∑")

        If value <> "" Then
            ' Decrypts and splits on "-_-" into five fields in the same order that bt확인_Click
            ' joins them, so saved values load back into the right boxes.
            Values = util.drSPLIT(FEncry.F암호풀기(CStr(value)), "-_-", 5, 1000)

            tb계좌번호.Text = Values(0)
            tb계좌비밀번호.Text = Values(1)
            tb계좌조회아이디.Text = Values(2)
            tb계좌조회암호.Text = Values(3)
            tb계좌거래처내부코드.Text = Values(4)
        End If

    End Sub

    Private Sub bt확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click
        ' Minimum lengths apply after trimming: account number 10, inquiry ID 6, inquiry password
        ' 4; the account password and client code are not checked.
        If tb계좌번호.Text.Trim.Length < 10 Then
            MsgBox("계좌번호를 확인 하세요")
            tb계좌번호.Focus()
            Exit Sub
        End If
        If tb계좌조회아이디.Text.Trim.Length < 6 Then
            MsgBox("계좌조회아이디를 확인 하세요")
            tb계좌조회아이디.Focus()
            Exit Sub
        End If
        If tb계좌조회암호.Text.Trim.Length < 4 Then
            MsgBox("계좌조회암호를 확인 하세요")
            tb계좌조회암호.Focus()
            Exit Sub
        End If

        ' No field may contain "-_-", or the split on load would shift the later fields.
        p계좌정보 = FEncry.F암호걸기(tb계좌번호.Text.Trim & "-_-" & tb계좌비밀번호.Text.Trim & "-_-" & _
                                     tb계좌조회아이디.Text.Trim & "-_-" & tb계좌조회암호.Text.Trim & "-_-" & tb계좌거래처내부코드.Text.Trim, False)

        ' Setting DialogResult closes the modal dialog and returns the value to ShowDialog.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Only runs after Timer1 has turned on KeyPreview.
    ''' </summary>
    Private Sub bar_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                bt확인_Click(sender, e)
            Case Keys.Escape
                bt취소_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Ticks once, 10 ms after load, then disables itself and hides the dummy button that held
    ''' TabIndex 0.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        bt더미.Visible = False
        Me.tb계좌번호.Focus()
        Timer1.Enabled = False
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Selects all the text so that typing replaces it.
    ''' </summary>
    Private Sub tb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb계좌번호.GotFocus, tb계좌조회아이디.GotFocus, tb계좌조회암호.GotFocus
        Dim t As TextBox
        t = sender
        t.SelectAll()
    End Sub

End Class
