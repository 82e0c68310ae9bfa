Imports System.Runtime.InteropServices

Namespace TeltaDexCryptLib
    ''' <summary>
    ''' Sequential layout keeps the fields in declaration order to match the Win32 layout. length
    ''' must hold the structure's marshalled byte size.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
    Public Structure SECURITY_ATTRIBUTES
        Public length As Integer
        Public lpSecurityDescriptor As IntPtr
        Public bInheritHandle As Boolean
    End Structure

    ''' <summary>
    ''' Mirrors Win32 STARTUPINFO. Set cb to the marshalled size before passing it in. dwFlags
    ''' selects which of the later fields are honoured. The Ansi charset marshals the string fields
    ''' as single-byte text.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
    Public Structure STARTUPINFO
        Public cb As UInteger
        Public lpReserved As String
        Public lpDesktop As String
        Public lpTitle As String
        Public dwX As UInteger
        Public dwY As UInteger
        Public dwXSize As UInteger
        Public dwYSize As UInteger
        Public dwXCountChars As UInteger
        Public dwYCountChars As UInteger
        Public dwFillAttribute As UInteger
        Public dwFlags As UInteger
        ''' <summary>
        ''' wShowWindow is read only when dwFlags includes the show-window flag.
        ''' </summary>
        Public wShowWindow As Short
        Public cbReserved2 As Short
        Public lpReserved2 As IntPtr
        Public hStdInput As IntPtr
        Public hStdOutput As IntPtr
        Public hStdError As IntPtr
    End Structure

    ''' <summary>
    ''' Filled in by the callee. The process and thread handles returned here belong to the caller
    ''' and must be closed when no longer needed.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
    Public Structure PROCESS_INFORMATION
        Public hProcess As IntPtr
        Public hThread As IntPtr
        Public dwProcessId As UInteger
        Public dwThreadId As UInteger
    End Structure
End Namespace
