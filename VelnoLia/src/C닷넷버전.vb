Public Class C닷넷버전
    ''' <summary>
    ''' Main first finds the highest Version text under the v4 keys. If that text sorts at or above
    ''' "4.0", the Release-based name is returned instead. 현재45버전얻기 always gives a non-empty string,
    ''' so the check below also skips its "설치되지 않음" texts. Example: "4.6.01055" compares above "4.0",
    ''' Release 394254 maps to "4.6.1", and that is the result.
    ''' </summary>
    Shared Function Main() As String ' 보정된 function임!!!! 2015년 4월 7일
        ' 닷넷 레지스트리에서 나오는 레벨과 실제 버전은 차이가 남성~ 따라서 보정이 필요함
        Dim 버전I_dec As String = GetDotNetVersion()
        ' The comparison is between strings, so an empty result from GetDotNetVersion sorts below
        ' "4.0" and is returned unchanged.
        If String.Compare(버전I_dec, "4.0") >= 0 Then
            Dim sjsj = 현재45버전얻기() ' 4.0 이상이면 Release 값으로 실제 버전을 얻음
            If sjsj <> "" AndAlso Not sjsj.StartsWith("설치되지 않음") Then
                Return sjsj
            End If

        End If

        Return 버전I_dec
    End Function


    ''' <summary>
    ''' With an empty machine name, OpenRemoteBaseKey opens the local LocalMachine hive. Here the
    ''' Release value is read from the v4 Client key. A missing key or value gives False.
    ''' </summary>
    Public Shared Function is46이상() As Boolean
        Dim sRegKRoot As String
        Dim sRegResult As String

        sRegKRoot = "SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Client"
        sRegResult = ""

        Dim myKey As Microsoft.Win32.RegistryKey

        Using 기본키 As Microsoft.Win32.RegistryKey = Microsoft.Win32.RegistryKey.OpenRemoteBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, "")
            myKey = 기본키.OpenSubKey(sRegKRoot)
        End Using

        Using myKey
            If Not (myKey Is Nothing) Then
                If Not (myKey.GetValue("Release") Is Nothing) Then
                    Dim m先46 As Integer = myKey.GetValue("Release")

                    ' 393295 is the same lower bound that Release순번을45버전얻기 maps to "4.6".
                    If m先46 >= 393295 Then
                        Return True ' 46버전 맞슴
                    End If
                End If
            End If
        End Using
        Return False

    End Function

    ''' <summary>
    ''' This returns True only when is46이상 succeeds. On every other path it shows a message and
    ''' returns False, whichever button is pressed. The Windows XP check is an exact match on
    ''' util.OS_Version and stops before any download offer.
    ''' </summary>
    Shared Function 닷넷46이상체크() As Boolean
        If is46이상() = False Then
            If util.OS_Version = "Microsoft Windows XP" Then
                MsgBox("닷넷 4.6 이상 버전은 윈도우XP를 지원하지 않습니다. 프로그램을 종료합니다!", MsgBoxStyle.Information, "알림")
                Return False
            End If
            If MsgBox(".net framework 4.6 이상을 설치 하셔야 합니다.닷넷4.6 설치관리자 연결을 하시겠습니까?", MsgBoxStyle.YesNo, "향상된 화면분석을 위해서는.. .net framework 4.6 이상의 소프트웨어 설치가 필요합니다. ") = MsgBoxResult.Yes Then

                ' On Yes, the installer address is opened in the browser, and the user is told to
                ' run the program again after installing.
                Process.Start("iexplore.exe", "http://download.microsoft.com/download/E/4/1/E4173890-A24A-4936-9FC9-AF930FE3FA40/NDP46-KB3045557-x86-x64-AllOS-KOR.exe")
                MsgBox(".net framework 설치후에 다시 링크 클릭하여 주십시오.", MsgBoxStyle.Information, "닷넷을 설치하신후에 프로그램을 다시 실행해주세요.")
                Return False
            End If


            Return False
        Else
            Return True
        End If

    End Function

    Private Shared Function 현재45버전얻기() As String
        Dim sRegKRoot As String
        Dim 현재버전 As String

        ' Unlike is46이상, this reads the Full key rather than the Client key.
        sRegKRoot = "SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Full" ' 우연히 있어도 4로취급..
        현재버전 = ""

        Dim 버전얻기Reg As Microsoft.Win32.RegistryKey

        Using 기본키 As Microsoft.Win32.RegistryKey = Microsoft.Win32.RegistryKey.OpenRemoteBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, "")
            버전얻기Reg = 기본키.OpenSubKey(sRegKRoot)
        End Using

        ' A missing key or a missing Release value falls through to the fixed non-empty text
        ' below.
        Using 버전얻기Reg
            If (Not 버전얻기Reg Is Nothing) AndAlso 버전얻기Reg.GetValue("Release") IsNot Nothing Then
                현재버전 = Release순번을45버전얻기(버전얻기Reg.GetValue("Release"))
                Return 현재버전
            End If
        End Using
        Return "설치되지 않음(LEVEL 1)"
    End Function

    ''' <summary>
    ''' The thresholds are tested from highest to lowest, so the first match wins. Example: 394300
    ''' is below 461308, 460798 and 394802 but at least 394254, so the result is "4.6.1". Anything
    ''' below 378389 returns the unknown text.
    ''' </summary>
    Private Shared Function Release순번을45버전얻기(ByVal a As Integer) As String
        'http://security.stackexchange.com/questions/8646/how-do-i-detect-what-versions-of-the-net-framework-are-installed-on-a-pc
        ' 참조 하셈
        If a >= 461308 Then
            Return "4.7.1"
        ElseIf a >= 460798 Then
            Return "4.7"
        ElseIf a >= 394802 Then
            Return "4.6.2"
        ElseIf a >= 394254 Then
            Return "4.6.1"
        ElseIf a >= 393295 Then ' Windows 10에 설치된 .NET Framework 버전
            Return "4.6"
        End If

        If a >= 379893 Then
            Return "4.5.2"
        ElseIf a >= 378675 Then
            Return "4.5.1"
        ElseIf a >= 378389 Then
            Return "4.5"
        End If

        Return "설치되지 않음(Unknown)"
    End Function

    Private Shared Function GetDotNetVersion() As String ' v4 키 중 가장 높은 버전
        Dim 최고버전 As String = ""
        Dim 기본키 As Microsoft.Win32.RegistryKey = Microsoft.Win32.RegistryKey.OpenRemoteBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, "")
        Dim myKey As Microsoft.Win32.RegistryKey = 기본키.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP")
        For Each 키 As String In myKey.GetSubKeyNames
            If 키.StartsWith("v4") = False Then
                Continue For
            End If
            Dim myKeysub = myKey.OpenSubKey(키)

            Dim version As String = myKeysub.GetValue("Version", "")
            Dim 서비스팩번호 As String = myKeysub.GetValue("SP", "").ToString()
            Dim 설치 As String = myKeysub.GetValue("Install", "").ToString()
            ' With no Install value, the Version is still counted, even when it is empty.
            If 설치 = "" Then ' 설치 레지 자체가 없으면 오류라 보면
                Console.WriteLine(키 & ":" & version)
                If String.Compare(최고버전, version) < 0 Then
                    최고버전 = version
                End If
            ElseIf (서비스팩번호 <> "" AndAlso 설치 = "1") Then
                Console.WriteLine(키 & ":" & version & " SP" & 서비스팩번호)
                If String.Compare(최고버전, version) < 0 Then
                    최고버전 = version
                End If
            End If

            For Each subkey As String In myKeysub.GetSubKeyNames()
                Dim subKeyReg = myKeysub.OpenSubKey(subkey)
                version = subKeyReg.GetValue("Version", "")
                ' SP is re-read only when the child has a Version. A child without one keeps the
                ' previous SP value.
                If version <> "" Then
                    서비스팩번호 = subKeyReg.GetValue("SP", "").ToString()
                End If
                설치 = subKeyReg.GetValue("Install", "").ToString()
                If 설치 = "" Then ' 설치 레지 자체가 없으면 오류라 보면
                    Console.WriteLine(키 & ":" & version)
                    If String.Compare(최고버전, version) < 0 Then
                        최고버전 = version
                    End If
                ElseIf (서비스팩번호 <> "" AndAlso 설치 = "1") Then
                    Console.WriteLine("  " & subkey & ":" & version & " SP" & 서비스팩번호)
                    If String.Compare(최고버전, version) < 0 Then
                        최고버전 = version
                    End If
                ElseIf (설치 = "1") Then
                    Console.WriteLine("  " & subkey & ":" & version)
                    If String.Compare(최고버전, version) < 0 Then
                        최고버전 = version
                    End If
                End If
                subKeyReg.Close()

            Next
            myKeysub.Close()

        Next
        myKey.Close()
        기본키.Close()

        Return 최고버전
    End Function

    ''' <summary>
    ''' This does the same walk and applies the same counting rules as GetDotNetVersion, but it adds
    ''' each counted entry as a text line to a list.
    ''' </summary>
    Public Shared Function GetDotNetVersionAll() As String ' 다 전체주욱 뽑아 보자
        'http://security.stackexchange.com/questions/8646/how-do-i-detect-what-versions-of-the-net-framework-are-installed-on-a-pc
        ' 참조 하셈
        Dim myKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.RegistryKey.OpenRemoteBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, "").OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP")
        Dim arrList = New ArrayList
        '// .NET Framework 4.x
        For Each 키 As String In myKey.GetSubKeyNames
            If 키.StartsWith("v4") = False Then
                Continue For
            End If
            Dim myKeysub = myKey.OpenSubKey(키)

            Dim version As String = myKeysub.GetValue("Version", "")
            Dim 서비스팩번호 As String = myKeysub.GetValue("SP", "").ToString()
            Dim 설치 As String = myKeysub.GetValue("Install", "").ToString()
            If 설치 = "" Then ' 설치 레지 자체가 없으면 오류라 보면
                arrList.Add(키 & ":" & version)
            ElseIf (서비스팩번호 <> "" AndAlso 설치 = "1") Then
                arrList.Add(키 & ":" & version & " SP" & 서비스팩번호)
            End If

            For Each subkey As String In myKeysub.GetSubKeyNames()
                Dim subKeyReg = myKeysub.OpenSubKey(subkey)
                version = subKeyReg.GetValue("Version", "")
                If version <> "" Then
                    서비스팩번호 = subKeyReg.GetValue("SP", "").ToString()
                End If
                설치 = subKeyReg.GetValue("Install", "").ToString()
                If 설치 = "" Then ' 설치 레지 자체가 없으면 오류라 보면
                    arrList.Add(키 & ":" & version)
                ElseIf (서비스팩번호 <> "" AndAlso 설치 = "1") Then
                    ' Child entries are indented by two spaces, so they can be told apart from the
                    ' v4 key lines.
                    arrList.Add("  " & subkey & ":" & version & " SP" & 서비스팩번호)
                ElseIf (설치 = "1") Then
                    arrList.Add("  " & subkey & ":" & version)
                End If

            Next


        Next

        ' Only the first collected line is returned; when the top v4 key itself was counted, that
        ' is its line.
        If arrList.Count = 0 Then
            Return ""
        End If
        Return (arrList(0))

    End Function
End Class
