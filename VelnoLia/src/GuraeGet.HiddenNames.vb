' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class GuraeGet
    ' The customer table and its column list, and the fill text of the option string.
    Private Shared ReadOnly 거래처파일 As String = HiddenRuntime.eaFkVdCf4("거래처파일")
    Private Shared ReadOnly 거래처1 As String = HiddenRuntime.eaFkVdCf4("거래처1")
    Private Shared ReadOnly kwm As String = HiddenRuntime.eaFkVdCf4("kwm")
    ' Settings keys.
    Private NotInheritable Class SYS
        Public Shared ReadOnly 거래처파일 As String = HiddenRuntime.eaFkVdCf4("SYS.거래처파일")
        Public Shared ReadOnly 구매부가세율 As String = HiddenRuntime.eaFkVdCf4("SYS.구매부가세율")
        Public Shared ReadOnly 단가관리 As String = HiddenRuntime.eaFkVdCf4("SYS.단가관리")
        Public Shared ReadOnly 단가처리 As String = HiddenRuntime.eaFkVdCf4("SYS.단가처리")
        Public Shared ReadOnly 신규거래처설정 As String = HiddenRuntime.eaFkVdCf4("SYS.신규거래처설정")
        Public Shared ReadOnly 외상관리 As String = HiddenRuntime.eaFkVdCf4("SYS.외상관리")
        Public Shared ReadOnly 주소찾기 As String = HiddenRuntime.eaFkVdCf4("SYS.주소찾기")
    End Class
    ' Settings keys.
    Private NotInheritable Class 화면설정
        Public Shared ReadOnly 거래처입력 As String = HiddenRuntime.eaFkVdCf4("화면설정.거래처입력")
        Public Shared ReadOnly 거래처입력2 As String = HiddenRuntime.eaFkVdCf4("화면설정.거래처입력2")
    End Class
End Class
