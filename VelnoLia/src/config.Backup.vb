Partial Module config
    ''' <summary>
    ''' Set while a backup runs in this mode; the list screens leave their buttons alone meanwhile.
    ''' Nothing sets it at start, so it starts off.
    ''' </summary>
    Public cfg모드백업중복실행 As Boolean = False
End Module
