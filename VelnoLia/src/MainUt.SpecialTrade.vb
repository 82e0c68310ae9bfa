Imports VelnoLia.util
Imports System.Data.OleDb

Partial Module MainUt

    ''' <summary>
    ''' Decides the special-business code cfgFWORK at start-up, either from a cached token written
    ''' by an earlier server check or from the vendor server's settings table. It ends by setting
    ''' x특수업종검사 and running F코사마트초기화 when F특수업종 grants 55.
    ''' </summary>
    Public Sub F특수업종초기화()

        ' With no host and no special business configured there is nothing to check or fetch, so
        ' every setting stays as it is.
        If config.cfgFWORK <= 1 AndAlso config.is호스트OK = False Then Exit Sub

        If config.is호스트OK = False Then

            ' The token holds a ten-character date part, then the three-character business code
            ' from position 11, then the first three characters of svCOMPNO from position 14, the
            ' same layout that is built after a successful server check.
            config.svFWORKLIMIT = FEncry.F디코드(cfgRead("FWORKLIMIT", "", ""))

            ' The token counts only if it was made for this business code and this company and its
            ' date part is still later than today's DTOC4 text. The comparison is on strings, so
            ' both sides must share the DTOC4 format.
            If SUBS(config.svFWORKLIMIT, 11, 3) = drSTR(config.cfgFWORK, 3) And SUBS(config.svFWORKLIMIT, 14, 3) = drLEFT(config.svCOMPNO, 3) And drLEFT(config.svFWORKLIMIT, 10) > DTOC4(config.x서버시계, False) Then
                config.x특수업종검사 = True
                If F특수업종(55) Then Call F코사마트초기화()
                Exit Sub
            End If
        Else
        End If

        ' Cleared first so that a failed or empty server answer leaves no stale expiry date.
        config.x특수업종마감일 = ""

        Try

            Dim 홈PWD, 홈만료일 As String

            Dim dt As DataTable

            Dim i As Integer

            dt = UtilWebService.QryHome("HOME_GET14" & STRT(config.svCOMPANY, "DR_S_LOGIN", "") & ",S_COMPNO=" & STRT(config.svCOMPNO, "DR_S_LOGIN", "") & "", True)

            ' The feature ids are reset so values from an earlier run never survive when the
            ' server has no matching row.
            config.cfgFWORK_ShopLinker = 0
            config.cfgFWORK_새틀뱅크 = 0
            config.cfgFWORK_알디스 = 0
            config.cfgFWORK_이미지서버 = 0
            config.cfgFWORK_이미지서버_패스워드 = ""

            With dt

                .DefaultView.RowFilter = Nothing

                ' Rows run by ST_FWORK ascending and ST_WEBID descending, and only the first
                ' positive UF_RDS is kept, so that row decides cfgFWORK_알디스 even when later rows
                ' carry other values.
                .DefaultView.Sort = "ST_FWORK,ST_WEBID Desc"

                For i = 0 To .DefaultView.Count - 1

                    With .DefaultView(i)

                        If config.cfgFWORK_알디스 = 0 Then
                            If NullToNum(.Item("UF_RDS")) > 0 Then
                                config.cfgFWORK_알디스 = NullToNum(.Item("UF_RDS"))
                            End If
                        End If

                    End With

                Next

                ' Codes 1 and below, 3 and 4 stop after the 알디스 value; exiting here also skips
                ' setting x특수업종검사 at the end of the method.
                If config.cfgFWORK <= 1 Or config.cfgFWORK = 3 Or config.cfgFWORK = 4 Then Exit Sub

                ' Among active rows of code 6, the lowest positive ST_WEBID with a non-blank
                ' S_REMARK becomes the image server id, and its trimmed remark becomes the
                ' password; Exit For keeps later rows from overwriting them.
                .DefaultView.RowFilter = "ST_FWORK=6 AND ST_USETAG='1'"

                .DefaultView.Sort = "ST_WEBID"

                For i = 0 To .DefaultView.Count - 1

                    With .DefaultView(i)

                        If NullToNum(.Item("ST_WEBID")) > 0 Then
                            If NullToStr(.Item("S_REMARK")).TrimEnd <> "" Then

                                config.cfgFWORK_이미지서버 = NullToNum(.Item("ST_WEBID"))
                                config.cfgFWORK_이미지서버_패스워드 = NullToStr(.Item("S_REMARK")).TrimEnd

                                Exit For

                            End If
                        End If

                    End With

                Next

                ' Only rows of the current business code remain, both for the ShopLinker id and
                ' for the licence fields below.
                .DefaultView.RowFilter = "S_FWORK=" & config.cfgFWORK

                .DefaultView.Sort = "S_USETAG"


                For i = 0 To .DefaultView.Count - 1

                    With .DefaultView(i)

                        ' The first non-blank ST_WEBID in S_USETAG order is taken only while the
                        ' value is still at its reset state.
                        If config.cfgFWORK_ShopLinker = Nothing Then

                            If NullToStr(.Item("ST_WEBID")).TrimEnd <> "" Then

                                config.cfgFWORK_ShopLinker = NullToStr(.Item("ST_WEBID")).TrimEnd

                            End If

                        End If

                    End With

                Next

                ' With no row for this business code, the Else shows the company and its number,
                ' and control then reaches the line that forces cfgFWORK to 1.
                If .DefaultView.Count > 0 Then

                    config.xWEBID = NullToStr(.Rows(0).Item("S_LOGIN"))
                    홈PWD = NullToStr(.Rows(0).Item("S_PASS"))
                    홈만료일 = NullToStr(.Rows(0).Item("S_IPADDR"))

                    ' The expiry text is later compared as a string with DTOC4 output, so it must
                    ' share that format.
                    config.x특수업종마감일 = 홈만료일

                    config.cfgFWORK_새틀뱅크 = NullToNum(.Rows(0).Item("S_UCOUNT"))

                    Dim bSkip As Boolean = False

                    ' Cloud users skip every expiry check and prompt but still get a fresh token
                    ' below.
                    If config.x클라우드사용자 Then

                    Else

                        ' Once expired, a weekday run drops the shop to code 1, while a Saturday
                        ' or Sunday run keeps its code.
                        If 홈만료일 < DTOC4(config.x서버시계, False) Then

                            If config.x서버시계.DayOfWeek = DayOfWeek.Sunday OrElse config.x서버시계.DayOfWeek = DayOfWeek.Saturday Then
                            Else
                                config.cfgFWORK = 1 '특수업종 금지
                            End If

                            ' More than 30 days past expiry, code 1 is saved through cfg and both
                            ' svRemove calls run. The method then exits before a new token is
                            ' written and before x특수업종검사 is set.
                            If 홈만료일 < DTOC4(config.x서버시계.AddDays(-30), False) Then '30일 방문 실패시 자료청소
                                config.cfgFWORK = 1

                                Call cfg("FWORK", CStr(1))
                                Call Initial.svRemove("", False)
                                Call Initial.svRemove("", True)
                                Exit Sub
                            Else
                                ' Between expiry and 30 days past it, the user is asked at each
                                ' start. Example: expiry on a Monday, check on the following
                                ' Friday: it is a weekday, so cfgFWORK becomes 1, and it is under
                                ' 30 days, so the prompt shows.
                                If MsgBox("특수업종 관리기능 경과 - 방문 후 특수업종전환 해주세요~" & _
                                    vbNewLine & "특수업종 관리기능 사용 지속 여부 확인 바랍니다.", MsgBoxStyle.YesNo, "-") = MsgBoxResult.Yes Then bSkip = True
                            End If
                        Else
                            ' When the expiry is not yet reached but falls within ten days, the
                            ' same kind of prompt appears.
                            If 홈만료일 < DTOC4(config.x서버시계.AddDays(10), False) Then
                                If MsgBox("특수업종 관리기능 만료 및 경과일:" & 홈만료일 & vbNewLine & "특수업종 관리기능 사용 지속 여부 확인 바랍니다.", MsgBoxStyle.YesNo, "-") = MsgBoxResult.Yes Then bSkip = True
                            End If
                        End If
                    End If

                    ' bSkip skips nothing here; a Yes answer only decides whether F메신저처리 sends the
                    ' note to config.xID.
                    If bSkip Then

                        Dim s As String

                        s = "특수업종ID=" & F특수업종명() & vbNewLine & _
                        "마감일=" & 홈PWD & vbNewLine & _
                        "업체명=" & 홈만료일 & vbNewLine & _
                        "사업자번호=" & config.svCOMPNO & vbNewLine & _
                        "사용자=" & config.MAINWORK & config.xUSERS

                        Call F메신저처리(s, config.xID, "특수업종 암호키만료", "", "", "", False, True, False, -1, False, "", "", "")

                    End If

                    ' The new token's date is three days after the server clock, so the cached
                    ' path can pass without the server for that span.
                    config.svFWORKLIMIT = FEncry.F인코드(DTOC4(config.x서버시계.AddDays(3), False) & drSTR(config.cfgFWORK, 3) & drLEFT(config.svCOMPNO, 3))

                    Call Initial.svWrite("FWORKLIMIT", config.svFWORKLIMIT, False, "")

                    ' Leaving the Try here bypasses the forced drop to code 1 that follows the
                    ' With block.
                    Exit Try

                Else


                    MsgBox("회사명=" & config.svCOMPANY & " 선물 세트 업체 사업자번호=" & config.svCOMPNO, MsgBoxStyle.Critical, "회사ID=" & config.xID & " 업종=" & config.cfgFWORK)
                End If

            End With

            ' Reached only when no row matched the business code.
            config.cfgFWORK = 1

        Catch ex As Exception

            ' Any exception from the query or the row reads downgrades to code 1 instead of
            ' stopping start-up.
            config.cfgFWORK = 1

        End Try

        config.x특수업종검사 = True

        If F특수업종(55) Then Call F코사마트초기화()

        ' Code 38 renames item category 5 in a품목구분 for this session.
        If config.cfgFWORK = 38 Then
            config.a품목구분(5) = "화환"
        End If

    End Sub

    ''' <summary>
    ''' Builds the set of codes the current cfgFWORK grants and reports whether p체크업종 is among them;
    ''' a code below 2 grants nothing and also zeroes xVIP. With no match the function ends without
    ''' Return and yields False. Example: cfgFWORK 13 gives 2, 5, 13, 6, 46, 54, 9, then 24 and 49
    ''' because 5 is present, so F특수업종(6) is True and F특수업종(55) is False.
    ''' </summary>
    Public Function F특수업종(p체크업종 As Integer) As Boolean

        Dim aUp As ArrayList = New ArrayList

        If config.cfgFWORK < 2 Then
            config.xVIP = 0
            Return False
        Else

            aUp.Add(2)

            Select Case config.cfgFWORK
                ' Codes in this list grant 5, which VIPnew유료 tests.
                Case 6, 7, 8, 9, 11, 12, 13, 14, 15, 17, 21, 26, 30, 38, 39, 41, 44, 46, 49, 50, 52, 53, 54, 55, 56, 57, 58, 59
                    aUp.Add(5)

                Case Else
            End Select

            Select Case config.cfgFWORK
                Case 6
                    aUp.Add(6)
                    aUp.Add(44)
                    aUp.Add(46)
                    aUp.Add(47)
                    aUp.Add(49)
                    aUp.Add(54)
                    aUp.Add(58)

                Case 9
                    aUp.Add(9)
                    '//추가 09/26
                    aUp.Add(7)
                    aUp.Add(59)

                Case 11
                    aUp.Add(11)
                    aUp.Add(54)

                Case 12
                    aUp.Add(12)
                    aUp.Add(54)

                Case 13
                    aUp.Add(13)
                    aUp.Add(6)
                    aUp.Add(46)
                    aUp.Add(54)
                    aUp.Add(9)

                Case 14
                    aUp.Add(14)
                    aUp.Add(9)
                    aUp.Add(54)

                Case 44
                    aUp.Add(44)
                    aUp.Add(46)
                    aUp.Add(47)
                    aUp.Add(49)
                    aUp.Add(54)

                Case 24, 29
                    aUp.Add(24)
                    aUp.Add(29)

                Case 46
                    aUp.Add(46)
                    aUp.Add(49)

                Case 53
                    aUp.Add(53)
                    aUp.Add(49)

                Case 55
                    aUp.Add(55)
                    aUp.Add(44)
                    aUp.Add(47)
                    aUp.Add(49)
                    aUp.Add(54)

                Case 59
                    aUp.Add(59)
                    aUp.Add(7)

                ' A code without its own Case grants only itself, besides 2 and possibly 5.
                Case Else
                    aUp.Add(config.cfgFWORK)

            End Select

            ' Checked after both Select blocks, so every code listed for 5 also grants 24 and 49.
            If aUp.IndexOf(5) > -1 Then

                aUp.Add(24)
                aUp.Add(49)

            End If

            If aUp.IndexOf(p체크업종) > -1 Then Return True

        End If

    End Function

    ''' <summary>
    ''' True for Saturdays, Sundays and dates in CSchedule's holiday lists; with no host, or with
    ''' svTM_SERVER 2, it returns False even on weekends. An empty argument checks the server clock,
    ''' and any other text is parsed with CTOD.
    ''' </summary>
    Public Function is공휴일(Optional ByVal check일자 As String = "") As Boolean

        Dim aid As CSchedule

        Dim chk As Date

        If config.is호스트OK = False Or config.svTM_SERVER = 2 Then Return False

        If check일자 <> "" Then '//전달된 일자
            chk = CTOD(check일자)
        Else
            chk = config.x서버시계
        End If

        If chk.DayOfWeek = DayOfWeek.Saturday Or chk.DayOfWeek = DayOfWeek.Sunday Then Return True

        aid = New CSchedule

        Call aid.F기념일(False)

        ' al공휴일2 is searched with a five-character slice from position 4 of the DTOC text and
        ' al공휴일 with the full DTOC text, so the entries of each list must match those exact forms.
        If aid.al공휴일2.IndexOf(util.SUBS(util.DTOC(chk, False, 0), 4, 5)) > -1 Or aid.al공휴일.IndexOf(util.DTOC(chk, False, 0)) > -1 Then Return True

        Return False

    End Function

    ''' <summary>
    ''' A VIP level under 2, or business code 3 or 4, refuses the feature and may tell the user.
    ''' Because F특수업종 sets xVIP to 0 for codes below 2, calling it first makes this return False for
    ''' those shops.
    ''' </summary>
    Public Function VIP유료(Optional ByVal is안내 As Boolean = False) _
As Boolean
        '//유료사용자 체크
        If config.xVIP < 2 Or Array.IndexOf(New Integer() {3, 4}, config.cfgFWORK) > -1 Then
            '//제외조건 임시

            If is안내 Then MsgBox("All in One DR-Cube 등록 사용자만 활성화 가능한 기능입니다. - 영업사원에게 문의.")

            Return False
        Else
            Return True
        End If


    End Function


    ''' <summary>
    ''' Grants the feature exactly when F특수업종 gives code 5, so it follows that code list rather than
    ''' xVIP.
    ''' </summary>
    Public Function VIPnew유료(Optional ByVal is안내 As Boolean = False) As Boolean

        '//유료사용자 체크
        If F특수업종(5) = False Then

            If is안내 Then MsgBox("All in One DR-Cube 사용자만 활성화 가능한 기능입니다. - 영업사원에게 문의.")

            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' True when MAINWORK is "4" or "5", and also "N" unless is클라이언트포함 is False; with no match the
    ''' function ends without Return and yields False.
    ''' </summary>
    Public Function F랜용(Optional ByVal is클라이언트포함 As Boolean = True) As Boolean

        Dim 처리 As String()

        If is클라이언트포함 Then
            처리 = New String() {"N", "4", "5"}

            If Array.IndexOf(처리, config.MAINWORK) > -1 Then Return True
        Else
            처리 = New String() {"4", "5"}

            If Array.IndexOf(처리, config.MAINWORK) > -1 Then Return True
        End If
    End Function

    ''' <summary>
    ''' Ensures the mandatory and deposit item ids exist in SUB_SET, then copies their S_GROUP codes
    ''' into config arrays. The query names indexes 0 to 3 of x코사마트필수품목 and 0 to 1 of x코사마트보증금품목, so
    ''' those arrays need at least those lengths.
    ''' </summary>
    Public Sub F코사마트초기화()

        Dim oDb As New OleDbConnection(config.ConnStr)

        oDb.Open()

        Try


        Dim dt As DataTable

        Dim i As Integer

        Dim da As OleDbDataAdapter

        Dim sSql As String


        Dim sSql2 As String

        Dim cmd As OleDbCommand

        Dim isNEW As Boolean

        sSql = "SELECT * FROM SUB_SET WHERE S_FWORK=40 AND SI_ID IN ('" & config.x코사마트필수품목(0) & "','" & config.x코사마트필수품목(1) & "','" & config.x코사마트필수품목(2) & "','" & config.x코사마트필수품목(3) & "','" & config.x코사마트보증금품목(0) & "','" & config.x코사마트보증금품목(1) & "')"

        da = New OleDbDataAdapter(sSql, oDb)

        dt = New DataTable

        ' Only rows with S_FWORK 40 and one of the six listed SI_IDs are loaded, and every lookup
        ' below searches just these rows.
        da.Fill(dt)

        isNEW = False

        With dt

            Dim list코드 As ArrayList
            list코드 = New ArrayList

            For i = 0 To config.x코사마트필수품목.Length - 1

                list코드.Add(config.x코사마트필수품목(i))

            Next

            For i = 0 To config.x코사마트보증금품목.Length - 1

                list코드.Add(config.x코사마트보증금품목(i))

            Next

            ' Each mandatory id with no loaded row gets an insert, and isNEW records that the
            ' table must be reloaded.
            For i = 0 To config.x코사마트필수품목.Length - 1

                .DefaultView.RowFilter = "SI_ID='" & config.x코사마트필수품목(i) & "'"

                If .DefaultView.Count = 0 Then

                    sSql2 = ""

                    cmd = oDb.CreateCommand

                    cmd.CommandTimeout = 1000

                    With cmd

                        .CommandText = "INSERT INTO SUB_SET (S_FWORK,SI_ID,S_REMARK,S_CREAT) VALUES (" & 99 & ",'" & config.x코사마트필수품목(i) & "','" & sSql2 & "','" & DTOC4(config.x가상시계, False) & "')"

                        .ExecuteNonQuery()

                    End With

                    isNEW = True

                End If

            Next

            For i = 0 To config.x코사마트보증금품목.Length - 1

                .DefaultView.RowFilter = "SI_ID='" & config.x코사마트보증금품목(i) & "'"

                If .DefaultView.Count = 0 Then

                    sSql2 = ""

                    cmd = oDb.CreateCommand

                    cmd.CommandTimeout = 1000

                    With cmd

                        .CommandText = "INSERT INTO SUB_SET (S_FWORK,SI_ID,S_REMARK,S_CREAT) VALUES (" & 99 & ",'" & config.x코사마트보증금품목(i) & "','" & sSql2 & "','" & DTOC4(config.x가상시계, False) & "')"

                        .ExecuteNonQuery()

                    End With

                    isNEW = True

                End If

            Next


        End With

        ' Refilling with the same adapter reruns the original SELECT into a fresh table.
        If isNEW Then

            dt = New DataTable

            da.Fill(dt)

        End If

        With dt

            ' An id in this list is found only if it is one of the six SI_IDs loaded, since the
            ' filter runs over this table alone.
            For i = 0 To config.x코사마트예비부가세0처리품목.Length - 1

                .DefaultView.RowFilter = "SI_ID='" & config.x코사마트예비부가세0처리품목(i) & "'"

                If .DefaultView.Count > 0 Then

                    With .DefaultView(0)

                        ' AADD appends the S_GROUP of the first matching row, and ids without a
                        ' row add nothing, so the code arrays can be shorter than the id arrays.
                        AADD(config.x코사마트예비부가세0처리품목CODE, .Item("S_GROUP"))

                    End With

                End If

            Next

            For i = 0 To config.x코사마트필수품목.Length - 1

                .DefaultView.RowFilter = "SI_ID='" & config.x코사마트필수품목(i) & "'"

                If .DefaultView.Count > 0 Then

                    With .DefaultView(0)

                        AADD(config.x코사마트필수품목코드, .Item("S_GROUP"))

                    End With

                End If

            Next

            For i = 0 To config.x코사마트보증금품목.Length - 1

                .DefaultView.RowFilter = "SI_ID='" & config.x코사마트보증금품목(i) & "'"

                If .DefaultView.Count > 0 Then

                    With .DefaultView(0)

                        AADD(config.x코사마트보증금품목코드, .Item("S_GROUP"))

                    End With

                End If

            Next

            ' Clearing the filter lets the last loop see every loaded row.
            .DefaultView.RowFilter = Nothing

            Dim dr As DataRow

            For i = 0 To .Rows.Count - 1

                dr = .Rows(i)

                With dr

                    ' An S_GROUP is added only when it is not already present, so a group shared
                    ' by several rows appears once.
                    If Array.IndexOf(config.x특수목적품목코드, dr.Item("S_GROUP")) = -1 Then

                        AADD(config.x특수목적품목코드, dr.Item("S_GROUP"))

                    End If

                End With

            Next

        End With

        Finally
            oDb.Close()
        End Try

    End Sub

End Module
