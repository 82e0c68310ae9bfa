' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Desk용지주문관리
    Private ReadOnly enKTB1001 As String = HiddenRuntime.eaFkVdCf4("enKTB1001")
    Private ReadOnly enS20 As String = HiddenRuntime.eaFkVdCf4("enS20")
    Private ReadOnly enS90 As String = HiddenRuntime.eaFkVdCf4("enS90")
    Private ReadOnly enS100 As String = HiddenRuntime.eaFkVdCf4("enS100")
    Private ReadOnly enS75 As String = HiddenRuntime.eaFkVdCf4("enS75")
    Private ReadOnly enS190 As String = HiddenRuntime.eaFkVdCf4("enS190")
    Private ReadOnly enRKTP07 As String = HiddenRuntime.eaFkVdCf4("enRKTP07")
    Private ReadOnly enRKTP08 As String = HiddenRuntime.eaFkVdCf4("enRKTP08")
End Class
