' Wraps DES encryption around a fixed key and IV that the module constructor sets once, and builds
' string coders, two code-derivation functions, a prefix comparison and a license check on top of
' it. F암호걸기 and F암호풀기 are the core pair: text becomes bytes through Encoding.Default, passes
' through DES_Encrypt or DES_Decrypt, and travels as Base64. The key-lock routines use this pair,
' while F인코드 and F디코드 delegate to CEncry. KeyCommand stores an encoded date-and-user-count record
' in SVGMLOG and later reads it back to enforce a usage window, login counts and per-computer
' registration against config values. Because DesKey and DesIV are shared, text encrypted here
' decrypts only through this module's same key and IV.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Data.OleDb

Module FEncry
    ''' <summary>
    ''' Key bytes for every DES call. They come from a fixed string through Encoding.Default, so
    ''' their count depends on the machine's code page. DES needs exactly 8 bytes, and any other
    ''' length makes CreateEncryptor throw.
    ''' </summary>
    Dim DesKey As Byte()
    Dim DesIV As Byte()
    ''' <summary>
    ''' A module constructor runs once before any member is first used, so DesKey and DesIV are set
    ''' before any encrypt or decrypt.
    ''' </summary>
    Sub New()
        DesKey = System.Text.Encoding.Default.GetBytes("한석규의순정97.")
        DesIV = System.Text.Encoding.Default.GetBytes("한채아의순정97.")
    End Sub

    ''' <summary>
    ''' Each call creates a fresh CEncry and returns its F유니암호걸기 result unchanged.
    ''' </summary>
    Public Function F인유니코드(ByVal nStr As String) As String '001.1.2.24
        '인코드
        Dim xx As New CEncry
        Return xx.F유니암호걸기(nStr)
    End Function
    Public Function F디유니코드(ByVal nStr As String) As String '001.1.2.24
        '디코드
        Dim xx As New CEncry
        Return xx.F유니암호풀기(nStr)
    End Function

    ''' <summary>
    ''' Goes through CEncry's F암호걸기, not this module's F암호걸기 of the same name, so its output need
    ''' not match the DES/Base64 text produced below.
    ''' </summary>
    Public Function F인코드(ByVal nStr As String) As String '001.1.2.24
        '인코드
        Dim xx As New CEncry
        Return xx.F암호걸기(nStr)
    End Function
    Public Function F디코드(ByVal nStr As String) As String '001.1.2.24
        '디코드
        Dim xx As New CEncry
        Return xx.F암호풀기(nStr)
    End Function

    '수정암호화.
    Public Function X_ENCRY(ByVal cCODE As String, Optional ByVal nLEN As Integer = 8) As String
        ' Input shorter than 8 characters gets "KCMC" appended and goes through ASPACE with width
        ' 8 before any summing.
        Dim cENCODE As String = ""
        Dim cCODE1 As String = ""
        Dim aCODE() As String = {}
        Dim i1 As Integer
        Dim i2 As Integer
        Dim xSUM As Integer
        Dim nSum1 As Integer

        If cCODE.Length < 8 Then cCODE = ASPACE(cCODE & "KCMC", 8)

        ' For each start position 1 to 6, sums the character codes from that position to the end.
        ' Output character k therefore depends on every input character from k onward, and exactly
        ' six characters are emitted.
        For i1 = 1 To 6
            xSUM = 0
            For i2 = i1 To cCODE.Length
                xSUM += AscW(SUBS(cCODE, i2, 1))
            Next
            cENCODE &= ChrW(drMOD(xSUM, 256))
        Next

        ' Pairs position i1 with its mirror i2 = Len - i1 + 7. For length 10: 7 pairs with 10, 8
        ' with 9, 9 with 8 and 10 with 7, so each pair appears twice in reverse order. Total
        ' output length is 6 + (Len - 6) = Len.
        For i1 = 7 To cCODE.Length
            i2 = cCODE.Length - i1 + 7
            xSUM = AscW(SUBS(cCODE, i1, 1)) + AscW(SUBS(cCODE, i2, 1))
            cENCODE &= ChrW(drMOD(xSUM, 256))
        Next

        ' Each code is reduced by 36 into a digit, via drSTR, or a letter: 10 + 55 gives Chr(65),
        ' "A", and 35 + 55 gives "Z".
        For i1 = 1 To cENCODE.Length
            nSum1 = drMOD(Asc(SUBS(cENCODE, i1, 1)), 36)
            If nSum1 < 10 Then
                cCODE1 &= drSTR(nSum1, 1)
            Else
                cCODE1 &= Chr(nSum1 + 55)
            End If
        Next
        cCODE1 = STRT(cCODE1, "l", "F")
        cCODE1 = STRT(cCODE1, "O", "Y")

        ' The result is fitted to nLEN characters, 8 by default, through ASPACE.
        Return ASPACE(cCODE1, nLEN)
    End Function

    Public Function X_ENCRY2(ByVal cENCODE As String, Optional ByVal nLEN As Integer = 8) As String
        Dim nPOINT As Integer
        Dim cCODE1 As String = ""
        Dim aCODE() As String = {}
        Dim cTEMP As String = ""
        Dim aPOS() As Integer
        Dim i1 As Integer
        Dim n길이 As Integer

        For i1 = 1 To LEN(cENCODE)
            nPOINT = drMOD(AscW(SUBS(cENCODE, i1, 1)), 10)
            cTEMP &= drSTR(nPOINT, 1)
        Next

        ' From here on, all work uses F인코드's output for the input, not the input itself.
        cTEMP = F인코드(cENCODE)

        n길이 = LEN(cTEMP) / 2
        For i1 = 1 To LEN(cTEMP)

        Next

        ' aPOS holds, for each position of cTEMP, a 0-based index derived from that character's
        ' code and cTEMP's length. cCODE1 gets exactly one character per character of cTEMP, so
        ' the lookups at the gather step index a string of the same length.
        ReDim aPOS(cTEMP.Length - 1)
        For i1 = 1 To LEN(cTEMP)
            nPOINT = AscW(SUBS(cTEMP, i1, 1))
            aPOS(i1 - 1) = drMOD(nPOINT, LEN(cTEMP))
        Next

        For i1 = 1 To LEN(cTEMP)
            nPOINT = drMOD(AscW(SUBS(cTEMP, i1, 1)), 36)

            If nPOINT < 10 Then
                cCODE1 &= drSTR(nPOINT, 1)
            Else
                cCODE1 &= ChrW(nPOINT + 55)
            End If
        Next
        cTEMP = ""
        ' Gathers characters of cCODE1 in the order given by aPOS. Repeated indexes repeat a
        ' character and leave others out, so the result is not necessarily a rearrangement of
        ' cCODE1.
        For i1 = 1 To LEN(cCODE1)
            cTEMP &= SUBS(cCODE1, aPOS(i1 - 1) + 1, 1)
        Next
        cTEMP = ASPACE(cTEMP, nLEN)
        cTEMP = STRT(cTEMP, "O", "B")
        cTEMP = STRT(cTEMP, "e", "Y")
        Return cTEMP
    End Function

    Public Sub F외부실행()
        ' Starts notepad with "sample.aspx" as its argument, with standard input and output
        ' redirected, which requires UseShellExecute = False.
        Dim p As New Process
        p.StartInfo.FileName = "c:\windows\notepad.exe"
        p.StartInfo.Arguments = "sample.aspx"
        p.StartInfo.RedirectStandardOutput = True
        p.StartInfo.UseShellExecute = False
        p.StartInfo.RedirectStandardInput = True
        p.Start()
        ' Spins until the process exits, so the caller is blocked until notepad is closed. Only
        ' then are the wait and the "END" box reached.
        While p.HasExited = False
        End While
        p.WaitForExit(100000)
        MsgBox("END")

    End Sub


    ''' <summary>
    ''' 문자열의 비교 작업을 자릿수만큼만 비교하여 True 또는 False를 Return 합니다.
    ''' </summary>
    ''' <param name="c암호1">비교할 문자열</param>
    ''' <param name="c암호2">비교될 문자열</param>
    ''' <param name="n자릿수">비교영역할 자릿수</param>
    Public Function F암호유사비교(ByVal c암호1 As String, ByVal c암호2 As String, ByVal n자릿수 As Integer) As Boolean
        ' The four listed characters are removed before truncation, so they do not count toward
        ' n자릿수. The prefixes are then compared after ToUpper, ignoring case.
        c암호1 = STRT(c암호1, "안", "")
        c암호1 = STRT(c암호1, "창", "")
        c암호1 = STRT(c암호1, "분", "")
        c암호1 = STRT(c암호1, "점", "")
        c암호2 = STRT(c암호2, "안", "")

        c암호2 = STRT(c암호2, "창", "")
        c암호2 = STRT(c암호2, "분", "")
        c암호2 = STRT(c암호2, "점", "")
        If drLEFT(c암호1, n자릿수).ToUpper = drLEFT(c암호2, n자릿수).ToUpper Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' 문자열 암호화
    ''' </summary>
    ''' <param name="c원본">암호화할 문자</param>
    ''' <param name="is특수문자제거">특수문자 제거여부</param>
    ''' <returns>문자열 암호화</returns>
    Public Function F암호걸기(ByVal c원본 As String, Optional ByVal is특수문자제거 As Boolean = False) As String
        ' Any exception, such as a key of the wrong length, returns "" instead of throwing. Even
        ' empty input encrypts to one padded 8-byte block (12 Base64 characters), so "" marks
        ' failure.
        Dim btKey1() As Byte = DesKey, btIV1() As Byte = DesIV
        Try
            Dim byteString() As Byte = System.Text.Encoding.Default.GetBytes(c원본)

            Dim byteString2() As Byte = DES_Encrypt(byteString, btKey1, btIV1)
            ' DES pads to whole 8-byte blocks. A 10-byte input gives 16 bytes, which become 24
            ' Base64 characters ending in "==".
            Dim encString As String = Convert.ToBase64String(byteString2)
            ' Removing "+", "/" or "=" means the text is no longer guaranteed to be valid Base64,
            ' so F암호풀기 may fail on it and return "".
            If is특수문자제거 Then
                encString = STRT(encString, "+", "")
                encString = STRT(encString, "/", "")
                encString = STRT(encString, "=", "")
                encString = STRT(encString, "§", "")
                encString = STRT(encString, "?", "")
                encString = STRT(encString, "!", "")
                encString = STRT(encString, "[", "")
                encString = STRT(encString, "#", "")
                encString = STRT(encString, "%", "")
                encString = STRT(encString, "-", "")
                encString = STRT(encString, "ㅣ", "")
                encString = STRT(encString, ".", "")
                encString = STRT(encString, ",", "")
            End If

            Return encString
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function F암호풀기(ByVal c암호화 As String) As String
        Dim btKey1() As Byte = DesKey, btIV1() As Byte = DesIV
        Dim byteString() As Byte
        Try
            ' Malformed Base64, a length that is not a multiple of 8, or padding that does not
            ' check out all throw and end in "". Decoding uses Encoding.Default, so only text that
            ' code page can represent round-trips.
            byteString = DES_Decrypt(Convert.FromBase64String(c암호화), btKey1, btIV1)
            Dim strOrg1 As String = New String(System.Text.Encoding.Default.GetChars(byteString))
            Return strOrg1

        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Uses the provider's defaults of CBC mode with PKCS7 padding. FlushFinalBlock writes the
    ''' padded last block. Closing cs also closes ms, but MemoryStream.ToArray still returns the
    ''' contents after close.
    ''' </summary>
    Private Function DES_Encrypt(ByVal byteString() As Byte, ByVal btKEY() As Byte, ByVal btIV() As Byte) As Byte()
        Dim db As New DESCryptoServiceProvider
        Dim ms As MemoryStream
        Dim cs As CryptoStream

        Dim ct As ICryptoTransform = db.CreateEncryptor(btKEY, btIV)

        ms = New MemoryStream
        cs = New CryptoStream(ms, ct, CryptoStreamMode.Write)
        cs.Write(byteString, 0, byteString.Length)
        cs.FlushFinalBlock()
        cs.Close()
        Return ms.ToArray()
    End Function

    ''' <summary>
    ''' On decryption, FlushFinalBlock checks and strips the padding. A wrong key or corrupted data
    ''' raises CryptographicException, which F암호풀기 turns into "".
    ''' </summary>
    Private Function DES_Decrypt(ByVal byteString() As Byte, ByVal btKEY() As Byte, ByVal btIV() As Byte) As Byte()
        Dim db As New DESCryptoServiceProvider
        Dim ms As MemoryStream
        Dim cs As CryptoStream
        Dim ct As ICryptoTransform = db.CreateDecryptor(btKEY, btIV)

        ms = New MemoryStream
        cs = New CryptoStream(ms, ct, CryptoStreamMode.Write)
        cs.Write(byteString, 0, byteString.Length)
        cs.FlushFinalBlock()
        cs.Close()
        Return ms.ToArray()
    End Function

#Region "KeyLock WRITE, READ"
    Public Function Wing랜정보읽기() As String
        Dim i As Integer
        Dim ret As Boolean
        Dim read_sio As New System.Text.StringBuilder
        Dim cRet As String = ""

        ret = True
        ' Reads blocks 4 to 8 through KeyLock.NRead_sio, appending each read to cRet. The loop
        ' stops early once the accumulated text is blank or exactly Chr(0).
        For i = 4 To 8
            ret = ret And KeyLock.NRead_sio(8, i, read_sio)
            cRet &= read_sio.ToString
            If cRet.Trim.Length = 0 Or cRet = Chr(0) Then Exit For
        Next i

        ' If any read reports False, a fixed message string is returned instead of decrypted text.
        ' Otherwise the text goes through F암호풀기, which yields "" for anything undecodable.
        If Not ret Then
            Return "MSG랜정보읽기 오류"
        End If
        cRet = F암호풀기(cRet)
        Return cRet
    End Function
    Public Function Wing랜정보쓰기(ByVal nStr쓰기 As String) As Boolean
        Dim i As Integer
        Dim ret, retSum As Boolean
        Dim nLOC As Integer
        Dim read_sio As New System.Text.StringBuilder
        Dim cENCODE As String = ""
        '****이중키락은 계속 추가방식으로 작성하여야 합니다..
        '****쓰기할때 계속추가되도록 작성해주시고 읽기할때 계속읽어들입니다..
        '****덮어씌워쓰기는 삭제명령이 있어야 하지만 이지카드에는 있지 않습니다.
        '****따라서 계속 더하는 방식으로 구현해야합니다..
        retSum = True

        cENCODE = F암호걸기(nStr쓰기, False)
        ' nLOC = (i - 4) * 8 + 1 gives slices starting at 1, 9, 17, 25 and 33, so at most 40
        ' encoded characters are stored. A 24-byte ciphertext (up to 23 input bytes) encodes to 32
        ' characters, while 32 bytes encode to 44, more than fits.
        For i = 4 To 8
            nLOC = (i - 4) * 8 + 1
            ret = KeyLock.NWrite_sio(8, i, SUBS(cENCODE, nLOC, 8))
            ' One failed write makes the result False, but the remaining blocks are still
            ' attempted.
            retSum = retSum And ret
        Next i

        Return retSum
    End Function

    Private Sub F쿼리설정(ByVal cmd As OleDbCommand, ByVal cSQL As String, ByVal ParamArray aVALUE() As Object)
        ' OleDb binds "?" parameters by position, so aVALUE must follow the order of the "?" marks
        ' in cSQL. Clearing first keeps parameters from a previous statement on the reused cmd
        ' from leaking in.
        cmd.Parameters.Clear()
        cmd.CommandText = cSQL
        For Each oVALUE As Object In aVALUE
            cmd.Parameters.AddWithValue("?", oVALUE)
        Next
    End Sub

    Public Sub KeyCommand(ByVal cCom As String, ByVal cMsg As String)
        Dim conn As OleDbConnection

        ' Opens a fresh connection for each call. Each "End" below terminates the whole program
        ' immediately.
        conn = New OleDbConnection(config.ConnStr)
        conn.Open()

        Dim cmd As OleDbCommand
        cmd = conn.CreateCommand()
        Select Case cCom
            Case "ENDCOM"
                ' Marks only this computer's open sessions (LOGOUT=0) as logged out.
                F쿼리설정(cmd, " UPDATE SVGMLOG SET lOGOUT = 1 WHERE XCPU = ? and lOGOUT=0", config.xCPU)
                cmd.ExecuteNonQuery()
            Case "CHECKING"
                F쿼리설정(cmd, " SELECT COUNT(XCPU) FROM SVGMLOG WHERE XCPU = ? and lOGOUT=0", config.xCPU)
                Dim check As Integer
                check = cmd.ExecuteScalar
                ' If this computer already has an open session, answering Yes marks every row in
                ' SVGMLOG as logged out because the update has no WHERE clause. Answering No
                ' closes the connection and ends the program.
                If check > 0 Then
                    If MsgBox(" - 동접(키락) : 계속진행하시겠습니까?" & vbCrLf & config.MAINWORK & vbCrLf & config.MAINWORK무키락 & vbCrLf & config.xUSERS, vbYesNo, "경 고") = vbYes Then
                        F쿼리설정(cmd, "UPDATE SVGMLOG SET lOGOUT=1")
                        cmd.ExecuteNonQuery()
                    Else
                        conn.Close()
                        End
                    End If
                End If
                ' Ensures this computer has a row, inserted as logged out with NAME set to two
                ' line breaks.
                F쿼리설정(cmd, " SELECT COUNT(*) FROM SVGMLOG WHERE XCPU = ?", config.xCPU)
                If cmd.ExecuteScalar = 0 Then
                    F쿼리설정(cmd, " INSERT INTO SVGMLOG (XCPU, NAME, LOGOUT) VALUES (?, '" & vbCrLf & vbCrLf & "', 1)", config.xCPU)
                    cmd.ExecuteNonQuery()
                End If
            Case "WRITE"
                '쓰기
                F쿼리설정(cmd, " DELETE FROM SVGMLOG WHERE LOGOUT=0 AND CDATE<DATEADD(D,-1,GETDATE())")
                ' Removes open sessions older than one day, using DATEADD and GETDATE.
                cmd.ExecuteNonQuery()
                Dim cTEMP1 As String
                ' The record is 8 date digits from Format "yyyyMMdd" followed by config.xUSERS
                ' through STRZERO with width 2. It is stored in NAME through F인코드, so READ must
                ' decode it with F디코드.
                cTEMP1 = Format(config.x서버시계, "yyyyMMdd") & STRZERO(config.xUSERS, 2)
                DebugToFile("미래" & STRT(DTOC(config.x서버시계, False, 0), "-", "") & STRZERO(config.xUSERS, 2), False)
                DebugToFile("암호" & cTEMP1, False)
                F쿼리설정(cmd, " UPDATE SVGMLOG SET LOGOUT=0,NAME=? WHERE  lOGOUT=0 AND XCPU = ?", F인코드(cTEMP1), config.xCPU)
                cmd.ExecuteNonQuery()
            Case "READ"

                ' Takes the first open row. If there is none, the program shows a message and
                ' ends.
                F쿼리설정(cmd, "SELECT NAME FROM SVGMLOG WHERE lOGOUT=0")
                Dim dr As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader()
                Dim cPSWD As String
                If dr.Read() = False Then
                    dr.Close()
                    conn.Close()
                    MsgBox("색인테이블에 자료가 없으므로 프로그램을 종료합니다..", MsgBoxStyle.Critical, "경 고")
                    End
                Else
                    cPSWD = F디코드(util.NullToStr(dr.Item("NAME")))

                    '저장된 시간과 동접처리 시간이 다를 경우 키락이 두번 검증여부 체크
                    Dim xloadday, Midday, Fromday As String

                    ' The first 6 decoded characters go through YEAR4 and are compared as strings
                    ' with the server date and the date 10 days earlier, both without dashes.
                    ' Outside that window the program ends, unless the server ID equals the one
                    ' literal value checked here.
                    xloadday = YEAR4(drLEFT(cPSWD, 6))
                    Midday = STRT(DTOC4(config.x서버시계, False), "-", "")
                    Fromday = STRT(DTOC4(config.x서버시계.AddDays(-10), False), "-", "")
                    If (config.x스마트서버ID <> "SMRT创造的世界") Then
                        If (xloadday < Fromday) Or (xloadday > Midday) Then
                            dr.Close()
                            conn.Close()
                            MsgBox("색인테이블에 자료가 없으므로 프로그램을 종료합니다..", _
                                   16, "사용기간 확인 : " & Fromday & "<" & xloadday & ">" & Midday)
                            End
                        End If
                    End If
                End If

                dr.Close()

                '사용자수를 계산한다.
                Dim xList As New ArrayList
                Dim xList중복 As New ArrayList
                Dim xPC As String
                ' Collects every XCPU value; a value seen more than once is added to xList중복 once.
                ' For A, A, A, B the list is {A}.
                F쿼리설정(cmd, "SELECT XCPU FROM SVKCMP ORDER BY XCPU")
                dr = cmd.ExecuteReader()
                Do While dr.Read = True
                    xPC = dr("XCPU")
                    If xList.IndexOf(xPC) > -1 Then
                        If xList중복.IndexOf(xPC) = -1 Then xList중복.Add(xPC)
                    End If
                    xList.Add(xPC)
                Loop
                dr.Close()
                For i As Integer = 0 To xList중복.Count - 1
                    F쿼리설정(cmd, "DELETE FROM SVKCMP WHERE XCPU=? and XPCNM='' ", xList중복(i))
                    cmd.ExecuteNonQuery()
                    F쿼리설정(cmd, "DELETE FROM SVKCMP WHERE XCPU=? and XPCNM<>xPC ", xList중복(i))
                    cmd.ExecuteNonQuery()
                Next
                ' The allowed user count comes from characters 7 and 8 of the decoded record
                ' through Val.
                config.xUSERS = Val(SUBS(cPSWD, 7, 2))
                F쿼리설정(cmd, " SELECT COUNT(XCPU) FROM SVGMLOG WHERE XCPU = ? and lOGOUT=1", config.xCPU)
                If config.x스마트서버ID = "SMRT創造的世界" Then
                Else
                    ' When this computer's logged-out row count reaches xUSERS, MainUt.F랜용(False)
                    ' decides between asking to continue and ending the program.
                    If cmd.ExecuteScalar >= config.xUSERS Then
                        If MainUt.F랜용(False) Then
                            If MsgBox("사용자수를 초과하였습니다." & vbCrLf & "계속 진행하시겠습니까?", MsgBoxStyle.YesNo, "경 고") = MsgBoxResult.Yes Then
                                F쿼리설정(cmd, " UPDATE SVGMLOG WHERE XCPU = ? and lOGOUT=1", config.xCPU)
                                cmd.ExecuteNonQuery()
                            Else
                                End
                            End If
                        Else
                            '랜용에서만 동작하는 프로그램입니다. - 사용자수 (허용사용자수)
                            MsgBox("랜용에서만 동작하는 프로그램입니다.", MsgBoxStyle.Critical, config.xUSERS & _
                                   "  사용자수는.  허용사용자수는.")
                            End
                        End If
                    End If
                End If

                F쿼리설정(cmd, "SELECT COUNT(XCPU) FROM SVGMLOG WHERE XCPU = ? AND LOGOUT=2", config.xCPU)
                If cmd.ExecuteScalar() = 0 Then

                    F쿼리설정(cmd, "INSERT INTO SVGMLOG (XCPU,NAME,UDATE,LOGOUT) VALUES (xCPU,xPC,DATE,1) SELECT NAME, LOGOUT FROM SVGMLOG WHERE XCPU = ? and lOGOUT=0", config.xCPU)
                    ' If this statement throws, its message is shown and the program ends.
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Information, "저장 오류")
                        End
                    End Try

                End If

                '컴퓨터별 프로그램 사용 허용
                F쿼리설정(cmd, "SELECT XPCNM FROM SVKCMP WHERE XCPU = ?", config.xCPU)
                dr = cmd.ExecuteReader()
                ' A computer with no SVKCMP row is registered under its DNS host name. Otherwise
                ' its XPCNM is read and checked.
                If dr.Read() = False Then
                    dr.Close()
                    F쿼리설정(cmd, "INSERT INTO SVKCMP (XCPU,XPCNM) VALUES (?, ?)", _
                        config.xCPU, System.Net.Dns.GetHostName)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Information, "저장 오류")
                        End
                    End Try
                Else
                    Dim cPC As String
                    cPC = util.NullToStr(dr.Item("XPCNM"))
                    Try
                        ' If reading LINE1 throws, the exception is ignored and config.컴허용ID keeps
                        ' its previous value.
                        config.컴허용ID = util.NullToStr(dr.Item("LINE1")).Trim
                    Catch ex As Exception

                    End Try
                    ' config.is컴허용 is only ever set to True here, when XPCNM starts with the two
                    ' checked characters; nothing in this method resets it.
                    If cPC.Length > 2 Then
                        If drLEFT(cPC, 2) = "정관" Then config.is컴허용 = True
                    End If
                    dr.Close()
                End If
        End Select
        conn.Close()

    End Sub

#End Region

End Module
