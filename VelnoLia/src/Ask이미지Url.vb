Option Strict On
Option Explicit On

Public Class Ask이미지Url
    ''' <summary>
    ''' Carries the value both ways: the caller sets it before the form loads, and after the form
    ''' closes it holds either the joined entries (OK) or an empty string (Cancel).
    ''' </summary>
    Public url As String

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()
        Me.KeyPreview = True

    End Sub

    Private Sub Ask이미지Url_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Indexes 0 to 4 are read below, so this result must have at least five entries.
        Dim sAttach() As String = util.drSPLIT(url, ";", 5, 1000)
        tb1.Text = sAttach(0).Trim
        tb2.Text = sAttach(1).Trim
        tb3.Text = sAttach(2).Trim
        tb4.Text = sAttach(3).Trim
        tb5.Text = sAttach(4).Trim
    End Sub

    ''' <summary>
    ''' Blank boxes are skipped, so gaps close up. For example, tb1 = "a" and tb3 = "b" build
    ''' "a;b;".
    ''' </summary>
    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        url = ""
        If tb1.Text.Trim.Length > 0 Then
            url &= tb1.Text.Trim & ";"
        End If
        If tb2.Text.Trim.Length > 0 Then
            url &= tb2.Text.Trim & ";"
        End If
        If tb3.Text.Trim.Length > 0 Then
            url &= tb3.Text.Trim & ";"
        End If
        If tb4.Text.Trim.Length > 0 Then
            url &= tb4.Text.Trim & ";"
        End If
        If tb5.Text.Trim.Length > 0 Then
            url &= tb5.Text.Trim & ";"
        End If
        url = url.Trim
        ' Drops the separator left after the last entry, so "a;b;" becomes "a;b".
        If util.drRIGHT(url, 1) = ";" Then url = util.drLEFT(url, url.Length - 1)
        ' On failure DialogResult stays unset, so the dialog stays open with the boxes unchanged,
        ' but url already holds the rejected string.
        If url.Length > 255 Then
            MsgBox("URL 전체 길이가 255자를 넘을 수 없습니다.", MsgBoxStyle.Critical, "URL 자리 초과")
            Exit Sub
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' Cancel clears url so that the caller gets an empty value.
        url = ""
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Ask이미지Url_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            ' Escape takes the same path as the cancel button.
            Case Keys.Escape : bt취소_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Scratch space shared by the four swap handlers. It holds nothing between clicks.
    ''' </summary>
    Dim sSwap As String
    ''' <summary>
    ''' Swaps the untrimmed text of two neighbouring boxes, so clicking twice restores the original
    ''' order.
    ''' </summary>
    Private Sub bt12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt12.Click
        sSwap = tb1.Text
        tb1.Text = tb2.Text
        tb2.Text = sSwap
    End Sub
    Private Sub bt23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt23.Click
        sSwap = tb2.Text
        tb2.Text = tb3.Text
        tb3.Text = sSwap
    End Sub
    Private Sub bt34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt34.Click
        sSwap = tb3.Text
        tb3.Text = tb4.Text
        tb4.Text = sSwap
    End Sub
    Private Sub bt45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt45.Click
        sSwap = tb4.Text
        tb4.Text = tb5.Text
        tb5.Text = sSwap
    End Sub
End Class
