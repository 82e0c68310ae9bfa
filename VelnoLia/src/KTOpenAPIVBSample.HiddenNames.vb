' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class KTOpenAPIVBSample
    ' The failure text of the KT PCBiz library that SendReserveSMS returns on failure
    ' (Local3SC.LIB3SC_STRING_FAIL). Its value is not in these sources, so the runtime stands in.
    Private NotInheritable Class Local3SC
        Public Shared ReadOnly LIB3SC_STRING_FAIL As String = HiddenRuntime.eaFkVdCf4("Local3SC.LIB3SC_STRING_FAIL")
    End Class
End Class
