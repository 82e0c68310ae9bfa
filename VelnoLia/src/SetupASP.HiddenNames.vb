' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class SetupASP
    Private ReadOnly ASPIMSI As String = HiddenRuntime.eaFkVdCf4("ASPIMSI")
    Private ReadOnly NAME개발 As String = HiddenRuntime.eaFkVdCf4("NAME개발")
    Private ReadOnly NAME운영 As String = HiddenRuntime.eaFkVdCf4("NAME운영")
    Private ReadOnly DB아이디 As String = HiddenRuntime.eaFkVdCf4("DB아이디")
    Private ReadOnly SET6 As String = HiddenRuntime.eaFkVdCf4("SET6")
    Private ReadOnly SET8 As String = HiddenRuntime.eaFkVdCf4("SET8")
    Private ReadOnly FILENAME1 As String = HiddenRuntime.eaFkVdCf4("FILENAME1")
    Private ReadOnly FILENAME2 As String = HiddenRuntime.eaFkVdCf4("FILENAME2")
    Private ReadOnly FILENAME3 As String = HiddenRuntime.eaFkVdCf4("FILENAME3")
    Private ReadOnly FILENAME4 As String = HiddenRuntime.eaFkVdCf4("FILENAME4")
    Private ReadOnly FILENAME5 As String = HiddenRuntime.eaFkVdCf4("FILENAME5")
    Private ReadOnly FILENAME6 As String = HiddenRuntime.eaFkVdCf4("FILENAME6")
    Private ReadOnly FILENAME7 As String = HiddenRuntime.eaFkVdCf4("FILENAME7")
    Private ReadOnly FILENAME8 As String = HiddenRuntime.eaFkVdCf4("FILENAME8")
    Private ReadOnly UNZIP As String = HiddenRuntime.eaFkVdCf4("UNZIP")
    Private ReadOnly MDBUNZIP As String = HiddenRuntime.eaFkVdCf4("MDBUNZIP")
    Private ReadOnly ASPSETUPSTOP As String = HiddenRuntime.eaFkVdCf4("ASPSETUPSTOP")
    Private ReadOnly FreeLormeLia As String = HiddenRuntime.eaFkVdCf4("FreeLormeLia")
    Private ReadOnly ASPERR As String = HiddenRuntime.eaFkVdCf4("ASPERR")
    Private ReadOnly KOR2 As String = HiddenRuntime.eaFkVdCf4("KOR2")
    Private ReadOnly CFGDB As String = HiddenRuntime.eaFkVdCf4("CFGDB")
    Private ReadOnly sitePath As String = HiddenRuntime.eaFkVdCf4("sitePath")
    Private ReadOnly PrintMsgTitle As String = HiddenRuntime.eaFkVdCf4("PrintMsgTitle")
End Class
