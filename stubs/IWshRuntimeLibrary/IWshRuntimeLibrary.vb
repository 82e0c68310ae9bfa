' Stand-in for the Windows Script Host object model (IWshRuntimeLibrary, COM): WshShell finds the desktop folder through the framework and its shortcuts are saved as real shell-link (.lnk) files; only the members the programs call.
Imports System.IO
Imports System.Text

Namespace Global.IWshRuntimeLibrary
    Public Class WshSpecialFolders
        Public ReadOnly Property Item(ByVal name As Object) As Object
            Get
                Select Case CStr(name).ToUpperInvariant()
                    Case "DESKTOP"
                        Return Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                    Case "STARTMENU"
                        Return Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)
                    Case "PROGRAMS"
                        Return Environment.GetFolderPath(Environment.SpecialFolder.Programs)
                    Case "STARTUP"
                        Return Environment.GetFolderPath(Environment.SpecialFolder.Startup)
                    Case Else
                        Return ""
                End Select
            End Get
        End Property
    End Class

    Public Class WshShell
        Public ReadOnly Property SpecialFolders As New WshSpecialFolders

        Public Function CreateShortcut(ByVal PathLink As String) As Object
            Return New IWshShortcut(PathLink)
        End Function
    End Class

    ''' <summary>
    ''' Save writes the shortcut in the shell-link format: the 76-byte header, then the name,
    ''' target (as relative path), working folder, arguments and icon as counted UTF-16 strings.
    ''' </summary>
    Public Class IWshShortcut
        Public ReadOnly Property FullName As String
        Public Property TargetPath As String = ""
        Public Property Arguments As String = ""
        Public Property Description As String = ""
        Public Property IconLocation As String = ""
        Public Property WorkingDirectory As String = ""
        Public Property WindowStyle As Integer = 1

        Public Sub New(ByVal pathLink As String)
            FullName = pathLink
        End Sub

        Public Sub Save()
            ' A Windows path ("\" between folders) names the same folders here.
            Dim file As String = If(Path.DirectorySeparatorChar = "/"c, FullName.Replace("\"c, "/"c), FullName)
            Dim dir As String = Path.GetDirectoryName(file)
            If dir <> "" AndAlso Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
            Using w As New BinaryWriter(IO.File.Create(file))
                w.Write(&H4C)
                w.Write(New Guid("00021401-0000-0000-C000-000000000046").ToByteArray())
                w.Write(&H4 Or &H8 Or &H10 Or &H20 Or &H40 Or &H80) ' HasName, HasRelativePath, HasWorkingDir, HasArguments, HasIconLocation, IsUnicode
                w.Write(0)          ' file attributes
                w.Write(0L) : w.Write(0L) : w.Write(0L) ' creation, access, write times
                w.Write(0)          ' file size
                w.Write(0)          ' icon index
                w.Write(WindowStyle)
                w.Write(CShort(0)) : w.Write(CShort(0)) : w.Write(0) : w.Write(0)
                For Each s As String In New String() {Description, TargetPath, WorkingDirectory, Arguments, IconLocation}
                    w.Write(CUShort(s.Length))
                    w.Write(Encoding.Unicode.GetBytes(s))
                Next
                w.Write(0)          ' terminal block
            End Using
        End Sub
    End Class
End Namespace
