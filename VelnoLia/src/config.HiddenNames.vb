' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Module config
    Public Function F단축사용금지(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    ' Setting names and pictures other classes read from config; their values are hidden.
    Public ReadOnly xxSORT1 As String = HiddenRuntime.eaFkVdCf4("xxSORT1")
    Public ReadOnly xxSORT2 As String = HiddenRuntime.eaFkVdCf4("xxSORT2")
    Public ReadOnly xxMY As String = HiddenRuntime.eaFkVdCf4("xxMY")
    Public ReadOnly xxPATH As String = HiddenRuntime.eaFkVdCf4("xxPATH")
    Public ReadOnly xxPGM As String = HiddenRuntime.eaFkVdCf4("xxPGM")
    Public ReadOnly xxTRGP1 As String = HiddenRuntime.eaFkVdCf4("xxTRGP1")
    Public ReadOnly xxTRGP11 As String = HiddenRuntime.eaFkVdCf4("xxTRGP11")
    Public ReadOnly xxTRGP2 As String = HiddenRuntime.eaFkVdCf4("xxTRGP2")
    Public ReadOnly xxTRGP21 As String = HiddenRuntime.eaFkVdCf4("xxTRGP21")
    Public ReadOnly xxSuFile_본사재고 As String = HiddenRuntime.eaFkVdCf4("xxSuFile_본사재고")
    Public ReadOnly xxSuFile_품목 As String = HiddenRuntime.eaFkVdCf4("xxSuFile_품목")
End Module
