Imports System.IO
Imports System.Net
Imports System.Web.HttpUtility
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Net.NetworkInformation

Partial Module util
    ''' <summary>
    ''' Any nonzero value from apdo counts as connected and zero as disconnected; lFlags starts at 0
    ''' and is passed in only as apdo's argument, so the answer depends entirely on apdo's return
    ''' value.
    ''' </summary>
    Public Function IsNetworkAvailable() As Boolean
        ' 도움 : [루틴] 네트웍 연결 상태 확인 : apdo
        '***************************************************************************

        Dim lFlags As Integer
        If apdo(lFlags) = 0 Then IsNetworkAvailable = False Else IsNetworkAvailable = True
    End Function

    Function drvType(ByVal Drv As String) As String
        ' DriveInfo accepts a bare letter or a root path, so both "C" and "C:\" describe the same
        ' drive, and Name comes back in root form such as "C:\".
        Dim drv_ As New System.IO.DriveInfo(Drv)
        Dim tmpDrvData As String = ""
        ' Every DriveType member has a label here, so tmpDrvData stays empty only if the platform
        ' reports a value outside the enumeration.
        Select Case drv_.DriveType
            Case IO.DriveType.CDRom : tmpDrvData = "CDROM"
            Case IO.DriveType.Fixed : tmpDrvData = "HDD"
            Case IO.DriveType.Network : tmpDrvData = "네트워크"
            Case IO.DriveType.NoRootDirectory : tmpDrvData = "폴더선택"
            Case IO.DriveType.Ram : tmpDrvData = "램디스크"
            Case IO.DriveType.Removable : tmpDrvData = "이동식"
            Case IO.DriveType.Unknown : tmpDrvData = "알수없음!"
        End Select
        ' Example: a fixed drive C gives "드라이브 : C:\   타입: HDD", with three spaces before the type
        ' label.
        drvType = "드라이브 : " & drv_.Name & "   타입: " & tmpDrvData
    End Function

    Sub F도레미()
        ' The scale plays unless the 효과음계 setting reads exactly 1. Eight blocking 400 ms beeps
        ' hold the calling thread for about 3.2 seconds.
        If cfg숫자("시스템.S1시스템.효과음계", "", "") <> 1 Then
            ' The frequencies climb from 262 Hz to 523 Hz, one octave of a C major scale, with
            ' each note played to completion before the next starts.
            Console.Beep(262, 400)
            Console.Beep(294, 400)
            Console.Beep(330, 400)
            Console.Beep(349, 400)
            Console.Beep(392, 400)
            Console.Beep(440, 400)
            Console.Beep(494, 400)
            Console.Beep(523, 400)
        End If
    End Sub

    Sub PrintanHTMLpageFromCode()
        'This will print a specified URL from code  
        Dim prc As New Process
        ' The relative file name is resolved against the process's current directory, not the
        ' executable's folder. The shell "Print" verb only works if the .htm file association
        ' registers a print command.
        prc.StartInfo.FileName = "PrintMe.HTM"
        prc.StartInfo.Verb = "Print"
        prc.StartInfo.CreateNoWindow = True
        ' Start returns as soon as the shell launches the print handler, so printing finishes
        ' asynchronously, and the Process object is never waited on or disposed.
        prc.Start()
    End Sub

    Function OS_Version() As String
        ' The name is chosen from Platform and then the major and minor version; any combination
        ' without a matching Case leaves the function result unassigned, so the caller gets
        ' Nothing.
        Dim osInfo As OperatingSystem = Environment.OSVersion

        With osInfo

            Select Case .Platform
                Case PlatformID.Win32NT
                    Select Case .Version.Major
                        Case 3 : OS_Version = "Windows NT 3.51"
                        Case 4 : OS_Version = "Windows NT 4.0"
                        Case 5
                            ' Under major version 5, minor 0, 1 and 2 are mapped, and any other
                            ' minor value returns the Korean "not yet tested" message.
                            If .Version.Minor = 0 Then
                                OS_Version = "Windows 2000"
                            ElseIf .Version.Minor = 1 Then
                                OS_Version = "Windows XP"
                            ElseIf .Version.Minor = 2 Then
                                OS_Version = "Windows .NET Server"
                            Else
                                OS_Version = "아직 Vista 및 Win7 을 테스트 못했습니다."
                            End If
                    End Select
                Case PlatformID.Win32Windows
                    ' On the Win32Windows platform only the minor number separates 95 (0), 98 (10)
                    ' and Me (90).
                    Select Case .Version.Minor
                        Case 0 : OS_Version = "Windows 95"
                        Case 10
                            If .Version.Revision.ToString = "2222A" Then
                                OS_Version = "Windows 98 Second Edition"
                            Else
                                OS_Version = "Windows 98"
                            End If
                        Case 90 : OS_Version = "Windows Me"
                    End Select
            End Select
        End With
    End Function

    Function OS() As String
        ' The result is a fixed string and never reflects the running system.
        OS = "XPv3"
    End Function

    Function CPU() As String
        Try
            ' MacAddress2008 throws when no adapter passes its filters, because it indexes item 0
            ' of an empty list, so that case lands in the Catch below.
            Return MacAddress2008()
        Catch ee As Exception
            ' When F랜용(False) is true a missing adapter is fatal: the message box is followed by
            ' End, which stops the whole process. Otherwise the IP address becomes the identity
            ' instead.
            If F랜용(False) Then
                MsgBox("현재 어떤 랜카드가 시스템상 [가장 우선순위] 인지 결정할 수 없습니다, 랜카드 설정을 점검하십시오!" & vbCr & vbLf & _
                       "실행을 계속할 경우 해당기기 중요정보가 문자로 넘어가므로 거래에 문제가 발생하니....프로그램을 종료합니다.", MsgBoxStyle.Critical, "네트워크 이상, 프로그램을 종료합니다!")
                End
            Else
                Return IPAddress()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Builds an SQL fragment of the form FIELD='mac1; mac2' listing every adapter that passes the
    ''' same filters as MacAddress2008. Example: FIELD "MAC" with adapters 001122334455 and
    ''' AABBCCDDEEFF gives MAC='001122334455; AABBCCDDEEFF'.
    ''' </summary>
    Function SQL_MacAddr(ByVal FIELD As String) As String
        Dim MacTmp As String = ""

        Dim macAddress As String = ""
        Dim tmpMacAddress As String = ""
        Dim ni As NetworkInterface

        For Each ni In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            ' PhysicalAddress.ToString yields uppercase hex with no separators, so only 6-byte
            ' Ethernet-style addresses reach 12 characters. Loopback and tunnel interfaces give
            ' shorter strings and are dropped by the Else branch.
            macAddress = ni.GetPhysicalAddress().ToString()

            If macAddress.Length = 12 Then
                If drLEFT(macAddress, 12) = REPL("!", 12) Then GoTo SkipHere
                If drLEFT(macAddress, 12) = SPACE(12) Then GoTo SkipHere
                If drAT("VMware", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사
                If drAT("Asus", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사
                If drAT("Packet Scheduler Miniport 패킷", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사
                If drAT("Bluetooth 장치", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사
                If drAT("Tun", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 버추얼 박스
            Else
                GoTo SkipHere
            End If


            If drAT("Virtual", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드
            If drAT("WAN 이더넷 어댑터", ni.Description) Then GoTo SkipHere '가상랜카드. Windows 라우팅 및 액세스 데스크톱 가상사설망(VPN) 드라이버 베이스 드라이버
            If drAT("Forticlient", ni.Description) Then GoTo SkipHere '가상랜카드
            If drAT("Network Address Translator ", ni.Description) Then GoTo SkipHere '가상랜카드

            If drAT("Juniper", ni.Description) Then GoTo SkipHere
            If drAT("Cisco Systems VPN Adapter", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 가상
            If drAT("Aladdin TokenLogon", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 가상
            If drAT("Microsoft", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사
            ' Several interfaces can share one physical address, so an address already in the
            ' accumulated list is not added twice.
            If drAT(macAddress, tmpMacAddress) Then GoTo SkipHere

            tmpMacAddress += macAddress + "; "

SkipHere:
        Next

        ' Removes the "; " left after the last address.
        tmpMacAddress = drLEFT(tmpMacAddress, tmpMacAddress.Length - 2)
        SQL_MacAddr = FIELD & "=" & "'" & tmpMacAddress & "'"
    End Function

    ''' <summary>
    ''' Returns the first qualifying adapter's address in the order the OS enumerates interfaces,
    ''' with no sorting, so the result can change if that order changes.
    ''' Config.xMacAddrSortLancard구ASP is set as a side effect.
    ''' </summary>
    Function MacAddress2008() As String
        Dim MacTmp As String = ""
        Dim macArray As ArrayList
        Dim sortNic As ArrayList

        Dim macAddress As String = ""
        Dim ni As NetworkInterface

        macArray = New ArrayList
        sortNic = New ArrayList

        For Each ni In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            macAddress = ni.GetPhysicalAddress().ToString()

            ' VB string literals have no escape sequences, so "\n" is stored as a literal
            ' backslash and n. Each interface's dump is closed with "▦" and sent in the error
            ' report when nothing qualifies.
            MacTmp = MacTmp & String.Format("Name={0}\n Mac={1}\n NetworkInterfaceType={2}\n OperationalStatus={3}", _
                    ni.Description, _
                    ni.GetPhysicalAddress(), _
                    ni.NetworkInterfaceType, _
                    ni.OperationalStatus) & "▦"

            If macAddress.Length = 12 Then
                If drLEFT(macAddress, 12) = REPL("!", 12) Then GoTo SkipHere
                If drLEFT(macAddress, 12) = SPACE(12) Then GoTo SkipHere
                If drAT("VMware", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사----->>>>>버추얼박스 안에서  툴가하면서 맥어드레스 없음표시 필요.
                If drAT("Asus", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사
                If drAT("Packet Scheduler Miniport 패킷", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사
                If drAT("Bluetooth 장치", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사
                ' WAN Miniport adapters are filtered out only while drAT("*",
                ' config.cMainParameter) is zero or less, so that parameter can switch this one
                ' filter off.
                If drAT("*", config.cMainParameter) <= 0 AndAlso drAT("WAN Miniport", ni.Description) Then GoTo SkipHere
            Else
                GoTo SkipHere
            End If

            If drAT("Tun", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 버추얼 박스
            If drAT("Virtual", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드
            If drAT("WAN 이더넷 어댑터", ni.Description) Then GoTo SkipHere '가상랜카드. Windows 라우팅 및 액세스 데스크톱 가상사설망(VPN) 드라이버 베이스 드라이버
            If drAT("Forticlient", ni.Description) Then GoTo SkipHere '가상랜카드
            If drAT("Network Address Translator ", ni.Description) Then GoTo SkipHere '가상랜카드

            If drAT("Juniper", ni.Description) Then GoTo SkipHere
            If drAT("Cisco Systems VPN Adapter", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 가상
            If drAT("Aladdin TokenLogon", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 가상
            If drAT("Microsoft", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사

            '업데이트 안된 값을 찾아오기 위함
            macArray.Add(macAddress)
            ' Pairs the address with its description so that the stored value also records which
            ' card supplied the identity.
            sortNic.Add(macAddress + "_" + ni.Description)

SkipHere:
        Next

        ' After the report and the SIGN call, execution continues to the indexing below, which
        ' throws on the empty list; CPU relies on that exception.
        If macArray.Count = 0 Then
            F에러리포트(MacTmp, "MacAddress Default Vlalue", False)
            SIGN("Blue", 1, "네트워크 카드 정보", True, False, True)
        End If 'If macArray.Count = 0 Then

        '소트 기능 대신,  which works
        config.xMacAddrSortLancard구ASP = sortNic.Item(0)

        Return macArray.Item(0)
    End Function

    ''' <summary>
    ''' Applies the same filters as MacAddress2008 but sorts the results, so the lowest address is
    ''' returned regardless of enumeration order. Example: with F0… and 0A… it returns 0A….
    ''' </summary>
    Function Mac소트주소() As String
        Dim MacTmp As String = ""
        Dim macArray As ArrayList
        Dim sortNic As ArrayList

        Dim macAddress As String = ""
        Dim ni As NetworkInterface

        macArray = New ArrayList
        sortNic = New ArrayList

        For Each ni In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            macAddress = ni.GetPhysicalAddress().ToString()

            MacTmp = MacTmp & String.Format("Name={0}\n Mac={1}\n NetworkInterfaceType={2}\n OperationalStatus={3}", _
                    ni.Description, _
                    ni.GetPhysicalAddress(), _
                    ni.NetworkInterfaceType, _
                    ni.OperationalStatus) & "▦"

            If macAddress.Length = 12 Then
                If drLEFT(macAddress, 12) = REPL("!", 12) Then GoTo SkipHere
                If drLEFT(macAddress, 12) = SPACE(12) Then GoTo SkipHere
                If drAT("VMware", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사
                If drAT("Asus", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사
                If drAT("Packet Scheduler Miniport 패킷", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사
                If drAT("Bluetooth 장치", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사
                If drAT("*", config.cMainParameter) <= 0 AndAlso drAT("WAN Miniport", ni.Description) Then GoTo SkipHere
            Else
                GoTo SkipHere
            End If

            If drAT("Tun", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 버추얼 박스
            If drAT("Virtual", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드
            If drAT("WAN 이더넷 어댑터", ni.Description) Then GoTo SkipHere '가상랜카드. Windows 라우팅 및 액세스 데스크톱 가상사설망(VPN) 드라이버 베이스 드라이버
            If drAT("Forticlient", ni.Description) Then GoTo SkipHere '가상랜카드
            If drAT("Network Address Translator ", ni.Description) Then GoTo SkipHere '가상랜카드

            If drAT("Juniper", ni.Description) Then GoTo SkipHere
            If drAT("Cisco Systems VPN Adapter", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 가상
            If drAT("Aladdin TokenLogon", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 가상
            If drAT("Microsoft", ni.Description) Then GoTo SkipHere '가상랜카드정보 : 랜카드 제조사

            '업데이트 안된 값을 찾아오기 위함
            macArray.Add(macAddress)
            sortNic.Add(macAddress + "_" + ni.Description)

SkipHere:
        Next

        If macArray.Count = 0 Then
            ' Unlike MacAddress2008, an empty result is reported by this marker string instead of
            ' an exception.
            Return "Err*"
        End If 'If macArray.Count = 0 Then

        '소트
        macArray.Sort()
        ' Every address is exactly 12 characters, so sorting the "mac_description" strings orders
        ' them by address first. That makes sortNic item 0 start with the same address that
        ' macArray item 0 returns.
        sortNic.Sort()
        config.xMacAddrSortLancard = sortNic.Item(0)

        Return macArray.Item(0)
    End Function

    Function SystemSerialNumber(ByVal HWinfo As String) As String
        Dim volSerial As String = ""
        Try
            ' Any failure in Disk_DotNet is swallowed, and volSerial stays empty, which forces the
            ' address fallback below.
            volSerial = Disk_DotNet(False)
        Catch ex As Exception

        End Try

        '시디 복제되면
        If volSerial.Length < 8 Then volSerial = "*" + drRIGHT(Mac소트주소, 8)
        ' The "0000" prefix with a 9-character right cut pads short serials with zeros. Example:
        ' "1A2B3C4D" becomes "01A2B3C4D". A 9-character "*" fallback passes through unchanged, and
        ' the hex form of HWinfo is appended.
        volSerial = drRIGHT("0000" + volSerial, 9) + DecToHex(HWinfo, 3)
        Return volSerial
    End Function

    Function SystemSN필터링(ByVal c원본 As String) As String
        Dim tmp결과 As String = ""
        ' Each "▦"-separated piece is kept once, in first-seen order, unless it is empty or
        ' whitespace or matches one of the drAT filters.
        Dim c필터할문자들 As String() = Split(c원본, "▦")
        Dim a필터링배열 As New ArrayList()
        Dim J As Integer

        For J = 0 To c필터할문자들.Length - 1
            ' The duplicate test compares untrimmed text, so " A" and "A" both survive.
            If c필터할문자들(J) Is Nothing OrElse c필터할문자들(J).Trim = "" OrElse a필터링배열.IndexOf(c필터할문자들(J)) <> -1 Then GoTo ErrHere

            '유니크 하지 않은 문자형들 필터링
            If drAT("Name", c필터할문자들(J).ToUpper) Then GoTo ErrHere
            If drAT("Description", c필터할문자들(J).ToUpper) Then GoTo ErrHere
            If drAT("MAC=000000", c필터할문자들(J).ToLower) Then GoTo ErrHere

            If drAT("Serial Number = ", c필터할문자들(J).ToLower) Then GoTo ErrHere
            If drAT("0000=", c필터할문자들(J).ToLower) Then GoTo ErrHere

            a필터링배열.Add(c필터할문자들(J))
ErrHere:
        Next

        For J = 0 To a필터링배열.Count - 1
            ' Every kept piece, including the last, is followed by "▦". Example: "A▦B▦A▦" gives
            ' "A▦B▦". Trim removes only whitespace, not that trailing separator.
            tmp결과 = tmp결과 & a필터링배열(J) & "▦"
        Next

        Return tmp결과.Trim()
    End Function

    Function OS2() As String
        Dim RetV = ""
        Try
            Dim tmp문자열value As String = ""
            Dim OSv2 As OperatingSystem = Environment.OSVersion
            ' VersionString has the form "Microsoft Windows NT 6.3.9600.0", optionally followed by
            ' a service pack name.
            tmp문자열value = OSv2.VersionString

            '위에 오지트리밍함 [W]
            '뭘라떠듬 Microsoft Windows NT [W]

            '뭘라떠듬 4.0.
            '10.0.18362.0
            '5.1.2600.0 => Service Pack 3
            '6.3.14000.0
            '6.3.14234.0
            '6.3.9600.0.
            tmp문자열value = STRT(tmp문자열value, "뭘라떠듬 Microsoft Windows NT", "").Trim()
            tmp문자열value = STRT(tmp문자열value, "[W], Version ", "[W]  Version ").Trim()

            RetV = RetV + tmp문자열value
        Catch ee As Exception
            ' On failure the marker text is appended, so the caller gets that text instead of
            ' "문자열변환실패".
            RetV = RetV + "뭐라떠듬 시파~문자열변환"
        End Try

        If RetV <> "" Then
            Return RetV.Trim()
        End If

        ' Reached only when the cleaned version string is empty.
        Return "문자열변환실패"
    End Function

    Function BiosReal() As String
        Dim ResultV = ""
        Try
            Const strComputer As String = "."
            Dim objWMIService
            Dim objItem
            Dim colItems

            ' Late-bound WMI through GetObject needs Option Strict Off; "." targets the local
            ' machine.
            objWMIService = GetObject("winmgmts:\\" _
                                      & strComputer & "\root\cimv2")
            colItems = objWMIService.ExecQuery( _
                               "Select * from Win32_BIOS")

            For Each objItem In colItems
                ' Manufacturer values from every Win32_BIOS instance are concatenated with no
                ' separator.
                ResultV &= "" & objItem.Manufacturer
            Next
            If ResultV.Length > 0 Then
                ResultV = ResultV.Substring(2) '앞에 공백이 2바이트 추가되서 삭제처리.
            Else
                ResultV = "바이오스정보확인불가"
            End If

            '여기가드란 것은 최악조건
        Catch ex As Exception
            ' Any WMI or COM failure, including a Substring on text shorter than two characters,
            ' ends up here with a fixed error text.
            ResultV = "바이오스확인애러"
        End Try


        ' Catches a result that is only whitespace, so the caller never receives an empty string.
        If ResultV.Trim.Length = 0 Then
            ResultV = "BiosReal.ResultV=값없음"
        End If

        Return ResultV.Trim()
    End Function

End Module
