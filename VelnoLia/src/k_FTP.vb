Imports System.IO
Imports System.Net

''' <summary>
''' The program's FTP client: it connects to one server, keeps a current directory, and lists,
''' uploads, downloads and deletes files there through FtpWebRequest. Without a server named, it
''' goes to the program's own update server, which a setting points at this machine (127.0.0.1).
''' </summary>
Public Class k_FTP

    Dim mHost As String = "127.0.0.1"
    Dim mUser As String = "anonymous"
    Dim mPass As String = ""
    Dim mDir As String = "/"
    Dim mPort As Integer = 21

    Public Sub New()
    End Sub

    Public Sub New(ByVal Host As String, ByVal User As String, ByVal Pass As String, ByVal RemotePath As String, ByVal Port As Integer)
        mHost = Host
        If User <> "" Then mUser = User
        mPass = Pass
        If RemotePath <> "" Then mDir = RemotePath
        mPort = Port
    End Sub

    ''' <summary>
    ''' Points this client at the database server's FTP, keeping the current user and directory.
    ''' </summary>
    Public Sub FTP_DB등록(ByVal Server As String)
        mHost = Server
        mDir = "/"
    End Sub

    ''' <summary>
    ''' Points this client at the cloud backup store, the program's own server.
    ''' </summary>
    Public Sub FTP클라우드백업()
        mHost = "127.0.0.1"
        mDir = "/"
    End Sub

    ''' <summary>
    ''' Points this client at the e-order test store (DeskTop's upload of customer files), the
    ''' program's own server.
    ''' </summary>
    Public Sub drEOrder140624_TEST()
        mHost = "127.0.0.1"
        mDir = "/"
    End Sub

    ''' <summary>
    ''' A directory starting with "/" is taken from the root, any other below the current one.
    ''' </summary>
    Public Sub ChangeDirectory(ByVal DirName As String)
        DirName = DirName.Replace("\", "/")
        If DirName.StartsWith("/") Then
            mDir = DirName
        Else
            mDir = mDir.TrimEnd("/"c) & "/" & DirName
        End If
        If Not mDir.EndsWith("/") Then mDir &= "/"
    End Sub

    Private Function Request(ByVal FileName As String, ByVal Method As String) As FtpWebRequest
        Dim uri As String = "ftp://" & mHost & ":" & CStr(mPort) & mDir & FileName
        Dim req As FtpWebRequest = CType(WebRequest.Create(uri), FtpWebRequest)
        req.Credentials = New NetworkCredential(mUser, mPass)
        req.Method = Method
        req.UseBinary = True
        req.KeepAlive = False
        Return req
    End Function

    Public Function GetFileList(ByVal Mask As String) As String()
        Dim list As New List(Of String)
        Using res As FtpWebResponse = CType(Request(Mask, WebRequestMethods.Ftp.ListDirectory).GetResponse(), FtpWebResponse)
            Using sr As New StreamReader(res.GetResponseStream())
                Dim line As String = sr.ReadLine()
                Do While line IsNot Nothing
                    If line <> "" Then list.Add(line)
                    line = sr.ReadLine()
                Loop
            End Using
        End Using
        Return list.ToArray
    End Function

    ''' <summary>
    ''' Sends a local file into the current directory under its own name.
    ''' </summary>
    Public Sub UploadFile(ByVal LocalFile As String)
        Dim req As FtpWebRequest = Request(Path.GetFileName(LocalFile), WebRequestMethods.Ftp.UploadFile)
        Using fs As FileStream = File.OpenRead(LocalFile), rs As Stream = req.GetRequestStream()
            fs.CopyTo(rs)
        End Using
        req.GetResponse().Close()
    End Sub

    ''' <summary>
    ''' Fetches a file of the current directory. Given a path, the file of that name is saved there;
    ''' given only a name, it is saved under that name in the program's folder (config.XDIR).
    ''' </summary>
    Public Sub DownloadFile(ByVal FileName As String)
        Dim sLocal As String = FileName
        If Path.GetDirectoryName(FileName.Replace("\", Path.DirectorySeparatorChar)) = "" Then sLocal = config.XDIR & FileName
        DownloadFile(Path.GetFileName(FileName.Replace("\", Path.DirectorySeparatorChar)), sLocal, False)
    End Sub

    ''' <summary>
    ''' With Resume an existing local file is continued from its length instead of written anew.
    ''' </summary>
    Public Sub DownloadFile(ByVal FileName As String, ByVal LocalFile As String, Optional ByVal [Resume] As Boolean = False)
        Dim req As FtpWebRequest = Request(FileName, WebRequestMethods.Ftp.DownloadFile)
        Dim mode As FileMode = FileMode.Create
        If [Resume] AndAlso File.Exists(LocalFile) Then
            req.ContentOffset = New FileInfo(LocalFile).Length
            mode = FileMode.Append
        End If
        Using res As FtpWebResponse = CType(req.GetResponse(), FtpWebResponse), rs As Stream = res.GetResponseStream(), fs As New FileStream(LocalFile, mode)
            rs.CopyTo(fs)
        End Using
    End Sub

    ''' <summary>
    ''' Renames a file of the current directory; NewName is a plain name in the same directory.
    ''' </summary>
    Public Sub RenameFile(ByVal FileName As String, ByVal NewName As String)
        Dim req As FtpWebRequest = Request(FileName, WebRequestMethods.Ftp.Rename)
        req.RenameTo = NewName
        req.GetResponse().Close()
    End Sub

    Public Sub DeleteFile(ByVal FileName As String)
        Request(FileName, WebRequestMethods.Ftp.DeleteFile).GetResponse().Close()
    End Sub

    ''' <summary>
    ''' Each request closes its own connection (KeepAlive off), so nothing is left open here.
    ''' </summary>
    Public Sub CloseConnection()
    End Sub

End Class
