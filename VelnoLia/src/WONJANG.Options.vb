Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After F로딩초기화 has ticked the saved options and the gate is옵션색상사용 is open, the option boxes are
    ''' coloured once the way the option handler colours them on a change.
    ''' </summary>
    Private Sub 옵션불러오기(ByVal a As Object, ByVal b As System.EventArgs)
        출력조건_CheckedChanged(a, b)
    End Sub

    ''' <summary>
    ''' Brings the screen in line with the loaded options: the management-cost combo and the book
    ''' kind (i장부구분) with the window title, as their handlers do on a change.
    ''' </summary>
    Private Sub 화면설정(ByVal a As Object, ByVal b As System.EventArgs)
        rd관리비선택_CheckedChanged(a, b)
        rd매입장_CheckedChanged(a, b)
    End Sub
End Class
