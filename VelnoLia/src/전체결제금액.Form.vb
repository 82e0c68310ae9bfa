Partial Public Class 전체결제금액
  Public Sub New()
      InitializeComponent()
  End Sub
  Public Sub Init총결제금액(ByVal 총금액 As Long)
    txt결제액.result = 총금액
  End Sub
  Private Sub bt닫기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt닫기.Click
    ' Closing copies the box's value, edited or not, into ibd.미불금액.
    ibd.미불금액 = txt결제액.result
    Me.Close()
  End Sub
End Class
