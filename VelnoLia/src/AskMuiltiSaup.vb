Option Strict Off
Option Explicit On
''' <summary>
''' Lets the user pick one entry of xl복수공급자 from a drop-down list and returns OK or Cancel through
''' DialogResult. On load, F복수공급자컨트롤제어 and F복수공급자배열작성 run first. The list is then filled with each
''' entry's field 1, a space and field 0, and the index stored under DEFAULTMSAUP is preselected.
''' </summary>
Public Class AskMuiltiSaup
    Public p거래처코드 As Integer
    Dim isFrmLoading As Boolean = False

    Private Sub AskMuiltiSaup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, 기본복수공급자 As Integer

        Me.KeyPreview = True

        기본복수공급자 = System.Convert.ToInt32(cfg숫자("DEFAULTMSAUP", 0, ""))

        F복수공급자컨트롤제어(cb복수공급자선택)
        F복수공급자배열작성()

        ' A default that is out of range, including a negative one or any default when the list is
        ' empty, leaves the list unfilled and disabled.
        If 기본복수공급자 >= 0 AndAlso 기본복수공급자 < xl복수공급자.Count Then
            cb복수공급자선택.Items.Clear()
            For i = 0 To xl복수공급자.Count - 1
                cb복수공급자선택.Items.Add(xl복수공급자.Item(i)(1) & " " & xl복수공급자.Item(i)(0))
            Next
            cb복수공급자선택.SelectedIndex = 기본복수공급자
        Else
            cb복수공급자선택.Enabled = False
        End If

        If x복수공급자고정 <> 0 Then cb복수공급자선택.Enabled = False

        If cb복수공급자선택.SelectedIndex > 0 Then lb복수공급자선택.ForeColor = Color.Red

        ' The flag is set only here, so the change raised when SelectedIndex is set above is
        ' ignored by its handler, and the colour check just before this covers that first
        ' selection.
        isFrmLoading = True

    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub AskMuiltiSaup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape : bt취소_Click(sender, e)
        End Select
    End Sub

    Private Sub cb복수공급자선택_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb복수공급자선택.SelectedIndexChanged
        If Not isFrmLoading Then Exit Sub

        If cb복수공급자선택.SelectedIndex > 0 Then
            lb복수공급자선택.ForeColor = Color.Red
        Else
            lb복수공급자선택.ForeColor = Color.Black
        End If
    End Sub
End Class
