Partial Module MainUt

    ''' <summary>
    ''' Appends access filters to the WHERE fragment and returns it, joining with AND only when text
    ''' is already present. For example, WORK "거래처검색", an empty cWhere and branch 3 give " BRANCH =
    ''' 3 ".
    ''' </summary>
    Public Function SQL거래처검색_권한제한(ByVal WORK As String, ByVal cWhere As String) As String
        '지점고정이 존재하는 경우는 상위지점, 하부지점만 거래처 조회되게 한다
        If (WORK = "거래처검색" Or WORK = "일괄지급영수") And config.x지점고정 <> 0 Then
            If WORK = "거래처검색" Then
                If cWhere = "" Then
                    cWhere = " BRANCH = " & config.x지점고정 & " "
                Else
                    cWhere = cWhere & " AND BRANCH = " & config.x지점고정 & " "
                End If
            Else
                ' The batch-payment case filters on GONGUB rather than BRANCH and always prefixes
                ' AND.
                cWhere = cWhere & " AND  GONGUB = " & config.x지점고정 & " "
            End If

        End If
        If WORK = "거래처선택리스트" Then
            ' The employee restriction applies only when the 사원 GROUPNO setting is 0.
            If config.x사원고정 <> 0 And cfg숫자("사원", "GROUPNO", "") = 0 Then
                If cWhere = "" Then
                    cWhere = " USEBRANCH = " & config.x사원고정 & " "
                Else
                    cWhere = cWhere & " AND USEBRANCH = " & config.x사원고정 & " "
                End If
            End If

            ' Without permission 41, customers whose 주민번호 contains a hyphen are excluded.
            If config.ChkPass("거래처조회01", 41, "") = False Then
                If cWhere <> "" Then cWhere = cWhere & " AND "
                cWhere = cWhere & " (주민번호 NOT LIKE '%-%' " &
                    " AND 주민번호 NOT LIKE '%-%') "
            End If
            ' Permission 42 governs the same rule on ACC_NO1.
            If config.ChkPass("거래처조회02", 42, "") = False Then
                If cWhere <> "" Then cWhere = cWhere & " AND "
                cWhere = cWhere & " ACC_NO1 NOT LIKE '%-%'  "      '화면에표시되는 주민번호
            End If
            '20130310
            Dim strACCESS As String = cfgRead("ACCESS", "", "").Trim
            ' The connection-branch customer limit applies only when an ACCESS setting exists and
            ' permission 43 is not granted.
            If strACCESS.Length > 0 Then
                If config.ChkPass("접속지점별거래처조회모드", 43, "") = False Then
                    Dim ii As Integer
                    Dim arrACCESS As ArrayList
                    Dim sLIST As String = ""
                    arrACCESS = New ArrayList
                    arrACCESS = F거래처자유범위(strACCESS, "")
                    If arrACCESS.Count > 0 Then
                        For ii = 0 To arrACCESS.Count - 1
                            sLIST &= arrACCESS(ii) & ","
                        Next ii
                        ' Drops the trailing comma, so codes 5 and 9 become " CUST IN (5,9)". An
                        ' empty list adds no clause.
                        sLIST = SUBS(sLIST, 1, sLIST.Length - 1)
                        If cWhere <> "" Then cWhere = cWhere & " AND "
                        cWhere = cWhere & " CUST IN (" & sLIST & ")"
                    End If
                End If
            End If
        End If
        '
        If WORK = "직원별월마감" And (config.x사원고정 > 0 And cfg숫자("사원", "DEFAULTUSEBRANCH", "") = 0) Then
            If cWhere = "" Then
                cWhere = " USEBRANCH = " & config.x사원고정
            Else
                cWhere = cWhere & " AND USEBRANCH = " & config.x사원고정
            End If
        End If
        Return cWhere
    End Function

    '2018-07-15
    Public Function PART_TITLE() As String
        If config.cfgFPART.Trim = "" Or config.cfgFPART = "" Then
            Return "전체대분류"
        ElseIf config.cfgFPART = "대분류" Then
            Return "대분류"
        End If
        Return "대분류[" & config.cfgFPART & "]"
    End Function


    '2018-04-12
    Public Function PART_FOUND(ByVal itemcode As Integer, Optional ByVal partcode As Integer = -1) As Boolean
        ' A blank or 대분류 mode means no restriction, so every item passes.
        If config.cfgFPART.Trim = "" Or config.cfgFPART = "대분류" Then Return True
        Dim ii As Integer
        ' 품목 mode checks only the temporary selection array and returns from inside this branch.
        ' The later range loops run only in the other modes.
        If config.cfgFPART = "품목" Then
            If partcode = -1 Then partcode = CInt(ItemRead("5", itemcode, False, False))
            For ii = 1 To config.max임시선택
                If config.PARTARR임시선택(ii) > 0 AndAlso config.PARTARR임시선택(ii) = partcode Then
                    Return True
                End If
            Next ii
            Return False
        Else
            If partcode = -1 Then partcode = CInt(ItemRead("10", itemcode, False, False))
            ' PARTARR holds category codes in slots 1-50 and 151-200, and item codes in slots
            ' 51-150 and 201-500. Each range is compared against the matching code, and zero slots
            ' are ignored.
            For ii = 1 To 50
                If config.PARTARR(ii) > 0 AndAlso config.PARTARR(ii) = partcode Then Return True
            Next ii
        End If
        For ii = 51 To 150
            If config.PARTARR(ii) > 0 AndAlso config.PARTARR(ii) = itemcode Then Return True
        Next ii
        For ii = 151 To 200
            If config.PARTARR(ii) > 0 AndAlso config.PARTARR(ii) = partcode Then Return True
        Next ii
        For ii = 201 To 500
            If config.PARTARR(ii) > 0 AndAlso config.PARTARR(ii) = itemcode Then Return True
        Next ii
        Return False
    End Function

    '2018-07-15
    Public Sub PART아이디별LOAD(ByRef SQL대분류 As String, ByRef SQL품목 As String)
        SQL대분류 = ""
        SQL품목 = ""

        If VIPnew유료(False) = False Then Exit Sub

        Dim s = cfgRead("PART아이디", "", "").Trim
        If s.Length = 0 Then Exit Sub

        '20130428
        Dim PARTS As Integer() = New Integer(300) {}

        '일단변수초기화
        Dim nn, pp As Integer
        Dim noPART As Boolean = True
        Dim s1, s2 As String 'P1234:대분류,P1000:품목
        s1 = "" : s2 = ""
        '-----
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        conn.Open()
        Dim cmd1 As System.Data.OleDb.OleDbCommand = conn.CreateCommand
        cmd1.CommandTimeout = 1000
        cmd1.CommandText = "SELECT * FROM 설정_파트 WHERE ID = ?"       'P1234
        cmd1.Parameters.AddWithValue("@ID", s)
        Dim drP As OleDb.OleDbDataReader = cmd1.ExecuteReader()
        ' If no row matches, noPART stays True and the stored ID and mode are cleared below.
        If drP.Read() Then
            ' The stored setting is overwritten with the row's ID.
            cfg("PART아이디", drP("ID"))
            config.cfgFPART = drP("PNAME")

            For nn = 1 To 50
                config.PARTARR(nn) = NullToNum(drP("PARTARR" & PSTR(nn)))
                If config.PARTARR(nn) > 0 Then noPART = False : s1 = s1 & config.PARTARR(nn) & ","
            Next nn
            For nn = 151 To 200
                config.PARTARR(nn) = NullToNum(drP("PARTARR" & PSTR(nn)))
                If config.PARTARR(nn) > 0 Then noPART = False : s1 = s1 & config.PARTARR(nn) & ","
            Next nn
            ' Trims the trailing comma from the category list.
            If drAT(",", s1, False) > 0 Then s1 = drLEFT(s1, s1.Length - 1)
            If s1.Length > 0 Then SQL대분류 = "(C.PARTCODE IN (" & s1 & "))"

            For nn = 51 To 150
                config.PARTARR(nn) = NullToNum(drP("PARTARR" & PSTR(nn)))
                If config.PARTARR(nn) > 0 Then noPART = False : s2 = s2 & config.PARTARR(nn) & ","
            Next nn
            ' PARTSTR holds up to 300 comma-separated item codes with P prefixes removed. They
            ' fill slots 201-500 in order.
            Dim sPART As String = STRT(NullToStr(drP("PARTSTR")), "P", "")
            Dim t() As String = drSPLIT(sPART, ",", 300, 1000)
            For nn = 0 To 299
                config.PARTARR(201 + nn) = CInt(drVAL(t(nn), True))
                If config.PARTARR(201 + nn) > 0 Then noPART = False : s2 = s2 & config.PARTARR(201 + nn) & ","
            Next

            If drAT(",", s2, False) > 0 Then s2 = drLEFT(s2, s2.Length - 1)
            If s2.Length > 0 Then SQL품목 = "(B.ITEMCODE IN (" & s2 & "))"
        End If
        ' A set with no positive code is treated as no restriction and is cleared from settings.
        If noPART = True Then   '파트설정이 하나도 없으면
            cfg("PART아이디", "")
            config.cfgFPART = ""
        End If
        drP.Close()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Despite its name, noPART becomes True when any positive entry exists. If none is found, the
    ''' mode falls back to 대분류 and is persisted. The function always returns True.
    ''' </summary>
    Public Function PARTcheck() As Boolean
        If config.cfgFPART = "" Or config.cfgFPART = "대분류" Then Return True
        Dim noPART As Boolean = False
        Dim ii As Integer
        If config.cfgFPART = "품목" Then
            For ii = 1 To config.max임시선택
                ' GoTo leaves the selection loop at the first positive entry.
                If config.PARTARR임시선택(ii) > 0 Then noPART = True : GoTo EE
            Next
        Else
            For ii = 1 To 50
                ' Exit For leaves only the current range loop, so the remaining ranges are still
                ' scanned.
                If config.PARTARR(ii) > 0 Then noPART = True : Exit For
            Next
            For ii = 51 To 150
                If config.PARTARR(ii) > 0 Then noPART = True : Exit For
            Next
            For ii = 151 To 200
                If config.PARTARR(ii) > 0 Then noPART = True : Exit For
            Next
            For ii = 201 To 500
                If config.PARTARR(ii) > 0 Then noPART = True : Exit For
            Next
        End If
EE:
        If noPART = False Then
            config.cfgFPART = "대분류"
            cfg("PART_NO", "대분류")    '혹시몰라서...
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reuses an open PARTEDIT form when one exists. Modal use shows it as a dialog. Otherwise it
    ''' becomes an MDI child only when the 거래처 GROUPNO setting is 0.
    ''' </summary>
    Public Sub PARTSEL(Optional ByVal is모달 As Boolean = False)
        Dim frm As Form = F폼존재("PARTEDIT", "")
        If frm Is Nothing Then
            frm = New PARTEDIT
        End If
        If is모달 Then
            frm.WindowState = FormWindowState.Normal
            frm.MinimizeBox = False
            frm.ShowDialog()
        Else
            If cfg숫자("거래처", "GROUPNO", "") = 0 Then frm.MdiParent = config.n메인폼
            frm.WindowState = FormWindowState.Normal
            frm.Show()
            frm.Focus()
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, logs the action, broadcasts commands that reset ACCOUNTING to 0 in both
    ''' receive-command tables, then calls SIGN.
    ''' </summary>
    Public Sub Hot쫑()
        Dim I As Integer
        If MsgBox("긴급조치를 시행하시겠습니까?", MsgBoxStyle.YesNo, "긴급조치") = MsgBoxResult.Yes Then
            Dim conn As System.Data.OleDb.OleDbConnection
            conn = New System.Data.OleDb.OleDbConnection(config.ConnStr)
            conn.Open() : F작업로그기록(conn, "", "긴급조치@", False, "", 0, "MAIN") : conn.Close()
            Make전체명령하달("BDCMDRECV", "UPDATE BDCMDRECV SET ACCOUNTING = 0")
            Make전체명령하달("BDCMDRECV_SALES", "UPDATE BDCMDRECV_SALES SET ACCOUNTING = 0")
            SIGN("시작등록", 10, "긴급조치", True, False, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds the customer's latest ledger entry before the given date and JUNNO. It searches yearly
    ''' tables from the current clock year back to svSTARTYEAR, stopping at the first year with a
    ''' hit. The result is "date JUNNO kind " or the sentinel; it returns an empty string for
    ''' customer 0, and a row of exclamation marks on any error.
    ''' </summary>
    Public Function LASTDATE(ByVal ParamConn As System.Data.OleDb.OleDbConnection, ByVal PCUST As Integer, ByVal PDATE As String, ByVal PJUNNO As Integer) As String
        If PCUST = 0 Then Return ""

        Dim sRESULT As String = "1999-01-01 00:00"
        Dim da As OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim i, S, nEnd As Integer
        Dim go As Boolean = False
        Dim nYear = config.x가상시계.Year
        nEnd = config.svSTARTYEAR
        Dim SQL As String

        Try
            For S = nYear To nEnd Step -1
                ' Matches rows by CUST, or rows whose ACC_NAME1 contains a plus sign and begins
                ' with the customer code before a colon.
                SQL = "SELECT * FROM 거래처원장_" & cYY(S) & " WHERE CUST = " & PCUST & " " & _
                        " or (ACC_NAME1 like '%+%' " & _
                                " And left(ACC_NAME1,instr(ACC_NAME1, ':')-1) = '" & PCUST & "') " & _
                        " order by YYMMDD Desc,JUNNO Desc "
                da = New OleDb.OleDbDataAdapter(SQL, ParamConn)
                dt = New DataTable
                da.Fill(dt)

                For i = 0 To dt.Rows.Count - 1
                    ' The date plus formatted JUNNO is compared as text against the same key built
                    ' from the parameters. With rows sorted descending, the first smaller key is
                    ' the nearest preceding entry.
                    If dt.Rows(i).Item("YYMMDD") <> "" And dt.Rows(i).Item("YYMMDD") + drSTR(dt.Rows(i).Item("JUNNO"), 4) < PDATE + drSTR(PJUNNO, 4) Then
                        sRESULT = dt.Rows(i).Item("YYMMDD") + " " +
                            PSTR(dt.Rows(i).Item("JUNNO")) + " " +
                            KSTR2(dt.Rows(i).Item("KIND"), dt.Rows(i).Item("CASH")) + " "
                        Exit For
                    End If
                Next i
                ' The sentinel unchanged means no entry this year, so the search continues with
                ' the previous year.
                If sRESULT <> "1999-01-01 00:00" Then GoTo EE
            Next S
        Catch ex As Exception
            sRESULT = "!!!!!!!!!!!!!!!!"
        End Try
EE:
        Return sRESULT
    End Function

    ''' <summary>
    ''' Margin is the unit difference times the absolute quantity. For example, price 1200, cost
    ''' 1000 and quantity -3 give 600.
    ''' </summary>
    Public Function ITEMMARG(ByVal cITEMCODE As Integer, ByVal nPRICE As Decimal, ByVal nITEMPR As Decimal, ByVal nEA As Decimal) As Decimal

        nEA = ABS(nEA)
        ' In work modes 10 and 29, items whose field 145 contains 사입 have the quantity scaled by
        ' SAI of that field before the multiplication.
        If config.cfgFWORK = 10 Or config.cfgFWORK = 29 Then
            Dim 사입여부 As String = ItemRead("145", cITEMCODE, False, False)
            If drAT("사입", 사입여부.ToUpper, False) > 0 Then
                nEA = SAI(사입여부) * nEA
            End If
        End If
        Return (nPRICE - nITEMPR) * nEA
    End Function

End Module
