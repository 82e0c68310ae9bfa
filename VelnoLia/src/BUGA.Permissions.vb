Partial Public Class BUGA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The screen's permission check: True only when s메뉴 is one of the program's menus and the
    ''' signed-in user's permission text grants it (config.ChkPass); otherwise the user is told and
    ''' False is returned. A code outside the menu list is refused before ChkPass, which would end
    ''' the program on it.
    ''' </summary>
    Private Function s권한처리(ByVal s메뉴 As String, ByVal sPassLevel As String) As Boolean
        If String.IsNullOrEmpty(s메뉴) OrElse config.F메뉴to인덱스(s메뉴) < 0 OrElse Not config.ChkPass(s메뉴, 1, sPassLevel) Then
            MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Whether a function of the program is open to the signed-in user: only a name in the
    ''' program's menu list whose right the user's permission text grants. Anything else is refused.
    ''' </summary>
    Private NotInheritable Class sjy
        Public Shared Function hasfn(ByVal s기능 As String) As Boolean
            If String.IsNullOrEmpty(s기능) OrElse config.F메뉴to인덱스(s기능) < 0 Then Return False
            Return config.ChkPass(s기능, 1, "")
        End Function
    End Class
End Class
