' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Desk직원게시판작성
    Private ReadOnly TIME_MASK As String = HiddenRuntime.eaFkVdCf4("TIME_MASK")
    ''' <summary>
    ''' Field names of 거래처 read by DBUtil.GuraeRead (hidden strings).
    ''' </summary>
    Private NotInheritable Class EM_GURAE
        Public Shared ReadOnly 회사명Kor As String = HiddenRuntime.eaFkVdCf4("EM_GURAE.회사명Kor")
        Public Shared ReadOnly 회사명Eng As String = HiddenRuntime.eaFkVdCf4("EM_GURAE.회사명Eng")
        Public Shared ReadOnly DRCODE As String = HiddenRuntime.eaFkVdCf4("EM_GURAE.DRCODE")
        Public Shared ReadOnly 전화1 As String = HiddenRuntime.eaFkVdCf4("EM_GURAE.전화1")
    End Class
    ''' <summary>
    ''' The default table name of the posts (a hidden string).
    ''' </summary>
    Private NotInheritable Class ARASET
        Public Shared ReadOnly p서버시계 As String = HiddenRuntime.eaFkVdCf4("ARASET.p서버시계")
    End Class
End Class
