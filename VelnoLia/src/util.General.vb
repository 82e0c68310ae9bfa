Imports System.IO
Imports System.Data.OleDb
Imports System.Management

Partial Module util

    ''' <summary>
    ''' Builds the export folder path: the trimmed "엑셀저장경로" setting when it is not blank, else an
    ''' "엑셀" folder beside the executable. The result is given a trailing backslash and the folder
    ''' is created if missing, so callers can append a file name directly.
    ''' </summary>
    Public Function F엑셀파일저장폴더() As String
        Dim csPATH As String = Application.StartupPath & "\엑셀"
        Dim csNEW_PATH = cfgRead("엑셀저장경로", "", "").Trim()

        If csNEW_PATH.Length = 0 Then csNEW_PATH = csPATH

        ' Adding the separator here keeps callers' path joins correct whether or not the setting
        ' already ended with one.
        If drRIGHT(csNEW_PATH, 1) <> "\" Then csNEW_PATH += "\"

        Dim diSUBDIR As New DirectoryInfo(csNEW_PATH)
        If diSUBDIR.Exists = False Then diSUBDIR.Create()

        Return csNEW_PATH
    End Function

    ''' <summary>
    ''' Opens cFile in Excel by trying three routes in order: a configured executable path, then
    ''' Excel automation through Interop, then a fixed install path. Returns False when no route is
    ''' available or when opening the workbook throws.
    ''' </summary>
    Public Function F엑셀실행(ByVal cFile As String) As Boolean
        Dim csEXE_PATH As String = cfgRead("엑셀프로그램명", "", "")

        ' A configured executable takes precedence. It is started with the file as its argument,
        ' and success is reported without waiting for or checking the process.
        If File.Exists(csEXE_PATH) Then

            Process.Start(csEXE_PATH, """" & cFile & """")

            Return True

        End If

        Try
        Catch ex As Exception

        End Try

        Dim mExcelApp As Excel.Application
        Try
            ' When the automation object cannot be created, the exception sends control to the
            ' fixed-path fallback below.
            If mExcelApp Is Nothing Then mExcelApp = New Excel.ApplicationClass

        Catch ex As Exception
            If File.Exists("C:\Program Files\Microsoft Office\Office\EXCEL.EXE") = True Then

                Process.Start("C:\Program Files\Microsoft Office\Office\EXCEL.EXE", """" & cFile & """")

                Return True

            Else
                MsgBox("Excel 을 설치하지 않으면 사용할수 없습니다. Execl응용프로그램의 설치여부를 확인하여 주십시요")
                Return False
            End If
        End Try

        Try
            ' The workbook is opened before the instance is made visible, so the user only sees
            ' Excel once the file is loaded.
            mExcelApp.Workbooks.Open(cFile)

            mExcelApp.Visible = True
        Catch ex As Exception

            ' On failure the instance is quit so that no background Excel process is left running.
            mExcelApp.Quit()

            MsgBox(ex.Message, MsgBoxStyle.Critical, "Excel 실행오류")

            Return False

        End Try
        Return True

    End Function

    ''' <summary>
    ''' Returns the text before the first NUL character. With is숫자만 set, it also cuts at the first
    ''' character that is not a digit, minus sign or period. Nothing gives "". Example: "12.5kg"
    ''' with is숫자만 gives "12.5".
    ''' </summary>
    Public Function F널문자제거(ByVal p문자열 As String, Optional ByVal is숫자만 As Boolean = False) As String
        If p문자열 Is Nothing Then Return ""

        'NUL : 캐릭터 제거
        Dim curChar   As String
        Dim n_NulPos  As Int32 = 0
        Dim i         As Int32

        ' Assigning the input first means it is returned unchanged when no cut position is found.
        F널문자제거 = p문자열

        For i = 1 To p문자열.Length()

            curChar = SUBS(p문자열, i, 1)

            ' 한 문자 문자열에서 얻음.
            If Asc(curChar) = 0 Then 'vbNullChar
                n_NulPos = i
                Exit For
            End If

            If is숫자만 Then
                If curChar <> "-" And curChar <> "." And Not ISDIGIT(curChar) Then
                    n_NulPos = i
                    Exit For
                End If
            End If
        Next i

        'Null 문자가 포함돼 있음.
        If (n_NulPos > 0) Then
            ' Keeps the characters before the 1-based cut position, so a cut at position 1 gives
            ' an empty string.
            F널문자제거 = SUBS(p문자열, 1, n_NulPos - 1)
        End If

    End Function

    ''' <summary>
    ''' Accepts a bare colour name or the "Color [Name]" text made by Color.ToString, and looks the
    ''' name up with Color.FromName.
    ''' </summary>
    Public Function ColorFromString(ByVal c컬러 As String) As Color
        Return Color.FromName(c컬러.Replace("Color [", "").Replace("]", ""))
    End Function

    ''' <summary>
    ''' Strips the wrapper that Color.ToString adds, giving the text ColorFromString reads back.
    ''' </summary>
    Public Function ColorToString(ByVal pColor As Color) As String
        Dim c As String = pColor.ToString()
        Return c.Replace("Color [", "").Replace("]", "")
    End Function


    ''' <summary>
    ''' Builds "#RRGGBB" from the red, green and blue parts and drops alpha. Hex gives a single
    ''' digit below 16 (R=10 gives "A"), and each part goes through RSPACE with width 2.
    ''' </summary>
    Public Function ColorToHexa(ByVal o컬러 As Color) As String
        Dim returnValue As String = ""

        returnValue = "#" & RSPACE("" & Hex(o컬러.R), 2) & RSPACE("" & Hex(o컬러.G), 2) & RSPACE("" & Hex(o컬러.B), 2)

        Return returnValue
    End Function

    ''' <summary>
    ''' Counts two addresses as the same when their text is equal, or when they contain the same
    ''' runs of digits in the same order. A change of building name alone therefore still matches:
    ''' "12-3 A Tower" and "12-3 B Plaza" both give the runs 12 and 3.
    ''' </summary>
    Public Function is같은주소(ByVal 주소1 As String, ByVal 주소2 As String) As Boolean
        Dim i As Int32

        'fatdn 팻맨을 제외
        Dim nPos As Int32 = drAT("fat", 주소1, False)
        Dim nPos2 As Int32 = drAT("dn", 주소1, False)
        If nPos > 0 And nPos2 > 0 Then 주소1 = SUBS(주소1, 1, nPos - 1)

        nPos = drAT("fat", 주소2, False)
        nPos2 = drAT("dn", 주소2, False)
        If nPos > 0 And nPos2 > 0 Then 주소2 = SUBS(주소2, 1, nPos - 1)


        If 주소1 = 주소2 Then Return True


        '건물명만 변경된 경우 체크
        '주소 순서대로 뽑아 배열에 bind
        Dim aAddress As New ArrayList
        Dim aAddress2 As New ArrayList
        Dim cNum1 As String = ""
        Dim ch As String = ""

        ' Gathers each maximal run of consecutive digits as one string; any non-digit character
        ' closes the current run.
        For i = 1 To 주소1.Length
            ch = SUBS(주소1, i, 1)

            If ISDIGIT(ch) Then
                cNum1 &= ch
            ElseIf cNum1.Length > 0 Then
                aAddress.Add(cNum1)
                cNum1 = ""
            End If
        Next

        ' A run that reaches the end of the string is never closed inside the loop, so it is added
        ' here.
        If cNum1.Length > 0 Then
            aAddress.Add(cNum1)
            cNum1 = ""
        End If
        cNum1 = ""

        For i = 1 To 주소2.Length
            ch = SUBS(주소2, i, 1)

            If ISDIGIT(ch) Then
                cNum1 &= ch
            ElseIf cNum1.Length > 0 Then
                aAddress2.Add(cNum1)
                cNum1 = ""
            End If
        Next

        If cNum1.Length > 0 Then
            aAddress2.Add(cNum1)
            cNum1 = ""
        End If

        ' Addresses with no digits never match by this route, even when neither has any; only the
        ' exact text comparison above can accept them.
        If aAddress.Count <> aAddress2.Count Or aAddress.Count = 0 Or aAddress2.Count = 0 Then Return False

        For i = 0 To aAddress.Count - 1
            ' Runs are compared as strings, so "012" and "12" differ.
            If aAddress(i) <> aAddress2(i) Then Return False
        Next

        Return True
    End Function

    ''' <summary>
    ''' Parses comma-separated "A,R,G,B" text, filling missing parts with 0. An all-zero result,
    ''' which includes empty input, gives Color.PaleTurquoise. Example: "255,0,128,0" gives opaque
    ''' A=255, R=0, G=128, B=0.
    ''' </summary>
    Public Function F컬러변환(ByVal c컬러 As String) As Color
        '"0000rrggbb"
        Dim a컬러() As Int32
        Dim s컬러() As String
        Dim n As Int32

        s컬러 = Split(c컬러, ",")

        ReDim a컬러(3)
        For n = 0 To 3
            If s컬러.Length > n Then
                a컬러(n) = CInt(drVAL(s컬러(n), True))
            Else
                a컬러(n) = 0
            End If
        Next n

        If a컬러(0) = 0 AndAlso a컬러(1) = 0 AndAlso a컬러(2) = 0 AndAlso a컬러(3) = 0 Then
            Return Color.PaleTurquoise
        End If

        Return Color.FromArgb(a컬러(0), a컬러(1), a컬러(2), a컬러(3))
    End Function
    ''' <summary>
    ''' Parses the same four parts, but separated by "|" and with -1 for any missing part. The
    ''' default colour is returned only when R, G and B are all missing, that is, when the text has
    ''' no "|".
    ''' </summary>
    Public Function F컬러변환(ByVal c컬러 As String, ByVal c디폴트컬러 As Color) As Color
        '"0000rrggbb"
        Dim a컬러() As Int32
        Dim s컬러() As String
        Dim n As Int32

        s컬러 = Split(c컬러, "|")

        ReDim a컬러(3)
        For n = 0 To 3
            If s컬러.Length > n Then
                a컬러(n) = CInt(drVAL(s컬러(n), True))
            Else
                a컬러(n) = -1
            End If
        Next n

        If a컬러(1) = -1 AndAlso a컬러(2) = -1 AndAlso a컬러(3) = -1 Then
            Return c디폴트컬러
        End If

        Return Color.FromArgb(a컬러(0), a컬러(1), a컬러(2), a컬러(3))
    End Function

    ''' <summary>
    ''' Writes "A,R,G,B", the comma format read by the first F컬러변환 overload. The longest possible
    ''' text, "255,255,255,255", is exactly the ASPACE width of 15.
    ''' </summary>
    Public Function F컬러문자열생성(ByVal c컬러 As Color) As String
        Return ASPACE(c컬러.A & "," & c컬러.R & "," & c컬러.G & "," & c컬러.B, 15)
    End Function

    ''' <summary>
    ''' Encodes a font as its size with two decimals, then its style through drSTR with width 1,
    ''' then its name, padded with ASPACE to 30. These 30-character slots are what F폰트객체생성 reads by
    ''' index. A missing font is first replaced by a regular 9-point "新細明體" with charset 129.
    ''' </summary>
    Public Function F폰트문자열생성(ByVal o폰트 As Font) As String
        If o폰트 Is Nothing Then o폰트 = New Font("新細明體", 9, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))

        With o폰트
            F폰트문자열생성 = TRANS(.SizeInPoints, "###0.00") & drSTR(.Style, 1) & .Name
        End With

        Return ASPACE(F폰트문자열생성, 30)
    End Function

    Public Function F폰트객체생성(ByVal n위치 As Int32, ByVal c폰트문자열 As String) As Font
        Dim c크기 As String
        Dim c속성 As String
        Dim c폰트명 As String

        If c폰트문자열.Trim = "" Then c폰트문자열 = "&nbsp5&nbsp&nbsp新細明體"

        ' Selects slot n위치 of 30 characters: slot 0 starts at character 1, and slot 2 starts at
        ' character 61.
        c폰트문자열 = SUBS(c폰트문자열, n위치 * 30 + 1, 30)


        c크기 = SUBS(c폰트문자열, 1, 5)

        ' Sizes outside 3 to 36 points fall back to 11.25 points, style 1 (FontStyle.Bold) and
        ' "新細明體".
        If drVAL(c크기, True) < 3 Or drVAL(c크기, True) > 36 Then
            c크기 = "11.25"
            c속성 = "1"
            c폰트명 = "新細明體"
            GoTo DISPLAY_FONT
        End If

        If c크기.Trim = "" Then c크기 = "9"

        ' Character 6 holds the numeric FontStyle and the rest of the slot holds the name. Blank
        ' values fall back to 0 (Regular) and "新細明體".
        c속성 = SUBS(c폰트문자열, 6, 1)
        If c속성.Trim = "" Then c속성 = "0"

        c폰트명 = SUBS(c폰트문자열, 7, 10000000)
        If c폰트명.Trim = "" Then c폰트명 = "新細明體"

DISPLAY_FONT:
        Return New Font(c폰트명.Trim, CSng(Val(c크기)), CType(Val(c속성), FontStyle), GraphicsUnit.Point)

    End Function

    ''' <summary>
    ''' Keeps one window per pair of form Name and title in config.al독립폼, whose entries are {form,
    ''' title} arrays. A live match is restored, focused and returned, and the new p폼객체 is disposed.
    ''' A disposed match has its entry replaced by p폼객체, which is then shown. With is그냥죽이기 set, a
    ''' live match is disposed instead and nothing is shown or registered. Callers must use the
    ''' returned form.
    ''' </summary>
    Public Function F독립폼관리(ByVal p폼객체 As Form, _
                                Optional ByVal p폼객체제목 As String = "", _
                                Optional ByVal is그냥죽이기 As Boolean = False, _
                                Optional ByVal NotifyIcon이동 As Boolean = False) As Form
        '독립폼 상태
        Dim n폼위치 As Int32 = -1
        Dim cForm제목 As String = ""

        Dim i As Int32
        Dim m_form As Form
        For i = 0 To config.al독립폼.Count - 1

            m_form = DirectCast(config.al독립폼.Item(i)(0), Form) : cForm제목 = config.al독립폼.Item(i)(1)

            If Not m_form Is Nothing Then
                If m_form.Name = p폼객체.Name And cForm제목 = p폼객체제목 Then
                    If m_form.IsDisposed = True Then
                        If is그냥죽이기 Then
                            Continue For
                        Else
                            config.al독립폼.Item(i) = New Object() {p폼객체, p폼객체제목}
                            p폼객체.Tag = p폼객체제목 '해당 폼에 Tag에 폼명이 들어감
                            p폼객체.Show()

                            Return p폼객체
                        End If
                    Else
                        If is그냥죽이기 = True Then
                            m_form.Dispose()

                            Return p폼객체

                        End If

                        m_form.Visible = True

                        If m_form.WindowState = FormWindowState.Minimized Then
                            m_form.WindowState = FormWindowState.Normal
                        End If

                        m_form.Focus()

                        ' The caller's new instance is discarded because the existing window is
                        ' reused.
                        p폼객체.Dispose() 'new로 생성된 것을 제거


                        Return m_form

                    End If
                End If
            End If

        Next i

        ' When there is no match, the new form is registered and shown, with its title stored in
        ' Tag.
        If is그냥죽이기 = False Then
            config.al독립폼.Add(New Object() {p폼객체, p폼객체제목})
            If NotifyIcon이동 = True Then
                p폼객체.Tag = p폼객체제목 '전체메뉴로 넘어갈시 Tray 폼위치 이동
                ' The form is shown and then closed at once, so it does not stay open while its
                ' entry remains registered.
                p폼객체.Show()
                p폼객체.Close()
            Else
                p폼객체.Tag = p폼객체제목 '해당 폼에 Tag에 폼명이 들어감
                p폼객체.Show()
            End If

        End If

        Return p폼객체

    End Function

    ''' <summary>
    ''' Maps config.cfgFWORK to a code: a value from 1 to the array length picks aFWORK at value-1,
    ''' 0 picks the first element, and any other value gives the number followed by a suffix. Both 0
    ''' and 1 return aFWORK(0); a value of 3 returns aFWORK(2).
    ''' </summary>
    Public Function F특수업종명() As String
        'SP00000|SP00001|SP00002|SP00003|SP00004|SP00005|SP00006|SP00007|SP00008|SP00009|SP00010|SP00011|SP00012|SP00013|SP00014|SP00015|SP00016|SP00017|SP00018|SP00019|SP00020|SP00021|SP00022|SP00023|SP00024|SP00025|SP00026|SP00027|SP00028|SP00029|SP00030|SP00031|SP00032|SP00033|SP00034|SP00035|SP00036|SP00037|SP00038|SP00039|SP00040|SP00041
        '0:전체
        '1:패스트푸드
        '2:일반이사
        '3:양학점 - 사용하지 않는다.
        '4:소아과
        '5:전략메뉴
        '6:한약다이어트 - 사용하지 않는다.
        '7:포장이사
        '8:AS
        '9:비디오
        '10:택배
        '11:소아과(치과)

        '12:피자(피자외 기타 프랜차이즈 피자팀)
        If config.cfgFWORK >= 1 And config.cfgFWORK <= config.aFWORK.Length Then
            'ex. SP00000
            Return config.aFWORK(config.cfgFWORK - 1)
        ElseIf config.cfgFWORK = 0 Then
            Return config.aFWORK(0)
        Else
            Return config.cfgFWORK & "_알수없는또띠기업종"
        End If

    End Function

    ''' <summary>
    ''' Sets config.x서버시계 and x가상시계 from UtilWebService.GetDate. The flag x시계동기화실행중 makes
    ''' overlapping calls return True at once. Every exit clears that flag except the threaded path,
    ''' where F시계동기화스레드 clears it when it finishes. When is반드시실행 is False, the sync is skipped if the
    ''' last run started under 30 minutes ago.
    ''' </summary>
    Public Function F시계동기화(Optional ByVal is스레드금지 As Boolean = False, Optional ByVal is반드시실행 As Boolean = True) As Boolean
        '현재 서버의 시계 기준으로 설정한다.
        '위에 시간 기준으로 가상시계를 결정

        If config.x시계동기화실행중 Then Return True

        config.x시계동기화실행중 = True

        ' When svTM_SERVER is 2, the local clock is copied into both clocks before the interval
        ' check.
        If config.svTM_SERVER = 2 Then
            config.x가상시계 = Now()
            config.x서버시계 = config.x가상시계
        End If

        If Not is반드시실행 Then
            ' Example: a start of 36000 with the server clock now at 36600 gives n차이 600, which is
            ' under 1800, so the sync is skipped. A zero or negative difference forces a run.
            Dim n차이 As Int32 = ToSECOND(config.x서버시계) - config.x서버시계START

            If config.x서버시계START > 0 And n차이 < 30 * 60 And n차이 > 0 Then           'SEC(30분) 간격으로 실행한다.
                config.x시계동기화실행중 = False
                Return True
            End If
        End If

        ' Recording the start before the network check means a failed attempt also restarts the
        ' 30-minute window.
        config.x서버시계START = ToSECOND(config.x서버시계)

        ' With no usable host or network, the function returns False and leaves the clocks
        ' unchanged.
        If Not config.is호스트OK OrElse Not IsNetworkConnected() Then
            config.x시계동기화실행중 = False

            Return False
        End If

        '인터넷으로 시계재조정
        If Not is스레드금지 And Not config.svTM_SERVER = 1 Then
            ' The thread is started and True is returned before the server answers; F시계동기화스레드 fills in
            ' config later.
            Dim adn As New Threading.Thread(AddressOf F시계동기화스레드)
            adn.Start()

            Return True
        End If

        Try
            ' Date서버 is emptied first, so it stays empty if GetDate throws rather than keeping the
            ' previous date.
            config.Date서버 = ""
            config.x서버시계 = UtilWebService.GetDate(True)
            config.x가상시계 = config.x서버시계
            config.Date서버 = DTOC4(config.x서버시계, False)
            config.x서버시계START = ToSECOND(config.x서버시계)

            config.x시계동기화실행중 = False

            Return True
        Catch ex As Exception
            F에러리포트("시계동기화실행 중 오류" & ex.Message, "시계오류", False)
            config.x시계동기화실행중 = False

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs the background sync. It matches the synchronous branch but calls GetDate(False), and it
    ''' clears the running flag at the end even after an error.
    ''' </summary>
    Private Sub F시계동기화스레드()
        '실행중임을 표시하고
        config.x시계동기화실행중 = True

        Try
            '실행하고

            config.Date서버 = ""
            config.x서버시계 = UtilWebService.GetDate(False)
            config.x가상시계 = config.x서버시계
            config.Date서버 = DTOC4(config.x서버시계, False)
            config.x서버시계START = ToSECOND(config.x서버시계)

        Catch ex As Exception
            F에러리포트("시계동기화실행 중 오류" & ex.Message, "시계오류", False)

        End Try

        '끝났음을 표시하고
        config.x시계동기화실행중 = False

    End Sub

    ''' <summary>
    ''' Reads one property from the first instance of a WMI class given by a relative path. It
    ''' returns "UNKNOWN" when the class has no instances and the exception message when the query
    ''' fails, so callers always receive a string.
    ''' </summary>
    Public Function getWMIInfo(ByVal wmiObjectInfo As String, ByVal wmiRelativePath As String) As String
        '// WMI의 정보를 알아온다.
        '// wmiObjectInfo : 알아내고자 하는 정보 ex)BiosSerialNumber
        '// wmiRelativePath : WMI의 cimv2의 종류 ex)Win32_BaseBoard
        Dim returnValue As String
        Try
            returnValue = "UNKNOWN"

            Dim mc As New ManagementClass
            Dim mo As New ManagementObject
            mc.Path.RelativePath = wmiRelativePath

            For Each mo In mc.GetInstances()
                ' Only the first instance is read; the loop serves just to reach it.
                returnValue = CType(mo(wmiObjectInfo), String)
                Return CType(returnValue, String)
            Next
        Catch ex As Exception
            returnValue = ex.Message
        End Try

        Return returnValue
    End Function

    ''' <summary>
    ''' Answers by whether "64" appears anywhere in the Description of processor CPU0. If the query
    ''' fails, the error message is searched in the same way.
    ''' </summary>
    Public Function is64bit() As Boolean
        Dim cPROC As String = getWMIInfo("Description", "Win32_Processor.DeviceID='CPU0'")

        If drAT("64", cPROC, False) > 0 Then Return True
        Return False
    End Function

    Public Function F한국지역체크(ByVal is안내창 As Boolean) As Boolean
        ' This hour difference is overwritten by the offset read below.
        Dim iTemp As Integer = Date.Now.Hour - Date.UtcNow.Hour

        Dim curZone As TimeZone = System.TimeZone.CurrentTimeZone
        Dim offset As TimeSpan = curZone.GetUtcOffset(Date.Now)
        ' Only the whole-hour part of the offset is used, so an offset of +9:30 also counts as 9.
        iTemp = offset.Hours

        ' The result is True only for a UTC+9 offset, and the notice is shown only when is안내창 is
        ' set.
        If iTemp <> 9 AndAlso is안내창 Then
            SIGN("시계가 정상적이지 않습니다." & vbNewLine & _
            "컴퓨터가 세계협정시 기준으로 " & iTemp, 2D, _
            "시간설정을 변경하여 주시기 바랍니다.", True, False, True)
        End If

        Return iTemp = 9
    End Function

    ''' <summary>
    ''' Inserts a JPEG-encoded image under the given name into the Image_Data table through the Jet
    ''' OLE DB provider. The database file path is relative, so it resolves against the current
    ''' working directory. Any error is shown in a message box and gives False.
    ''' </summary>
    Public Function SaveImageToMDB(ByRef name As String) As Boolean
        Try
            Const MDBPath As String = "teledna.mdb"
            Dim Command As OleDbCommand
            Dim Connection As New OleDbConnection
            Connection.ConnectionString = _
                "Provider = Microsoft.Jet.OLEDB.4.0;" _
                & "Data Source = " & MDBPath

            Connection.Open()

            Command = Connection.CreateCommand
            Command.CommandText = _
                "INSERT INTO Image_Data ( ImageName, ImageBinary ) VALUES ( @ImageName , @ImageBinary )"

            Try
                Dim mstream As New System.IO.MemoryStream
                Dim picture As Bitmap = New Bitmap(mstream)
                picture.Save(mstream, System.Drawing.Imaging.ImageFormat.Jpeg)

                Dim arrImage() As Byte = mstream.ToArray()
                mstream.Close()

                ' OLE DB binds parameters by position rather than by name, so these must be added
                ' in the order their placeholders appear in the command text.
                Command.Parameters.AddWithValue("@ImageName", name)
                Command.Parameters.AddWithValue("@ImageBinary", arrImage)

                If Command.ExecuteNonQuery > 0 Then
                    Return True
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Return False
            Finally
                Connection.Close()
                Command.Dispose()
                Connection.Dispose()
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try

    End Function

End Module
