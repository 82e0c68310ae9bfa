' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class clsDbDrWait
    Private Shared ReadOnly ShopTo_dbName As String = HiddenRuntime.eaFkVdCf4("ShopTo_dbName")
End Class
