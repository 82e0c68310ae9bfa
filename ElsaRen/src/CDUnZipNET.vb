Imports System.ComponentModel
Imports UnZip = dznet.CDUnZipNET

''' <summary>
''' The unzip component as the setup's designer and code name it: dznet's CDUnZipNET, with the
''' spellings of its values that the setup uses.
''' </summary>
Public Class CDUnZipNET
    Inherits UnZip

    Public Shadows Enum DUZACTION
        DUZACTION_NONE = UnZip.DUZACTION.DUZ_NONE
        UZact_ExtractFiles = UnZip.DUZACTION.duz_Extract
        CDUZ_ZipToFile = UnZip.DUZACTION.duz_Extract
    End Enum

    Public Shadows Enum UNZIPRESPONSE
        UZR_OK = UnZip.UNZIPRESPONSE.uzr_ok
        NOERROR = UnZip.UNZIPRESPONSE.uzr_ok
    End Enum

    Public Shadows Enum UNZIPSUBOPTION
        DUZSUBOPT_NONE = UnZip.UNZIPSUBOPTION.NONE
        CDUS_NOOVERWRITE = UnZip.UNZIPSUBOPTION.NONE
        UzSub_PTG = UnZip.UNZIPSUBOPTION.usoUseDirNames
    End Enum

    Public Shadows Enum UNZIPSUBOPTION2
        DUZSUBOPT2_NONE = UnZip.UNZIPSUBOPTION2.NONE
    End Enum

    Public Shadows Enum MSGID
        Mb_Q_ASKCONTINUE = UnZip.MSGID.Overwrite_Dialog_Message
    End Enum

    ''' <summary> The message-box answers a callback gives back. </summary>
    Public Enum MBRC
        IDCANCEL = 2
        IDYES = 6
    End Enum

    Public Sub New(ByVal container As IContainer)
        MyBase.New(container)
    End Sub
End Class
