Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class clsSetInfo

    ''' <summary>
    ''' Column names of the sales list (fmListPanme): hidden strings, reached through the runtime.
    ''' </summary>
    Public ReadOnly Property SawonTitleNo As String
        Get
            Return HiddenRuntime.eaFkVdCf4("SawonTitleNo")
        End Get
    End Property

    Public ReadOnly Property NamePanmeTitle As String
        Get
            Return HiddenRuntime.eaFkVdCf4("NamePanmeTitle")
        End Get
    End Property
End Class
