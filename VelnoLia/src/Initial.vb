Imports VelnoLia.util

Partial Module Initial
    ''' <summary>
    ''' Registers or refreshes this installation's record in STOCK_COMP_TABLE on the home server
    ''' through UtilWebService, and also declares public module-level String and Integer arrays.
    ''' F사용자등록 exits early when the host or network check fails. It also exits early, reporting
    ''' success without contacting the server, for certain business names and short phone numbers.
    ''' Otherwise it builds the record from config values, server time and a database location, then
    ''' looks the company up by name and number. If a row is found it sends an UPDATE, and if not it
    ''' sends a positional INSERT.
    ''' </summary>
    Public PANMENU() As String 
    Public PANMENU2() As Integer 
    Public MEMMENU() As String 
    Public MEMMENU2() As Integer 
    Public JAJEMENU() As String 
    Public JAJEMENU2() As Integer 
    Public WONMENU() As String 
    Public WONMENU2() As Integer 
    Public EMMENU() As String 
    Public EMMENU2() As Integer 
    Public UTILMENU() As String 
    Public UTILMENU2() As Integer 
    Public 창MENU() As String 
    Public 열린창목록MENU() As String 

    Public SUB거래명세표() As String 
    Public SUB전표입력() As String 
    Public SUB세금계산서() As String 
    Public SUB판매현황() As String 
    Public SUB순위표() As String 
    Public SUB일보월보() As String 
    Public SUB회계장부() As String 
    Public SUB영업실적() As String 
    Public SUB영업원장() As String 
    Public SUB라벨() As String 
    Public SUB재고보고서() As String 
    Public SUB재고조사서() As String 
    Public SUB소요량() As String 
    Public SUB지점() As String 
    Public SUB복수거래원장() As String 
    Public SUB부가세원장() As String 
    Public SUB발주관리() As String 
    Public SUB수주관리() As String 

    Public KARR() As String 
    Public SAARR() As String 
    Public aFileMenu() As String 
    Public aCfgMenu() As String 
    Dim xey As String = "" 

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlQ(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Returns False when the host or network check fails or an exception is thrown, and True when
    ''' registration is skipped or the statement has been sent. c약관동의 defaults to a single space.
    ''' </summary>
    Public Function F사용자등록(ByVal c버전 As String, Optional ByVal c약관동의 As String = " ") As Boolean
         
        Dim xUSER As Integer
        Dim xUSER2 As Integer 
        Dim 메인 As String = "" 
        Dim c상호 As String 
        Dim c전화 As String 
        Dim xBASE As String 
        Dim [cDate] As Date 
        Dim cDate2 As String 
        If Not config.is호스트OK Then Return False
        If Not IsNetworkConnected() Then Return False
        메인 = config.MAINWORK & TRA(config.xUSERS, ".DR7", , -1, -1) 
        ' When MAINWORK무키락 is set, 메인 is rebuilt with the ".DDR" suffix plus the piece SUBS takes
        ' from MAINWORK무키락, replacing the ".DR7" form.
        If config.MAINWORK무키락 <> "" Then
            메인 = config.MAINWORK & TRA(config.xUSERS, ".DDR", , -1, -1) & SUBS(config.MAINWORK무키락, 2, 1) 
        End If
        
        c상호 = config.sv데모실상호.Trim()
        c전화 = config.sv데모실전화.Trim()
        ' Reports success without contacting the server for this name, an empty name or an empty
        ' company number.
        If c상호 = "메인데이타" Or c상호 = "" Or config.svCOMPNO = "" Then Return True 
        ' Skips registration only when the name or phone test and the service name or service
        ' phone test both hold.
        If (c상호 = "melletec" Or c상호 = "dalrivel" Or c상호 = "zalvolix 영암점" Or c전화.Length < 7) AndAlso (config.sv서비스상호.Trim() = "teltedex" Or config.sv서비스전화.Trim().Length < 7) Then Return True 
        If c상호 = "talsaren" Or c상호 = "beldanex" Or c상호 = "DRNET 개발" Or c상호.Trim() = "마술공주" Then c상호 = config.sv서비스상호
        ' The test here is at most 7 characters, while the skip test above uses fewer than 7. So a
        ' 7-character phone such as 1234567 passes the skip test but is still replaced by the
        ' service phone.
        If c전화.Length <= 7 Then c전화 = config.sv서비스전화 
        If config.x데모용 Then 메인 = config.MAINWORK데모
        ' For this exact XDB string the stored directory is used. Any other value builds path &
        ' "\" & file name from the two cfgRead keys.
        If config.XDB = "veltador/VELNOLIA/D.R.7.0(SqlServer2000)" Then 
            xBASE = config.XDBDIR 
        Else
            xBASE = cfgRead("DRNET_DB_PATH", "", "") & "\" & cfgRead("DRNET_FILE_NAME", "", "") 
        End If
        
        xBASE = xBASE.ToUpper() 
        c상호 = STRT(c상호, "(", "")
        Dim dtCheck As New DataTable() 
        Dim strSql As String = ""
        Dim bOK As Boolean
        Try 
             
            ' Uses the server's date rather than the local clock. cDate2 joins the DTOC date text,
            ' "_" and the first five characters of HH:mm:ss, so 14:05:33 contributes "14:05".
            [cDate] = UtilWebService.GetDate(True) 
            cDate2 = DTOC([cDate], False, 0) & "_" & drLEFT(Format([cDate], "HH:mm:ss"), 5) 
            Dim c약관 As String 
            ' The lookup key is the STRT-transformed svCOMPANY plus svCOMPNO. This is not the c상호
            ' value that the INSERT stores.
            strSql = "Select SALE_USER, ETC_7, BUSINESS_NO From STOCK_COMP_TABLE WHERE COMP_NAME = '" & SqlQ(STRT(config.svCOMPANY, "(", "")) & "' AND COMP_NO = '" & SqlQ(config.svCOMPNO) & "'"  
            dtCheck = UtilWebService.QryHome(strSql, True) 
            Dim r0 As DataRow 
            If dtCheck.Rows.Count > 0 Then 
                r0 = dtCheck.Rows(0) 
                c약관 = NullToStr(r0("ETC_7")) 
                ' A non-blank consent value already stored on the server overrides the argument.
                If c약관.Trim() <> "" Then c약관동의 = c약관 
                
                ' When c버전 contains the text BUSINESS_NO, COMP_TEL3 gets SALE_USER unchanged;
                ' otherwise it gets SALE_USER+1, e.g. 5 becomes 6. The UPDATE targets the row
                ' by the BUSINESS_NO read from the found row.
                If drAT("BUSINESS_NO", c버전, False) > 0 Then
                    xUSER2 = CInt(r0("SALE_USER"))
                Else
                    xUSER2 = CInt(r0("SALE_USER") + 1)
                End If
                xUSER = CInt(r0("BUSINESS_NO"))
                r0 = Nothing
                ' With 메인 blank, DEMO_COMP_MAN is left untouched. The branch below is identical
                ' except that it also writes 메인 there.
                If 메인.Trim() = "" Then
                    strSql = "Update STOCK_COMP_TABLE Set COMP_MAN = '" & SqlQ(config.svCOMPMAN) & "'" & ",COMP_UP = '" & SqlQ(config.svCOMPUP) & "'" &  ",COMP_JONG = '" & SqlQ(config.svCOMPJONG) & "'" &  ",COMP_TEL = '" & SqlQ(c전화) & "'" &  ",COMP_JUSO5 = '" & SqlQ(config.svCOMPZIP) & "'" &  ",COMP_JUSO = '" & SqlQ(config.svCOMPJUSO) & "'" &  ",COMP_JUSO3 = '" & SqlQ(config.svCOMPFAX) & "'" &  ",COMP_CELL = '" & SqlQ(config.svCOMPCELL) & "'" &  ",COMP_JUSO4 = '" & SqlQ(config.svCOMPJUSO2) & "'" &  ",ETC_6 = '" & cDate2 & "'" &  ",ETC_4 = '" & SqlQ(config.xMacAddrSort) & "'" &  ",ETC_5 = '" & SqlQ(config.xCPU) & "'" &  ",PSV_SN = '" & SqlQ(c버전) & "'" &  ",COMP_HAN = '" & SqlQ(c약관동의) & "'" &  ",DB_LIST = '" & SqlQ(config.XDB) & "'" &  ",DB_PATH = '" & SqlQ(xBASE) & "'" &  ",COMP_TEL3 = '" & xUSER2 & "' WHERE BUSINESS_NO = " & xUSER 
                Else
                    strSql = "Update STOCK_COMP_TABLE Set COMP_MAN = '" & SqlQ(config.svCOMPMAN) & "'" & ",COMP_UP = '" & SqlQ(config.svCOMPUP) & "'" &  ",COMP_JONG = '" & SqlQ(config.svCOMPJONG) & "'" &  ",COMP_TEL = '" & SqlQ(c전화) & "'" &  ",COMP_JUSO5 = '" & SqlQ(config.svCOMPZIP) & "'" &  ",COMP_JUSO = '" & SqlQ(config.svCOMPJUSO) & "'" &  ",COMP_JUSO3 = '" & SqlQ(config.svCOMPFAX) & "'" &  ",COMP_CELL = '" & SqlQ(config.svCOMPCELL) & "'" &  ",COMP_JUSO4 = '" & SqlQ(config.svCOMPJUSO2) & "'" &  ",ETC_6 = '" & cDate2 & "'" &  ",ETC_4 = '" & SqlQ(config.xMacAddrSort) & "'" &  ",ETC_5 = '" & SqlQ(config.xCPU) & "'" &  ",DEMO_COMP_MAN = '" & SqlQ(메인) & "'" &  ",PSV_SN = '" & SqlQ(c버전) & "'" &  ",COMP_HAN = '" & SqlQ(c약관동의) & "'" &  ",DB_LIST = '" & SqlQ(config.XDB) & "'" &  ",DB_PATH = '" & SqlQ(xBASE) & "'" &  ",COMP_TEL3 = '" & xUSER2 & "' WHERE BUSINESS_NO = " & xUSER 
                End If
                
            Else 
                If 메인.Trim() = "" Then
                    ' The INSERT is positional with 24 values. The date, MAC string, CPU and the
                    ' blank 메인 are each written twice, so the value order must match the table's
                    ' column order exactly.
                    strSql = "INSERT INTO STOCK_COMP_TABLE Values(" & "'NO'" & ", " & "'" & SqlQ(c상호) & "'" & ", " & "'" & SqlQ(config.svCOMPNO) & "'" & ", " &  "'" & SqlQ(config.svCOMPMAN) & "'" & ", " &  "'" & SqlQ(config.svCOMPUP) & "'" & ", " &  "'" & SqlQ(config.svCOMPJONG) & "'" & ", " &  "'" & SqlQ(c전화) & "'" & ", " &  "'" & SqlQ(config.svCOMPZIP) & "'" & ", " &  "'" & SqlQ(config.svCOMPJUSO) & "'" & ", " &  "'" & SqlQ(config.svCOMPFAX) & "'" & ", " &  "'" & SqlQ(config.svCOMPCELL) & "'" & ", " &  "'" & SqlQ(config.svCOMPJUSO2) & "'" & ", " &  "'" & cDate2 & "'" & ", " &  "'" & cDate2 & "'" & ", " &  "'" & SqlQ(config.xMacAddrSort) & "'" & ", " &  "'" & SqlQ(config.xMacAddrSort) & "'" & ", " &  "'" & SqlQ(config.xCPU) & "'" & ", " &  "'" & SqlQ(config.xCPU) & "'" & ", " &  "'" & SqlQ(메인) & "'" & ", " &  "'" & SqlQ(메인) & "'" & ", " &  "'" & SqlQ(c버전) & "'" & ", " &  "'" & SqlQ(c약관동의) & "'" & ", " &  "'" & SqlQ(config.XDB) & "'" & ", " &  "'" & SqlQ(xBASE) & "'" &  ")" 
                Else
                    ' Same as the branch above, with a non-blank 메인 twice before the version,
                    ' giving 24 values.
                    strSql = "INSERT INTO STOCK_COMP_TABLE Values(" & "'NO'" & ", " & "'" & SqlQ(c상호) & "'" & ", " & "'" & SqlQ(config.svCOMPNO) & "'" & ", " &  "'" & SqlQ(config.svCOMPMAN) & "'" & ", " &  "'" & SqlQ(config.svCOMPUP) & "'" & ", " &  "'" & SqlQ(config.svCOMPJONG) & "'" & ", " &  "'" & SqlQ(c전화) & "'" & ", " &  "'" & SqlQ(config.svCOMPZIP) & "'" & ", " &  "'" & SqlQ(config.svCOMPJUSO) & "'" & ", " &  "'" & SqlQ(config.svCOMPFAX) & "'" & ", " &  "'" & SqlQ(config.svCOMPCELL) & "'" & ", " &  "'" & SqlQ(config.svCOMPJUSO2) & "'" & ", " &  "'" & cDate2 & "'" & ", " &  "'" & cDate2 & "'" & ", " &  "'" & SqlQ(config.xMacAddrSort) & "'" & ", " &  "'" & SqlQ(config.xMacAddrSort) & "'" & ", " &  "'" & SqlQ(config.xCPU) & "'" & ", " &  "'" & SqlQ(config.xCPU) & "'" & ", " &  "'" & SqlQ(메인) & "'" & ", " &  "'" & SqlQ(메인) & "'" & ", " &  "'" & SqlQ(c버전) & "'" & ", " &  "'" & SqlQ(c약관동의) & "'" & ", " &  "'" & SqlQ(config.XDB) & "'" & ", " &  "'" & SqlQ(xBASE) & "'" &  ")" 
                End If
                
            End If
             
            Dim sErr As String = ""
            ' bOK and sErr receive the send result. Success is then reported whenever no exception
            ' was thrown.
            bOK = UtilWebService.NoneQryHome(strSql, sErr) 
            Return True
        Catch ex As Exception
             
        End Try
        
        ' Reached only after an exception inside the Try block, including failures of GetDate,
        ' QryHome or the CInt conversions.
        Return False
    End Function
End Module
