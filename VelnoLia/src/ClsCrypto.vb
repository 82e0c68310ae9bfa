''' <summary>
''' The cipher of the settings classes (clsSetInfo, clsSetInfoDrPrt) for the values they keep
''' encrypted in their INI files. It hands on to the program's own DES cipher CEncry, whose text
''' form is one character per cipher byte, so Decrypt(Encrypt(s)) gives s back.
''' </summary>
Public Class ClsCrypto

    Dim mCipher As New CEncry

    Public Function Encrypt(ByVal Str As String) As String
        Return mCipher.F유니암호걸기(Str)
    End Function

    Public Function Decrypt(ByVal Str As String) As String
        Return mCipher.F유니암호풀기(Str)
    End Function

End Class
