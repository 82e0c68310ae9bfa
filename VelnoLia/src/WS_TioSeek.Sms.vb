' Serves customer ledger lookups and SMS file sending from the same web service class. RECENT_DATE
' and F금월수금누계 read slip tables for one customer and compare each slip's date and row number
' against a given cutoff slip. The SMS methods share the class field aszv. SMS자동서버로그인 loads the
' settings row into aszv. Fmms copies and uploads files, checks and charges the quota through
' F송신건수인증 and F송신건수갱신, and then inserts queue rows into tioseek. The checking methods return an
' empty string on success and a message otherwise.
Imports System.Web.Services
Imports dzNet
Imports System.IO
Imports System.Data.OleDb

Partial Public Class WS_TioSeek
    Inherits System.Web.Services.WebService


    ''' <summary>
    ''' Returns the latest 동호 and collection slip dates before the cutoff slip given by PDATE and
    ''' PJUNNO, in the form "동호일:&lt;date&gt; || 수금일:&lt;date&gt;". A date not found stays empty.
    ''' </summary>
    Public Function RECENT_DATE(PCUST As Int32, PDATE As String, PJUNNO As Integer) As String
        '외상금최종일자(ES) 
        Dim OLEAdapter As OleDb.OleDbDataAdapter
        Dim sql, errString, mlcCollDate, mlcDongHoDate As String, i, iMaxyear, iMinyear As Integer
        Dim dt As DataTable
        Dim mbunHO As Boolean
        mlcCollDate = ""
        mlcDongHoDate = ""

        mbunHO = False
        iMaxyear = Now.Year
        iMinyear = aszq.svSTARTYEAR

        Try
            ' Walks the yearly slip tables from the current year back to aszq.svSTARTYEAR, one
            ' ESJUNP table per year named through util.cYY. The search stops at the first year in
            ' which both dates have been found.
            For iMaxyear = iMaxyear To iMinyear Step -1
                sql = "SELECT ES.JUNPY AS 전표일자, ES.JUNNO AS 행번, ES.AMT1 AS 발행금액, ES.DATE1 AS 만도래일, ES.CODE8 AS 분류, ES.CODE2 AS 전표구분 " & _
                      "FROM ESJUNP" & util.cYY(iMaxyear) & " ES LEFT OUTER JOIN CSCUST CS ON ES.CUST=CS.CODE " & _
                      "WHERE ES.CUST=" & PCUST & "  AND ES.CUST2=" & PCUST & _
                      " ORDER BY ES.JUNPY DESC, ES.JUNNO DESC"
                OLEAdapter = New OleDb.OleDbDataAdapter(sql, aszq.Conn)
                dt = New DataTable
                OLEAdapter.Fill(dt)

                For i = 0 To dt.Rows.Count - 1
                    With dt.Rows(i)
                        ' Only earlier slips count. The check is a string comparison of the slip
                        ' date followed by the row number formatted through util.drSTR with width
                        ' 4, against the same key built from PDATE and PJUNNO.
                        If .Item("분류") <> "" And (.Item("전표일자") + util.drSTR(.Item("행번"), 4)) < (PDATE & util.drSTR(PJUNNO, 4)) Then

                            '최종수금
                            If mlcCollDate = "" And util.AScan({1, 3, 22}, .Item("분류")) > -1 Then '고정 1: 수금. 3: 지급,22: 교환
                                ' Rows come newest first, so the first matching row gives the
                                ' latest date, and the empty-string test keeps it from being
                                ' overwritten.
                                mlcCollDate = .Item("전표일자")
                            End If
                            '최종동호
                            If mlcDongHoDate = "" And util.AScan({1, 5, 11, 8, 30, 31}, .Item("분류")) > -1 Then
                                mlcDongHoDate = .Item("전표일자")
                            End If
                        End If
                    End With
                    ' Leaves the row loop once both dates are set. The check after it also leaves
                    ' the year loop.
                    If mlcDongHoDate <> "" AndAlso mlcCollDate <> "" Then Exit For
                Next
                If mlcDongHoDate <> "" AndAlso mlcCollDate <> "" Then Exit For
            Next
        Catch exp As Exception
            ' Any query failure ends the method with an empty string instead of the date pair.
            errString = ""
            GoTo ExitHandler
        End Try
        Return "동호일:" & mlcDongHoDate & " || 수금일:" & mlcCollDate
ExitHandler:
        Return errString
    End Function

    ''' <summary>
    ''' Adds up this customer's incoming amounts from slips that fall on or before the cutoff slip
    ''' given by PDATE and PJUNNO. It returns the total formatted through aszq.TRA.
    ''' </summary>
    Public Function F금월수금누계(PCUST As Int32, PDATE As String, PJUNNO As Integer) As String
        Dim OLEAdapter As OleDb.OleDbDataAdapter
        Dim sqlJunp As String
        Dim dt As DataTable

        Dim i As Integer
        Dim mbunCust, mbunCust2, mbun4 As Integer

        Dim 입금누계, 지출누계 As Decimal
        Dim 입금, 입금부가세 As Decimal

        Dim dr9 As DataRow

        Dim junpYY As String = util.drLEFT(PDATE, 2)
        ' The first two characters of PDATE become part of the ESJUNP table name, so anything
        ' other than two digits is rejected before any SQL is built.
        If Not (junpYY Like "##") Then
            Throw New ArgumentException("전표일자 형식 오류", "PDATE")
        End If

        ' The ESJUNP half filters by customer in SQL. The CSJUNP half is limited only by date, so
        ' its rows reach the loop and are matched by customer there.
        sqlJunp = "SELECT JUNPY AS 전표일자, JUNNO AS 행번, CUST AS 거래처,CUST2 AS 업소거래처, JUN4 AS 분류, BAL1US AS 수금금액, BAL2US AS 이번잔액,  " & _
                  "  BAL1VAT AS 수금부가세, BAL2VAT AS 이번잔액부가세 " & _
                  "FROM ESJUNP" & junpYY & " WHERE (CUST=" & PCUST & " OR CUST2=" & PCUST & ") AND JUNPY >= ? " & _
                  "UNION ALL " & _
                  "SELECT JUNPY AS 전표일자, JUNNO AS 행번, CUST AS 거래처,CUST2 AS 업소거래처, JUN4 AS 분류, BAL1US AS 수금금액, BAL2US AS 이번잔액,  " & _
                  "  BAL1VAT AS 수금부가세, BAL2VAT AS 이번잔액부가세 " & _
                  "FROM CSJUNP WHERE JUNPY >= ? AND JUNPY <= ? " & _
                  "ORDER BY 전표일자, 행번"

        OLEAdapter = New OleDb.OleDbDataAdapter(sqlJunp, aszq.Conn)
        ' Positional OleDb binding: the first two values fill the two lower-bound ? marks, which
        ' take the first five characters of PDATE, and PDATE fills the final upper bound.
        OLEAdapter.SelectCommand.Parameters.AddWithValue("@FROMDATE0", util.drLEFT(PDATE, 5))
        OLEAdapter.SelectCommand.Parameters.AddWithValue("@FROMDATE", util.drLEFT(PDATE, 5))
        OLEAdapter.SelectCommand.Parameters.AddWithValue("@TODATE", PDATE)
        dt = New DataTable
        OLEAdapter.Fill(dt)

        For i = 0 To dt.Rows.Count - 1
            dr9 = dt.Rows(i)

            ' The cutoff is inclusive, so the cutoff slip itself is counted.
            If dr9("전표일자") + util.drSTR(dr9("행번"), 4) <= PDATE & util.drSTR(PJUNNO, 4) Then

                mbun4 = CInt(dr9.Item("분류"))
                mbunCust = CInt(dr9.Item("거래처"))
                mbunCust2 = CInt(dr9.Item("업소거래처"))
                입금 = CDec(dr9.Item("수금금액"))
                입금부가세 = CDec(dr9.Item("수금부가세"))

                '수금
                If PCUST = mbunCust Then
                    ' For the customer side, category 1 with amount 10000 and VAT 1000 adds 11000
                    ' to 입금누계, while categories 12, 28 and 29 add the amount without VAT.
                    Select Case mbun4 '분류
                        Case 1, 5, 11
                            입금누계 += 입금 + 입금부가세
                        Case 2, 6, 7
                            지출누계 += 입금 + 입금부가세
                        Case 12, 28, 29
                            지출누계 += 입금
                        Case 30, 31 '대체차변, 대체대변
                            입금누계 += 입금
                    End Select
                End If
                '입금
                If PCUST = mbunCust2 Then
                    ' A row whose CUST and CUST2 both equal PCUST goes through both Select blocks.
                    ' Category 12 then adds 10000 to 지출누계 and 11000 to 입금누계.
                    Select Case mbun4 '분류
                        Case 11, 31
                            지출누계 += 입금
                        Case 12
                            입금누계 += 입금 + 입금부가세
                        Case 28
                            입금누계 += 입금
                    End Select
                End If
            End If
        Next

        Return aszq.TRA(입금누계, aszq.xxPICGUM, "0")
    End Function

    ''' <summary>
    ''' Loads the SMS settings row for this company and the configured server PC into aszv. It
    ''' returns an empty string when that row is usable and has quota left.
    ''' </summary>
    Public Function SMS자동서버로그인() As String
        Dim sql As String
        Dim OLEAdapter As OleDb.OleDbDataAdapter
        Dim smspc As String = aszq.cfgRead("sms서버pc", "", "")
        Dim smspw As String = aszq.cfgRead("sms서버pcpw", "", "")
        ' Missing config values reset aszv to an empty table before returning, so later code finds
        ' no row.
        If smspc.Trim = "" Or smspw.Trim = "" Then
            aszv = New DataTable
            Return "SMS자동전송 서버 설정오류: 관리자에게 문의하십시요."
        End If
        Dim TioSeekconn As New OleDbConnection(config.HostConnStr)
        ' Company values are concatenated through util.STRT, and SPOT is bound to the trimmed PC
        ' name.
        sql = "SELECT CONN, LOGIN, OUTIDX, ALLIDX FROM  LMSSMSSET  WHERE COMPANY = " & util.STRT(aszq.svCOMPANY, "'", "") & " AND COMPNO = " & util.STRT(aszq.svCOMPNO, "'", "") & _
                    " AND SPOT = ?"
        OLEAdapter = New OleDb.OleDbDataAdapter(sql, TioSeekconn)
        OLEAdapter.SelectCommand.Parameters.AddWithValue("@SPOT", smspc.Trim)

        aszv = New DataTable
        Try
            OLEAdapter.Fill(aszv)
        Catch ex As Exception
            Return "SMS자동전송 서버 조회중 오류 " & ex.Message
        End Try
        If aszv.Rows.Count > 0 Then
            With aszv.Rows(0)
                If util.NullToStr(.Item("CONN")).Trim = "" OrElse util.NullToStr(.Item("LOGIN")).Trim = "" Then
                    aszv = New DataTable
                    Return "SMS자동전송 서버 설정오류:관리자에게 문의하십시요."
                End If
                ' LOGIN must match the untrimmed configured PC name and CONN the configured
                ' password. On a mismatch aszv keeps the row.
                If Not util.NullToStr(.Item("LOGIN")) = smspc OrElse Not util.NullToStr(.Item("CONN")) = smspw Then
                    Return "SMS자동전송 서버 설정 PC와 티오SEEK 설정이 다릅니다."
                End If

                ' Remaining quota is ALLIDX minus OUTIDX. For example, 1000 minus 1000 gives 0,
                ' which is reported as a message instead of success.
                Dim mnumAuto As Integer = System.Convert.ToInt32(util.NullToNum(.Item("ALLIDX")) - util.NullToNum(.Item("OUTIDX")))
                If mnumAuto <= 0 Then Return "현재 문법 SMS전송계정 : " & mnumAuto
            End With
        Else
            aszv = New DataTable
            Return "SMS자동전송 서버 설정오류: 관리자에게 문의하십시요."
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Sends the given files as queued messages. Each file is copied into the upload folder under a
    ''' new name, uploaded over FTP, counted against the quota, and then queued in tioseek.
    ''' </summary>
    Private Function Fmms(ByVal cust핸폰 As String, ByVal cust명 As String, ByVal msg As String, ByVal 파일 As String())

        '전송 방법
        Dim 전송방법 As Object = "VOICE"
        Dim Updir As String
        Dim i, 몇건 As Integer
        Dim list As ArrayList
        Dim conn As OleDb.OleDbConnection
        Dim sel As OleDb.OleDbCommand
        Dim sql As String
        Dim sRes As String
        Dim ftp As k_FTP
        Dim rt As Integer

        ftp = New k_FTP("203.0.113.21", "FTP_USER", "FTP_PASSWORD", "./DR_TIOSEEK", 1637)

        Updir = util.STRT(aszq.svCOMPNO, "COMPNO", "")

        '파일 업로드 후 티오씩 서버에서 직접 전송
        list = New ArrayList
        Try
            For i = 0 To 파일.Length - 1
                몇건 += 1

                ' Names follow the pattern Updir_timestamp + "SMS" + a three-digit counter +
                ' ".atg", so files copied in the same second still differ.
                sql = Updir & "_" & Format(Now, "yyyyMMddHHmmss") & "SMS" & util.STRZERO(몇건, 3) & ".atg"
                ' Test mode copies into config.XDIR's upload folder. Otherwise the copy goes to
                ' the site's ~/upload folder.
                If config.X웹서비스Test Then '웹 테스트
                    File.Copy(파일(i), config.XDIR & "upload\" & sql)
                    list.Add(sql)
                    ftp.UploadFile(config.XDIR & "upload\" & sql)
                Else
                    File.Copy(파일(i), Server.MapPath("~/upload/" & sql))
                    list.Add(sql)
                    ftp.UploadFile(Server.MapPath("~/upload/" & sql))
                End If
            Next
        Catch exp As Exception
            Return "F전송사용자정보 파일생성중 오류 " & exp.Message
        End Try

        If 전송방법 = "VOICE" Then
            ' In VOICE mode files are paired, so 3 files give rt 2. The quota is checked and
            ' charged for rt times 8, which here is 16.
            rt = CInt(Math.Ceiling(list.Count / 2)) '혹 TIOSEEK가 짝수로만 보낼가봐 건수에 2로 나누어준다
        Else
            rt = list.Count
        End If

        '건수 확인
        sRes = F송신건수인증(rt * 8)
        If sRes.Length > 0 Then Return sRes

        '빌링을 위해서 미리 건수 갱신
        sRes = F송신건수갱신("SMS건수+" & rt * 8)
        If sRes.Length > 0 Then Return sRes

        ' The quota has already been charged by this point, before any queue row is inserted.
        conn = New OleDb.OleDbConnection(config.LMSConnStr)
        conn.Open()
        Try

        sel = conn.CreateCommand
        ' Parameters are added in the same order as the INSERT column list and value list, so they
        ' line up even under positional binding.
        sel.Parameters.Add("@SSENDTIME", OleDb.OleDbType.Date, 60)
        sel.Parameters.Add("@sOPCODE", OleDb.OleDbType.VarChar, 60)
        sel.Parameters.Add("@STELNUM", OleDb.OleDbType.VarChar, 15)
        sel.Parameters.Add("@SCALLBACK", OleDb.OleDbType.VarChar, 15)
        sel.Parameters.Add("@SSMSINF", OleDb.OleDbType.VarChar, 2000)
        sel.Parameters.Add("@TIOSEEKIDX", OleDb.OleDbType.Integer, 10)
        sel.Parameters.Add("@sFILEPATH1", OleDb.OleDbType.VarChar, 512)
        sel.Parameters.Add("@sFILEPATH2", OleDb.OleDbType.VarChar, 512)

        sel.Parameters.Add("@COMPNO", OleDb.OleDbType.VarChar, 32)
        sel.Parameters.Add("@TSELECT", OleDb.OleDbType.VarChar, 20)

        i = 0

        Do
            ' Each row's send time is offset by the file index in seconds, which spreads the rows
            ' apart.
            sel.Parameters("@SSENDTIME").Value = Now.AddSeconds(i)
            sel.Parameters("@sOPCODE").Value = util.drLEFT(cust명, 60)
            sel.Parameters("@STELNUM").Value = cust핸폰
            sel.Parameters("@SCALLBACK").Value = util.NullToStr(aszv.Rows(0).Item("CALLBACK"))
            sel.Parameters("@SSMSINF").Value = util.drLEFT(msg, 2000)
            ' A pair of files goes into one row with TIOSEEKIDX 2. A final odd file gets its own
            ' row with TIOSEEKIDX 1 and an empty second path.
            If 전송방법 = "VOICE" AndAlso i + 1 < list.Count Then '2개 인경우
                sel.Parameters("@TIOSEEKIDX").Value = 2
                sel.Parameters("@sFILEPATH1").Value = "./" & list(i) '업로드주파일
                sel.Parameters("@sFILEPATH2").Value = "./" & list(i + 1) '업로드주파일
                i += 2
            Else
                sel.Parameters("@TIOSEEKIDX").Value = 1
                sel.Parameters("@sFILEPATH1").Value = "./" & list(i)
                sel.Parameters("@sFILEPATH2").Value = ""
                i += 1
            End If
            sel.Parameters("@TSELECT").Value = "ATG"
            sel.Parameters("@COMPNO").Value = util.NullToStr(aszv.Rows(0).Item("LOGIN"))
            sel.CommandText = "INSERT INTO tioseek(SSENDTIME, sOPCODE, STELNUM, SCALLBACK, SSMSINF, TIOSEEKIDX, sFILEPATH1, sFILEPATH2, COMPNO, TSELECT) " + _
                   "VALUES (@SSENDTIME, @sOPCODE, @STELNUM, @SCALLBACK, @SSMSINF, @TIOSEEKIDX, @sFILEPATH1, @sFILEPATH2, @COMPNO, @TSELECT)"

            sel.ExecuteNonQuery()
        Loop Until i >= list.Count
        Finally
            ' The LMS connection is closed even when an insert fails.
            conn.Close()
        End Try

        Return "성공적으로 전송완료하였습니다."
    End Function

    ''' <summary>
    ''' Checks whether the remaining SMS quota covers n발송예정건수 and returns an empty string if it
    ''' does.
    ''' </summary>
    Public Function F송신건수인증(ByVal n발송예정건수 As Int32) As String
        Dim mnumAuto, mnumTot As Integer
        Dim OLEAdapter As OleDb.OleDbDataAdapter
        Dim TioSeekconn As OleDb.OleDbConnection

        ' The OUTIDX read here comes from the aszv row loaded earlier and is used as the COMPNO
        ' filter value.
        mnumAuto = aszv.Rows(0).Item("OUTIDX") '이 데이터는 부모창에서 읽혀진것이다

        TioSeekconn = New OleDb.OleDbConnection(config.HostConnStr)
        OLEAdapter = New OleDb.OleDbDataAdapter("SELECT OUTIDX, ALLIDX FROM  LMSSMSSET  WHERE COMPNO = " & mnumAuto, TioSeekconn)

        ' aszv is replaced by this query's result, so every later read of aszv sees this table.
        aszv = New DataTable
        OLEAdapter.Fill(aszv)

        TioSeekconn.Close()

        If aszv.Rows.Count = 0 Then Return "SMS 건수인증 Server 초기설정 오류"
        With aszv.Rows(0)
            Dim rowOuT As Integer = CInt(util.NullToNum(.Item("OUTIDX")))
            mnumTot = CInt(util.NullToNum(.Item("ALLIDX")))
            mnumAuto = mnumTot - rowOuT
            ' With ALLIDX 1000 and OUTIDX 990 the remainder is 10, so a request for 16 gives -6
            ' and is refused.
            If mnumAuto - n발송예정건수 < 0 Then
                Return "SMS 건수 부족(기발송:" & rowOuT & "/잔여:" & mnumAuto & ")으로 전송불가. 송신건수는 건/명입니다."
            End If
        End With

        Return ""
    End Function
    ''' <summary>
    ''' Applies a quota change to the settings row whose IDX is taken from aszv. It returns an empty
    ''' string on success.
    ''' </summary>
    Public Function F송신건수갱신(ByVal sql건수 As String) As String
        Dim l_idx As Integer = CInt(aszv.Rows(0).Item("IDX"))
        Dim TioSeekconn As New OleDb.OleDbConnection(config.HostConnStr)
        TioSeekconn.Open()
        Dim cmd2 As OleDb.OleDbCommand = TioSeekconn.CreateCommand
        ' sql건수 is placed verbatim as the SET clause. Fmms, for example, passes "SMS건수+16" for two
        ' paired sends.
        cmd2.CommandText = "UPDATE  LMSSMSSET  SET  " & sql건수 & " WHERE IDX = " & l_idx
        Try
            cmd2.ExecuteNonQuery()
        Catch ex As Exception
            Return "SMS 건수 갱신시 오류발생."
        End Try
        Return ""
    End Function
End Class
