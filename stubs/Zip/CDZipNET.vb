' Stand-in for the zip library's .NET component dznet.CDZipNET (outside code): writes real zip files through DotNetZip.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports Ionic.Zip

Namespace dznet

    Public Class CDZipNET
        Inherits Component

        ' The callers and the form designers name the same values in several spellings.
        Public Enum DZACTION
            ZIP_NOACTION = 0
            ZIPDZ_UNKNOWN = 0
            dza_ShowCurrentVersion = 1
            dza_ZipFiles = 4
            Zip = 4
            DZA_ADD = 4
            ZIP_ADD = 4
        End Enum

        Public Enum ZIPRESPONSE
            zr_ok = 0
            OK = 0
            ZIPRESPONSE_OK = 0
            ZIP_SUCCESS = 0
            DZR_OK = 0
            ERROR_NONE = 0
            zr_NothingToDo = 1
            zr_FileError = 2
            zr_ZipError = 3
            zr_UserCancel = 4
        End Enum

        <Flags>
        Public Enum ZIPSUBOPTION
            NONE = 0
            NoSubOption = 0
            ZIPSUB_OPTION_UNKNOWN = 0
            znb_AddorUpdate = 1
            optEncrypt = 2
        End Enum

        <Flags>
        Public Enum ZIPSUBOPTION2
            NONE = 0
            NoSubOptions2 = 0
            ZIP2SUBOPTION_UNKNOWN = 0
            znb_SFCreate = 1
        End Enum

        Public Enum MULTIVOLCONTROL
            mvc_NoAction = 0
            noMVcontrol = 0
            MVC_NORMAL = 0
            MULTIVOLUmbrella = 0
        End Enum

        Public Enum MSGID
            zmid_StringEmpty = 1
            zmid_FileError = 2
        End Enum

        Public Event ZipMajorStatus(ByVal ItemName As String, ByVal Percentage As Integer, ByRef Cancel As Integer)
        Public Event ZipMinorStatus(ByVal FileName As String, ByVal Percentage As Integer, ByRef Cancel As Integer)
        Public Event ZipMessageCallback(ByVal MsgID As MSGID, ByVal Size As UInt32, ByVal Param1 As Integer, ByVal Param2 As Integer, ByRef Message As String, ByRef LogMessage As String, ByRef Response As Integer)

        Private mAction As DZACTION

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property ZIPFile As String = ""
        Public Property ItemList As String = ""
        Public Property ErrorCode As ZIPRESPONSE
        Public Property ZipSubOptions As ZIPSUBOPTION
        Public Property ZipSubOptions2 As ZIPSUBOPTION2
        Public Property MultiVolumeControl As MULTIVOLCONTROL
        Public Property EncryptFlag As Boolean
        Public Property EncryptCode As String = ""
        Public Property RecurseFlag As Boolean
        Public Property NoDirectoryNamesFlag As Boolean
        Public Property NoDirectoryEntriesFlag As Boolean
        Public Property IncludeSysandHiddenFlag As Boolean
        Public Property CompressionFactor As Integer = 5
        Public Property MinorStatusFlag As Boolean
        Public Property MajorStatusFlag As Boolean
        Public Property MessageCallbackFlag As Boolean
        Public Property AddCommentFlag As Boolean
        Public Property Comment As String = ""
        Public Property AfterDateFlag As Boolean
        Public Property [Date] As String = ""
        Public Property DeleteOriginalFlag As Boolean
        Public Property ExcludeFollowingFlag As Boolean
        Public Property ExcludeFollowing As String = ""
        Public Property IncludeOnlyFollowingFlag As Boolean
        Public Property IncludeFollowing As String = ""
        Public Property DontCompressTheseSuffixesFlag As Boolean
        Public Property StoreSuffixes As String = ""
        Public Property AllQuiet As Boolean
        Public Property QuietFlag As Boolean
        Public Property BackgroundProcessFlag As Boolean
        Public Property ConvertLFToCRLFFlag As Boolean
        Public Property DiagnosticFlag As Boolean
        Public Property DosifyFlag As Boolean
        Public Property ExtProgTitle As String = ""
        Public Property FileSizeArray As Object
        Public Property FixFlag As Boolean
        Public Property FixHarderFlag As Boolean
        Public Property GrowExistingFlag As Boolean
        Public Property IncludeVolumeFlag As Boolean
        Public Property LargeZIPFilesFlag As Boolean
        Public Property MemoryBlock As Object
        Public Property MemoryBlockSize As Integer
        Public Property MemoryBlockSizeH As Integer
        Public Property OldAsLatestFlag As Boolean
        Public Property PathForTempFlag As Boolean
        Public Property TempPath As String = ""
        Public Property RenameCallbackFlag As Boolean
        Public Property UseEncodedBinary As Boolean
        Public Property WaitSeconds As Integer
        Public Property ZIPString As String = ""

        ''' <summary>Setting the action runs it; ErrorCode tells the outcome when the setter returns.</summary>
        Public Property ActionDZ As DZACTION
            Get
                Return mAction
            End Get
            Set(ByVal value As DZACTION)
                mAction = value
                If value = DZACTION.dza_ZipFiles Then ErrorCode = ZipItems()
            End Set
        End Property

        Private Function ZipItems() As ZIPRESPONSE
            Dim files As List(Of KeyValuePair(Of String, String)) = ZipPaths.CollectItems(ItemList, RecurseFlag, NoDirectoryNamesFlag, IncludeSysandHiddenFlag)
            If files.Count = 0 OrElse ZipPaths.Local(ZIPFile) = "" Then
                If MessageCallbackFlag Then
                    Dim m As String = ItemList, l As String = "", r As Integer
                    RaiseEvent ZipMessageCallback(MSGID.zmid_StringEmpty, 0UI, 0, 0, m, l, r)
                End If
                Return ZIPRESPONSE.zr_NothingToDo
            End If
            Dim target As String = ZipPaths.Local(ZIPFile)
            Try
                Dim dir As String = Path.GetDirectoryName(Path.GetFullPath(target))
                If dir <> "" AndAlso Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
                Using zf As Ionic.Zip.ZipFile = If(File.Exists(target), Ionic.Zip.ZipFile.Read(target), New Ionic.Zip.ZipFile())
                    zf.AlternateEncoding = Encoding.UTF8
                    zf.AlternateEncodingUsage = ZipOption.AsNecessary
                    zf.CompressionLevel = CType(Math.Max(0, Math.Min(9, CompressionFactor)), Ionic.Zlib.CompressionLevel)
                    If EncryptFlag AndAlso EncryptCode <> "" Then
                        zf.Password = EncryptCode
                        zf.Encryption = EncryptionAlgorithm.PkzipWeak
                    End If
                    If AddCommentFlag Then zf.Comment = Comment
                    For i As Integer = 0 To files.Count - 1
                        Dim cancel As Integer = 0
                        If MajorStatusFlag Then RaiseEvent ZipMajorStatus(files(i).Value, CInt(i * 100 / files.Count), cancel)
                        If MinorStatusFlag Then RaiseEvent ZipMinorStatus(files(i).Value, 0, cancel)
                        If cancel <> 0 Then Return ZIPRESPONSE.zr_UserCancel
                        Dim entryDir As String = Path.GetDirectoryName(files(i).Value)
                        If zf.ContainsEntry(files(i).Value) Then zf.RemoveEntry(files(i).Value)
                        zf.AddFile(files(i).Key, If(entryDir, "")).FileName = files(i).Value
                        If MinorStatusFlag Then RaiseEvent ZipMinorStatus(files(i).Value, 100, cancel)
                        If cancel <> 0 Then Return ZIPRESPONSE.zr_UserCancel
                    Next
                    zf.Save(target)
                End Using
                If DeleteOriginalFlag Then
                    For Each f As KeyValuePair(Of String, String) In files
                        File.Delete(f.Key)
                    Next
                End If
                Return ZIPRESPONSE.zr_ok
            Catch ex As IOException
                Return ZIPRESPONSE.zr_FileError
            Catch ex As UnauthorizedAccessException
                Return ZIPRESPONSE.zr_FileError
            Catch ex As ZipException
                Return ZIPRESPONSE.zr_ZipError
            End Try
        End Function

    End Class

    ''' <summary>Path handling shared by the zip and unzip stand-ins.</summary>
    Friend Module ZipPaths

        ''' <summary>The callers write Windows paths; on other systems the backslashes become the local separator.</summary>
        Function Local(ByVal p As String) As String
            If p Is Nothing Then Return ""
            p = p.Trim().Trim(""""c)
            If Path.DirectorySeparatorChar <> "\"c Then p = p.Replace("\"c, Path.DirectorySeparatorChar)
            Return p
        End Function

        ''' <summary>Items are separated by line breaks, semicolons or blanks (quotes keep blanks);
        ''' an item without a folder takes the folder of the item before it on its line.</summary>
        Function SplitItems(ByVal itemList As String) As List(Of String)
            Dim items As New List(Of String)
            If itemList Is Nothing Then Return items
            For Each line As String In itemList.Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries)
                Dim lastDir As String = ""
                Dim sb As New StringBuilder
                Dim quoted As Boolean = False
                For Each c As Char In line & ";"
                    If c = """"c Then
                        quoted = Not quoted
                    ElseIf (c = ";"c OrElse c = " "c) AndAlso Not quoted Then
                        Dim item As String = Local(sb.ToString())
                        sb.Length = 0
                        If item = "" Then Continue For
                        Dim dir As String = Path.GetDirectoryName(item)
                        If String.IsNullOrEmpty(dir) Then
                            If lastDir <> "" Then item = Path.Combine(lastDir, item)
                        Else
                            lastDir = dir
                        End If
                        items.Add(item)
                    Else
                        sb.Append(c)
                    End If
                Next
            Next
            Return items
        End Function

        ''' <summary>Full path and entry name of each file the item list names; missing files are left out.</summary>
        Function CollectItems(ByVal itemList As String, ByVal recurse As Boolean, ByVal noDirNames As Boolean, ByVal includeHidden As Boolean) As List(Of KeyValuePair(Of String, String))
            Dim found As New List(Of KeyValuePair(Of String, String))
            Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each item As String In SplitItems(itemList)
                Dim baseDir As String, pattern As String
                Try
                    If Directory.Exists(item) Then
                        baseDir = item : pattern = "*"
                    Else
                        baseDir = Path.GetDirectoryName(item)
                        If String.IsNullOrEmpty(baseDir) Then baseDir = Environment.CurrentDirectory
                        pattern = Path.GetFileName(item)
                    End If
                    If Not Directory.Exists(baseDir) OrElse pattern = "" Then Continue For
                    Dim names As String() = Directory.GetFiles(baseDir, pattern, If(recurse, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly))
                    For Each f As String In names
                        Dim attr As FileAttributes = File.GetAttributes(f)
                        If Not includeHidden AndAlso (attr And (FileAttributes.Hidden Or FileAttributes.System)) <> 0 Then Continue For
                        If Not seen.Add(Path.GetFullPath(f)) Then Continue For
                        Dim entry As String = Path.GetFileName(f)
                        If Not noDirNames Then
                            entry = Path.GetFullPath(f).Substring(Path.GetFullPath(baseDir).TrimEnd(Path.DirectorySeparatorChar).Length + 1)
                        End If
                        found.Add(New KeyValuePair(Of String, String)(f, entry.Replace(Path.DirectorySeparatorChar, "/"c)))
                    Next
                Catch ex As ArgumentException
                Catch ex As IOException
                End Try
            Next
            Return found
        End Function

        ''' <summary>True when an entry name fits one of the blank- or semicolon-separated wildcard patterns.</summary>
        Function Fits(ByVal entryName As String, ByVal filespec As String) As Boolean
            If String.IsNullOrWhiteSpace(filespec) Then Return True
            Dim name As String = entryName.Replace("\"c, "/"c)
            Dim leaf As String = name.Substring(name.LastIndexOf("/"c) + 1)
            For Each p As String In filespec.Split({" "c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
                p = p.Trim(""""c).Replace("\"c, "/"c)
                If p = "*" OrElse p = "*.*" Then Return True
                Dim target As String = If(p.Contains("/"), name, leaf)
                If LCase(target) Like LCase(p).Replace("[", "[[]") Then Return True
            Next
            Return False
        End Function

    End Module

End Namespace
