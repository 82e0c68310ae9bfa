Imports System.Data.OleDb
Imports System.Drawing
Imports System.IO
Imports System.Web.Services

Partial Class WS_TioSeek : Inherits System.Web.Services.WebService

    ''' <summary>
    ''' Builds transaction statement pages for one request and delivers them according to hp세로.
    ''' Failures inside the Try blocks set return_value and jump to 빠져나감. Other checks return their
    ''' message directly. The order is fixed: parse the key, log in and load configuration, pick the
    ''' supplier, build the column layouts, prepare the rows, render one JPEG per row, then
    ''' dispatch.
    ''' </summary>
    <WebMethod()> Public Function TGPR(ByVal key As String) As String
        ' 공급자대체(신규)분
        Dim ss(), takso, gid, gpw As String
        Dim bupin As WS_EOrder
        Dim bupin_aGO_Connstr, bupin_Svr_id As String
        Dim suupJa As String
        Dim htelno, hp세로, hfaxno, hemail, hbalhaeng, hreseb, hfile As String

        Dim errLog As String
        Dim 로그인결과 As String

        Dim cnt As Integer
        Dim itemY, itemJ As Integer
        Dim idata As String

        Dim noteImage() As Bitmap
        Dim aldavelInstr As String
        Dim titleline As Integer
        Dim arrayLen As Array

        Dim return_value As String
        Try
        Try
            ' The key is split on "<<S>>" and fields 0 to 26 are read by position. A short key or
            ' a non-numeric value in a converted field throws inside this Try and returns "Error
            ' Section [key]:" with the exception text.
            ss = util.drSPLIT(key, "<<S>>", 40, 1000)

            ' takso is the company key passed to UserKeyConStr_With_Log to resolve the database
            ' connection.
            takso = ss(0)
            '전표번호
            스캔전표번호 = ss(1)
            '발행자ID
            발행자ID = CInt(util.drVAL(ss(2), True))
            '거래처분류
            rtotyp = CInt(util.drVAL(ss(3), True))
            '거래처번호
            hposan = CInt(util.drVAL(ss(4), True))
            '계산서유형구분
            eobuhs = CInt(util.drVAL(ss(5), True))
            '공급가액
            sonkgg = New Decimal(util.drVAL(ss(6), True))
            '세액
            hamsae = New Decimal(util.drVAL(ss(7), True))
            '상호
            rsangho = ss(8)
            '대표자명
            rdaepo = ss(9)
            '사업자등록번호
            rsaupn = ss(10)
            '종목
            rjongk = ss(11)
            '업태 
            ruptae = ss(12)
            '업종
            rupjong = ss(13)
            '주소 
            rjuso = ss(14)
            '담당자명
            rdamdang = ss(15)
            '전화번호
            htelno = util.drSPLIT(ss(16), "$G", 2, 1000)(0)

            ' hp세로 chooses the delivery path further down: "팩스", "메일", "SMS" or "DrES XML". Any
            ' other value, including the "웹페이지" default set below, falls through to the HTML page
            ' and Access record path.
            hp세로 = ss(17)
            '팩스번호 
            hfaxno = ss(18)
            '계산서이메일
            hemail = ss(19)
            ' hbalhaeng, hreseb and hfile are used only by the SMS branch, through Fmms.
            hbalhaeng = ss(20).Trim
            '발행예약일자 
            hreseb = ss(21)
            '첨부파일명 
            hfile = ss(22)
            ''//인쇄 여부
            seonta = util.BooIF(util.drVAL(ss(23), True) = 48, True, False)
            ' 전송여부
            Wtp = ss(24)
            ' 오류메세지 
            erromsg = ss(25)
            ' 즐겨찾기
            s_best = ss(26)
        Catch exception As Exception
            ' A parse failure skips login entirely, and the message is returned through the 빠져나감
            ' label.
            return_value = "Error Section [key]:" & exception.Message
            GoTo 빠져나감
        End Try

        ' The value is also appended to the log label given to UserKeyConStr_With_Log, so blank
        ' requests are logged as "거래명세표웹페이지".
        If hp세로.Trim.Length = 0 Then
            hp세로 = "웹페이지"    '2007.11.05
        End If

        ' 공급자테이블
        suupJa = ruptae

        ' suupJa (field 12) is read as a flag string with one position per column option, where
        ' "O" at position n drives flag n. Most flags are True only on "O". Positions 1, 4, 7, 11,
        ' 15, 18, 26 and 32 are inverted. For example, "OX" makes mu_iljaDeuliral False and
        ' mu_iljaYongbanwi False, while "XO" makes both True.
        mu_iljaDeuliral = util.BooIF(util.SUBS(suupJa, 1, 1).Equals("O"), False, True) ' 2009.01.16
        mu_iljaYongbanwi = util.BooIF(util.SUBS(suupJa, 2, 1).Equals("O"), True, False)
        mu_iljaSaripoom = util.BooIF(util.SUBS(suupJa, 3, 1).Equals("O"), True, False)
        mu_filteSay = util.BooIF(util.SUBS(suupJa, 4, 1).Equals("O"), False, True)
        mu_filT3 = util.BooIF(util.SUBS(suupJa, 5, 1).Equals("O"), True, False)
        mu_filT333 = util.BooIF(util.SUBS(suupJa, 6, 1).Equals("O"), True, False)
        mu_filT6 = util.BooIF(util.SUBS(suupJa, 7, 1).Equals("O"), False, True)
        mu_filsun = util.BooIF(util.SUBS(suupJa, 8, 1).Equals("O"), True, False)
        mu_filST = util.BooIF(util.SUBS(suupJa, 9, 1).Equals("O"), True, False)
        mu_filST45 = util.BooIF(util.SUBS(suupJa, 10, 1).Equals("O"), True, False)

        ' ITEM

        mu_ittyo = util.BooIF(util.SUBS(suupJa, 11, 1).Equals("O"), False, True)
        ' The item-column flags continue the same positional scheme, from position 11 through
        ' position 42.
        mu_ittyoSP1 = util.BooIF(util.SUBS(suupJa, 12, 1).Equals("O"), True, False)
        mu_ittyoSP2 = util.BooIF(util.SUBS(suupJa, 13, 1).Equals("O"), True, False)
        mu_ittyoSP3 = util.BooIF(util.SUBS(suupJa, 14, 1).Equals("O"), True, False)
        mu_ittstd = util.BooIF(util.SUBS(suupJa, 15, 1).Equals("O"), False, True)
        mu_ittstdSP1 = util.BooIF(util.SUBS(suupJa, 16, 1).Equals("O"), True, False)
        mu_ittstdSP2 = util.BooIF(util.SUBS(suupJa, 17, 1).Equals("O"), True, False)
        mu_ittdan = util.BooIF(util.SUBS(suupJa, 18, 1).Equals("O"), False, True)
        mu_ittdanSP1 = util.BooIF(util.SUBS(suupJa, 19, 1).Equals("O"), True, False)
        mu_ittdanSP2 = util.BooIF(util.SUBS(suupJa, 20, 1).Equals("O"), True, False)
        mu_ittba = util.BooIF(util.SUBS(suupJa, 21, 1).Equals("O"), True, False)

        mu_ittsu = util.BooIF(util.SUBS(suupJa, 22, 1).Equals("O"), True, False)
        mu_ittkg = util.BooIF(util.SUBS(suupJa, 23, 1).Equals("O"), True, False)
        mu_ittgong = util.BooIF(util.SUBS(suupJa, 24, 1).Equals("O"), True, False)
        mu_ittse = util.BooIF(util.SUBS(suupJa, 25, 1).Equals("O"), True, False)
        mu_ittbi = util.BooIF(util.SUBS(suupJa, 26, 1).Equals("O"), False, True)
        mu_ittbiSP1 = util.BooIF(util.SUBS(suupJa, 27, 1).Equals("O"), True, False)
        mu_ittbiSP2 = util.BooIF(util.SUBS(suupJa, 28, 1).Equals("O"), True, False)
        mu_ittbu = util.BooIF(util.SUBS(suupJa, 29, 1).Equals("O"), True, False)
        mu_ittho = util.BooIF(util.SUBS(suupJa, 30, 1).Equals("O"), True, False)
        mu_ittdae = util.BooIF(util.SUBS(suupJa, 31, 1).Equals("O"), True, False)
        mu_ittnam = util.BooIF(util.SUBS(suupJa, 32, 1).Equals("O"), False, True)
        mu_ittdantxt = util.BooIF(util.SUBS(suupJa, 33, 1).Equals("O"), True, False)
        mu_ittTxt = util.BooIF(util.SUBS(suupJa, 34, 1).Equals("O"), True, False)
        mu_ittyou = util.BooIF(util.SUBS(suupJa, 35, 1).Equals("O"), True, False)
        mu_ittgi = util.BooIF(util.SUBS(suupJa, 36, 1).Equals("O"), True, False)
        mu_ittgong99 = util.BooIF(util.SUBS(suupJa, 37, 1).Equals("O"), True, False)
        mu_ittmun = util.BooIF(util.SUBS(suupJa, 38, 1).Equals("O"), True, False)  '2010.01.26
        mu_ittmemo = util.BooIF(util.SUBS(suupJa, 39, 1).Equals("O"), True, False)  '2010.01.26
        mu_ittBC = util.BooIF(util.SUBS(suupJa, 40, 1).Equals("O"), True, False)  '2010.01.26
        mu_ittRP = util.BooIF(util.SUBS(suupJa, 41, 1).Equals("O"), True, False)  '2010.01.26   
        mu_ittGG = util.BooIF(util.SUBS(suupJa, 42, 1).Equals("O"), True, False)  '2010.01.26

        ' 그룹웨어 아이디, 패스워드
        bupin_aGO_Connstr = ""
        gid = ""
        bupin_Svr_id = ""
        gpw = ""
        errLog = ""
        ' gid, bupin_Svr_id and gpw are cleared before the call and read afterwards. They supply
        ' the crp login fields and the gid and server prefix of every output file name.
        bupin = New WS_EOrder
        Try
            bupin_aGO_Connstr = bupin.UserKeyConStr_With_Log(takso, gid, bupin_Svr_id, gpw, "거래명세표" & hp세로) '_______2012_03_15 회사 구분 키값

            With crp
                .ConnStr = bupin_aGO_Connstr
                .xID = bupin_Svr_id
                .xPASSWORD = gpw

                .ini = New Dr_ini_Web

                ' The connection is opened once on crp and shared through ParamConn. Later reads
                ' use it, such as GEJONG_READ, GuraeReadFast and the issue record, so it must be
                ' open before any of them.
                .Conn = New OleDbConnection(crp.ConnStr)
                .ParamConn = crp.Conn
                .Conn.Open()

                .GEJONG_READ(.Conn)

                ' A non-empty result from the initialisation read is returned as-is, after the Try
                ' block, rather than through 빠져나감.
                errLog = .ini.F공통처리초기화읽기(crp)
            End With
        Catch exLogin As Exception
            return_value = "Error Section [로그인]:" & exLogin.Message
            GoTo 빠져나감
        End Try
        If errLog <> "" Then
            Return errLog
        End If

        '2007.08.29
        Try
            With crp
                ' LoadCfg must run before the cfgRead and cfg숫자 calls below, which read the
                ' settings it loads.
                .LoadCfg(False)
            End With
        Catch exCfg As Exception
            return_value = "Error Section [설정값2차폼로드]:" & exCfg.Message
            GoTo 빠져나감
        End Try

        ' The supplier index defaults to 0 and is replaced only when a phone number below matches.
        crp.복수공급자 = 0
        Try
            VatUtil.F복수공급자배열작성(crp)
        Catch exSupplier As Exception
            return_value = "Error Section [복수공급자배열화]:" & exSupplier.Message
            GoTo 빠져나감
        End Try
        Dim j As Integer

        ' htelno is the part of field 16 before "$G". It is compared with column 1 of each
        ' supplier entry, and the first match wins.
        For j = 0 To crp.xl복수공급자.Count - 1
            If htelno = crp.xl복수공급자(j)(1) Then
                crp.복수공급자 = j
                Exit For
            End If
        Next j

        ' Fax uses hfaxno when it is given. Otherwise the customer is looked up by hposan for
        ' eobuhs 22 or 23, and by rtotyp in all other cases. An empty lookup result stops the run.
        ' This branch does not return, so fax requests continue into the HTML and Access path at
        ' the end.
        If hp세로 = "팩스" Then
            If hfaxno.Trim.Length = 0 Then

                If eobuhs = 22 Or eobuhs = 23 Then
                    sangho_bunho = hposan ' 거래처변경
                Else
                    sangho_bunho = rtotyp
                End If

                발송처 = CStr(DBUtil.GuraeReadFast(crp.Conn, "거래처", sangho_bunho, False, False))
                If 발송처.Trim.Length = 0 Then
                    Return "FAX 번호가 없습니다.!!"
                End If
            Else
                발송처 = hfaxno.Trim ' 2010.05.20
            End If
        ElseIf hp세로 = "메일" Then
            발송처 = hemail.Trim
            로그인결과 = SMS자동서버로그인()
            ' Mail needs a successful SMS자동서버로그인. Any non-empty result is returned as the error.
            If 로그인결과.Length > 0 Then
                Return 로그인결과
            End If

        End If

        ' cfp holds the statement rows, and cfp.RowCount later decides how many pages are
        ' rendered.
        cfp = New Cfps(VatUtil.F거래표인쇄())

        ' 절단위 위치 값

        Dim dan단위 As Array = FreeFormUtil_Web.F022_거래명세표품목란_단위란(crp)

        '문자형 수량 시작위치
        Dim String_Sang_Gnum, CSD, String_Sang_Day As String

        String_Sang_Gnum = "품목.거래명세.문자수량관계그룹2"
        CSD = "품목.거래명세표용지.제목의현재칸숫자2"

        Dim titles() As String
        Dim printtitle As String

        ' Configured column headers are split on "<<S>>" and then padded to 201 entries. This
        ' keeps titles(itemY - 1) in range for itemY up to 201, and the loop turns the padded
        ' Nothing entries into "".
        titles = Split(crp.cfgRead(CSD, "", ""), "<<S>>", -1)
        ReDim Preserve titles(200)
        Dim k As Integer
        For k = 0 To titles.Length - 1

            If titles(k) Is Nothing Then
                titles(k) = ""
            End If
        Next


        ' printtitle holds a two-digit column count followed by four-character groups: two digits
        ' of row index into dan단위, then two digits of width. For example, "020305" + "0710" gives
        ' titleline 2. Column 1 reads itemY from position 3 ("03") and itemJ from position 5
        ' ("05"). Column 2 reads positions 7 and 9 ("07", "10"). A count of zero falls back to
        ' dan단위(0, 0).
        printtitle = crp.cfgRead(String_Sang_Gnum, dan단위(0, 0), "") ' '2007.10.27'

        If util.drVAL(util.SUBS(printtitle, 1, 2), True) = 0 Then
            printtitle = dan단위(0, 0)
        End If
        titleline = Val(util.SUBS(printtitle, 1, 2))

        ' 문자 수량 START
        If FreeFormUtil_Web.CHK_FORM(titleline, dan단위.GetUpperBound(0), printtitle, errLog) = False Then
            Return "문자수량 CheckForm 오류입니다."
        End If

        ''//복수항목 
        nDanData = New String(-1, -1) {}
        For cnt = 1 To titleline
            itemY = Val(util.SUBS(printtitle, (4 * cnt) - 1, 2))
            itemJ = Val(util.SUBS(printtitle, (4 * cnt) + 1, 2))

            ' When the 명세표월계산인쇄옵션 setting is 1 and its 설정값 is 2, the configured widths of the
            ' first two columns are overridden with 20 and 12.
            If crp.cfg숫자("거래명세표용지.개선이후", "명세표월계산인쇄옵션", "") = 1 AndAlso crp.cfg숫자("거래명세표용지.개선이후", "명세표월계산인쇄옵션설정값", "") = 2 Then

                If cnt = 1 Then
                    itemJ = 20
                ElseIf cnt = 2 Then
                    itemJ = 12

                End If
            End If
            If titles(itemY - 1) <> "" Then
                idata = titles(itemY - 1)
            Else
                idata = ""
            End If

            ' Each entry takes columns 1 and 4 of dan단위 row itemY, the width itemJ and the header
            ' text idata.
            util.arrObjADD(nDanData, dan단위(itemY, 1), itemJ, dan단위(itemY, 4), idata)

        Next

        '''''''''' 일자 + 문자수량 Start
        arrayLen = FreeFormUtil_Web.F024_거래명세표날짜란(crp)

        ' Date columns use the same count-plus-groups layout, falling back to arrayLen(0, 0) and
        ' filling nDayData without header text.
        String_Sang_Day = "품목.거래명세.일자문자수량관계그룹2"
        printtitle = crp.cfgRead(String_Sang_Day, arrayLen(0, 0), "") ' '2007.10.
        If util.drVAL(util.SUBS(printtitle, 1, 2), True) = 0 Then
            printtitle = arrayLen(0, 0)
        End If
        titleline = Val(util.SUBS(printtitle, 1, 2))

        If FreeFormUtil_Web.CHK_FORM(titleline, arrayLen.GetUpperBound(0), printtitle, errLog) = False Then
            Return "일자-문자수량 CheckForm 오류입니다."
        End If

        nDayData = New String(-1, -1) {}
        For cnt = 1 To titleline
            itemY = Val(util.SUBS(printtitle, (4 * cnt) - 1, 2))
            itemJ = Val(util.SUBS(printtitle, (4 * cnt) + 1, 2))

            util.arrObjADD(nDayData, arrayLen(itemY, 1), itemJ)

        Next

        ' ''''''''''' 거래일자 Start
        우편봉투출력("", 0, -1, "")

        Dim success As Boolean

        ' The issue record is written only when Wtp (field 24) is empty.
        If Wtp = "" Then
            success = VatUtil.F거래표발행기록(crp.Conn, 스캔전표번호, rtotyp, 발행자ID, iado, eobuhs, True)
        End If

        Dim imsi1 As String
        imsi1 = ""

        errLog = F거래표인쇄준비()
        ' Only a result that begins with "ERROR" aborts, and it is returned with "빠***" appended.
        If util.drLEFT(errLog, 5) = "ERROR" Then
            Return errLog & "빠***"
        End If

        ' No rows means no pages, so the run stops before any image or directory work.
        If cfp.RowCount = 0 Then
            Return "출력거래가 없음"
        End If


        ' aldavelInstr is gid, server id and the current time to the second, joined by underscores.
        ' Every page file and the HTML page are named from it, so two runs for the same gid and
        ' server within one second produce the same names.
        aldavelInstr = gid & "_" & bupin_Svr_id & "_" & Format(Now, "yyyyMMddHHmmss")

        ' There is one bitmap, one full path and one bare file name per row, so page index equals
        ' row index.
        ReDim noteImage(cfp.RowCount - 1)
        Dim jpg_names(cfp.RowCount - 1), noteNames(cfp.RowCount - 1) As String
        Dim dir As String

        '//ext는 공급자대체서비스로 추가
        If config.x웹서비스Test Then
            Dim di As DirectoryInfo
            di = New DirectoryInfo(config.XDIR & "jpg_images\")
            If Not di.Exists() Then di.Create()
            dir = config.XDIR & "jpg_images\" & VatUtil.sv공급자대체(crp, "거래명세표사용", "", "", False, 0).Trim & "\"
        Else
            dir = Server.MapPath("jpg_images\" & VatUtil.sv공급자대체(crp, "거래명세표사용", "", "", False, 0).Trim & "\")
        End If

        For cnt = 0 To cfp.RowCount - 1

            ' The background image depends on 양식구분: value 1 selects the "_ext" resources. It also
            ' depends on seonta, which is True when field 23 evaluates to 48: that selects the
            ' "_48" variant, and anything else selects "half".
            If 양식구분 = 1 Then
                If seonta Then
                    noteImage(cnt) = New Bitmap(My.Resources.gr_to_noline_bw_48JPG_ext)
                Else
                    noteImage(cnt) = New Bitmap(My.Resources.gr_to_noline_bw_halfJPG_ext)
                End If
            ElseIf seonta Then
                noteImage(cnt) = New Bitmap(My.Resources.gr_to_noline_bw_48JPG)
            Else
                noteImage(cnt) = New Bitmap(My.Resources.gr_to_noline_bw_halfJPG)
            End If

            If config.x웹서비스Test Then
                jpg_names(cnt) = config.XDIR & "jpg_images\" & aldavelInstr & "_" & CStr(cnt) & ".JPG"
            Else
                jpg_names(cnt) = Server.MapPath("jpg_images\" & aldavelInstr & "_" & CStr(cnt) & ".JPG")
            End If
            noteNames(cnt) = aldavelInstr & "_" & CStr(cnt) & ".JPG"
        Next cnt
        ' Each page is drawn, saved as JPEG and disposed in turn. Any failure is reported to the
        ' error log and ends the run through 빠져나감.
        Try
            For cnt = 0 To cfp.RowCount - 1
                거래명세표종이양식(cnt, noteImage(cnt), dir)
                noteImage(cnt).Save(jpg_names(cnt), System.Drawing.Imaging.ImageFormat.Jpeg)
                noteImage(cnt).Dispose()
            Next cnt
        Catch exp As Exception
            For k = cnt To noteImage.Length - 1
                If noteImage(k) IsNot Nothing Then noteImage(k).Dispose()
            Next k
            imsi1 = "거래명세표 종이양식호출오류 : " & exp.Message
            WS_Util1.DB에러리포트(crp, "거래명세표종이양식호출오류 : " & imsi1)
            return_value = imsi1
            GoTo 빠져나감
        End Try


        ' 발행방법에 따라 

        If hp세로 = "메일" Then ' 메일
            ' All page files are sent as attachments in one mail, and the send is written to the
            ' work log. The files are then deleted, and a delete failure is reported but still
            ' returns the mail result.
            imsi1 = UtilWebService.F메일(crp, 발송처, "거래명세표" & crp.svCOMPANY, "거래명세표를 첨부합니다.", jpg_names)
            MainUt.F작업로그기록WEB(crp.Conn, crp.xID, "거래명세표 메일발행 : " & 발송처 & " 전표:" & 스캔전표번호 & " 발행자:" & CStr(발행자ID), "거래명세표", False)

            Try
                Dim cntz As Integer
                For cntz = 0 To cfp.RowCount - 1
                    File.Delete(jpg_names(cntz))
                Next cntz
            Catch e As Exception
                WS_Util1.DB에러리포트(crp, "파일삭제오류 : " & imsi1)
            End Try
            Return imsi1

        ElseIf hp세로 = "SMS" Then

            ' MMS 전송 주소는 jpg가 있어야함  
            imsi1 = CStr(Fmms(hbalhaeng, hreseb, hfile, jpg_names))

            ' The SMS path returns Fmms's result and leaves the JPEG files in place.
            Return imsi1

        ElseIf hp세로 = "DrES XML" Then

            Dim al_str As String
            al_str = ""
            Dim i As Integer
            ' Each path is followed by "<<S>>", so two pages give "p0<<S>>p1<<S>>" with a trailing
            ' separator.
            For i = 0 To jpg_names.Length - 1
                al_str &= jpg_names(i) & "<<S>>"    '//전체스트링을 사용하면 URL은 메일전송
            Next

            Return al_str

        End If

        Dim fps As String
        Dim sqlList As String
        Dim vat_ip, vat_port As String
        Dim _errBox As String
        Dim dB As OleDbConnection = Nothing
        _errBox = ""
        Try

            ' This path writes an HTML page listing the JPEGs and records the send in an Access
            ' database. It needs the error-report IP and port from configuration.
            vat_ip = crp.cfgRead("DB에러리포트IP", "", "")
            vat_port = crp.cfgRead("DB에러리포트Port", "", "")

            ' The company fax loses every "@@", and a blank value becomes "000-000-0000".
            sqlList = util.STRT(crp.svCOMPFAX, "@@", "").Trim
            If sqlList = "" Then sqlList = "000-000-0000"
            ' Without an IP nothing is written, and the run ends through 빠져나감.
            If vat_ip.Trim.Length = 0 Then
                return_value = "DB에러리포트IP 없음."
                GoTo 빠져나감
            End If

            Dim exceldirjpg, vid, 전자우송파일명, String_전자우송파일명 As String

            ' The send key is gid plus the day, so every send by one gid on the same day shares
            ' one key.
            String_전자우송파일명 = gid & "_" & Format(Now, "yyyyMMdd")

            vid = aldavelInstr & ".htm"

            If config.x웹서비스Test Then
                exceldirjpg = config.XDIR & "jpg_images\" & vid

                전자우송파일명 = config.XDIR & "거래명세표전자우송\전자우송.mdb"
            Else
                exceldirjpg = Server.MapPath("jpg_images\" & vid)

                전자우송파일명 = Server.MapPath("거래명세표전자우송\전자우송.mdb")
            End If

            Dim sql1, sql2 As String
            sql1 = ""
            sql2 = ""
            Dim fs As FileStream
            ' The page refers to images by bare file name. It works only because the .htm is
            ' written into the same jpg_images folder as the JPEGs.
            fs = New FileStream(exceldirjpg, FileMode.Create)
            Dim file As New StreamWriter(fs, System.Text.Encoding.UTF8)
            For cnt = 0 To noteNames.Length - 1
                file.WriteLine("<IMG src=""" & noteNames(cnt) & """ width=""1111"" height=""300"" border=0>")
            Next cnt
            file.Close()

            ' The Jet 4.0 OLE DB provider opens the .mdb file directly.
            fps = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;" &
"Data Source=" & 전자우송파일명
            sql1 = "INSERT INTO 전자우송목록 (전송번호, 수신메일) VALUES (?, ?)"
            ' Single quotes are removed from the recipient address before it is stored.
            Dim 수신메일 As String = util.STRT(hemail, "'", "")
            sql2 = "INSERT INTO 전자우송설정 (전송번호, 서버IP, 서버Port, 회사팩스, 첨부파일) VALUES (?, ?, ?, ?, ?)"
            System.Threading.Thread.Sleep(5000)
            dB = New OleDbConnection(fps)
            ' _errBox records the last stage reached, so the catch message shows whether opening
            ' or the first or second insert failed.
            _errBox = "Access Db에 접근 시작"
            dB.Open()

            Dim cmd As OleDbCommand = dB.CreateCommand

            _errBox = "Access Db에 SQL 진입"

            cmd.CommandText = sql1
            cmd.Parameters.AddWithValue("@전송번호", String_전자우송파일명)
            cmd.Parameters.AddWithValue("@수신메일", 수신메일)

            cmd.ExecuteNonQuery()

            _errBox = "Access Db에 SQL 2차 진입"

            ' OLE DB binds "?" placeholders by position, not by name. The parameters are cleared
            ' and re-added in exactly the column order of sql2.
            cmd.Parameters.Clear()
            cmd.CommandText = sql2
            cmd.Parameters.AddWithValue("@전송번호", String_전자우송파일명)
            cmd.Parameters.AddWithValue("@서버IP", vat_ip.TrimEnd())
            cmd.Parameters.AddWithValue("@서버Port", vat_port.Trim)
            cmd.Parameters.AddWithValue("@회사팩스", sqlList)
            cmd.Parameters.AddWithValue("@첨부파일", vid)

            cmd.ExecuteNonQuery()

            dB.Close()

            ' The success message reports the raw hemail, not the quote-stripped value that was
            ' stored.
            imsi1 = "전자우송 완료 : " & hemail
        Catch exi As Exception
            If dB IsNot Nothing Then dB.Close()
            imsi1 = "전자우송 오류 [" & _errBox & "] " & exi.Message
            WS_Util1.DB에러리포트(crp, "전자우송리포트 : " & imsi1)
        End Try
        Return imsi1

빠져나감:
        ' This is the single exit for failures caught in the Try blocks, returning the
        ' section-tagged message that was built there.
        Return return_value
        Finally
            If crp IsNot Nothing AndAlso crp.Conn IsNot Nothing Then crp.Conn.Close()
        End Try
    End Function

End Class
