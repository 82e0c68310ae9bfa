' Stand-in for the DZIO drive-information library (a Windows DLL that reads a volume's serial number).
' Here the serial is the UUID of the filesystem holding the drive root (util-linux findmnt), cut to
' eight hex digits, the width of a Windows volume serial; a filesystem with no UUID gives "".
Namespace DZIO
    Public Class clsDrive
        Public RootPath As String = ""
        Public SerialNumber As String = ""
    End Class

    Public Class clsDriveInfo
        Public Shared Function GetDriveInfo(ByVal Drive As String) As clsDrive
            Dim d As New clsDrive
            d.RootPath = Drive
            Dim 경로 As String = If(Drive Is Nothing OrElse Drive.Trim = "", "/", Drive.Replace("\"c, "/"c))
            If IO.Path.DirectorySeparatorChar <> "/"c OrElse Not IO.Directory.Exists(경로) Then Return d
            Try
                Dim psi As New ProcessStartInfo("findmnt", "-n -o UUID --target """ & 경로 & """")
                psi.UseShellExecute = False
                psi.RedirectStandardOutput = True
                psi.CreateNoWindow = True
                Using p As Process = Process.Start(psi)
                    Dim uuid As String = p.StandardOutput.ReadToEnd.Trim.Replace("-", "").ToUpperInvariant
                    p.WaitForExit()
                    d.SerialNumber = If(uuid.Length > 8, uuid.Substring(0, 8), uuid)
                End Using
            Catch ex As ComponentModel.Win32Exception
                ' findmnt is not there: no serial.
            End Try
            Return d
        End Function
    End Class
End Namespace
