' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class clsDbDrMagam
    Private ReadOnly ConditionQryKind_MaeChul As String = HiddenRuntime.eaFkVdCf4("ConditionQryKind_MaeChul")
    Private ReadOnly ConditionQryKind_BanPum As String = HiddenRuntime.eaFkVdCf4("ConditionQryKind_BanPum")
    Private ReadOnly ConditionQryKind_Etc As String = HiddenRuntime.eaFkVdCf4("ConditionQryKind_Etc")
End Class
