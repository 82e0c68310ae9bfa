' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class GUR_GRP
    ''' <summary>
    ''' Each field holds the value HiddenRuntime.eaFkVdCf4 returns when passed the field's own name.
    ''' 매입 and 매출 are Shared, so they are computed once for the class. The other fields are instance
    ''' fields, so they are computed again for every GUR_GRP that is created.
    ''' </summary>
    Private Shared ReadOnly 매입 As String = HiddenRuntime.eaFkVdCf4("매입")
    Private Shared ReadOnly 매출 As String = HiddenRuntime.eaFkVdCf4("매출")
    Private ReadOnly I_CUST As String = HiddenRuntime.eaFkVdCf4("I_CUST")
    Private ReadOnly COL_SERIES As String = HiddenRuntime.eaFkVdCf4("COL_SERIES")
    Private ReadOnly NM_SACUST As String = HiddenRuntime.eaFkVdCf4("NM_SACUST")
    Private ReadOnly NM_CUST As String = HiddenRuntime.eaFkVdCf4("NM_CUST")
    Private ReadOnly I_SACUST As String = HiddenRuntime.eaFkVdCf4("I_SACUST")
    Private ReadOnly 환경파일구분_일반 As String = HiddenRuntime.eaFkVdCf4("환경파일구분_일반")
    Private ReadOnly TEL_SACUST As String = HiddenRuntime.eaFkVdCf4("TEL_SACUST")
    Private ReadOnly SACUST_REF As String = HiddenRuntime.eaFkVdCf4("SACUST_REF")
    Private ReadOnly ADDR_SACUST As String = HiddenRuntime.eaFkVdCf4("ADDR_SACUST")
End Class
