' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class DB등록
    Private Shared Function SR(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Private ReadOnly BK As String = HiddenRuntime.eaFkVdCf4("BK")
    Private ReadOnly BS As String = HiddenRuntime.eaFkVdCf4("BS")
    Private NotInheritable Class MyLibrary
        Public Shared ReadOnly WEBID_SELECT As String = HiddenRuntime.eaFkVdCf4("WEBID_SELECT")
    End Class
    Private NotInheritable Class 주로컬데이타베이스관리
        Public Shared Function 점검(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
End Class
