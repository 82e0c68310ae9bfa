' Main's own members that its code calls and no piece held: the hotkey setup Main_Load calls, and the line break its messages use.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Const NEW_LINE As String = vbCrLf

    ''' <summary>
    ''' Starts the keyboard hook whose KeyDown handler (keyboardHook_KeyDown) reads the hotkeys.
    ''' </summary>
    Private Sub F단축키설정()
        keyboardHook = New KeyboardHook_OneKey2
    End Sub

End Class
