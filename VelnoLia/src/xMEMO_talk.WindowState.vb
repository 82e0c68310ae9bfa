Partial Public Class xMEMO_talk

    ''' <summary>
    ''' The window state last seen by OnClientSizeChanged, and whether the form has been fully
    ''' created (until then size changes are not followed).
    ''' </summary>
    Private winstate As System.Windows.Forms.FormWindowState
    Private 폼생성완료 As Boolean

    ''' <summary>
    ''' Whether the window is up as a pop-up; minimizing clears it (OnWindowStateChanged).
    ''' </summary>
    Private 팜업창표시용 As Boolean

End Class
