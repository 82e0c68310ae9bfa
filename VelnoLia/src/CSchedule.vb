Public Class CSchedule

    ''' <summary>
    ''' al공휴일 and al공휴일제목 are parallel lists, so a key's index in the first gives its title in the
    ''' second. F기념일 fills them from the downloaded file and then from the built-in entries. F오늘기념일
    ''' and F휴일넘김처리 look keys up with IndexOf.
    ''' </summary>
    Public al공휴일 As New ArrayList()
    Public al공휴일제목 As New ArrayList()

    ''' <summary>
    ''' These are yearly fixed-date holidays whose keys carry no year. Lookups therefore compare
    ''' them with a shorter slice of the date text than al공휴일 uses. F기념일 recreates both lists on
    ''' every call.
    ''' </summary>
    Public al공휴일2 As New ArrayList()
    Public al공휴일제목2 As New ArrayList()

    ''' <summary>
    ''' al평일 and al평일제목 are parallel. F평일과세_휴일회피처리 derives al평일과세_휴일회피처리 from al평일 one entry per
    ''' index. That lets F오늘기념일 reuse an index found in the derived list to read a title from
    ''' al평일제목.
    ''' </summary>
    Public al평일 As New ArrayList()
    Public al평일제목 As New ArrayList()

    ''' <summary>
    ''' These two fields form a one-year cache of al평일 after weekend and holiday shifting. The
    ''' Integer field starts at 0, so the first call for any real year always builds the list.
    ''' </summary>
    Public al평일과세_휴일회피처리 As New ArrayList()
    Public year평일과세_휴일회피처리 As Integer
    ''' <summary>
    ''' al평일불규칙 holds nine-character keys from the file, with the leading character dropped, plus
    ''' built-in keys. Matches only add a title to F오늘기념일's result and never mark the day as a
    ''' holiday.
    ''' </summary>
    Public al평일불규칙 As New ArrayList()
    Public al평일불규칙제목 As New ArrayList()

    ''' <summary>
    ''' Column 0 of each row of a사이트 is appended to al사이트 at the end of F기념일. al사이트 is never
    ''' recreated, so every F기념일 call appends another full set.
    ''' </summary>
    Public a사이트(,) As String
    Public al사이트 As New ArrayList


    ''' <summary>
    ''' 기념일키목록 and 기념일제목목록 are parallel key/title lists that F기념일 recreates on every call.
    ''' </summary>
    Private 기념일키목록 As New ArrayList()
    Private 기념일제목목록 As New ArrayList()

    '검사실시간알람################################################################################################
    Public Function F실시간알람읽기(ByVal d오늘 As Date) As DataTable
        ' Gathers alarms for the window around d오늘. It first reads today's rows from HIS_ALARM. It
        ' then merges recurring schedule rows for each of the eleven days from five days before to
        ' five days after. Last, it expands the per-user His_alarm table into dt. It returns
        ' Nothing if any query throws.
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        Dim da As OleDb.OleDbDataAdapter
        Dim sQuery, cFrDt As String
        Dim dt, dt반복일정 As DataTable
        Dim dt실시간알람 As New DataTable
        dt = New DataTable
        Dim 반복일자 As Date
        Dim ii, j, k, ll As Integer
        Dim dr, dr반복 As DataRow
        Dim d반복회피 As Date
        Dim b열이름 As String

        Try
            conn.Open()

            '실시간 알람----
            sQuery = " SELECT * " & vbCrLf _
            & " FROM HIS_ALARM" & vbCrLf _
            & " WHERE FrDate >= '" & Format(d오늘, "yyyy-MM-dd") & "'" & vbCrLf _
            & " AND FrDate <  '" & Format(d오늘.AddDays(1), "yyyy-MM-dd") & "'" & vbCrLf _
            & " AND WRTNO = " & config.xID & vbCrLf _
            & " Order by FRDATE, FRTIME"

            If config.XDB = cXDB_Access Then
                sQuery = STRT(sQuery, "FrTime", "FrTime *")
            End If

            ' Filling dt from HIS_ALARM fixes its column set. Rows from the other two tables are
            ' later copied into dt by column position, so those tables must have at least as many
            ' columns, in a compatible order.
            da = New OleDb.OleDbDataAdapter(sQuery, conn)
            dt = New DataTable
            da.Fill(dt)

            '반복달력 년단위로 읽지 않고 전체 읽는다.
            sQuery = " SELECT * FROM schedule" & config.xID & " " _
                & " Order by DRDATE"
            If config.XDB = cXDB_Access Then
                sQuery = STRT(sQuery, "DrDate", "DrDate *")
            End If

            ' The whole per-user schedule table is loaded. F반복일정머지 then decides, for each date,
            ' which rows recur on it.
            da = New OleDb.OleDbDataAdapter(sQuery, conn)
            dt반복일정 = New DataTable
            da.Fill(dt반복일정)


            '반복일정 
            For ii = -5 To 5 Step 1
                ' Each of the eleven days is merged separately. A schedule row that recurs on
                ' several of those days is therefore added several times, once per matching date,
                ' with that date written into FrTime.
                Call Me.F반복일정머지(dt, dt반복일정, d오늘.AddDays(ii), True, False)
            Next ii

            ' Rows with FrTYPE 0 are single dates that are kept only when they convert to today.
            ' Any other FrTYPE is treated as a yearly repeat and is tested against every day of
            ' the window.
            sQuery = " SELECT * FROM His_alarm" & config.xID _
                & " Order by FRDATE, FRTIME"
            If config.XDB = cXDB_Access Then
                sQuery = STRT(sQuery, "FrTime", "FrTime *")
            End If

            da = New OleDb.OleDbDataAdapter(sQuery, conn)
            dt실시간알람 = New DataTable
            da.Fill(dt실시간알람)

            ' The GoTo jumps past the Catch so that processing continues after Finally has closed
            ' the connection. If an exception occurs, Finally still closes the connection before
            ' Nothing is returned.
            GoTo nextt
        Catch ex As Exception
            Return Nothing

        Finally
            conn.Close()
        End Try
nextt:

        ' Copies are added to dt rather than to dt실시간알람, so the backward loop never reads the rows
        ' it adds. The order of the added rows follows the reversed source order.
        For ii = dt실시간알람.Rows.Count - 1 To 0 Step -1
            dr = dt실시간알람.Rows(ii)
            If dr("FrTYPE") = 0 Then
                ' The first ten characters of FrDate go through MoonToSun, and the row is kept
                ' only if the result's first ten characters equal DTOC4 of today.
                cFrDt = MoonToSun(drLEFT(dr("FrDate"), 10))
                If drLEFT(cFrDt, 10) = DTOC4(d오늘) Then
                    dr반복 = dt.NewRow

                    For k = 0 To dt.Columns.Count - 1
                        dr반복(k) = dr(k)
                    Next

                    ' Each copy's FrTime holds a slice of the source FrTime followed by the memo.
                    ' Its FrDate holds the converted date, a tilde and a later slice of the
                    ' original FrDate.
                    dr반복("FrTime") = SUBS(dr("FrTime"), 6, 5) & " " & dr("AlmMEMO")
                    dr반복("FrDate") = cFrDt & "~" & SUBS(dr반복("FrDate"), 12, 5)

                    dt.Rows.Add(dr반복)
                End If
            Else
                ' The stored date's year is replaced with each year of interest, and the result is
                ' converted through MoonToSun. Example: for d오늘 = 2020-01-02, ll = -5 gives
                ' 2019-12-28, so the years 2018 and 2019 are tried. That makes 22 candidate checks
                ' in total for one alarm.
                b열이름 = drLEFT(dr("FrDate"), 10)

                '반복은 반복되는 시작일자만 과거 현재 미래에 있을경우만 작동하단다... ㅋㅋ
                For ll = -5 To 5 Step 1
                    d반복회피 = d오늘.AddDays(ll)
                    For j = d반복회피.Year - 1 To d반복회피.Year Step 1 '전년에서 올해까지
                        ' Only the first four characters are replaced. The remainder of the stored
                        ' date is kept, so b열이름 carries the same tail into each pass.
                        b열이름 = STRZERO(j, 4) & SUBS(b열이름, 5, 10000000)
                        cFrDt = MoonToSun(b열이름)
                        반복일자 = CTOD(cFrDt)

                        If drLEFT(cFrDt, 10) = DTOC4(d반복회피) Then
                            ' The character at position 33 of FrDate is a flag. "1" moves the date
                            ' to the previous working day, and "2" moves it to the next one. Any
                            ' other value keeps the matched date.
                            If SUBS(dr("FrDate"), 33, 1) = "1" Or SUBS(dr("FrDate"), 33, 1) = "2" Then
                                If SUBS(dr("FrDate"), 33, 1) = "2" Then     '직후 평일 찾기
                                    반복일자 = F휴일넘김처리(반복일자, True)
                                Else
                                    반복일자 = F휴일넘김처리(반복일자, False)
                                End If
                            End If

                            dr반복 = dt.NewRow

                            For k = 0 To dt.Columns.Count - 1
                                dr반복(k) = dr(k)
                            Next

                            dr반복("FrTime") = SUBS(dr("FrTime"), 6, 5) & " " & dr("AlmMEMO")
                            ' The match test used the unshifted date, but the written date is the
                            ' shifted one. An alarm that matched on a Saturday can therefore show
                            ' a Monday or a Friday.
                            dr반복("FrDate") = DTOC4(반복일자) & "~" & SUBS(dr반복("FrDate"), 12, 5)

                            dt.Rows.Add(dr반복)
                        End If
                    Next j
                Next ll
            End If
        Next ii

        Return dt

    End Function

    '사전점검 일정분석##################################################################################
    Sub F반복일정머지(ByVal dt As DataTable, ByVal dt반복일정 As DataTable, ByVal d기준일자 As Date, _
                                     Optional ByVal is휴일넘김처리 As Boolean = True, _
                                     Optional ByVal is당일일정수정용 As Boolean = False)
        ' For one date d기준일자, each schedule row's DrDIV is tested to see whether the row recurs on
        ' that date. On a match, a copy of the row is appended to dt with the date, shifted when
        ' flagged, written into the front of FrTime.
        Dim al기준월 As New ArrayList()
        Dim al기준월별날짜 As New ArrayList()

        Dim ii, jj, iDIV, iORD As Integer
        Dim cFrDt As String
        Dim cTmp1 As String
        Dim iCHK As Integer
        Dim isCHK As Boolean = False
        Dim d원본날짜 As Date
        Dim dr새로운기록, dr원본기록 As DataRow
        Dim d반복체크대상 As Date
        Dim d반복등록기준일자 As Date
        Dim iDD As Integer

        For ii = 0 To dt반복일정.Rows.Count - 1
            isCHK = False
            dr원본기록 = dt반복일정.Rows(ii)

            ' The first ten characters of DrDate give the anchor date. Its day, weekday and
            ' month-day slice drive the comparisons below.
            cFrDt = drLEFT(dr원본기록("DrDate"), 10)
            d원본날짜 = CTOD(cFrDt)
            iDD = d원본날짜.Day
            iORD = d원본날짜.DayOfWeek
            cTmp1 = SUBS(cFrDt, 6, 5)

            iCHK = 0

            iDIV = dr원본기록("DrDIV")

            ' In same-day edit mode, every row is tested only on its month-day slice, whatever
            ' DrDIV says.
            If is당일일정수정용 = True Then iDIV = 4

            ' DrDIV meanings: 1 every day; 2 same weekday; 3 same day of the month; 4 same
            ' month-day; 5 every three months; 6 every six months; 7 and 8 the first or last same
            ' weekday of the month; 9 the first and third; 10 the second and fourth; 11 a match
            ' through ENDDAY on d기준일자.
            Select Case iDIV
                Case 1
                    isCHK = True
                Case 2
                    If iORD = d기준일자.DayOfWeek Then
                        isCHK = True
                    End If
                Case 3
                    If iDD = d기준일자.Day Then
                        isCHK = True
                    End If
                Case 4
                    If cTmp1 = SUBS(DTOC4(d기준일자), 6, 5) Then
                        isCHK = True
                    End If
                Case 5 '매 3월 간격 반복 - 간격 생각해야 한다.
                    ' The four steps cycle back to the anchor's month. For example, an anchor of
                    ' Jan 15 gives Apr, Jul, Oct and Jan. Years are ignored, so dates before the
                    ' anchor also match. An anchor on day 31 never matches a 30-day month, because
                    ' iDD must equal the day exactly.
                    al기준월 = New ArrayList()
                    d반복체크대상 = d원본날짜
                    For jj = 1 To 4
                        d반복체크대상 = d반복체크대상.AddMonths(3)
                        al기준월.Add(d반복체크대상.Month)
                    Next jj
                    If iDD = d기준일자.Day AndAlso al기준월.IndexOf(d기준일자.Month) > -1 Then
                        isCHK = True
                    End If
                Case 6 '매 6월 간격 반복 - 간격 생각해야 한다.
                    ' Two six-month steps give the opposite month and the anchor's own month. For
                    ' example, an anchor of Mar 10 gives Sep and Mar.
                    al기준월 = New ArrayList()
                    d반복체크대상 = d원본날짜
                    For jj = 1 To 2
                        d반복체크대상 = d반복체크대상.AddMonths(6)
                        al기준월.Add(d반복체크대상.Month)
                    Next jj
                    If iDD = d기준일자.Day AndAlso al기준월.IndexOf(d기준일자.Month) > -1 Then
                        isCHK = True
                    End If

                Case 7 '첫번째 같은요일
                    al기준월별날짜 = New ArrayList() '첫번째 같은요일에 해당하는 날짜 읽기
                    ' Exit For keeps only the first date in the month with the anchor's weekday,
                    ' so the list holds at most one date.
                    For jj = 1 To System.DateTime.DaysInMonth(d기준일자.Year, d기준일자.Month)
                        d반복체크대상 = New Date(d기준일자.Year, d기준일자.Month, jj)
                        If d반복체크대상.DayOfWeek = d원본날짜.DayOfWeek Then
                            al기준월별날짜.Add(d반복체크대상)
                            Exit For
                        End If
                    Next

                    If al기준월별날짜.IndexOf(d기준일자) > -1 Then isCHK = True

                Case 8 '마지막 같은요일
                    al기준월별날짜 = New ArrayList() '마지막 같은요일에 해당하는 날짜 읽기

                    ' The scan runs backward from the month's last day, so the first hit is the
                    ' last same weekday.
                    For jj = System.DateTime.DaysInMonth(d기준일자.Year, d기준일자.Month) To 1 Step -1
                        d반복체크대상 = New Date(d기준일자.Year, d기준일자.Month, jj)
                        If d반복체크대상.DayOfWeek = d원본날짜.DayOfWeek Then
                            al기준월별날짜.Add(d반복체크대상)
                            Exit For
                        End If
                    Next

                    If al기준월별날짜.IndexOf(d기준일자) > -1 Then isCHK = True
                Case 9 '첫번째,세번째 같은요일
                    al기준월별날짜 = New ArrayList() '첫번째,세번째 같은요일에 해당하는 날짜 읽기
                    ' iCHK counts matching weekdays through the month. For example, when the month
                    ' starts on a Wednesday and the anchor is a Wednesday, the 1st, 8th, 15th,
                    ' 22nd and 29th are counted, and the 1st and 15th are kept.
                    For jj = 1 To System.DateTime.DaysInMonth(d기준일자.Year, d기준일자.Month)
                        d반복체크대상 = New Date(d기준일자.Year, d기준일자.Month, jj)
                        If d반복체크대상.DayOfWeek = d원본날짜.DayOfWeek Then
                            iCHK += 1
                            If iCHK = 1 Or iCHK = 3 Then al기준월별날짜.Add(d반복체크대상)
                        End If
                    Next
                    If al기준월별날짜.IndexOf(d기준일자) > -1 Then isCHK = True
                Case 10 '두번째,네번째 같은요일
                    al기준월별날짜 = New ArrayList() '두번째,네번째 같은요일에 해당하는 날짜 읽기
                    ' Using the same counting, this case keeps the 2nd and 4th occurrences. In the
                    ' Wednesday example, those are the 8th and the 22nd.
                    For jj = 1 To System.DateTime.DaysInMonth(d기준일자.Year, d기준일자.Month)
                        d반복체크대상 = New Date(d기준일자.Year, d기준일자.Month, jj)
                        If d반복체크대상.DayOfWeek = d원본날짜.DayOfWeek Then
                            iCHK += 1
                            If iCHK = 2 Or iCHK = 4 Then al기준월별날짜.Add(d반복체크대상)
                        End If
                    Next
                    If al기준월별날짜.IndexOf(d기준일자) > -1 Then isCHK = True
                Case 11 '매월 마지막날
                    If YEAR4(ENDDAY(DTOC(d기준일자))) = DTOC4(d기준일자) Then isCHK = True
            End Select

            If isCHK = True Then
                '공휴일, 주말, 평일과세에 반복일정이 있는 경우 처리 - 다음날로 이월해서 처리하여 일정 불일치 없도록 한다.
                If is휴일넘김처리 AndAlso (SUBS(dr원본기록("DrDate"), 33, 1) = "1" Or SUBS(dr원본기록("DrDate"), 33, 1) = "2") Then
                    If SUBS(dr원본기록("DrDate"), 33, 1) = "2" Then     '직후 평일 찾기
                        d반복등록기준일자 = F휴일넘김처리(d기준일자, True)
                    Else
                        d반복등록기준일자 = F휴일넘김처리(d기준일자, False)
                    End If
                Else
                    d반복등록기준일자 = d기준일자
                End If

                dr새로운기록 = dt.NewRow
                ' Copying runs over dt반복일정's columns, so dt must have at least that many columns.
                ' Otherwise the index assignment throws.
                For jj = 0 To dt반복일정.Columns.Count - 1
                    dr새로운기록(jj) = dr원본기록(jj)
                Next
                ' Unlike alarm rows, where the date goes into FrDate, schedule rows get the date
                ' and a tilde in front of a slice of their FrTime.
                dr새로운기록("FrTime") = DTOC4(d반복등록기준일자) & "~" & SUBS(dr새로운기록("FrTime"), 12, 5)
                dt.Rows.Add(dr새로운기록)
            End If
        Next
    End Sub

    '전자계산서##########################################################################################################
    Function F전자계산서마감일() As String
        ' Finds the first working day of the server clock's month and returns its day of the month
        ' as two digits. For example, a month starting on a Saturday moves to Monday the 3rd. If
        ' the 3rd is flagged as a holiday, the result becomes "04".
        Dim cNowDate As String
        Dim CalDate As Date
        Dim Holi As Boolean

        cNowDate = DrLEFT(DTOC4(config.x서버시계), 7) & "-01"
        CalDate = CTOD(cNowDate)

        '토/일요일 검색
        If CalDate.DayOfWeek() = DayOfWeek.Saturday Then
            ' Saturday needs two days to reach Monday, and Sunday needs one.
            CalDate = CalDate.AddDays(2)
        ElseIf CalDate.DayOfWeek() = DayOfWeek.Sunday Then
            CalDate = CalDate.AddDays(1)
        End If

        '평일 휴일 조회 
        Holi = False
        ' F기념일 rebuilds every holiday list before the lookups. If the cached file is missing, this
        ' may also download it.
        Call F기념일()
        Call F오늘기념일(DTOC4(CalDate), Holi)
        ' F오늘기념일 only ever sets the flag to True. The flag is therefore set from the weekday before
        ' each check, or the loop would never end.
        While Holi
            CalDate = CalDate.AddDays(1)
            Holi = (CalDate.DayOfWeek() = DayOfWeek.Saturday Or CalDate.DayOfWeek() = DayOfWeek.Sunday)
            Call F오늘기념일(DTOC4(CalDate), Holi)
        End While

        Return STRZERO(CalDate.Day, 2)
    End Function

    '가상시계와 기념일 공휴일에 대한 정보 처리 ############################################################################
    Function F오늘기념일(ByVal p오늘 As String, ByRef is휴일 As Boolean) As String
        ' Joins with spaces the titles of every list entry matching p오늘. Each list is compared
        ' with its own slice of the date text. The ByRef flag is set to True only for matches in
        ' al공휴일 or al공휴일2 and is never set to False, so callers must reset it first.
        Dim i As Integer
        Dim cRes As String = ""

        '공휴일 조회
        i = al공휴일.IndexOf(SUBS(p오늘, 3, 10000000))
        If i > -1 Then
            is휴일 = True
            cRes = cRes & " " & al공휴일제목(i)
        End If
        i = al공휴일2.IndexOf(SUBS(p오늘, 6, 5))
        If i > -1 Then
            is휴일 = True
            cRes = cRes & " " & al공휴일제목2(i)
        End If

        ' This builds or reuses the cache for p오늘's year before the lookup. The index found is
        ' used with al평일제목 because the two lists run in the same order.
        F평일과세_휴일회피처리(CTOD(p오늘).Year)
        i = al평일과세_휴일회피처리.IndexOf(SUBS(p오늘, 6, 5))
        If i > -1 Then
            cRes = cRes & " " & al평일제목(i)
        End If

        i = al평일불규칙.IndexOf(SUBS(p오늘, 3, 10000000))
        If i > -1 Then
            cRes = cRes & " " & al평일불규칙제목(i)
        End If

        Return cRes.Trim()

    End Function

    '기념일 휴일관련 정보 읽기####################################################################################
    Sub F기념일(Optional ByVal is파일다시읽기 As Boolean = False)
        '날자, 제목, 내용###################################################################################
        '공휴일.
        al공휴일 = New ArrayList()
        ' All list pairs are replaced rather than cleared. Repeated calls therefore give the same
        ' contents, except for al사이트, which only grows.
        al공휴일제목 = New ArrayList()
        '평일불규칙
        al평일불규칙 = New ArrayList()
        al평일불규칙제목 = New ArrayList()

        Dim i As Integer
        ' The cached file's name includes DTOC of the virtual clock. When that text changes, no
        ' file exists under the new name, and the next call downloads again.
        Dim cFileName As String = config.XDIR & "KhCalendar\KhOptions.php_" & DTOC(config.x가상시계, True) & ".ini"

        '기념일 가져오기-------------
        Dim sFileInfo As String 'File.Delete로 삭제할 파일 경로를 저장할 변수 

        '파일이 없거나 올해 첫 사용자가 들어오면 파일을 다시 다운로드 한다. 
        If is파일다시읽기 = True OrElse System.IO.File.Exists(cFileName) = False Then
            ' The older cached holiday files in the KhCalendar folder are deleted before the
            ' download. Any failure is swallowed, which leaves only the built-in entries when no file
            ' exists.
            Try
                'XDIR에서 조건에 맞는 파일 리스트를 가져와 삭제한다
                For Each sFileInfo In System.IO.Directory.GetFiles(config.XDIR & "KhCalendar", "KhOptions.php_*.ini")
                    System.IO.File.Delete(sFileInfo)
                Next

                '기념일을 원격 서버에서 다운
                Dim wc As New System.Net.WebClient()
                wc.DownloadFile("http://calendar.example/KhCalendar/KhOptions.php", cFileName)
            Catch ex As Exception

            End Try
        End If

        '기념일 읽기
        If System.IO.File.Exists(cFileName) Then
            Dim strLine As String
            Dim DATA As String() '불규칙

            Try
                ' The file is read with the system default encoding. Any exception, such as a line
                ' that splits into fewer than two fields, stops reading the remaining lines but
                ' keeps the entries already added.
                Using swFile As New System.IO.StreamReader(cFileName, System.Text.Encoding.Default)
                While swFile.Peek() >= 0
                    strLine = swFile.ReadLine()

                    DATA = drSPLIT(strLine, vbTab, 2, 1000) 'vbTab 구분자한개 또는 30개 이상의 공백 구분자, limit 1000개 까짐

                    ' The trimmed length of the first field decides the list. Eight characters go
                    ' to al공휴일. Nine go to al평일불규칙 with the leading character removed. Any other
                    ' line is ignored.
                    If DATA(0).Trim().Length = 8 Then
                        al공휴일.Add(DATA(0))
                        al공휴일제목.Add(DATA(1))
                    ElseIf DATA(0).Trim().Length = 9 Then
                        al평일불규칙.Add(SUBS(DATA(0), 2, 10000000)) '첫번째는 불규칙이라는 뜻
                        al평일불규칙제목.Add(DATA(1))
                    End If

                End While
                End Using
            Catch ex As Exception

            End Try
        End If

        ' Built-in keys are appended after the file's keys. IndexOf returns the first match, so
        ' for a duplicated key such as "2104", only the earlier title is ever reported.
        al공휴일.Add("41015")
        al공휴일제목.Add("임시공휴일")
        '2013년 추석
        al공휴일.Add("91009")
        al공휴일제목.Add("추석연휴 하루전날")
        al공휴일.Add("91082")
        al공휴일제목.Add("추석")
        al공휴일.Add("91083")
        al공휴일제목.Add("추석 연휴")
        al공휴일.Add("91084")
        al공휴일제목.Add("추석 연휴 하루후")

        '2014년
        al공휴일.Add("102135")
        al공휴일제목.Add("어린이날 대체공휴일")
        al공휴일.Add("120133")
        al공휴일제목.Add("임시공휴일")

        '2015년
        al공휴일.Add("2104")
        al공휴일제목.Add("부처님오신날")
        al공휴일.Add("2104")
        al공휴일제목.Add("어린이날 대체공휴일")
        al공휴일.Add("82015")
        al공휴일제목.Add("임시공휴일")
        al공휴일.Add("91002")
        al공휴일제목.Add("추석연휴 하루전날")
        al공휴일.Add("91003")
        al공휴일제목.Add("추석")
        al공휴일.Add("91004")
        al공휴일제목.Add("추석 연휴")
        al공휴일.Add("91005")
        al공휴일제목.Add("추석 연휴 하루후")
        al공휴일.Add("91007")
        al공휴일제목.Add("추석다음날 대체공휴일")
        al공휴일.Add("41001")
        al공휴일제목.Add("임시공휴일 개천절 대체공휴일")

        '2016년
        al공휴일.Add("2009")
        al공휴일제목.Add("설날연휴 하루전날")
        al공휴일.Add("2010")
        al공휴일제목.Add("설날")
        al공휴일.Add("2011")
        al공휴일제목.Add("설날연휴")
        al공휴일.Add("2101")
        al공휴일제목.Add("어린이날")
        al공휴일.Add("2102")
        al공휴일제목.Add("어버이날")
        al공휴일.Add("2515")
        al공휴일제목.Add("부처님오신날")
        al공휴일.Add("81006")
        al공휴일제목.Add("추석연휴 하루전날")
        al공휴일.Add("81007")
        al공휴일제목.Add("추석")
        al공휴일.Add("81008")
        al공휴일제목.Add("추석연휴")

        '2017년
        al공휴일.Add("21027")
        al공휴일제목.Add("임시공휴일")
        al공휴일.Add("21030")
        al공휴일제목.Add("어린이날 대체공휴일")
        al공휴일.Add("21014")
        al공휴일제목.Add("설날연휴 하루전날")
        al공휴일.Add("21015")
        al공휴일제목.Add("설날")

        '-------------------------------------------------------------------------------------------------------
        al공휴일2 = New ArrayList()
        al공휴일제목2 = New ArrayList()
        ' These keys are compared with a slice of the date text rather than the full text, so each
        ' one matches in every year.
        al공휴일2.Add("0101") : al공휴일제목2.Add("새해첫날")
        al공휴일2.Add("0301") : al공휴일제목2.Add("3.1절")
        al공휴일2.Add("0505") : al공휴일제목2.Add("어린이날")
        al공휴일2.Add("0606") : al공휴일제목2.Add("현충일")
        al공휴일2.Add("0815") : al공휴일제목2.Add("광복절")
        al공휴일2.Add("1003") : al공휴일제목2.Add("개천절")
        al공휴일2.Add("1009") : al공휴일제목2.Add("한글날")
        al공휴일2.Add("1225") : al공휴일제목2.Add("성탄절")

        기념일키목록 = New ArrayList()
        기념일제목목록 = New ArrayList()
        ' Two blank pairs follow the filled ones, so 기념일키목록 and 기념일제목목록 keep equal counts.
        기념일키목록.Add("4478") : 기념일제목목록.Add("대통령령 제24480호 근로자의 날")
        기념일키목록.Add("4421") : 기념일제목목록.Add("대통령령 18393호 행정부 대국민 선포식")
        기념일키목록.Add("2005") : 기념일제목목록.Add("어린이날")
        기념일키목록.Add("") : 기념일제목목록.Add("")
        기념일키목록.Add("") : 기념일제목목록.Add("")

        '고무절-불규칙###################################################################################################################################################
        '공휴일 선포 하고 싶을땐.. 평일불규칙.cht의 1번째 부터 99번까지 사용해라 총100건.
        al평일불규칙.Add("5001") : al평일불규칙제목.Add("외국인(고무절)")
        al평일불규칙.Add("5002") : al평일불규칙제목.Add("외국인(예비군의날)")
        al평일불규칙.Add("5003") : al평일불규칙제목.Add("외국인(성지주일)")
        al평일불규칙.Add("5004") : al평일불규칙제목.Add("외국인(성지토요일)")
        al평일불규칙.Add("5005") : al평일불규칙제목.Add("외국인(성지부활일)")
        al평일불규칙.Add("5006") : al평일불규칙제목.Add("외국인(애국자의날-국가방위군)")
        al평일불규칙.Add("5007") : al평일불규칙제목.Add("외국인(임산부의날)")
        al평일불규칙.Add("5008") : al평일불규칙제목.Add("외국인(부활하신예수일)")
        al평일불규칙.Add("5009") : al평일불규칙제목.Add("외국인(모든유럽인의날)")
        al평일불규칙.Add("5010") : al평일불규칙제목.Add("외국인(추억의날)")
        al평일불규칙.Add("5011") : al평일불규칙제목.Add("외국인(순예수의날)")
        al평일불규칙.Add("5012") : al평일불규칙제목.Add("외국인(세인트파트릭데이)")
        al평일불규칙.Add("5013") : al평일불규칙제목.Add("외국인(트리니티선데이)")
        al평일불규칙.Add("5014") : al평일불규칙제목.Add("외국인(보석날Pui로수이)")
        al평일불규칙.Add("5015") : al평일불규칙제목.Add("외국인(메이데이)")
        al평일불규칙.Add("5016") : al평일불규칙제목.Add("외국인(유럽발전을향한날)")
        al평일불규칙.Add("5017") : al평일불규칙제목.Add("외국인(모든영국인의날)")
        al평일불규칙.Add("5018") : al평일불규칙제목.Add("외국인(다문화가족의날)")
        al평일불규칙.Add("5019") : al평일불규칙제목.Add("외국인(브라질문화의날)")
        al평일불규칙.Add("5020") : al평일불규칙제목.Add("외국인(신의날)")
        al평일불규칙.Add("5021") : al평일불규칙제목.Add("외국인(유럽의날)")
        al평일불규칙.Add("5022") : al평일불규칙제목.Add("외국인(독립운동가의날)")
        al평일불규칙.Add("5023") : al평일불규칙제목.Add("외국인(유대인의날)")
        al평일불규칙.Add("5024") : al평일불규칙제목.Add("외국인(브라질문화의날)")
        al평일불규칙.Add("5025") : al평일불규칙제목.Add("외국인(세계어머니의날)")
        al평일불규칙.Add("5026") : al평일불규칙제목.Add("외국인(세계어머니의날)")


        '산업안전보건법에 의히 정해진 평일화 요일넘김########################################################################################################################################
        al평일 = New ArrayList()
        al평일제목 = New ArrayList()
        ' Only entries whose title starts with "1" are shifted off weekends and holidays by
        ' F평일과세_휴일회피처리. All the others are copied into the cache unchanged.
        al평일.Add("2060") : al평일제목.Add("국가안전보고의날")
        al평일.Add("2100") : al평일제목.Add("부처님오신날")
        al평일.Add("2200") : al평일제목.Add("가정의달")
        al평일.Add("2220") : al평일제목.Add("향토예비군창설일")
        al평일.Add("2343") : al평일제목.Add("식목일")
        al평일.Add("2360") : al평일제목.Add("법정보호의날")
        al평일.Add("2408") : al평일제목.Add("5월")
        al평일.Add("2508") : al평일제목.Add("해군창설일")
        al평일.Add("2579") : al평일제목.Add("5.16혁명기념일")
        al평일.Add("2600") : al평일제목.Add("재활용의날")
        al평일.Add("2726") : al평일제목.Add("상공의날")
        al평일.Add("2729") : al평일제목.Add("소방의날")
        al평일.Add("2780") : al평일제목.Add("7.4남북공동성명발표일")
        al평일.Add("2800") : al평일제목.Add("언중기윤리의날")
        al평일.Add("2835") : al평일제목.Add("정보통신의날")
        al평일.Add("2887") : al평일제목.Add("경찰의날")
        al평일.Add("2890") : al평일제목.Add("자원봉사자의날")
        al평일.Add("2979") : al평일제목.Add("공군창설일")
        al평일.Add("2980") : al평일제목.Add("서비스의날")
        al평일.Add("2990") : al평일제목.Add("청소년의날")
        al평일.Add("8025") : al평일제목.Add("참전의날")
        al평일.Add("8030") : al평일제목.Add("국군의날")
        al평일.Add("8080") : al평일제목.Add("독도의날")
        al평일.Add("8170") : al평일제목.Add("꽃의날")
        al평일.Add("8197") : al평일제목.Add("노사민정협의회의날")
        al평일.Add("8199") : al평일제목.Add("체육의날")
        al평일.Add("8250") : al평일제목.Add("법률의날")
        al평일.Add("8298") : al평일제목.Add("어버이날")
        al평일.Add("8350") : al평일제목.Add("2007년 양력설")
        al평일.Add("8370") : al평일제목.Add("결혼기념일")
        al평일.Add("8400") : al평일제목.Add("2007년 음력설날")
        al평일.Add("9300") : al평일제목.Add("추석")
        al평일.Add("9500") : al평일제목.Add("한글날")
        al평일.Add("9573") : al평일제목.Add("목날")
        al평일.Add("9583") : al평일제목.Add("통일의 예배")
        al평일.Add("9746") : al평일제목.Add("과학자의날")
        al평일.Add("9839") : al평일제목.Add("원로의날")
        al평일.Add("10009") : al평일제목.Add("문화의날")
        al평일.Add("10090") : al평일제목.Add("법의날")
        al평일.Add("11021") : al평일제목.Add("성경의날")
        al평일.Add("11095") : al평일제목.Add("소비자의날")
        al평일.Add("11108") : al평일제목.Add("통신주간")
        al평일.Add("11111") : al평일제목.Add("빼빼로데이")
        al평일.Add("11197") : al평일제목.Add("대통령선거일")
        ' The blank pairs keep al평일 and al평일제목 at equal length. The cache built from al평일 inherits
        ' them one-for-one.
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")
        al평일.Add("") : al평일제목.Add("")

        Me.a사이트 = New String(,) {
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""}
        }

        ' GetUpperBound(0) is the last row index, so every row's first column is appended in
        ' order.
        For i = 0 To a사이트.GetUpperBound(0)
            al사이트.Add(a사이트(i, 0))
        Next
    End Sub

    '요일넘김처리##################################################################################################
    Function F휴일넘김처리(ByVal d휴일회피일자 As Date, Optional ByVal is익일처리 As Boolean = True) As Date
        ' Forward mode steps a holiday by one day, Saturday by two and Sunday by one, until a
        ' weekday matches no holiday. For example, Saturday moves to Monday, and if Monday's key
        ' is in al공휴일2, it moves again to Tuesday. al공휴일 is compared with full DTOC text, and
        ' al공휴일2 with a slice of it.
        If is익일처리 Then
            Do While True
                If al공휴일.IndexOf(DTOC(d휴일회피일자)) > -1 Then '공휴일
                    d휴일회피일자 = d휴일회피일자.AddDays(1)
                ElseIf al공휴일2.IndexOf(SUBS(DTOC(d휴일회피일자), 4, 10000000)) > -1 Then '공휴일
                    d휴일회피일자 = d휴일회피일자.AddDays(1)
                ElseIf d휴일회피일자.DayOfWeek = System.DayOfWeek.Saturday Then '주말
                    d휴일회피일자 = d휴일회피일자.AddDays(2)
                ElseIf d휴일회피일자.DayOfWeek = System.DayOfWeek.Sunday Then
                    d휴일회피일자 = d휴일회피일자.AddDays(1)
                Else
                    Exit Do
                End If
            Loop
        Else
            ' Backward mode moves a holiday back by one day, Saturday back by one and Sunday back
            ' by two, so both weekend days land on Friday. The loop repeats until a non-holiday
            ' weekday is reached.
            Do While True
                If al공휴일.IndexOf(DTOC(d휴일회피일자)) > -1 Then '공휴일
                    d휴일회피일자 = d휴일회피일자.AddDays(-1)
                ElseIf al공휴일2.IndexOf(SUBS(DTOC(d휴일회피일자), 4, 10000000)) > -1 Then '공휴일
                    d휴일회피일자 = d휴일회피일자.AddDays(-1)
                ElseIf d휴일회피일자.DayOfWeek = System.DayOfWeek.Saturday Then '주말
                    d휴일회피일자 = d휴일회피일자.AddDays(-1)
                ElseIf d휴일회피일자.DayOfWeek = System.DayOfWeek.Sunday Then
                    d휴일회피일자 = d휴일회피일자.AddDays(-2)
                Else
                    Exit Do
                End If
            Loop
        End If
        Return d휴일회피일자
    End Function

    '해당년열의 평일과세의 휴일 회피############################################################################################
    Sub F평일과세_휴일회피처리(ByVal YEAR As Integer)
        ' The list is rebuilt only when the requested year differs from the cached one. Calls for
        ' the same year reuse the earlier result.
        If Me.year평일과세_휴일회피처리 = YEAR Then
            Return
        End If

        al평일과세_휴일회피처리 = New ArrayList()
        Dim 평일과세07휴일회피일자 As Date
        Dim ii As Integer
        For ii = 0 To al평일.Count - 1
            If drLEFT(al평일제목(ii), 1) = "1" Then
                평일과세07휴일회피일자 = CTOD(YEAR & "" & al평일(ii))
                평일과세07휴일회피일자 = F휴일넘김처리(평일과세07휴일회피일자)
                ' A slice of DTOC of the shifted date is stored, while unshifted entries keep
                ' their raw al평일 key.
                al평일과세_휴일회피처리.Add(SUBS(DTOC(평일과세07휴일회피일자), 4, 5))
            Else
                al평일과세_휴일회피처리.Add(al평일(ii))
            End If
        Next
        ' The year is recorded only after the loop finishes. An exception part way through
        ' therefore leaves the old year, and the next call rebuilds the list.
        Me.year평일과세_휴일회피처리 = YEAR
    End Sub
End Class
