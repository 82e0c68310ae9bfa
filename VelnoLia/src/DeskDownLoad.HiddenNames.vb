' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class DeskDownLoad
    Private ReadOnly CfgFile5Ext2 As String = HiddenRuntime.eaFkVdCf4("CfgFile5Ext2")
    Private ReadOnly SkaywalerMj032 As String = HiddenRuntime.eaFkVdCf4("SkaywalerMj032")
    ''' <summary>
    ''' Area-name table (16 rows: short name, full name) whose entries are hidden text.
    ''' </summary>
    Private ReadOnly tmpAreaArr(,) As String = F지역표()
    Private Shared Function F지역표() As String(,)
        Dim a(15, 1) As String
        For i As Integer = 0 To 15
            a(i, 0) = HiddenRuntime.eaFkVdCf4("tmpAreaArr(" & i & ",0)")
            a(i, 1) = HiddenRuntime.eaFkVdCf4("tmpAreaArr(" & i & ",1)")
        Next
        Return a
    End Function
End Class
