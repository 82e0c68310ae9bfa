' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class fmDalteVelMain
    ' The item table's column names ShowItemPage reads (value, name, price); their text is hidden.
    Private NotInheritable Class DBN
        Public NotInheritable Class Col
            Public Shared ReadOnly i값 As String = HiddenRuntime.eaFkVdCf4("DBN.Col.i값")
            Public Shared ReadOnly c명 As String = HiddenRuntime.eaFkVdCf4("DBN.Col.c명")
            Public Shared ReadOnly d가 As String = HiddenRuntime.eaFkVdCf4("DBN.Col.d가")
        End Class
    End Class
    ' The settings section of the serial port's BaudRate key; its text is hidden.
    Private NotInheritable Class DrNet고정값
        Public NotInheritable Class 적용가능업체
            Public Shared ReadOnly Pos As String = HiddenRuntime.eaFkVdCf4("DrNet고정값.적용가능업체.Pos")
        End Class
    End Class
End Class
