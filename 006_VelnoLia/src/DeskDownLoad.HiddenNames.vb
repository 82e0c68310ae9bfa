' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class DeskDownLoad
    Private ReadOnly CfgFile5Ext2 As String = HiddenRuntime.eaFkVdCf4("CfgFile5Ext2")
End Class
