' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class frm거래표_팩스
    ''' <summary>
    ''' A hidden guard with no number in the code: False, as the runtime's guards answer, so the printing runs.
    ''' </summary>
    Private NotInheritable Class m
        Public Shared ReadOnly d거래표팩스인쇄거부 As Boolean = False
    End Class
End Class
