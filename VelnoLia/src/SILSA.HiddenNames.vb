' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class SILSA
    ' The exclusion clause F실사목록읽기 splices into its stock query when CK제외품목보기 is off; its text is hidden.
    Private ReadOnly ck제외용SQL As String = HiddenRuntime.eaFkVdCf4("ck제외용SQL")
    ''' <summary>
    ''' The stripped company settings ctm핸디터미널변환 reads: the branch count file's path and the
    ''' code separator. Their values are hidden, so they come from the one runtime by name.
    ''' </summary>
    Private NotInheritable Class COMPANY
        Public Shared ReadOnly sPath실사파일지점 As String = HiddenRuntime.eaFkVdCf4("sPath실사파일지점")
        Public Shared ReadOnly CODE규칙분리기호 As String = HiddenRuntime.eaFkVdCf4("CODE규칙분리기호")
    End Class

End Class
