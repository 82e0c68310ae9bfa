Imports System.Security.Cryptography

''' <summary>
''' The two members of the main program's FEncry module that the setup calls, done the same way:
''' F인코드 hands on to CEncry, and F암호걸기 is DES over the default code page, given as Base64.
''' </summary>
Module FEncry
    Dim DesKey As Byte() = System.Text.Encoding.Default.GetBytes("한석규의순정97.")
    Dim DesIV As Byte() = System.Text.Encoding.Default.GetBytes("한채아의순정97.")

    Public Function F인코드(ByVal nStr As String) As String
        Dim xx As New CEncry
        Return xx.F암호걸기(nStr)
    End Function

    Public Function F암호걸기(ByVal c원본 As String) As String
        Try
            Dim byteString() As Byte = System.Text.Encoding.Default.GetBytes(c원본)
            Dim des As New DESCryptoServiceProvider
            Using ms As New IO.MemoryStream
                Using cs As New CryptoStream(ms, des.CreateEncryptor(DesKey, DesIV), CryptoStreamMode.Write)
                    cs.Write(byteString, 0, byteString.Length)
                    cs.FlushFinalBlock()
                    Return Convert.ToBase64String(ms.ToArray)
                End Using
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Module
