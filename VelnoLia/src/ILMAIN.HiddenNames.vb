' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class ILMAIN
    Private Class enOkNhWuVuCNOPbMVj
        Inherits HiddenRuntime
    End Class
    Private NotInheritable Class VBECryptedString
        Public NotInheritable Class StringTable
            Public Shared Function Decrypt(ByVal n As Integer) As String
                Return HiddenRuntime.eaFkVdCf4(n)
            End Function
            Public Shared Function Check(ByVal n As Integer) As Boolean
                Return HiddenRuntime.e6EgGHlmH(n)
            End Function
        End Class
    End Class
    Private Shared Function en(ByVal key As String) As Boolean
        Return HiddenRuntime.e6EgGHlmH(key)
    End Function
    Private NotInheritable Class Col1
        Public Shared ReadOnly 구좌1 As String = HiddenRuntime.eaFkVdCf4("Col1.구좌1")
        Public Shared ReadOnly 구좌2 As String = HiddenRuntime.eaFkVdCf4("Col1.구좌2")
        Public Shared ReadOnly 구좌수정 As String = HiddenRuntime.eaFkVdCf4("Col1.구좌수정")
        Public Shared ReadOnly 금액 As String = HiddenRuntime.eaFkVdCf4("Col1.금액")
        Public Shared ReadOnly 예금 As String = HiddenRuntime.eaFkVdCf4("Col1.예금")
        Public Shared ReadOnly 일련번호 As String = HiddenRuntime.eaFkVdCf4("Col1.일련번호")
        Public Shared ReadOnly 적요 As String = HiddenRuntime.eaFkVdCf4("Col1.적요")
        Public Shared ReadOnly 현금 As String = HiddenRuntime.eaFkVdCf4("Col1.현금")
    End Class
    Private NotInheritable Class Col2
        Public Shared ReadOnly 수입가격 As String = HiddenRuntime.eaFkVdCf4("Col2.수입가격")
        Public Shared ReadOnly 수입금액 As String = HiddenRuntime.eaFkVdCf4("Col2.수입금액")
        Public Shared ReadOnly 지출가격 As String = HiddenRuntime.eaFkVdCf4("Col2.지출가격")
        Public Shared ReadOnly 지출금액 As String = HiddenRuntime.eaFkVdCf4("Col2.지출금액")
    End Class
    Private ReadOnly ENT As String = HiddenRuntime.eaFkVdCf4("ENT")
    Private ReadOnly ENT2 As String = HiddenRuntime.eaFkVdCf4("ENT2")
    Private ReadOnly TagDiv As String = HiddenRuntime.eaFkVdCf4("TagDiv")
    Private ReadOnly wle As String = HiddenRuntime.eaFkVdCf4("wle")
    Private NotInheritable Class gurae_fld
        Public Shared ReadOnly 구분명 As String = HiddenRuntime.eaFkVdCf4("gurae_fld.구분명")
        Public Shared ReadOnly 화물지원여부 As String = HiddenRuntime.eaFkVdCf4("gurae_fld.화물지원여부")
        Public Shared ReadOnly 화물단가_원료동 As String = HiddenRuntime.eaFkVdCf4("gurae_fld.화물단가_원료동")
    End Class
End Class
