Module GetDiskSerial
    ''' <summary>
    ''' Each ByValTStr field is marshalled as an inline buffer of SizeConst characters, and that
    ''' count includes the terminating null. So SerialNumber holds at most 19 characters and
    ''' longer values are cut off.
    ''' </summary>
    Public Structure DiskInfo
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=20)> _
        Public SerialNumber As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=40)> _
        Public ModelNumber As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> _
        Public FirmwareRev As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> _
        Public InterfaceType As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=40)> _
        Public MediaType As String
        ''' <summary>
        ''' With no StructLayout attribute, a VB structure defaults to sequential layout, so
        ''' these integers follow the string buffers in declaration order.
        ''' </summary>
        Public BufferSize As Integer
        Public Cylinders As Integer
        Public Heads As Integer
        Public Sectors As Integer
        Public SectorsPerTrack As Integer
        Public BytesPerSector As Integer
    End Structure

    ''' <summary>
    ''' Declared Ansi, so strings cross as single-byte text. Passing RegCode ByRef lets the
    ''' native side write a changed string back into the caller's variable.
    ''' </summary>
    Public Declare Ansi Sub SetLicenseKey Lib "Interop.GDS.dll" (ByRef RegCode As String)
    ''' <summary>
    ''' DriveIndex selects which drive to query. The returned native string is marshalled back
    ''' from ANSI.
    ''' </summary>
    Public Declare Ansi Function GetSerialNumber Lib "Interop.GDS.dll" (ByVal DriveIndex As Short) As String
End Module
