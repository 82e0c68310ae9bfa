' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class clsDb
    ' The runtime under the name Cf: its start-up call, and its guard AAuu. The runtime's guards give
    ' False (HiddenRuntime.e6EgGHlmH), so the data calls behind "If cf.AAuu Then Exit" run as written.
    Private NotInheritable Class Cf
        Public Shared Sub aywu()
            ecQJwsUZIQTTg1A7F7.etcbovkHPmq2sdZ0tM.aywu()
        End Sub
        Public Shared ReadOnly Property AAuu() As Boolean
            Get
                Return False
            End Get
        End Property
        ' The same guard the other way round ("If cf.OOuu Then" opens the insert): it lets the code run.
        Public Shared ReadOnly Property OOuu() As Boolean
            Get
                Return True
            End Get
        End Property
    End Class
End Class
