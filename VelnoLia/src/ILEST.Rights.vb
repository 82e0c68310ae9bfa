Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The kinds of right the settings handlers ask for.
    ''' </summary>
    Private Enum et권한종류
        보기
        수정
    End Enum

    ''' <summary>
    ''' The rights of the signed-in user on this screen, read from the stored permission text
    ''' (xPassLevel) through ChkPass at position 70, the right this screen already asks for before
    ''' its layout may be changed (F초기화). Nothing is granted without that right.
    ''' </summary>
    Private Function 권한() As ILEST권한
        Return New ILEST권한
    End Function

    Private NotInheritable Class ILEST권한
        Public Function 권한보기(ByVal cMenu As String, ByVal 종류 As et권한종류) As Boolean
            Return 권한체크(종류, False, False)
        End Function

        ''' <summary>
        ''' b메시지: when the right is missing, the user is told so.
        ''' </summary>
        Public Function 권한체크(ByVal 종류 As et권한종류, ByVal b메시지 As Boolean, ByVal b예비 As Boolean) As Boolean
            If config.ChkPass("", 70, "") Then Return True
            If b메시지 Then MsgBox("관리자승인이 필요합니다.")
            Return False
        End Function
    End Class
End Class
