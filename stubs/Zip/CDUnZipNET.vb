' Stand-in for the zip library's .NET component dznet.CDUnZipNET (outside code): reads real zip files through DotNetZip.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports Ionic.Zip

Namespace dznet

    Public Class CDUnZipNET
        Inherits Component

        ' The callers and the form designers name the same values in several spellings.
        Public Enum DUZACTION
            DUZ_NONE = 0
            [Function] = 0
            duzNoAction = 0
            UNZIP_NOACTION = 0
            UNZIP_NO_ACTION = 0
            UNZIPDUZ_UNKNOWN = 0
            duz_ShowCurrentVersion = 1
            duz_Info = 2
            azpList = 2
            duz_UnzipString = 3
            duz_Extract = 8
            duzExtract = 8
            DUZ_ExtractSpecified = 8
            DUZ_UNZIP = 8
            DUZA_UNZIP = 8
            DUZACTION_UnZip = 8
            UNZIP = 8
            UNZIP_EXTRACT = 8
            azpExtract = 8
            duzUnZIPFile = 8
            duz_UNZIP_SHOW_BUSY_CURSOR = 8
            DZactionOverwrite = 8
        End Enum

        Public Enum UNZIPRESPONSE
            uzr_ok = 0
            uzrOK = 0
            OK = 0
            SUCCESS = 0
            NO_ERROR = 0
            CDUZ_OK = 0
            UE_OK = 0
            UNZIPRESPONSE_OK = 0
            UNZIP_SUCCESS = 0
            UNZR_NONE = 0
            UZE_OK = 0
            UZ_OK = 0
            aEok = 0
            unzipNoError = 0
            uzr_NothingToDo = 1
            uzr_FileNotFound = 2
            uzr_BadPassword = 3
            uzr_ZipError = 4
            uzr_UserCancel = 5
        End Enum

        <Flags>
        Public Enum UNZIPSUBOPTION
            NONE = 0
            NoSubOptions = 0
            CDUZ_SO_NONE = 0
            DUZ_USO_NONE = 0
            UNZIPSO_None = 0
            UNZIPSUB_OPTION_UNKNOWN = 0
            USO_NONE = 0
            USO_No_SubOption = 0
            unzipsuboptNone = 0
            usoUseDirNames = 1
            UsePaths = 1
            UNZIPSUB_USEPATHS = 1
            DUZ_USO_EXCLUDEPATH = 2
            unzipsuboptNoAbsolutePath = 4
            Freshen_Older_Files = 8
            UZS_OverwriteIfNewer = 16
            UZSO_Skip = 32
            UZSO_Memory = 64
            DATE_TIME = 128
            szpList = 256
            szpList_PlusDateTime = 512
            unz_SystemEntry = 1024
            ZIPSTORE_SUBDIR_AS_ZIPSTORE_NAME = 2048
            SUBOPT_ALL = 4095
        End Enum

        <Flags>
        Public Enum UNZIPSUBOPTION2
            NONE = 0
            NoSubOptions2 = 0
            CDUZ_SO_NONE = 0
            DUZ_USO2_NONE = 0
            UNZIP2SUBOPTION_UNKNOWN = 0
            UNZIPSO2_None = 0
            USO2_NONE = 0
            USO2_No_SubOption = 0
            unzipsub2optNone = 0
            unz_SetSFArchive = 1
            szpList2 = 2
        End Enum

        Public Enum MSGID
            umid_FilenamesEmpty = 1
            Overwrite_Dialog_Message = 2
            medCompressedDataError = 3
            MSGCLOSING = 4
        End Enum

        Public Event UnZipMajorStatus(ByVal ItemName As String, ByVal Percentage As Integer, ByRef Cancel As Integer)
        Public Event UnZipMinorStatus(ByVal FileName As String, ByVal Percentage As Integer, ByRef Cancel As Integer)
        Public Event UnZipMessageCallback(ByVal MsgID As MSGID, ByVal Size As UInt32, ByVal Param1 As Integer, ByVal Param2 As Integer, ByRef Message As String, ByRef LogMessage As String, ByRef Response As Integer)

        Private mAction As DUZACTION

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property ZIPFile As String = ""
        Public Property Filespec As String = ""
        Public Property Destination As String = ""
        Public Property ErrorCode As UNZIPRESPONSE
        Public Property UnzipSubOptions As UNZIPSUBOPTION
        Public Property UnzipSubOptions2 As UNZIPSUBOPTION2
        ''' <summary>
        ''' Extraction in this stub reads only OverwriteFlag, NoDirectoryNamesFlag,
        ''' NoDirectoryItemsFlag, DecryptFlag, DecryptCode, AllQuiet and the status and message
        ''' flags; FreshenFlag, UpdateFlag, TestFlag, RecurseFlag, QuietFlag, BackgroundProcessFlag,
        ''' ConvertLFToCRLFFlag, DiagnosticFlag, RenameCallbackFlag, WaitSeconds, StartingOffset,
        ''' UnzipSubOptions and UnzipSubOptions2 are stored but have no effect.
        ''' </summary>
        Public Property OverwriteFlag As Boolean
        Public Property FreshenFlag As Boolean
        Public Property UpdateFlag As Boolean
        Public Property TestFlag As Boolean
        Public Property RecurseFlag As Boolean
        Public Property NoDirectoryNamesFlag As Boolean
        Public Property NoDirectoryItemsFlag As Boolean
        Public Property DecryptFlag As Boolean
        Public Property DecryptCode As String = ""
        Public Property MinorStatusFlag As Boolean
        Public Property MajorStatusFlag As Boolean
        Public Property MessageCallbackFlag As Boolean
        Public Property AllQuiet As Boolean
        Public Property QuietFlag As Boolean
        Public Property BackgroundProcessFlag As Boolean
        Public Property ConvertLFToCRLFFlag As Boolean
        Public Property DiagnosticFlag As Boolean
        Public Property ExtProgTitle As String = ""
        Public Property MemoryBlock As Object
        Public Property MemoryBlockSize As Integer
        Public Property MemoryBlockSizeH As Integer
        Public Property RenameCallbackFlag As Boolean
        Public Property UseEncodedBinary As Boolean
        Public Property WaitSeconds As Integer
        Public Property StartingOffset As Integer
        Public Property StartingOffsetH As Integer
        ''' <summary>duz_Info: the number of entries; duz_Extract: the number of files written.</summary>
        Public Property ReturnCount As Integer
        Public Property ReturnString As String = ""
        ''' <summary>The entry duz_UnzipString reads; its text goes to UnZIPString and its facts to the zi_ fields.</summary>
        Public Property UnZIPIndex As Integer = -1
        Public Property UnZIPString As String = ""
        ''' <summary>
        ''' This stub reads neither UnZIPStringOffset nor its high part and always unpacks the whole
        ''' entry, so UnZIPStringSize is the length of the whole decoded text.
        ''' </summary>
        Public Property UnZIPStringOffset As Integer
        Public Property UnZIPStringOffsetH As Integer
        Public Property UnZIPStringSize As Integer
        Public Property UnZIPStringSizeH As Integer
        Public Property zi_Index As Integer
        Public Property zi_FileName As String = ""
        Public Property zi_oSize As Integer
        Public Property zi_oSizeHighPart As Integer
        Public Property zi_cSize As Integer
        Public Property zi_cSizeHighPart As Integer
        Public Property zi_crc_32 As Integer
        Public Property zi_attr As Integer
        Public Property zi_DateTime As String = ""
        Public Property zi_DateTimeEx As String = ""
        ''' <summary>
        ''' zi_ExtVersion, zi_cOption, zi_cPathType and zi_resv1 are never filled in by this stub
        ''' and keep whatever they held before.
        ''' </summary>
        Public Property zi_ExtVersion As Integer
        Public Property zi_cMethod As Short
        Public Property zi_cOption As Short
        Public Property zi_cPathType As Short
        Public Property zi_resv1 As Integer

        ''' <summary>Setting the action runs it; ErrorCode tells the outcome when the setter returns.</summary>
        Public Property ActionDZ As DUZACTION
            Get
                Return mAction
            End Get
            Set(ByVal value As DUZACTION)
                mAction = value
                ' Only duz_Extract, duz_Info and duz_UnzipString do anything in this stub; any
                ' other action, such as duz_ShowCurrentVersion, is just stored and leaves
                ' ErrorCode as it was.
                Select Case value
                    Case DUZACTION.duz_Extract, DUZACTION.duz_Info, DUZACTION.duz_UnzipString
                        ErrorCode = Run(value)
                End Select
            End Set
        End Property

        Private Function Run(ByVal action As DUZACTION) As UNZIPRESPONSE
            Dim source As String = ZipPaths.Local(ZIPFile)
            If source = "" OrElse Not File.Exists(source) Then Return UNZIPRESPONSE.uzr_FileNotFound
            Try
                Using zf As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(source, New ReadOptions With {.Encoding = Encoding.UTF8})
                    Select Case action
                        Case DUZACTION.duz_Info
                            ReturnCount = zf.Count
                            Return UNZIPRESPONSE.uzr_ok
                        Case DUZACTION.duz_UnzipString
                            Return ReadOne(zf)
                        Case Else
                            Return Extract(zf)
                    End Select
                End Using
            Catch ex As BadPasswordException
                Return UNZIPRESPONSE.uzr_BadPassword
            Catch ex As Exception When TypeOf ex Is ZipException OrElse TypeOf ex Is Ionic.Zlib.ZlibException
                Return UNZIPRESPONSE.uzr_ZipError
            Catch ex As IOException
                Return UNZIPRESPONSE.uzr_ZipError
            End Try
        End Function

        Private Function ReadOne(ByVal zf As Ionic.Zip.ZipFile) As UNZIPRESPONSE
            If UnZIPIndex < 0 OrElse UnZIPIndex >= zf.Count Then Return UNZIPRESPONSE.uzr_NothingToDo
            Dim e As ZipEntry = zf.Entries.ElementAt(UnZIPIndex)
            zi_Index = UnZIPIndex
            zi_FileName = e.FileName
            zi_oSize = CInt(e.UncompressedSize And &H7FFFFFFFL)
            zi_oSizeHighPart = CInt(e.UncompressedSize >> 32)
            zi_cSize = CInt(e.CompressedSize And &H7FFFFFFFL)
            zi_cSizeHighPart = CInt(e.CompressedSize >> 32)
            zi_crc_32 = e.Crc
            zi_attr = CInt(e.Attributes)
            zi_DateTime = e.LastModified.ToString("yyyy-MM-dd HH:mm:ss")
            zi_DateTimeEx = zi_DateTime
            zi_cMethod = CShort(e.CompressionMethod)
            If e.IsDirectory Then
                UnZIPString = ""
            Else
                Using ms As New MemoryStream
                    If DecryptFlag Then e.ExtractWithPassword(ms, DecryptCode) Else e.Extract(ms)
                    ' The bytes are decoded with the default encoding, so a binary entry does not
                    ' come through UnZIPString intact; UseEncodedBinary is not consulted in this
                    ' stub.
                    UnZIPString = Encoding.Default.GetString(ms.ToArray())
                End Using
            End If
            UnZIPStringSize = UnZIPString.Length
            Return UNZIPRESPONSE.uzr_ok
        End Function

        Private Function Extract(ByVal zf As Ionic.Zip.ZipFile) As UNZIPRESPONSE
            Dim spec As String = Filespec
            If String.IsNullOrWhiteSpace(spec) AndAlso MessageCallbackFlag Then
                Dim m As String = "", l As String = "", r As Integer
                RaiseEvent UnZipMessageCallback(MSGID.umid_FilenamesEmpty, 0UI, 0, 0, m, l, r)
                If r = 0 Then Return UNZIPRESPONSE.uzr_NothingToDo
            End If
            Dim dest As String = ZipPaths.Local(Destination)
            If dest = "" Then dest = Environment.CurrentDirectory
            Dim chosen As List(Of ZipEntry) = zf.Entries.Where(Function(z) ZipPaths.Fits(z.FileName, spec) AndAlso Not (z.IsDirectory AndAlso (NoDirectoryItemsFlag OrElse NoDirectoryNamesFlag))).ToList()
            ReturnCount = 0
            Dim result As UNZIPRESPONSE = If(chosen.Count = 0, UNZIPRESPONSE.uzr_NothingToDo, UNZIPRESPONSE.uzr_ok)
            For i As Integer = 0 To chosen.Count - 1
                Dim e As ZipEntry = chosen(i)
                Dim cancel As Integer = 0
                If MajorStatusFlag Then RaiseEvent UnZipMajorStatus(dest, CInt(i * 100 / chosen.Count), cancel)
                If MinorStatusFlag Then RaiseEvent UnZipMinorStatus(e.FileName, 0, cancel)
                If cancel <> 0 Then result = UNZIPRESPONSE.uzr_UserCancel : Exit For
                Dim rel As String = If(NoDirectoryNamesFlag, Path.GetFileName(e.FileName.TrimEnd("/"c)), e.FileName)
                Dim target As String = Path.Combine(dest, rel.Replace("/"c, Path.DirectorySeparatorChar))
                If e.IsDirectory Then
                    Directory.CreateDirectory(target)
                    Continue For
                End If
                If File.Exists(target) AndAlso Not OverwriteFlag Then
                    Dim r As Integer = 0
                    If MessageCallbackFlag Then
                        Dim m As String = target, l As String = ""
                        RaiseEvent UnZipMessageCallback(MSGID.Overwrite_Dialog_Message, CUInt(e.UncompressedSize And UInteger.MaxValue), 0, 0, m, l, r)
                    End If
                    If r = 0 AndAlso Not AllQuiet Then Continue For
                End If
                Try
                    Directory.CreateDirectory(Path.GetDirectoryName(target))
                    Using fs As New FileStream(target, FileMode.Create, FileAccess.Write)
                        If DecryptFlag Then e.ExtractWithPassword(fs, DecryptCode) Else e.Extract(fs)
                    End Using
                    File.SetLastWriteTime(target, e.LastModified)
                    ReturnCount += 1
                Catch ex As BadPasswordException
                    File.Delete(target)
                    Return UNZIPRESPONSE.uzr_BadPassword
                Catch ex As Exception When TypeOf ex Is ZipException OrElse TypeOf ex Is Ionic.Zlib.ZlibException
                    File.Delete(target)
                    Dim r As Integer = 0
                    If MessageCallbackFlag Then
                        Dim m As String = e.FileName, l As String = ex.Message
                        RaiseEvent UnZipMessageCallback(MSGID.medCompressedDataError, 0UI, 0, 0, m, l, r)
                    End If
                    If r = 0 Then Return UNZIPRESPONSE.uzr_ZipError
                    result = UNZIPRESPONSE.uzr_ZipError
                End Try
                If MinorStatusFlag Then RaiseEvent UnZipMinorStatus(e.FileName, 100, cancel)
                If cancel <> 0 Then result = UNZIPRESPONSE.uzr_UserCancel : Exit For
            Next
            If MessageCallbackFlag Then
                Dim m As String = ZIPFile, l As String = "", r As Integer
                RaiseEvent UnZipMessageCallback(MSGID.MSGCLOSING, 0UI, 0, 0, m, l, r)
            End If
            Return result
        End Function

    End Class

End Namespace
