' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class BackupSQL
    ''' <summary>
    ''' Supplies the shared strings and the KEYSUB check that the rest of BackupSQL uses. Each value
    ''' comes from HiddenRuntime, looked up by a key that matches its own name, with nested-class
    ''' members using the "Class.Member" form.
    ''' </summary>
    Private NotInheritable Class system1
        Public Shared Function KEYSUB(ByVal n As Integer) As Boolean
            ' n is passed straight through; bt고속백업_Click passes 300 and stops when this returns
            ' True.
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
    ''' <summary>
    ''' Shared ReadOnly fields are filled once, when BackupSQL is first used, and then shared by
    ''' every instance.
    ''' </summary>
    Private Shared ReadOnly msg1 As String = HiddenRuntime.eaFkVdCf4("msg1")
    Private Shared ReadOnly 지능형착오예방시스템 As String = HiddenRuntime.eaFkVdCf4("지능형착오예방시스템")
    Private Shared ReadOnly pass1 As String = HiddenRuntime.eaFkVdCf4("pass1")
    Private Shared ReadOnly pass1Master As String = HiddenRuntime.eaFkVdCf4("pass1Master")
    ''' <summary>
    ''' 백업폴더열기 starts this as the program, with the backup folder as its argument.
    ''' </summary>
    Private Shared ReadOnly conS_폴더 As String = HiddenRuntime.eaFkVdCf4("conS_폴더")
    Private Shared ReadOnly awVALUES As String = HiddenRuntime.eaFkVdCf4("awVALUES")
    Private Shared ReadOnly asInsert As String = HiddenRuntime.eaFkVdCf4("asInsert")
    Private Shared ReadOnly WIN_NOTE As String = HiddenRuntime.eaFkVdCf4("WIN_NOTE")
    Private Shared ReadOnly CR As String = HiddenRuntime.eaFkVdCf4("CR")
    Private NotInheritable Class FB_T_CONTROL
        Public Shared ReadOnly TB_NAME As String = HiddenRuntime.eaFkVdCf4("FB_T_CONTROL.TB_NAME")
        Public Shared ReadOnly TB_ORDER As String = HiddenRuntime.eaFkVdCf4("FB_T_CONTROL.TB_ORDER")
    End Class
    Private NotInheritable Class asFld
        Public Shared ReadOnly C As String = HiddenRuntime.eaFkVdCf4("asFld.C")
    End Class
End Class
