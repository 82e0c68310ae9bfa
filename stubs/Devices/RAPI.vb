' Stand-in for the PDA link OpenNETCF.Desktop.Communication.RAPI (a device): it answers as a desktop with no device attached.
Namespace OpenNETCF.Desktop.Communication

    Public Enum SystemFolders
        Programs = 2
    End Enum

    Public Enum ProcessorArchitecture As Short
        Intel = 0
        MIPS = 1
        ARM = 5
    End Enum

    Public Structure SYSTEM_INFO
        Public wProcessorArchitecture As ProcessorArchitecture
    End Structure

    Public Structure OSVERSIONINFO
        Public dwMajorVersion As Integer
        Public dwMinorVersion As Integer
        Public dwBuildNumber As Integer
    End Structure

    Public Structure SYSTEM_POWER_STATUS_EX
        Public ACLineStatus As Byte
        Public BatteryLifePercent As Byte
    End Structure

    Public Structure MEMORYSTATUS
        Public dwTotalPhys As Integer
    End Structure

    ''' <summary>The desktop's sync service; with no device its events never come.</summary>
    Public Class ActiveSync
        Public Event Active()
        Public Event Disconnect()
        Public Event Listen()
        Public Event Answer()
    End Class

    ''' <summary>No device is attached: Connect finds none, Connected stays False, RAPIConnected is
    ''' never raised, and each device operation throws.</summary>
    Public Class RAPI
        Implements IDisposable

        Public Event RAPIConnected()
        Public Event RAPIDisconnected()

        Public ReadOnly Property ActiveSync As New ActiveSync
        Public ReadOnly Property Connected As Boolean = False

        Public Sub Connect(Optional ByVal WaitForInit As Boolean = True, Optional ByVal TimeoutSeconds As Integer = -1)
        End Sub

        Public Sub Disconnect()
        End Sub

        Private Shared Function NoDevice() As Exception
            Return New InvalidOperationException("No device is connected.")
        End Function

        Public Function DeviceFileExists(ByVal RemoteFileName As String) As Boolean
            Throw NoDevice()
        End Function

        Public Sub CopyFileToDevice(ByVal LocalFileName As String, ByVal RemoteFileName As String, ByVal Overwrite As Boolean)
            Throw NoDevice()
        End Sub

        Public Sub CopyFileFromDevice(ByVal LocalFileName As String, ByVal RemoteFileName As String, ByVal Overwrite As Boolean)
            Throw NoDevice()
        End Sub

        Public Sub CreateDeviceShortcut(ByVal ShortcutName As String, ByVal Target As String)
            Throw NoDevice()
        End Sub

        Public Sub DeleteDeviceFile(ByVal FileName As String)
            Throw NoDevice()
        End Sub

        Public Function GetDeviceSystemFolderPath(ByVal Folder As SystemFolders) As String
            Throw NoDevice()
        End Function

        Public Sub GetDeviceSystemInfo(ByRef SystemInfo As SYSTEM_INFO)
            Throw NoDevice()
        End Sub

        Public Sub GetDeviceVersion(ByRef VersionInfo As OSVERSIONINFO)
            Throw NoDevice()
        End Sub

        Public Sub GetDeviceSystemPowerStatus(ByRef PowerStatus As SYSTEM_POWER_STATUS_EX)
            Throw NoDevice()
        End Sub

        Public Sub GetDeviceMemoryStatus(ByRef MemoryStatus As MEMORYSTATUS)
            Throw NoDevice()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
