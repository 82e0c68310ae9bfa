' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class fmAsk보류저장
    Private NotInheritable Class acVBHelper
        Public Class enOkNhWuVuCNOPbMVj
            Inherits HiddenRuntime
        End Class
    End Class
End Class
