Public Class eTAX_Charge
    ''' <summary>
    ''' When util.drAT gives a positive result for "log" in the typed text, the typed amount is
    ''' kept; otherwise a chosen row replaces it with its column 0 value times the multiplier.
    ''' Setting the text here raises this handler again, which stops once the text no longer
    ''' changes.
    ''' </summary>
    Private Sub s충전변경(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb충전.TextChanged
        If util.drAT("log", Me.tb충전.Text, False) > 0 Then
            Me.tb합계.Text = util.TRA(util.drVAL(Me.tb기존.Text, True) + util.drVAL(Me.tb충전.Text, True), ",", "", -1, -1).Trim
        Else
            If Me.일련번호 <> -1 Then Me.tb충전.Text = a전자충전(Me.일련번호, 0) * Me.up배수.Value
            Me.tb합계.Text = util.TRA(util.drVAL(Me.tb기존.Text, True) + util.drVAL(Me.tb충전.Text, True), ",", "", -1, -1).Trim
        End If
    End Sub
    Private Sub s버튼클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt150.Click, bt300.Click, bt650.Click, bt215.Click, bt385.Click, bt830.Click
        ' Either number on a two-line preset button maps to the same row; any other value leaves
        ' 일련번호 as it was.
        Dim 크기 As Double = util.drVAL(sender.text, True)
        If 크기 = 150 OrElse 크기 = 1000 Then
            Me.일련번호 = 0
        ElseIf 크기 = 300 OrElse 크기 = 2110 Then
            Me.일련번호 = 1
        ElseIf 크기 = 650 OrElse 크기 = 5340 Then
            Me.일련번호 = 2
        ElseIf 크기 = 215 Then
            Me.일련번호 = 3
        ElseIf 크기 = 385 Then
            Me.일련번호 = 4
        ElseIf 크기 = 830 Then
            Me.일련번호 = 5
        End If

        ' Recomputes the amount and total for the newly chosen row.
        Call s충전변경(sender, e)
    End Sub
    Private Sub s적용(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt적용.Click
        ' A zero or unparsable amount keeps the dialog open.
        If util.drVAL(Me.tb충전.Text, True) = 0 Then
            MsgBox("변경사항이 없습니다")
            Me.tb충전.Focus()
        Else
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub s취소(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub s배수변경(ByVal sender As Object, ByVal e As System.EventArgs) Handles up배수.ValueChanged
        ' -1 means no row is chosen, so a typed amount is not rescaled.
        If Me.일련번호 = -1 Then Exit Sub
        Me.tb충전.Text = a전자충전(Me.일련번호, 0) * Me.up배수.Value
    End Sub
    ''' <summary>
    ''' Starts at 0, not -1, so row 0 counts as chosen unless a caller sets -1.
    ''' </summary>
    Dim 일련번호 As Integer
    ''' <summary>
    ''' Indexed by row; column 0 holds the package amount. It starts as the amounts on bt150 … bt830 in the rows
    ''' s버튼클릭 maps them to, the other columns as the SMS top-up's table has them; that caller replaces it.
    ''' </summary>
    Public a전자충전(,) As Object = New Object(,) {{150, 1152, 0, ""}, {300, 1153, 0, ""}, {650, 1154, 0, ""}, {215, 1187, 0, ""}, {385, 1188, 0, ""}, {830, 1189, 0, ""}}
End Class
