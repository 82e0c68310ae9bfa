Partial Module util

    ''' <summary>
    ''' Device number of the USB I/O board (uio32.dll) that MegaLock_LED_test drives: the first board.
    ''' </summary>
    Public Const DRV_USBIO As Short = 0
End Module
