Partial Public Class Backup

    ''' <summary>
    ''' Opens the screen in mode WORK ("백업화면" backs up, any other value restores). The two flags
    ''' preset is작업후종료 and is긴급복구; callers may still set them before showing the form.
    ''' </summary>
    Public Sub New(ByVal WORK As String, Optional ByVal is작업후종료 As Boolean = False, Optional ByVal is긴급복구 As Boolean = False)
        InitializeComponent()
        Me.WORK = WORK
        Me.is작업후종료 = is작업후종료
        Me.is긴급복구 = is긴급복구
    End Sub

End Class
