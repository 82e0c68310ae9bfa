' The hidden-string runtime (HiddenStrings.vb) under the other names that callers use, one scheme per class or
' file. Each forwards to the runtime as it is: text gives its marker, a guard the runtime's answer for its number.
' Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Public NotInheritable Class EncodedStrings
    Public Shared Function GetText(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function Decode(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function IsBlocked(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Public Shared Function Check(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
End Class

Public NotInheritable Class Language
    Public Shared Function g(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function ing(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
End Class

Public NotInheritable Class ProtectedStrings
    Public Shared Function Decode(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function [Get](ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function Text(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function IsSet(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Public Shared Function IsSkipped(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Public Shared Function Verify(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Public NotInheritable Class Store
        Public Shared Function GetText(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
        Public Shared Function IsBlocked(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
End Class

Public NotInheritable Class StringVault
    Public Shared Function Text(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function IsLocked(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Public NotInheritable Class Store
        Public Shared Function GetText(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
        Public Shared Function IsReady(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
    Public NotInheritable Class Table
        Public Shared Function GetText(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
    End Class
End Class

Public NotInheritable Class StringTable
    Public Shared Function Read(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function GetString(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function Text(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function Decrypt(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function Check(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Public Shared Function Save_log_Dic(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
End Class

Public NotInheritable Class StringStore
    Public Shared Function GetString(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function GetFlag(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Public Shared Function Check(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
End Class

Public NotInheritable Class StringPool
    Public Shared Function Decode(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function [Get](ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Public Shared Function IsSet(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
End Class

Public NotInheritable Class StrTable
    Public NotInheritable Class Vault
        Public Shared Function GetString(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
        Public Shared Function CheckFlag(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
End Class

Public NotInheritable Class StrRes
    Public Shared Function Text(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
End Class

Public NotInheritable Class CodeVault
    Public NotInheritable Class Entries
        Public Shared Function GetText(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
        Public Shared Function Flag(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
End Class

Public NotInheritable Class ObfuscatedStrings
    Public Shared Function Decode(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
End Class

Public NotInheritable Class AppCommonStrings
    Public NotInheritable Class Decoder
        Public Shared Function GetString(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
        Public Shared Function Check(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
End Class

Public NotInheritable Class ProtectedText
    Public NotInheritable Class Store
        Public Shared Function Decode(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
    End Class
End Class

Public NotInheritable Class xpbase
    Public NotInheritable Class Runtime
        Public Shared Function GetString(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
        Public Shared Function Guard(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
End Class

Public NotInheritable Class SParc
    Public NotInheritable Class Main
        Public NotInheritable Class ProCode
            Public Shared Function FncCode(ByVal n As Integer) As String
                Return HiddenRuntime.eaFkVdCf4(n)
            End Function
            Public Shared Function IsAllow(ByVal n As Integer) As Boolean
                Return HiddenRuntime.e6EgGHlmH(n)
            End Function
        End Class
    End Class
End Class

Public NotInheritable Class RuntimeGuard
    Public NotInheritable Class Checker
        Public Shared Function IsBlocked(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
End Class

Public NotInheritable Class RuntimeConstants
    Public Shared Function GetBoolean(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
End Class

Public NotInheritable Class BdmAuthClass
    Public Shared Function msbAuth(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
End Class

Public NotInheritable Class acVBHelper
    Public Class enOkNhWuVuCNOPbMVj
        Inherits HiddenRuntime
    End Class
End Class

Namespace Global.Protection
    Public NotInheritable Class Runtime
        Public Shared Function GetString(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
        Public Shared Function Check(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
    Public NotInheritable Class Guard
        Public Shared Function Text(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
        Public Shared Function IsBlocked(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
End Namespace
