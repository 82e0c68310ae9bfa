Imports System.Threading

Partial Public Class MISULIST
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Run once at the end of loading: opens the gate of the option handlers and sets the period
    ''' pickers through the today box's handler.
    ''' </summary>
    Private Sub Dt범위Setting(sender As Object, e As EventArgs)
        이벤트허용 = True
        ck오늘_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' The worker started by bt인쇄_Click: builds the report, and when it was finished (ahai) hands
    ''' its print window and the follow-up of the text-message or label mode to the timer.
    ''' </summary>
    Private Sub Thread동작()
        ahai = False
        프린트_준비()
        If ahai Then
            miPrn = frm출력
            Thread다시시도끝 = 문자메시지출력
            Thread라벨 = 디엠라벨출력
            Thread다시시도 = True
        End If
    End Sub
End Class
