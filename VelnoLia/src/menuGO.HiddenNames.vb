' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Module menuGO
    ' The window type setting: MainMdi's menu-style switch writes it as "FORM" (0 MDI, 1 wide independent windows, 2 simple menu).
    Private Const xWindType As String = "FORM"
End Module
