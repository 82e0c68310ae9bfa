''' <summary>
''' Provides shared paths and helpers for logging collection history, running external tools,
''' keeping helper programs current, formatting values and allocating the next slip number in
''' T_03전표etc. The update path starts in 알디스업데이트_체크, which reads config.ini and compares a code's
''' stored date with the date from x서버시계. When an update is due it calls 알디스업데이트, which downloads
''' through MainUt.F유틸다운로드 and runs 7z.exe. That call reports its outcome only through the shared
''' zyz flag, and the check writes the new date back only when zyz is True. result파일생성 reports
''' failure through isErrorExist instead.
''' </summary>
Module J_config
    ''' <summary>
    ''' These four path fields have no As clause, so they are typed Object and used late-bound;
    ''' result파일생성 converts landefenExePath with CStr before passing it to Shell.
    ''' </summary>
    Public landefenExePath = My.Application.Info.DirectoryPath + ""
    Public junmunFilePath = My.Application.Info.DirectoryPath + ""
    Public resultFilePath = My.Application.Info.DirectoryPath + ""
    Public landefenFolderPath = My.Application.Info.DirectoryPath + ""
    ''' <summary>
    ''' Only result파일생성 sets this, and only to True; nothing in this module resets it.
    ''' </summary>
    Public isErrorExist As Boolean = False

    ''' <summary>
    ''' Carries the result of the last 알디스업데이트 run to 알디스업데이트_체크: True once the started process has
    ''' exited, False when starting it throws. An early Exit Sub leaves the value from the previous
    ''' call.
    ''' </summary>
    Private zyz As Boolean

    ''' <summary>
    ''' Writes one row to T_02수집History. OleDb binds ? placeholders by position, so the AddWithValue
    ''' order must match the VALUES list; the @ names are only labels. loginInfo goes to mID, the
    ''' start date to msuMDate, the end date to msuMID and errmsg to col2, while mdate is '' and
    ''' showYN is 'y'.
    ''' </summary>
    Sub 히스토리저장(ByVal 사업자번호 As String, ByVal 사업자번호Autokey As Integer, ByVal kind As Integer, ByVal status As Integer, ByVal loginInfo As String, ByVal errmsg As String, Optional ByVal 수집시작일자 As String = "", Optional ByVal 수집종료일자 As String = "")
        Dim cn As New OleDb.OleDbConnection(ConnStr), cmd As OleDb.OleDbCommand
        Dim LogTime As String, currentTime As DateTime
        ' Open sits outside the Try, so a failed open throws straight to the caller; once it is
        ' open, Finally closes the connection on every path.
        cn.Open()
        Try
        cmd = cn.CreateCommand

        currentTime = System.DateTime.Now
        ' In a custom format "/" becomes the culture's date separator, and "u" is not a specifier,
        ' so it is copied into the text literally.
        LogTime = currentTime.ToString("[yyyy/MM/dd HH:mm.u]")

        ' Only the exact text "SHDOC.1 Show" is removed; any other text containing SHDOC stays in
        ' the message.
        If errmsg.Contains("SHDOC") Then errmsg = errmsg.Replace("SHDOC.1 Show", "")

        ' Statuses 1 and 0 write the same row, and the status itself is not stored; any other
        ' status inserts nothing.
        If status = 1 Then
            cmd.CommandText = "insert into T_02수집History (대표사업자번호, kind, mdate, mID, msuMDate, msuMID,showYN,logTime,col2, T_01사업자번호Autokey) " + _
            " VALUES(?, ?,'', ?, ?, ?,'y', ?, ?, ?)"
            cmd.Parameters.AddWithValue("@사업자번호", 사업자번호)
            cmd.Parameters.AddWithValue("@kind", kind)
            cmd.Parameters.AddWithValue("@loginInfo", loginInfo)
            cmd.Parameters.AddWithValue("@수집시작일자", 수집시작일자)
            cmd.Parameters.AddWithValue("@수집종료일자", 수집종료일자)
            cmd.Parameters.AddWithValue("@logTime", LogTime)
            cmd.Parameters.AddWithValue("@errmsg", errmsg)
            cmd.Parameters.AddWithValue("@autokey", 사업자번호Autokey)
            cmd.ExecuteNonQuery()
        ElseIf status = 0 Then
            cmd.CommandText = "insert into T_02수집History (대표사업자번호, kind, mdate, mID, msuMDate, msuMID,showYN,logTime,col2, T_01사업자번호Autokey) " + _
            " VALUES(?, ?,'', ?, ?, ?,'y', ?, ?, ?)"
            cmd.Parameters.AddWithValue("@사업자번호", 사업자번호)
            cmd.Parameters.AddWithValue("@kind", kind)
            cmd.Parameters.AddWithValue("@loginInfo", loginInfo)
            cmd.Parameters.AddWithValue("@수집시작일자", 수집시작일자)
            cmd.Parameters.AddWithValue("@수집종료일자", 수집종료일자)
            cmd.Parameters.AddWithValue("@logTime", LogTime)
            cmd.Parameters.AddWithValue("@errmsg", errmsg)
            cmd.Parameters.AddWithValue("@autokey", 사업자번호Autokey)
            cmd.ExecuteNonQuery()
        End If
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Shell with Wait set to True blocks until the launched program exits. Any exception is shown
    ''' in full and flags isErrorExist for callers.
    ''' </summary>
    Sub result파일생성()
        Try
            Dim strPath As String = CStr(landefenExePath)
            Dim RetVal As Integer
            RetVal = Shell(strPath, AppWinStyle.NormalFocus, True)
        Catch ex As Exception
            MsgBox(ex.ToString)
            isErrorExist = True
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the downloaded landeFenWhy.exe and then runs 7z.exe with "xml_convert " plus the
    ''' code. Missing files end the method early without touching zyz.
    ''' </summary>
    Sub 알디스업데이트(ByVal whichBCode As String)
        Dim landefenUpdateFilePath As String, isMove As Boolean, configFilePath As String

        configFilePath = XDIR + "\config.ini"

        Dim aryProcess As Process(), appProcess As Process = Nothing
        ' GetProcessesByName takes the name without ".exe". Only a Yes answer continues, and the
        ' running process is left alive.
        aryProcess = Process.GetProcessesByName("landeFenWhy")

        If aryProcess.Length > 0 Then
            Dim Result As Integer = MsgBox("알디스가 실행 중입니다." + Chr(13) + Chr(10) + "업데이트를 진행할려면 잠시후 다시 실행해 주세요.", MsgBoxStyle.YesNo, "업데이트")
            If Result <> vbYes Then
                Exit Sub
            End If
        End If

        Try
            ' Download errors are only shown; execution goes on to the existence check below.
            ' isMove starts False and later decides whether the copy into the landeFen folder
            ' happens.
            MainUt.F유틸다운로드("landeFenWhy.exe", 387848, isMove, "", False)
            MainUt.F유틸다운로드("7z.exe", 1, False, "", True)
        Catch ex As Exception
            MsgBox(ex.Message, , "다운로드")
        End Try

        If Not IO.Directory.Exists(XDIR + "\landeFen") Then
            IO.Directory.CreateDirectory(XDIR + "\landeFen")
        End If

        landefenUpdateFilePath = "landeFenWhy.exe"
        ' This check resolves the relative name against the current directory, whereas the copy
        ' below builds its source path from XDIR. The copy overwrites any existing target.
        If IO.File.Exists(landefenUpdateFilePath) = False Then
            MsgBox("다운로드 실패 입니다. 인터넷 연결 및 , 다른 어플리케이션에 의해 파일이 차단되지 않았는지 확인하십시오", MsgBoxStyle.Critical, "")
            Exit Sub
        Else
            If isMove = True Then
                IO.File.Copy(XDIR + landefenUpdateFilePath, XDIR + "\landeFen\" + landefenUpdateFilePath, True)
            End If
        End If

        ' The config.ini under XDIR must exist before 7z.exe is launched.
        If IO.File.Exists(configFilePath) = False Then
            MsgBox("config.ini 파일이 없습니다.", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        Try
            ' For example, whichBCode "m13" gives the arguments "xml_convert m13". WaitForExit
            ' blocks, and zyz becomes True after the exit whatever exit code the process returned.
            Dim arguments As String = "xml_convert " + whichBCode
            Dim appProcess2
            appProcess2 = Process.Start(My.Application.Info.DirectoryPath + "\7z.exe", arguments)
            appProcess2.WaitForExit()
            zyz = True
        Catch ex As Exception
            zyz = False
            MsgBox("")
        End Try

    End Sub

    ''' <summary>
    ''' Stops a running xml_convert process, downloads the archive and executable, and copies the
    ''' executable into XDIR\xml_convert. It returns False when that copy is missing or when
    ''' clearing and extracting into landeFen_Wizard fails, and True otherwise.
    ''' </summary>
    Function xml_convert_다운로드() As Boolean
        Dim zipFileCopyPath As String, processName As String, zipFilePath As String
        Dim isMove As Boolean, aryProcess As Process(), appProcess As Process = Nothing, aryFile As String()

        processName = "xml_convert.exe"
        zipFilePath = "xml_convert.7z"
        zipFileCopyPath = XDIR + "\xml_convert\" + processName
        aryProcess = Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(processName))

        ' Exit For means only the first matching process is killed.
        For Each appProcess In aryProcess
            appProcess.Kill()
            Exit For
        Next

        If Not IO.Directory.Exists(XDIR + "\xml_convert") Then
            IO.Directory.CreateDirectory(XDIR + "\xml_convert")
        End If
        aryFile = IO.Directory.GetFiles(XDIR + "\xml_convert", "*")

        ' When the folder holds fewer than 44 entries, localJims.db is deleted; a failed delete is
        ' ignored.
        If aryFile.Length < 44 Then
            Try
                IO.File.Delete(XDIR + "\localJims.db")
            Catch ex As Exception

            End Try
        End If

        '다운로드
        MainUt.F유틸다운로드("xml_convert.7z", 56076429, isMove, "", False)
        MainUt.F유틸다운로드(processName, 1, False, "", True)

        ' File.Copy throws when the source is missing, so that case reaches the caller as an
        ' exception rather than as the False below.
        IO.File.Copy(XDIR + processName, zipFileCopyPath, True)

        If IO.File.Exists(zipFileCopyPath) = False Then
            MsgBox(processName + " 파일 다운로드에 실패했습니다.", MsgBoxStyle.Critical, "다운로드")
            Return False
        End If

        If isMove = True Then
            Try
                ' Windows paths ignore case, so landeFen_wizard and landeFen_Wizard below name the
                ' same folder. GetFiles throws if the folder does not exist, and that is caught
                ' and returned as False.
                aryFile = IO.Directory.GetFiles(XDIR + "\landeFen_wizard", "*")
                For Each Str As String In aryFile
                    IO.File.Delete(Str)
                Next
                Dim unzip As New CDUnZipNET
                ' The archive name is relative, so it resolves against the current directory
                ' rather than XDIR.
                unzip.ZIPFile = zipFilePath
                unzip.NoDirectoryItemsFlag = True
                unzip.Filespec = "*.*"
                unzip.Destination = XDIR + "\landeFen_Wizard"
                unzip.AllQuiet = True
                unzip.ActionDZ = CDUnZipNET.DUZACTION.UNZIP_EXTRACT
            Catch ex As Exception
                MsgBox("7z 파일 압축해제 중 문제가 발생했습니다." + ex.Message)
                Return False
            End Try
        End If
        Return True

    End Function

    ''' <summary>
    ''' Keeps one "code=date" line per code under [update] in the config.ini next to the executable.
    ''' The file is created on first use, and the date is renewed after a successful update.
    ''' </summary>
    Sub 알디스업데이트_체크(ByVal whichBCode As String)
        Dim configFilePath As String
        configFilePath = My.Application.Info.DirectoryPath + "\config.ini"

        If System.IO.File.Exists(configFilePath) = True Then
            Dim hasUpSectionConfig As Object, aryLine() As String, fileWrite As IO.StreamWriter, p획득시간 As DateTime
            Dim t업데이트 As String, tdateTime As DateTime, k As Integer

            hasUpSectionConfig = My.Computer.FileSystem.ReadAllText(configFilePath)

            If hasUpSectionConfig.Contains("[update]") = False Then
                ' Opening in append mode adds the section header at the end without rewriting the
                ' existing lines.
                fileWrite = New IO.StreamWriter(configFilePath, True)
                fileWrite.Write(Environment.NewLine + "[update]")
                fileWrite.Close()
            End If

            aryLine = System.IO.File.ReadAllLines(configFilePath)

            For k = 0 To aryLine.Length - 1
                ' This is a substring test, and the first matching line wins; for example, code
                ' "m13" matches the line "m13=".
                If aryLine(k).Contains(whichBCode + "=") Then
                    ' Format returns text, which is converted back to a DateTime at midnight. CStr
                    ' of a midnight DateTime gives only the date in the culture's short format,
                    ' and that text is what gets written back.
                    p획득시간 = Format(x서버시계, "yyyy-MM-dd")
                    t업데이트 = After(aryLine(k).ToString, "=")

                    ' An empty value means no update has been recorded yet, so the update always
                    ' runs.
                    If t업데이트 = "" Then
                        알디스업데이트(whichBCode)
                        If zyz = True Then
                            aryLine(k) = whichBCode + "=" + CStr(p획득시간)
                            System.IO.File.WriteAllLines(configFilePath, aryLine)
                        End If
                        Exit For
                    Else
                        ' Text that Convert.ToDateTime cannot parse throws here uncaught. The
                        ' update runs only when the stored date is earlier; a stored date equal to
                        ' the server date compares as 0 and is skipped.
                        tdateTime = System.Convert.ToDateTime(t업데이트)
                        If Date.Compare(tdateTime, p획득시간) < 0 Then '업데이트가 획득보다 전이면
                            알디스업데이트(whichBCode)
                            If zyz = True Then
                                aryLine(k) = whichBCode + "=" + CStr(p획득시간)
                                System.IO.File.WriteAllLines(configFilePath, aryLine)
                            End If
                        End If
                    End If
                    ' Only one line is ever processed. If no line contains the code, nothing runs
                    ' and nothing is written.
                    Exit For
                End If
            Next

        Else
            ' Declaring the array with bound 35 gives 36 elements, indices 0 to 35.
            Dim arrText(35) As String
            arrText(0) = "[update]"
            arrText(1) = "J="
            arrText(2) = "Y="
            arrText(3) = "S="
            arrText(4) = "S0="
            arrText(5) = "w="
            arrText(6) = "w1="
            arrText(7) = "m1="
            arrText(8) = "m7="
            arrText(9) = "m8="
            arrText(10) = "m9="
            arrText(11) = "m0="
            arrText(12) = "m13="
            arrText(13) = "m14="
            arrText(14) = "m15="
            arrText(15) = "m16="
            arrText(16) = "m17="
            arrText(17) = "m18="
            arrText(18) = "m19="
            arrText(19) = "m20="
            arrText(20) = "m21="
            arrText(21) = "m22="
            arrText(22) = "m23="
            arrText(23) = "m24="
            arrText(24) = "m25="
            arrText(25) = "m26="
            arrText(26) = "m27="
            arrText(27) = "m28="
            arrText(28) = "m29="
            arrText(29) = "m30="
            arrText(30) = "m31="
            arrText(31) = "m101="
            arrText(32) = "m102="
            arrText(33) = "m103="
            arrText(34) = "m104="
            arrText(35) = "m105="

            Dim i As Integer
            For i = 0 To arrText.Length - 1
                ' WriteAllLines adds its own line break as well, so the file gets an empty line
                ' after each entry. ReadAllLines later returns these as empty strings, which never
                ' match a code.
                arrText(i) = arrText(i) + Chr(13) + Chr(10)
            Next

            ' After the file is written, the method calls itself once; the file now exists, so the
            ' recursive call takes the other branch.
            System.IO.File.WriteAllLines(configFilePath, arrText)
            알디스업데이트_체크(whichBCode)
        End If
    End Sub

    ''' <summary>
    ''' Mode 0 gives dot-separated or, with is점빼기, unseparated digits; mode 1 gives the Korean 년/월/일
    ''' form; mode 2 gives the English month name. Any other mode returns "Arg Error".
    ''' </summary>
    Function J_DTOC(ByVal mDATE As DateTime, Optional ByVal is점빼기 As Boolean = False, Optional ByVal n영문표시 As Integer = 0) As String
        Select Case n영문표시
            Case 0
                If is점빼기 Then Return mDATE.ToString("yyyyMMdd")
                Return mDATE.ToString("yyyy.MM.dd")
            Case 1
                Return mDATE.ToString("yyyy년 MM월 dd일")
            Case 2
                Dim mString() As String = {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}
                ' Month names come from the fixed array, so they do not follow the current
                ' culture. The leading space separates the name from a day printed without a
                ' leading zero.
                Return mString(mDATE.Month - 1) + mDATE.ToString(" d, yyyy")
        End Select

        Return "Arg Error"
    End Function

    ''' <summary>
    ''' Turns display text into a number by trimming and stripping ￦, $, commas and parentheses, and
    ''' by default minus signs too. For example, "(1,234)" becomes 1234 even with is연산자제거 False,
    ''' because the parentheses are always removed, while "-1,234" with False becomes -1234.
    ''' </summary>
    Function J_drVAL(ByVal nSTR As String, Optional ByVal is연산자제거 As Boolean = True) As Double
        Try
            ' Trim on Nothing throws, so null input returns 0.
            nSTR = nSTR.Trim()
        Catch ex As Exception
            Return 0
        End Try

        Dim i As Integer, dec数값 As Decimal
        If is연산자제거 Then nSTR = nSTR.Replace("-", "")
        nSTR = nSTR.Replace("￦", "")
        nSTR = nSTR.Replace("$", "")
        nSTR = nSTR.Replace(",", "")
        nSTR = nSTR.Replace("(", "")
        nSTR = nSTR.Replace(")", "")

        i = drAT(".", nSTR, False)
        ' Cuts the text before the position drAT reports for "." when that position is greater
        ' than 1.
        If i > 1 Then nSTR = SUBS(nSTR, 1, i - 1)

        If nSTR.Trim.Length = 0 Then Return 0

        Try
            ' Val reads the leading numeric part and ignores trailing text. Assigning the result
            ' to a Decimal throws for values beyond Decimal's range, and the Catch turns those
            ' into 0.
            dec数값 = Val(nSTR)
            Return Val(nSTR)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Function J_DateFormat(ByVal ddate As String) As String
        Dim returnString As String, arryddate() As String
        ' The pieces are joined with empty strings between them, so the result is the first 8
        ' characters; for example, "12345678" stays "12345678". Input shorter than 8 characters
        ' throws.
        arryddate = New String() {ddate.Substring(0, 4), "", ddate.Substring(4, 2), "", ddate.Substring(6, 2)}
        returnString = String.Concat(arryddate)

        Return returnString
    End Function

    ''' <summary>
    ''' Returns the next CODE_JUN for mdate, capped at 99999, or -1 when the first query in the
    ''' second branch fails. A valid configured range uses the caller's cmd, which must be on an
    ''' open connection. Otherwise numbers are grouped by svJUNNO and queried through ParamConn.
    ''' </summary>
    Function J_F신규번호(ByVal ParamConn As OleDb.OleDbConnection, ByVal mdate As String, ByVal cmd As OleDb.OleDbCommand) As Integer
        Dim numBox As NumericUpDown = New NumericUpDown
        numBox.Maximum = 99999

        Dim loginID As String, newNo, myMaxNo As Integer
        loginID = xID

        ' The range applies only when JUNN < JUN2, both are positive and both are at most 99999;
        ' the NumericUpDown is used only for this limit.
        If cfgFCODE_JUNN < cfgFCODE_JUN2 And cfgFCODE_JUNN > 0 And cfgFCODE_JUN2 > 0 And cfgFCODE_JUNN <= numBox.Maximum And cfgFCODE_JUN2 <= numBox.Maximum Then
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT max(cast(T_03전표etc.CODE_JUN as int)) AS MAXNO from T_03전표etc where left(mdate,2)=? and mdate=? and CODE_JUN>=? and CODE_JUN<=?"
            cmd.Parameters.AddWithValue("@mdate2", drLEFT(mdate, 2))
            cmd.Parameters.AddWithValue("@mdate", mdate)
            cmd.Parameters.AddWithValue("@junn", cfgFCODE_JUNN)
            cmd.Parameters.AddWithValue("@jun2", cfgFCODE_JUN2)
            newNo = Convert.ToInt32(NullToNum(cmd.ExecuteScalar))

            ' For a range of 100 to 199 with an existing maximum of 120, the next number is 121;
            ' with no rows it starts at 100.
            If newNo = 0 Then newNo = cfgFCODE_JUNN Else newNo += 1

            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT max(cast(T_03전표etc.CODE_JUN as int)) AS MAXNO FROM T_03전표etc WHERE T_03전표etc.mDATE=? AND T_03전표etc.mID=? AND T_03전표etc.CODE_JUN>=? and CODE_JUN<=?"
            cmd.Parameters.AddWithValue("@mdate", mdate)
            cmd.Parameters.AddWithValue("@mID", loginID)
            cmd.Parameters.AddWithValue("@junn", cfgFCODE_JUNN)
            cmd.Parameters.AddWithValue("@jun2", cfgFCODE_JUN2)
            myMaxNo = Convert.ToInt32(NullToNum(cmd.ExecuteScalar))
            cmd.Parameters.Clear()

            ' This avoids reusing a number the user already holds on that date; for example, a
            ' candidate of 121 with an own maximum of 125 becomes 126.
            If myMaxNo > 0 And myMaxNo >= newNo Then newNo = myMaxNo + 1
            ' Once the range is used up (a maximum of 199 gives 200), the result stays at JUN2 and
            ' repeats.
            If newNo < cfgFCODE_JUNN Or newNo > cfgFCODE_JUN2 Then newNo = cfgFCODE_JUN2
        Else
            Dim sql As String, jDt As DataTable, adapter As OleDb.OleDbDataAdapter, whereText As String, whereValue As String

            ' svJUNNO 1 groups by the first five characters of mdate, 2 by the first two, and any
            ' other value by the exact mdate.
            Select Case svJUNNO
                Case 1
                    whereText = " and left(mdate,5)=?"
                    whereValue = drLEFT(mdate, 5)
                Case 2
                    whereText = " and left(mdate,2)=?"
                    whereValue = drLEFT(mdate, 2)
                Case Else
                    whereText = " and mdate=?"
                    whereValue = mdate
            End Select

            sql = "select max(cast(CODE_JUN as int)) as maxNo from T_03전표etc where left(mdate,2)=?" + whereText

            adapter = New OleDb.OleDbDataAdapter(sql, ParamConn)
            adapter.SelectCommand.Parameters.AddWithValue("@mdate2", drLEFT(mdate, 2))
            adapter.SelectCommand.Parameters.AddWithValue("@where", whereValue)
            jDt = New DataTable
            Try
                adapter.Fill(jDt)
            Catch ex As Exception
                MsgBox("오류:" + ex.Message)
                Return -1
            End Try

            ' When the maximum is not positive, numbering starts at 1.
            If jDt.Rows.Count > 0 Then
                If NullToNum(jDt.Rows(0)(0)) > 0 Then
                    newNo = CInt(NullToNum(jDt.Rows(0)(0)) + 1)
                Else
                    newNo = 1
                End If
            Else
                newNo = 1
            End If

            ' The second query is filtered by user and drops the left(mdate,2) condition used by
            ' the first.
            sql = "select max(cast(CODE_JUN as int)) as maxNo from T_03전표etc where mID=?" + whereText

            adapter = New OleDb.OleDbDataAdapter(sql, ParamConn)
            adapter.SelectCommand.Parameters.AddWithValue("@mID", loginID)
            adapter.SelectCommand.Parameters.AddWithValue("@where", whereValue)
            jDt = New DataTable
            ' This Fill is not guarded, so errors here reach the caller instead of returning -1.
            adapter.Fill(jDt)

            If jDt.Rows.Count > 0 Then
                If NullToNum(jDt.Rows(0)(0)) >= newNo Then
                    newNo = CInt(NullToNum(jDt.Rows(0)(0)) + 1)
                End If
            Else
                newNo = 1
            End If
        End If

        If newNo > numBox.Maximum Then
            newNo = numBox.Maximum
        End If

        ' Assigning to the function name sets the return value.
        J_F신규번호 = newNo
    End Function

    ''' <summary>
    ''' Inserts one usage row into 사업자별집계 through HostConnStr. Errors are shown and swallowed, so
    ''' the caller cannot see a failure.
    ''' </summary>
    Sub 사업자별집계_저장(ByVal get대표상호명 As String, ByVal get대표사업자번호 As String, ByVal get메뉴 As String _
                       , ByVal getbName As String, ByVal getaNumber As String, ByVal getWhichForm As String, Optional ByVal getDsCount As Integer = 0)
        ' The seconds follow a dot rather than a colon in this timestamp.
        Dim drInsertDateString As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm.ss")
        Dim cn As OleDb.OleDbConnection = Nothing, cmd As OleDb.OleDbCommand
        Try
            cn = New OleDb.OleDbConnection(HostConnStr)
            cn.Open()
            cmd = cn.CreateCommand

            cmd.CommandText = "insert into 사업자별집계 (업체명, 사업자번호, drInsertDateString, mName,bName,aNumber,whichForm, 건)" + _
                             " values(?, ?, ?, ?, ?, ?, ?, ?)"
            cmd.Parameters.AddWithValue("@업체명", get대표상호명)
            cmd.Parameters.AddWithValue("@사업자번호", get대표사업자번호)
            cmd.Parameters.AddWithValue("@insertDate", drInsertDateString)
            cmd.Parameters.AddWithValue("@mName", get메뉴)
            cmd.Parameters.AddWithValue("@bName", getbName)
            cmd.Parameters.AddWithValue("@aNumber", getaNumber)
            cmd.Parameters.AddWithValue("@whichForm", getWhichForm)
            cmd.Parameters.AddWithValue("@건", getDsCount)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            If cn IsNot Nothing Then cn.Close()
        End Try
    End Sub
End Module
