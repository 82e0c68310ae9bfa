' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class J_CustTeltaDex1906
    Private NotInheritable Class cns
        Public Shared Function en(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
    Private NotInheritable Class systemMessage
        Public Shared Function Item(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
    End Class
    ' Column names of the sheet read from Excel, the result file name and the message pieces.
    Private Shared ReadOnly colH0_거래처코드 As String = HiddenRuntime.eaFkVdCf4("colH0_거래처코드")
    Private Shared ReadOnly colH0_거래처명 As String = HiddenRuntime.eaFkVdCf4("colH0_거래처명")
    Private Shared ReadOnly colH0_적요명 As String = HiddenRuntime.eaFkVdCf4("colH0_적요명")
    Private Shared ReadOnly col거래소득구분 As String = HiddenRuntime.eaFkVdCf4("col거래소득구분")
    Private Shared ReadOnly col술게임계정코드 As String = HiddenRuntime.eaFkVdCf4("col술게임계정코드")
    Private Shared ReadOnly col술게임계정코드명 As String = HiddenRuntime.eaFkVdCf4("col술게임계정코드명")
    Private Shared ReadOnly col회계전표상대계정명 As String = HiddenRuntime.eaFkVdCf4("col회계전표상대계정명")
    Private Shared ReadOnly strResult_Txt122 As String = HiddenRuntime.eaFkVdCf4("strResult_Txt122")
    Private NotInheritable Class col거래소득구분의값
        Public Shared ReadOnly 건별 As String = HiddenRuntime.eaFkVdCf4("col거래소득구분의값.건별")
    End Class
    Private NotInheritable Class e0
        Public Shared ReadOnly ms As String = HiddenRuntime.eaFkVdCf4("e0.ms")
        Public Shared ReadOnly TAB As String = HiddenRuntime.eaFkVdCf4("e0.TAB")
    End Class
    ' Staff field read through SaRead for the label printer position.
    Private Shared ReadOnly CD라벨프린터 As String = HiddenRuntime.eaFkVdCf4("CD라벨프린터")
End Class
