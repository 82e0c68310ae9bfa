Imports System.Text
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Net
Imports System.Net.Sockets
Imports System.Math
Imports Microsoft.Win32
Imports dznet
Imports System.Security.Cryptography
Imports System.Security

Partial Module util

#Region "하드웨어 코드"

    ''' <summary>
    ''' Runs a late-bound query through the COM object that GetObject returns for a moniker built
    ''' from three decrypted pieces. Only the first returned item's ProcessorId is used. Any failure
    ''' yields the same decrypted fallback. If ProcessorId comes back Nothing, the Length check
    ''' throws and the Catch returns that fallback too.
    ''' </summary>
    Function CpuId() As String
        Dim strTemp As String = ""
        Dim strWmi As String = 암호해독("OAC149AAA9")
        Try
            ' GetObject and ExecQuery are late-bound on Object, so property names such as
            ' ProcessorId are resolved only at run time.
            Dim oMgmt As Object = GetObject(암호해독("P3X08AA87DA87D765419A3") + strWmi + 암호해독("557AA87D919FB5894B6438F7AA87D825179A7B7765"))
            Dim colItems As Object = oMgmt.ExecQuery(암호해독("6354"))
            Dim objItem As Object
            For Each objItem In colItems
                strTemp = objItem.ProcessorId
                Exit For
            Next
            If strTemp.Length <= 0 Then strTemp = 암호해독("80B634")
        Catch ex As Exception
            Return 암호해독("80B634")
        End Try
        Return strTemp.Trim
    End Function

    Function Disk_DotNet(Optional ByVal is전체디스크정보 As Boolean = False) As String

        ' Returns an empty string without touching WMI when drAT gives a positive result for a
        ' decrypted token searched in config.cMainParameter.
        If drAT(암호해독("1128A87D4848A87D0558A87D855D2A97669C6C69AA"), config.cMainParameter, False) > 0 Then Return ""

        Dim nResult As Integer = 0
        Dim vList As ArrayList = New ArrayList
        Dim vSerial As ArrayList = New ArrayList
        Dim temp As String = Nothing
        Dim serial As String = Nothing
        Dim strLabel As String = ""
        Try
            Dim fmi As ManagementObjectSearcher = New ManagementObjectSearcher()
            fmi = New ManagementObjectSearcher(암호해독("E69516AA87D803448A87D765419A3AA87D947987DEB6DA8895646BE87D90528F77E61AA87D965797FC8524B"))

            Dim strVolume As String
            Dim strModel As String

            ' Each object whose serial text passes the drAT check adds one entry. The entry is its
            ' serial text with a token removed, a decrypted separator, then its cleaned volume
            ' text. An exception anywhere in the loop discards all entries and returns an empty
            ' string.
            For Each mo As Management.ManagementObject In fmi.Get

                ' A missing property resets both temp and serial to empty, so values from the
                ' previous object never carry over.
                If mo(암호해독("63249887DF345439")) Is Nothing Then
                    temp = ""
                    serial = ""
                Else
                    strVolume = mo(암호해독("63249887DF345439")).ToString
                    strVolume = STRT(strVolume, 암호해독("B0AA87D4112712"), "")
                    strVolume = STRT(strVolume, 암호해독("7FAA87D4538FFB1B"), "")
                    strVolume = STRT(strVolume, 암호해독("8853272814"), "")
                    strVolume = STRT(strVolume, 암호해독("B869AA87D947865BA8"), "")
                    temp = strVolume

                    strModel = mo(암호해독("48A87D5040906F6D6A")).ToString
                    serial = strModel
                End If

                If drAT(암호해독("E0C4A87D892879EAEFB392"), serial, False) > 0 Then
                    strLabel = STRT(serial, 암호해독("48A87D5040906F6D6A"), "") & 암호해독("134CA87D406C55679AA87D5726") & temp
                    vSerial.Add(STRT(strLabel, 암호해독("C398A87DAF0CA8"), ""))
                End If

            Next

        Catch ex As Exception
            Return ""
        End Try

        If vSerial.Count > 0 Then
            ' Sorting makes both the single pick and the joined list independent of the order in
            ' which WMI enumerates the objects.
            vSerial.Sort()

            If is전체디스크정보 Then

                Dim Serial목록 As String = ""
                For nResult = 0 To vSerial.Count - 1
                    Serial목록 &= vSerial(nResult) & ","
                Next

                ' The list is built with a comma after every entry, and SUBS takes Length - 1
                ' characters from position 1. Entries A and B give "A,B," and then "A,B".
                Return SUBS(Serial목록, 1, Serial목록.Length - 1)


            Else
                ' Only the smallest entry after sorting is returned, with one more decrypted token
                ' removed.
                Return STRT(vSerial(0), 암호해독("7A0581A0"), "") '하나로 리턴
            End If
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Returns the first instance whose property value is still non-empty after six tokens are
    ''' removed. Exceptions are swallowed, and both the no-match case and the error case fall
    ''' through to the decrypted fallback.
    ''' </summary>
    Function Dsik_Model() As String
        Dim strTemp As String = ""

        Try
            Dim mc As New ManagementClass(암호해독("E12A90E8AB10750DFCC6"))
            Dim moItems As Management.ManagementObjectCollection = mc.GetInstances

            For Each m As Management.ManagementObject In moItems

                strTemp = m.Properties(암호해독("2A29BC6E0BD9")).Value
                strTemp = STRT(strTemp, 암호해독("2EDD"), "")
                strTemp = STRT(strTemp, 암호해독("BA00C784"), "")
                strTemp = STRT(strTemp, 암호해독("BCA9D78D"), "")
                strTemp = STRT(strTemp, 암호해독("280E888228"), "")
                strTemp = STRT(strTemp, 암호해독("00BB"), "")
                strTemp = STRT(strTemp, 암호해독("252D7C"), "")

                If strTemp <> "" Then
                    Return strTemp
                End If

            Next

            moItems = Nothing
            mc = Nothing

        Catch ex As Exception

        End Try

        Return 암호해독("A188")
    End Function

    ''' <summary>
    ''' Reads one property from every instance of the WMI class c장치: the caption-style property when
    ''' is캡션 is True, otherwise the other property. Each value is cleaned, trimmed and collected.
    ''' One class returns only the smallest value, the others a comma-joined list. When nothing is
    ''' collected, the function returns a fixed decrypted value that depends on the class.
    ''' </summary>
    Function PNPDeviceID(Optional ByVal c장치 As String = "Win32_DiskDrive", Optional ByVal is캡션 As Boolean = False, Optional ByVal p자릿수 As Integer = 0) As String

        Dim 결과 As String = ""
        Dim 정보 As String = 암호해독("2BCCE6")
        Dim V정보 As New ArrayList
        Dim i1 As Integer
        Dim u132id As Integer
        Dim nIndex As Integer

        Select Case c장치
            Case 암호해독("A01785319B76986D54A6B494A6AE")
                정보 = 암호해독("4A289C6D2BA32F6390A26012") '디스크인 경우
            Case 암호해독("59E4965E74")
                정보 = 암호해독("250584A744B7F83F1998984836")
        End Select

        Try
            Dim mc As New Management.ManagementClass(c장치)
            Dim moItems As Management.ManagementObjectCollection = mc.GetInstances
            For Each m As Management.ManagementObject In moItems
                If is캡션 Then
                    결과 = m.Properties(암호해독("B0FD582D055C")).Value
                Else
                    결과 = m.Properties(암호해독("6AFC77A7ACD37EC72E6A")).Value
                End If
                결과 = STRT(결과, 암호해독("B4DC"), "")
                결과 = STRT(결과, 암호해독("275ACF"), "")
                결과 = STRT(결과, 암호해독("C45E6D"), "")
                결과 = STRT(결과, 암호해독("6896AA"), "")
                결과 = STRT(결과, 암호해독("762E76"), "")
                결과 = STRT(결과, 암호해독("D19A39"), "")
                ' When the marker held in 정보 is found, the text from four characters after the
                ' match onward is kept. The large length argument reaches past the end of any
                ' realistic value.
                nIndex = drAT(정보, 결과, False)
                If nIndex > 0 Then 결과 = SUBS(결과, nIndex + 4, 10000000)
                ' i1 follows the shrinking length, so each pass looks at the current last
                ' character. Matching characters are trimmed one at a time until a different one
                ' appears.
                For i1 = 결과.Length To 1 Step -1
                    If SUBS(결과, i1, 1) = 암호해독("DBCC") Then
                        결과 = SUBS(결과, 1, 결과.Length - 1)
                    Else
                        Exit For
                    End If
                Next
                If 결과 <> "" Then
                    ' For one class, the integer property is placed in front of the value with a
                    ' decrypted separator.
                    If c장치 = 암호해독("4606C16727EFA91419589AC8A681") Then
                        u132id = m.Properties(암호해독("67B87090C1")).Value
                        결과 = u132id & 암호해독("7EC8C3") & 결과
                    End If
                    If p자릿수 > 0 Then
                        ' With a positive p자릿수, only the part drRIGHT returns for that width is
                        ' stored.
                        V정보.Add(drRIGHT(결과, p자릿수).Trim)
                    Else
                        V정보.Add(결과.Trim)
                    End If
                End If
            Next
            moItems = Nothing
            mc = Nothing
        Catch ex As Exception
        End Try

        If V정보.Count > 0 Then

            If c장치 = 암호해독("5057EA6E09") Then
                V정보.Sort()
                Return STRT(V정보(0), 암호해독("243E6B28"), "") '디스크인 경우
            Else
                정보 = ""
                ' Every entry, including the last, is followed by a comma. Trim removes only white
                ' space, so the trailing comma stays.
                For i1 = 0 To V정보.Count() - 1
                    정보 = 정보 & V정보(i1) & ","
                Next
                Return 정보.Trim
            End If

        Else
            ' Exceptions in the loop are swallowed, so a failed query also ends here with the
            ' class-specific fallback.
            Select Case c장치
                Case 암호해독("A01785319B76986D54A6B494A6AE")
                    Return 암호해독("F1C857668214805BC74256")
                Case 암호해독("59E4965E74")
                    Return 암호해독("AA12E08EEE3EB46C093994FF82")
            End Select
            Return 암호해독("80B634")
        End If

    End Function

    '------------------------- 지문 업데이트 20100330
    Function HardwareInfo() As String      ' 인증시스템 지문 추출
        Dim cpu As String = ""
        Dim macAddress As String = ""
        Dim DiskModel As String = ""
        Dim Serial As String = ""
        ' Each source has its own Try, so one failing source is replaced by its own fixed marker
        ' and the other three still contribute.
        Try
            cpu = CpuId()
        Catch ex As Exception
            cpu = 암호해독("53602AA1E50C00")
        End Try
        Try
            macAddress = Mac소트주소()
        Catch ex As Exception
            macAddress = 암호해독("53602AA1E50C")
        End Try

        Try
            DiskModel = PNPDeviceID(암호해독("3826E6A1065E770D42EC0C4319498E"), True)
        Catch ex As Exception
            DiskModel = 암호해독("53602AA1E50C2FF517")
        End Try
        Try
            Serial = PNPDeviceID("Win32_DiskDrive", True)
        Catch ex As Exception
            Serial = 암호해독("53602AA1E50C4FF517")
        End Try

        ' The fingerprint is serial, disk model, MAC text and CPU id, joined by decrypted
        ' separators and then passed through SystemSN필터링. Changing the order, a separator or any
        ' source call changes every fingerprint produced.
        Dim HWIDString As String = Serial & 암호해독("187090C20C") & DiskModel & 암호해독("0A60C20C") & macAddress & 암호해독("0A60C20C") & cpu
        Return SystemSN필터링(HWIDString)

    End Function
    '-------------------------

    Function DiskLogical() As String
        Dim Caption As String = 암호해독("3E5797FE462411D2CF0318FC")
        Dim str As String = ""
        Try

            Dim oMgmt As Object = GetObject(암호해독("DBE18CAA950FF1F2E06BC49ED786A0793B0924A3ED50CFB711") + Caption + 암호해독("5D8996BBE2A2513FA231ADFC0412"))
            Dim colItems As Object = oMgmt.ExecQuery(암호해독("6354"))
            Dim objItem As Object

            For Each objItem In colItems
                ' Each serial is prefixed with ", ", so for X and Y the string becomes ", X, Y".
                ' Substring(2) then gives "X, Y".
                str = str & "," & " " & objItem.SerialNumber
            Next


            If str.Length > 0 Then
                str = str.Substring(2)
            Else
                Return 암호해독("F74E age2")
            End If


        Catch ex As Exception
            Return 암호해독("F74E6B04")
        End Try

        Return str.Trim
    End Function

    Function ShutDown(Optional ByVal WORK As String = "Shutdown") As Object
        Dim objWMIService As ManagementScope = New ManagementScope(암호해독("E12A90E8AB1D88F71A227A1B"))
        ' EnablePrivileges asks WMI to enable the user's privileges on this connection before the
        ' methods below are invoked.
        objWMIService.Options.EnablePrivileges = True
        Dim objQuery As ObjectQuery = New ObjectQuery(암호해독("EC8C07CC94037EB9A81BB960BAAFDAC27CC0A9EDDF93F600"))
        Dim objSearcher As ManagementObjectSearcher = New ManagementObjectSearcher(objWMIService, objQuery)
        Dim objOperatingSystems As ManagementObjectCollection = objSearcher.Get
        Dim objOperatingSystem As ManagementObject
        ' The chosen method is invoked on every returned object. Any WORK value other than the two
        ' decrypted cases still invokes a method, with the third argument set.
        For Each objOperatingSystem In objOperatingSystems
            Select Case WORK
                Case 암호해독("6EBAA4284E1B")
                    Dim svr1() As String = {암호해독("F68872E679A2"), 암호해독("82ED0A6DBA2A")}
                    objOperatingSystem.InvokeMethod(암호해독("30C191C92255"), svr1)
                Case 암호해독("C6888B1AC163")
                    Dim svr2() As String = {암호해독("F68872E679A2"), 암호해독("82ED0A6DBA2A")}
                    objOperatingSystem.InvokeMethod(암호해독("1E32878C7CEC96"), svr2)
                Case Else
                    Dim svr3() As String = {암호해독("75B62A7415EE82BD"), 암호해독("82ED0A6DBA2A")}
                    objOperatingSystem.InvokeMethod(암호해독("30C191C92255"), svr3)
            End Select
        Next

    End Function

    Function IPAddress() As String
        '-------------------------------------------------------------------------------
        ' 설명 : IP 주소를 반환하는 함수
        ' 화일 : util.VB
        ' 반환 : 문자열
        ' 사용예 : IpAddress()
        '-------------------------------------------------------------------------------

        '------------------- 2010.05.20코드수정
        Dim strIPClass() As String
        Dim strIPAddress As String, x As String
        Dim ipInfo As Net.IPHostEntry
        ipInfo = Dns.GetHostByName(Dns.GetHostName)
        ' UBound picks the last address in the host's list, not the first.
        strIPAddress = ipInfo.AddressList(UBound(ipInfo.AddressList)).ToString
        '-------------------
        strIPClass = strIPAddress.Split("."c)
        strIPAddress = ""

        '절대로 수정하지마시오(회계서버 특별 조치수정 2013-03-26)
        For Each x In strIPClass
            strIPAddress = strIPAddress & STRZERO(Val(x), 3)
        Next
        Return strIPAddress
    End Function

    Function IPAddress2() As String
        '-------------------------------------------------------------------------------
        ' 설명 : IP 주소를 반환하는 함수
        ' 화일 : util.VB
        ' 반환 : 문자열
        ' 사용예 : IpAddress2()
        '-------------------------------------------------------------------------------
        Dim strHostName As String = Dns.GetHostName
        Dim ipInfo As Net.IPHostEntry = Dns.GetHostByName(strHostName)

        ' Returns the first address found for the local host name.
        For Each ipAddr As Net.IPAddress In ipInfo.AddressList
            Dim strIPAddress As String = ipAddr.ToString
            Return strIPAddress
        Next
    End Function

    Function IPAddress3() As String
        '-------------------------------------------------------------------------------
        ' 설명 : IP 주소를 반환하는 함수
        ' 화일 : util.VB
        ' 반환 : 문자열
        ' 사용예 : IpAddress3()
        '-------------------------------------------------------------------------------
        Dim strHostName As String = 암호해독("9A06A0D9482FEDB86418")
        ' Resolves a fixed decrypted host name through DNS and returns its first address.
        Dim dnsEntry As Net.IPAddress() = Dns.GetHostAddresses(strHostName)

        For Each ipAddr As Net.IPAddress In dnsEntry
            Return ipAddr.ToString
        Next

    End Function

    Function IPAddress4() As String
        '-------------------------------------------------------------------------------
        ' 설명 : IP 주소를 반환하는 함수
        ' 화일 : util.VB
        ' 반환 : 문자열
        ' 사용예 : IpAddress4()
        '-------------------------------------------------------------------------------

        Dim URL As String = 암호해독("3F8BFF7CC2D7E3F416E4C31A204162EA2292CB80A58B6B5AA118B86A5AF8BB6C2B6E8D72D7B86C81B4FA3699003449DFF")
        Dim g_HttpRequest As WebClient = New WebClient()
        Dim UT As UTF8Encoding = New UTF8Encoding()
        Dim result As String = ""

        Try
            result = UT.GetString(g_HttpRequest.DownloadData(URL))
            ' Drops the first 75 characters of the page and cuts at the first decrypted marker. If
            ' the page is too short or has no marker, an exception leaves result as an empty
            ' string.
            result = result.Substring(75).Remove(result.Substring(75).IndexOf(암호해독("8F13B2"))).Trim()

        Catch e As Exception
        End Try

        Return result

    End Function

    Function F인터넷시각정보() '사용하지 않음 
        Try
            Using TCLNT As TcpClient = New TcpClient()
            ' Port 13 is the standard daytime service, which sends the current time as plain text.
            TCLNT.Connect(System.Net.IPAddress.Parse(암호해독("9F3397BE56B5E51EEE")), 13)
            If Not (TCLNT.Connected) Then
            Else
                Dim RBFR() As Byte
                ' ReDim takes an upper bound, so the buffer holds ReceiveBufferSize + 1 bytes.
                ' Only one Read is made.
                ReDim RBFR(TCLNT.ReceiveBufferSize)
                Dim read As Integer = TCLNT.GetStream.Read(RBFR, 0, CInt(TCLNT.ReceiveBufferSize))
                Dim TimeVal As System.DateTime
                Dim RetStr As String = System.Text.Encoding.ASCII.GetString(RBFR)
                ' Takes the text after the first carriage return and splits it on spaces into at
                ' most three parts. The first two parts are read as a date and a time.
                Dim sstr() As String = Split(Split(RetStr, Chr(13), 2)(1), " ", 3)
                TimeVal = CDate(CStr(CDate(sstr(0))) + " " + CStr(CDate(sstr(1))))
                ' The parsed time is moved forward by nine hours before it is shown.
                TimeVal = DateAdd(DateInterval.Hour, 9, TimeVal)
                MsgBox(TimeVal)
            End If
            End Using
        Catch ex As Exception
            ' Any connection, parse or conversion failure shows a decrypted warning instead of a
            ' time.
            MsgBox(암호해독("3F6D9BB7F5C0"), MsgBoxStyle.Exclamation)
        End Try

    End Function

#End Region

End Module
