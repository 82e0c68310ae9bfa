' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Module WS_Util1
    ''' <summary>
    ''' Each ReadOnly field here is filled once, during the module's shared initialization, by
    ''' passing HiddenRuntime.eaFkVdCf4 a key that repeats the field's own name. Being ReadOnly,
    ''' later code can read these fields but never reassign them, so a different value has to come
    ''' from the runtime rather than from an assignment.
    ''' </summary>
    Private ReadOnly G_VAT As String = HiddenRuntime.eaFkVdCf4("G_VAT")
    Private ReadOnly LG As String = HiddenRuntime.eaFkVdCf4("LG")
    Private ReadOnly MRECV3 As String = HiddenRuntime.eaFkVdCf4("MRECV3")
    Private ReadOnly RG As String = HiddenRuntime.eaFkVdCf4("RG")
    Private ReadOnly SL As String = HiddenRuntime.eaFkVdCf4("SL")
    Private ReadOnly SQ As String = HiddenRuntime.eaFkVdCf4("SQ")
    Private ReadOnly c0 As String = HiddenRuntime.eaFkVdCf4("c0")
    Private ReadOnly crlf As String = HiddenRuntime.eaFkVdCf4("crlf")
    Private ReadOnly ea As String = HiddenRuntime.eaFkVdCf4("ea")
    Private ReadOnly mCHOODAE As String = HiddenRuntime.eaFkVdCf4("mCHOODAE")
    Private ReadOnly mCNGGU As String = HiddenRuntime.eaFkVdCf4("mCNGGU")
    Private ReadOnly mCODE As String = HiddenRuntime.eaFkVdCf4("mCODE")
    Private ReadOnly mCOSTPER As String = HiddenRuntime.eaFkVdCf4("mCOSTPER")
    Private ReadOnly mCPRODUCT As String = HiddenRuntime.eaFkVdCf4("mCPRODUCT")
    Private ReadOnly mCUSTOMCODE As String = HiddenRuntime.eaFkVdCf4("mCUSTOMCODE")
    Private ReadOnly mCUSTOMER_NAME As String = HiddenRuntime.eaFkVdCf4("mCUSTOMER_NAME")
    Private ReadOnly mITEMBARCODE As String = HiddenRuntime.eaFkVdCf4("mITEMBARCODE")
    Private ReadOnly mITEMGUBUN As String = HiddenRuntime.eaFkVdCf4("mITEMGUBUN")
    Private ReadOnly mITEMNAME As String = HiddenRuntime.eaFkVdCf4("mITEMNAME")
    Private ReadOnly mPACKAMOUNT As String = HiddenRuntime.eaFkVdCf4("mPACKAMOUNT")
    Private ReadOnly mPRICE As String = HiddenRuntime.eaFkVdCf4("mPRICE")
    Private ReadOnly mPRICEA As String = HiddenRuntime.eaFkVdCf4("mPRICEA")
    Private ReadOnly mTABLENAME_BASE As String = HiddenRuntime.eaFkVdCf4("mTABLENAME_BASE")
    Private ReadOnly ws As String = HiddenRuntime.eaFkVdCf4("ws")

    ''' <summary>
    ''' The nested class holds its one Shared ReadOnly value, set once on first use of DrTable.
    ''' Unlike the module-level keys, its key carries the class name as a prefix.
    ''' </summary>
    Private NotInheritable Class DrTable
        Public Shared ReadOnly Table As String = HiddenRuntime.eaFkVdCf4("DrTable.Table")
    End Class
End Module
