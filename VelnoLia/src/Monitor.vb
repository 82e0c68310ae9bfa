Imports System.Runtime.InteropServices

''' <summary>
''' Switches the monitor off by posting one message through the user32 PostMessage function from the
''' shared Disable method. The class carries no state, so callers use Disable without creating an
''' instance. A SendInput import and a matching mouse-input structure are declared alongside it.
''' </summary>
Public Class Monitor

    Public Shared Sub Disable()
        ' PostMessage queues the message and returns at once, so Disable does not wait for the
        ' receiving windows.
        PostMessage(New IntPtr(&HFFFF), &H112, &HF170, New IntPtr(2))
    End Sub

    Public Shared Sub Enable()
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    <DllImport("user32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function PostMessage(ByVal p0 As System.IntPtr, ByVal p1 As UInt32, ByVal p2 As System.IntPtr, ByVal p3 As System.IntPtr) As Boolean
    End Function

    <DllImport("user32.dll", SetLastError:=True)> _
    Private Shared Function SendInput(<[In]()> ByVal nInputs As System.UInt32, <[In](), MarshalAs(UnmanagedType.LPArray, ArraySubType:=UnmanagedType.Struct, SizeParamIndex:=0)> ByVal pInputs() As MOUSEINPUT, _
    <[In]()> ByVal cbSize As Integer) As System.UInt32
    End Function

    Private Structure MOUSEINPUT
        Dim type As Integer
        Dim dx As Integer
        Dim dy As Integer
        Dim mouseData As Integer
        Dim dwFlags As Integer
        Dim time As Integer
        Dim dwExtraInfo As System.IntPtr
    End Structure
End Class
