''' <summary>
''' Builds the system summary that MacTest shows: operating system, machine and user, processors and
''' memory of the process, and the drives. is윈도XP_only limits the drive list to fixed drives, as the
''' XP-era report did; isDriveListEx adds each ready drive's format, size and free space.
''' </summary>
Public Class ComputerSysInFo

    Public is윈도XP_only As Boolean
    Public isDriveListEx As Boolean

    Public Function Show() As String
        Dim sb As New System.Text.StringBuilder
        sb.AppendLine("OS : " & Environment.OSVersion.ToString)
        sb.AppendLine("64bit OS : " & Environment.Is64BitOperatingSystem.ToString & ", 64bit process : " & Environment.Is64BitProcess.ToString)
        sb.AppendLine("Machine : " & Environment.MachineName & ", User : " & Environment.UserName)
        sb.AppendLine("CPU : " & Environment.ProcessorCount.ToString & ", CLR : " & Environment.Version.ToString)
        sb.AppendLine("Memory(process) : " & (Environment.WorkingSet \ 1024).ToString & " KB")
        For Each d As IO.DriveInfo In IO.DriveInfo.GetDrives()
            If is윈도XP_only AndAlso d.DriveType <> IO.DriveType.Fixed Then Continue For
            Dim s As String = d.Name & " : " & d.DriveType.ToString
            If isDriveListEx AndAlso d.IsReady Then
                s &= ", " & d.DriveFormat & ", " & (d.TotalSize \ 1048576).ToString & " MB, free " & (d.AvailableFreeSpace \ 1048576).ToString & " MB"
            End If
            sb.AppendLine(s)
        Next
        Return sb.ToString
    End Function
End Class
