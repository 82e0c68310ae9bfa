Partial Module WS_Util1
    ''' <summary>
    ''' Web-test switch for F용지읽기's closing (마감) read; off unless a web test build turns it on.
    ''' </summary>
    Private Const WEBTEST_Magam_읽기YN As Boolean = False
End Module
