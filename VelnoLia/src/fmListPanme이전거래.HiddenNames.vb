' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class fmListPanme이전거래
    ' Column and table names of the sales list, and the state marks of a sale.
    Private Shared ReadOnly conCardRate As String = HiddenRuntime.eaFkVdCf4("conCardRate")
    ''' <summary>
    ''' Like conCardRate above, each field here is set once, when the class's shared fields are
    ''' first initialized, from HiddenRuntime.eaFkVdCf4 called with the field's own name; ReadOnly
    ''' keeps it fixed afterwards.
    ''' </summary>
    Private Shared ReadOnly conCo As String = HiddenRuntime.eaFkVdCf4("conCo")
    Private Shared ReadOnly conDate As String = HiddenRuntime.eaFkVdCf4("conDate")
    Private Shared ReadOnly conDetailPK As String = HiddenRuntime.eaFkVdCf4("conDetailPK")
    Private Shared ReadOnly conE As String = HiddenRuntime.eaFkVdCf4("conE")
    Private Shared ReadOnly conHapgye As String = HiddenRuntime.eaFkVdCf4("conHapgye")
    ''' <summary>
    ''' Code must read the value the call returns through the field; the literal name passed in
    ''' serves only as the call's argument.
    ''' </summary>
    Private Shared ReadOnly conIDs As String = HiddenRuntime.eaFkVdCf4("conIDs")
    Private Shared ReadOnly conJepsuPanme As String = HiddenRuntime.eaFkVdCf4("conJepsuPanme")
    Private Shared ReadOnly conMasterPK As String = HiddenRuntime.eaFkVdCf4("conMasterPK")
    Private Shared ReadOnly conNO As String = HiddenRuntime.eaFkVdCf4("conNO")
    Private Shared ReadOnly conO As String = HiddenRuntime.eaFkVdCf4("conO")
    Private Shared ReadOnly conPanme As String = HiddenRuntime.eaFkVdCf4("conPanme")
    Private Shared ReadOnly conRE As String = HiddenRuntime.eaFkVdCf4("conRE")
    Private Shared ReadOnly conS As String = HiddenRuntime.eaFkVdCf4("conS")
    ''' <summary>
    ''' Every name passed in this list is distinct, so no two fields share an argument.
    ''' </summary>
    Private Shared ReadOnly conSQLpublicTime As String = HiddenRuntime.eaFkVdCf4("conSQLpublicTime")
    Private Shared ReadOnly conSS As String = HiddenRuntime.eaFkVdCf4("conSS")
    Private Shared ReadOnly conSawonRate As String = HiddenRuntime.eaFkVdCf4("conSawonRate")
    Private Shared ReadOnly conSerial As String = HiddenRuntime.eaFkVdCf4("conSerial")
    ''' <summary>
    ''' This field follows the same pattern, with its whole name passed unchanged.
    ''' </summary>
    Private Shared ReadOnly tb_환자접수_created0814 As String = HiddenRuntime.eaFkVdCf4("tb_환자접수_created0814")
End Class
