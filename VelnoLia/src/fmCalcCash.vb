Public Class fmCalcCash

    ''' <summary>
    ''' Holds the counts between events; each TextChanged writes one count into it and reads back
    ''' that row's amount and the grand total, so the total covers every box typed so far.
    ''' </summary>
    Dim objCash As New clsCashCalcurator

    Public Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' One handler serves all nine count boxes, and the box's Name picks which count and amount
    ''' label to update, so a renamed box would match no case and update nothing but the total.
    ''' </summary>
    Private Sub tb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb100000.TextChanged, tb10.TextChanged, tb50.TextChanged, tb100.TextChanged, tb500.TextChanged, tb1000.TextChanged, tb5000.TextChanged, tb10000.TextChanged, tb50000.TextChanged
        Dim arr As TextBox = CType(sender, TextBox)
        ' An emptied box becomes "0". Setting Text raises TextChanged again, and that second pass
        ' stores the zero count and refreshes the labels.
        If arr.Text.Length <= 0 Then
            arr.Text = "0"
            arr.SelectAll()
            Exit Sub
        End If

        ' A lone minus sign is left as typed without touching the counts, so the previous count
        ' stays until digits follow.
        If arr.Text = "-" Then Exit Sub

        ' Any other non-numeric text is ignored in the same way.
        If IsNumeric(arr.Text) Then
            Select Case arr.Name
                Case "tb10"
                    objCash.Num10 = CInt(arr.Text)
                    lbl10.Text = NumStr(objCash.Gum10)
                Case "tb50"
                    objCash.Num50 = CInt(arr.Text)
                    lbl50.Text = NumStr(objCash.Gum50)
                Case "tb100"
                    objCash.Num100 = CInt(arr.Text)
                    lbl100.Text = NumStr(objCash.Gum100)
                Case "tb500"
                    objCash.Num500 = CInt(arr.Text)
                    lbl500.Text = NumStr(objCash.Gum500)
                Case "tb1000"
                    objCash.Num1000 = CInt(arr.Text)
                    lbl1000.Text = NumStr(objCash.Gum1000)
                Case "tb5000"
                    objCash.Num5000 = CInt(arr.Text)
                    lbl5000.Text = NumStr(objCash.Gum5000)
                Case "tb10000"
                    objCash.Num10000 = CInt(arr.Text)
                    lbl10000.Text = NumStr(objCash.Gum10000)
                Case "tb50000"
                    objCash.Num50000 = CInt(arr.Text)
                    lbl50000.Text = NumStr(objCash.Gum50000)
                Case "tb100000"
                    objCash.Num100000 = CInt(arr.Text)
                    lbl100000.Text = NumStr(objCash.Gum100000)
            End Select
            Me.lblTotGum.Text = NumStr(objCash.GumTotal)
        End If
    End Sub

    Private Function MinusStop(ByVal kp As Char, ByVal txBox As TextBox) As Boolean
        ' Returns True for a digit, or for a minus when the box already holds one. Returns False
        ' for a first minus, a backspace (Chr(8)) or any other character.
        If Convert.ToString(kp) = "-" And InStr(txBox.Text, "-") Then
            Return True
        ElseIf Convert.ToString(kp) <> "-" And CStr(kp) <> Chr(8) Then
            Return CType(IIf(IsNumeric(kp), True, False), Boolean)
        Else
            Return False
        End If
    End Function

    Private Sub btClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btClose.Click
        Me.Close()
    End Sub
End Class
