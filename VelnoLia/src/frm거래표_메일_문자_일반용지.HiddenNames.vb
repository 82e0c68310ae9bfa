' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class frm거래표_메일_문자_일반용지
    ' The settings keys the statement print reads (INI파일.DRN_INFO.*).
    Private NotInheritable Class INI파일
        Public NotInheritable Class DRN_INFO
            Public Shared ReadOnly E03거래표선택프린터 As String = HiddenRuntime.eaFkVdCf4("INI파일.DRN_INFO.E03거래표선택프린터")
            Public Shared ReadOnly E05거래표계좌 As String = HiddenRuntime.eaFkVdCf4("INI파일.DRN_INFO.E05거래표계좌")
        End Class
    End Class
End Class
