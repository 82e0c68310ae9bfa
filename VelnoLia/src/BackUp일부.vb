Option Strict Off
Option Explicit On
Public Class BackUp일부

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Sets the result to OK before closing, so ShowDialog returns OK for this button.
    ''' </summary>
    Private Sub bt선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt선택.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the select-all state onto all five boxes, so unticking it also clears any boxes
    ''' ticked one by one; ticking a single box never updates the select-all box.
    ''' </summary>
    Private Sub ck모두선택_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck모두선택.CheckedChanged
        Me.ckID및권한설정.Checked = Me.ck모두선택.Checked
        Me.ck거래처.Checked = Me.ck모두선택.Checked
        Me.ck명함.Checked = Me.ck모두선택.Checked
        Me.ck사원.Checked = Me.ck모두선택.Checked
        Me.ck품목.Checked = Me.ck모두선택.Checked
    End Sub
End Class
