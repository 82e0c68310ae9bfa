Imports System.IO
Imports System.Security.Cryptography
Imports System.Text


Public Class CEncry

    Private mKey() As Byte = System.Text.Encoding.Default.GetBytes("KEY_HERE")
    Private mIV() As Byte = System.Text.Encoding.Default.GetBytes("IV__HERE")
    Private mDES As New DESCryptoServiceProvider()
    Private mCrypto As CryptoStream
    Private mText As String

    Public Sub New()
        mKey = f키바이트변환("KEY_HERE")
        mIV = f키바이트변환("IV__HERE")
    End Sub
    Private Function f유니바이트변환(ByVal StrTemp As String) As Byte()
        Dim bs As String = ""
        For i As Integer = 0 To StrTemp.Length - 1
            Dim vAsc As Integer = AscW(StrTemp.Substring(i, 1))
            bs &= util.drSTR(vAsc, 5)
        Next

        Dim bt(bs.Length - 1) As Byte
        For i As Integer = 0 To bs.Length - 1
            bt(i) = AscW(bs.Substring(i, 1))
        Next
        Return bt
    End Function

    Private Function f유니문자복원(ByVal StrTemp As String) As String
        Dim bsRTN As String = ""
        Dim vAsc As Integer
        For ii As Integer = 1 To (StrTemp.Length / 5)
            vAsc = Val(util.SUBS(StrTemp, (ii - 1) * 5 + 1, 5))
            bsRTN &= ChrW(vAsc)
        Next
        Return bsRTN

    End Function
    Private Function f바이트변환(ByVal strTemp As String) As Byte()
        Dim bs(strTemp.Length - 1) As Byte
        For i As Integer = 0 To strTemp.Length - 1
            bs(i) = AscW(strTemp.Substring(i, 1))
        Next

        Return bs
    End Function
    Private Function f키바이트변환(ByVal strTemp As String) As Byte()
        Dim bs(strTemp.Length - 1) As Byte
        For i As Integer = 0 To strTemp.Length - 1
            bs(i) = AscW(strTemp.Substring(i, 1))
        Next

        Return bs
    End Function

    '  바이너리로 바뀐 개인정보 복호화 
    Public Function F유니암호풀기(ByVal nStr As String) As String
        '  바이너리로 바뀐 개인정보 복호화 
        Dim bsBuffer() As Byte = f키바이트변환(nStr)
        Dim bsMS As New MemoryStream '  데이터를 보관할 공간
        mCrypto = New CryptoStream(bsMS, Me.mDES.CreateDecryptor(Me.mKey, Me.mIV), CryptoStreamMode.Write)
        mCrypto.Write(bsBuffer, 0, bsBuffer.Length)
        mCrypto.Close()
        Dim bsRTN() As Byte = bsMS.ToArray()

        nStr = ""
        For i As Integer = 0 To bsRTN.Length - 1
            nStr += Chr(bsRTN(i)) '  복화한 문자열 추가 
        Next

        nStr = f유니문자복원(nStr)
        Return nStr
    End Function
    Public Function F유니암호걸기(ByVal nStr As String) As String
        ' 개인정보 암호화     
        Dim bsBuffer() As Byte = f유니바이트변환(nStr)

        ' ( 1 )
        '  데이터를 보관할 공간
        Dim bsMS As New MemoryStream
        ' ( 2 )
        '  암호화에 적합한 스트림으로 변경
        '  세번째 인자의 CryptoStreamMode.Write
        '  바이너리를 스트림에 쓴다.
        mCrypto = New CryptoStream(bsMS, mDES.CreateEncryptor(mKey, mIV), CryptoStreamMode.Write)

        ' ( 3 )
        '  스트림에 데이터 쓰기
        mCrypto.Write(bsBuffer, 0, bsBuffer.Length)

        ' ( 4 )
        ' 닫기
        mCrypto.Close()

        ' ( 5 )
        '  바이너리로 암호화된것을 변환
        Dim bsRTN() As Byte = bsMS.ToArray

        ' ( 6 )
        '  바이너리를 문자열로 변환
        nStr = ""
        For i As Integer = 0 To bsRTN.Length - 1
            nStr += ChrW(bsRTN(i))
        Next

        Return nStr
    End Function
    Public Function F암호풀기(ByVal nStr As String) As String
        ' 3자리 이유는 한글이나 8비트가 넘는 문자 때문에
        ' 한글등을 한 바이트로 변환해서 전송하기 위해서다
        ' ASC 함수는 2바이트로 변환
        Dim vST As String = ""
        For ii As Integer = 1 To (nStr.Length / 3)
            vST &= ChrW(Val(util.SUBS(nStr, (ii - 1) * 3 + 1, 3)))
        Next

        Try
            ' 개인정보 복호화
            Dim bsBuffer() As Byte = f바이트변환(vST)

            ' ( 1 )
            ' 데이터를 보관할 공간
            Dim bsMS As New MemoryStream
            ' ( 2 )
            ' 암호해독에 적합한 스트림으로 변경
            ' 세번째 인자의 CryptoStreamMode.Write
            ' 바이너리를 스트림에 쓴다.
            mCrypto = New CryptoStream(bsMS, Me.mDES.CreateDecryptor(Me.mKey, Me.mIV), CryptoStreamMode.Write)

            ' ( 3 )
            ' 스트림에 데이터 쓰기
            mCrypto.Write(bsBuffer, 0, bsBuffer.Length)
            ' ( 4 )
            ' 닫음
            mCrypto.Close()

            Dim bsRTN() As Byte = bsMS.ToArray()
            nStr = ""
            For i As Integer = 0 To bsRTN.Length - 1
                nStr += ChrW(bsRTN(i))  '  복화한 문자열 추가 
            Next

            Return nStr
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function F암호걸기(ByVal nStr As String) As String
        Try
            ' 개인정보 암호화     
            Dim bsBuffer() As Byte = f바이트변환(nStr)

            ' ( 1 )
            '  데이터를 보관할 공간
            Dim bsMS As New MemoryStream
            ' ( 2 )
            '  암호화에 적합한 스트림으로 변경
            '  세번째 인자의 CryptoStreamMode.Write
            '  바이너리를 스트림에 쓴다.

            Me.mCrypto = New CryptoStream(bsMS, Me.mDES.CreateEncryptor(Me.mKey, Me.mIV), CryptoStreamMode.Write)

            ' ( 3 )
            '  스트림에 데이터 쓰기
            Me.mCrypto.Write(bsBuffer, 0, bsBuffer.Length)

            ' ( 4 )
            '  닫기
            Me.mCrypto.Close()

            ' ( 5 )
            '  바이너리로 암호화된것을 변환
            Dim bsRTN() As Byte = bsMS.ToArray

            ' ( 6 )
            '  바이너리를 문자열로 변환
            nStr = ""
            For i As Integer = 0 To bsRTN.Length - 1
                nStr += util.drSTR(bsRTN(i), 3)  '  문자열 추가 
            Next
            Return nStr
        Catch ex As Exception
            MsgBox("입력란에 특수문자 ' 는 사용할 수 없습니다.")
            Return ""
        End Try
    End Function

End Class
