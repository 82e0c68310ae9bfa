''' <summary>
''' Reports each key pressed in the program's windows, one key at a time, as the low-level
''' keyboard record (KBDLLHOOKSTRUCT) that Main's hotkeys read. It watches the key-down messages of
''' the program's own message loop through an IMessageFilter, so no system-wide hook is needed.
''' Left Shift and left Ctrl come as Keys.LShiftKey and Keys.LControlKey, as in the hook record.
''' </summary>
Public Class KeyboardHook_OneKey2
    Implements System.Windows.Forms.IMessageFilter
    Implements IDisposable

    Public Structure KBDLLHOOKSTRUCT
        Public vkCode As Integer
        Public scanCode As Integer
        Public flags As Integer
        Public time As Integer
        Public dwExtraInfo As IntPtr
    End Structure

    Public Event KeyDown(ByVal key As KBDLLHOOKSTRUCT)

    Private Const WM_KEYDOWN As Integer = &H100
    Private Const WM_SYSKEYDOWN As Integer = &H104
    ''' <summary>
    ''' Scan code of the right Shift key; bit 24 of lParam marks the right Ctrl and Alt keys.
    ''' </summary>
    Private Const SCAN_RSHIFT As Integer = &H36
    Private Const KF_EXTENDED As Integer = &H1000000

    Dim mDisposed As Boolean = False

    Public Sub New()
        Application.AddMessageFilter(Me)
    End Sub

    Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg <> WM_KEYDOWN AndAlso m.Msg <> WM_SYSKEYDOWN Then Return False
        Dim lParam As Long = m.LParam.ToInt64
        Dim key As New KBDLLHOOKSTRUCT
        key.vkCode = CInt(m.WParam.ToInt64 And &HFF)
        key.scanCode = CInt((lParam >> 16) And &HFF)
        key.flags = CInt((lParam >> 24) And &H1)
        key.time = Environment.TickCount
        Select Case key.vkCode
            Case Keys.ShiftKey
                key.vkCode = CInt(IIf(key.scanCode = SCAN_RSHIFT, Keys.RShiftKey, Keys.LShiftKey))
            Case Keys.ControlKey
                key.vkCode = CInt(IIf((lParam And KF_EXTENDED) <> 0, Keys.RControlKey, Keys.LControlKey))
            Case Keys.Menu
                key.vkCode = CInt(IIf((lParam And KF_EXTENDED) <> 0, Keys.RMenu, Keys.LMenu))
        End Select
        RaiseEvent KeyDown(key)
        ' The key still goes on to the window that has the focus.
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not mDisposed Then
            Application.RemoveMessageFilter(Me)
            mDisposed = True
        End If
    End Sub

End Class
