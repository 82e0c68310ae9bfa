Partial Public Class clsSetInfo

    ''' <summary>
    ''' The settings file of the POS screens in the program folder; every INI-backed property of
    ''' the pieces reads and writes it through one of the accessors below.
    ''' </summary>
    Private Const IniFileName As String = "SetInfo.ini"

    ''' <summary>
    ''' Sets up the INI accessors and the cipher that the pieces of this class use, before any
    ''' property is read.
    ''' </summary>
    Public Sub New()
        Dim ini As New clsModIni(System.IO.Path.Combine(Application.StartupPath, IniFileName))
        Base = ini
        mSetIni = ini
        mIni = ini
        mIniFile = ini
        Dim crypt As New ClsCrypto
        mSetCrypto = crypt
        mCrypt = crypt
    End Sub

End Class
