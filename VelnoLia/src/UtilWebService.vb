''' <summary>
''' Resolves an encrypted user key into a web ID, a login ID and a password, then looks the web ID
''' up in the central BASE_WEB table (SupConStr) to build the company's OLE DB connection string,
''' optionally recording login and work activity on the way. Other routines build result DataTables
''' for login and price requests, gather a customer's category code lists, send mail, and turn OleDb
''' commands into Base64 tables and back. Home and e-tax queries go either to a web service or
''' directly to the database, depending on configuration. The time helpers fall back to the local
''' clock. Failures are mostly returned as Korean message strings rather than thrown.
''' </summary>
Module UtilWebService
    Public a직원전화() As String = {"01000000001", "01000000002", "01000000003", "01000000004", "01000000005", _
                               "01000000006", "01000000007", "01000000008", "01000000009", "01000000010", _
                               "01000000011", "01000000012", "01000000013", "01000000014", "01000000015", _
                               "01000000016", "01000000017", "01000000018", "01000000019", "01000000020"}
    Public a엠파크전화() As String = {"01000000021", "0200000000"}
    ''' <summary>
    ''' Base URLs that all end in the same path segment with a trailing slash; the first entry is a
    ''' host name and the others are numeric addresses.
    ''' </summary>
    Public a우리서버() As String = {"http://via.backup-server.example/nttmorder/", _
                                   "http://203.0.113.11/nttmorder/", _
                                   "http://203.0.113.12/nttmorder/", _
                                   "http://203.0.113.13/nttmorder/", _
                                   "http://203.0.113.14/nttmorder/"}

    ''' <summary>
    ''' Decodes the key the same way as UserKeyConStr, but passes WORK on to SupConStr so the user's
    ''' last work is recorded. Its own failure messages carry no "오류발생:" prefix, unlike
    ''' UserKeyConStr, so a prefix check alone does not catch them.
    ''' </summary>
    Public Function UserKeyConStr_With_Log(ByVal cUserKey As String, ByRef cWEBID As String, ByRef c아이디 As String, ByRef c패스워드 As String, WORK As String) As String
        ' The ByRef outputs are assigned only after decryption succeeds and the marker check
        ' passes.
        UserKeyConStr_With_Log = "" : Dim c복호화 As String = ""
        Try
            c복호화 = FEncry.F암호풀기(cUserKey)
        Catch ex As Exception
            UserKeyConStr_With_Log = "복호화 도중 문제발생" : Exit Function
        End Try
        ' A decrypted key that does not contain "#$%" is rejected before any splitting.
        If util.drAT("#$%", c복호화, False) = 0 Then
            UserKeyConStr_With_Log = "유효한 KEY가 아닙니다" : Exit Function
        End If
        Try
            ' The decrypted text must hold at least two "=#=" separators to yield three parts.
            ' With only one separator, index 2 throws, and the catch turns that into a message,
            ' but cWEBID and c아이디 have already been assigned by then.
            cWEBID = Split(c복호화, "=#=")(0)
            c아이디 = Split(c복호화, "=#=")(1)
            c패스워드 = Split(c복호화, "=#=")(2)
        Catch ex As Exception
            UserKeyConStr_With_Log = "복호화 리턴키 문제발생" : Exit Function
        End Try

        ' Login time is not updated here (third argument False); only the work column is touched
        ' when WORK is non-empty.
        UserKeyConStr_With_Log = SupConStr(cWEBID, c아이디, False, WORK)
    End Function
    ''' <summary>
    ''' Reads the first five pipe-separated fields. When the first field is anything other than
    ''' "암호해독", it returns a single "Result" row that echoes that field in TaxMsgSend. Otherwise it
    ''' returns three rows: the encrypted key, a code that is always 0, and a name that is always
    ''' empty, because 평문 and getCODE are never changed.
    ''' </summary>
    Public Function dtLoginOrder(key As String) As DataTable
        dtLoginOrder = Nothing
        Dim 구분 As String, 파라1 As String, 파라2 As String, 파라3 As String, 비고 As String
        Dim aKey() As String = util.drSPLIT(key, "|", 10, 1000)
        구분 = aKey(0) : 파라1 = aKey(1) : 파라2 = aKey(2) : 파라3 = aKey(3) : 비고 = aKey(4)
        ' The key is upper-cased, so "abc" and "ABC" produce the same encrypted value.
        Dim sKey As String = 파라1.ToUpper, 평문 As String = "", 암호화 As String = ""
        dtLoginOrder = New DataTable
        dtLoginOrder.TableName = "Search_Login"
        Dim dc As DataColumn
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "KeyType" : dtLoginOrder.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "KeyData" : dtLoginOrder.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "TaxMsgSend" : dtLoginOrder.Columns.Add(dc)
        If 구분 = "암호해독" Then GoTo NEXT_SKEY
        Dim dr = dtLoginOrder.NewRow
        dr("KeyType") = "Result" : dr("KeyData") = "입고문제" : dr("TaxMsgSend") = 구분
        dtLoginOrder.Rows.Add(dr) : Exit Function

NEXT_SKEY:
        암호화 = FEncry.F암호걸기(sKey & "=#=", False) : Dim getCODE As Integer = 0
        dr = dtLoginOrder.NewRow
        dr("KeyType") = "EncryKey" : dr("KeyData") = "암호화키" : dr("TaxMsgSend") = 암호화
        dtLoginOrder.Rows.Add(dr)

        dr = dtLoginOrder.NewRow
        dr("KeyType") = "ENCRY_CODE" : dr("KeyData") = "암호화코드" : dr("TaxMsgSend") = getCODE
        dtLoginOrder.Rows.Add(dr)

        dr = dtLoginOrder.NewRow
        dr("KeyType") = "PTName" : dr("KeyData") = "사업자명" : dr("TaxMsgSend") = 평문
        dtLoginOrder.Rows.Add(dr)
    End Function

    ''' <summary>
    ''' Parses up to ten pipe fields: the encrypted key, the search value, the numeric sequence and
    ''' partner code, the option, two prices, quantity, count and input price. It builds a table of
    ''' fourteen string columns. The company database comes from UserKeyConStr, and its common
    ''' initialisation is read through a Dr_Web object; any error comes back as a table row, not as
    ''' an exception.
    ''' </summary>
    Public Function ItemSearchPrice(key As String) As DataTable
        ItemSearchPrice = Nothing
        Dim ENC_key, 검색Value1 As String, 입력_KeySeq, 입력_PTcode As Integer, 검색Option As String
        Dim Price, Price_VAT As Object, 입력_Qty, 입력_Cnt As String, 입력_Price As Integer
        Dim aKey() As String = util.drSPLIT(key, "|", 20, 1000)
        ENC_key = aKey(0) : 검색Value1 = aKey(1)
        입력_KeySeq = CInt(util.drVAL(aKey(2), True)) : 입력_PTcode = CInt(util.drVAL(aKey(3), True))
        검색Option = aKey(4)
        Price = util.drVAL(aKey(5), True) : Price_VAT = util.drVAL(aKey(6), True)
        입력_Qty = aKey(7) : 입력_Cnt = aKey(8)
        입력_Price = CInt(util.drVAL(aKey(9), True))
        Dim dtPrice As DataTable
        dtPrice = New DataTable() : dtPrice.TableName = "SEARCH_ITEM_PRICE"
        ' The second assignment replaces the first table, so the table that is built and returned
        ' is the one named BASE_PRICE.
        dtPrice = New DataTable() : dtPrice.TableName = "BASE_PRICE"

        Dim dc As DataColumn
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_Code" : dtPrice.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_Name" : dtPrice.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_Barcode" : dtPrice.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_Qty" : dtPrice.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_24chul" : dtPrice.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_Maker" : dtPrice.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_img1" : dtPrice.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_Outline" : dtPrice.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_Price1" : dtPrice.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_Price2" : dtPrice.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_Price" : dtPrice.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_img2" : dtPrice.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_img3" : dtPrice.Columns.Add(dc)
        dc = New DataColumn : dc.DataType = Type.GetType("System.String") : dc.ColumnName = "Good_homepage" : dtPrice.Columns.Add(dc)
        Dim 회사DB As String = "", cWEBID As String = "", c아이디 As String = "", c패스워드 As String = "", c오류내용 As String = ""
        회사DB = UserKeyConStr(ENC_key, cWEBID, c아이디, c패스워드)
        ' When the connection lookup fails, identified by its leading error text, the table is
        ' returned with its columns but no rows.
        If util.drLEFT(회사DB, 5) = "오류발생" Then Return dtPrice
        ' Dr_Web carries the connection string, the ID and the password, and the initialisation
        ' read below needs its Conn to be open, hence the Open/Close pair around it.
        Dim oDr As Dr_Web = New Dr_Web : oDr.ConnStr = 회사DB : oDr.xID = c아이디 : oDr.xPASSWORD = c패스워드
        oDr.ini = New Dr_ini_Web
        oDr.Conn = New System.Data.OleDb.OleDbConnection(oDr.ConnStr)
        oDr.Conn.Open()
        c오류내용 = oDr.ini.F공통처리초기화읽기(oDr)
        oDr.Conn.Close()
        ' An empty string from F공통처리초기화읽기 means success; anything else is reported to the caller.
        If c오류내용 <> "" Then
            Dim drget = dtPrice.NewRow
            drget("Good_Code") = "" : drget("Good_Name") = "" : drget("Good_Barcode") = ""
            drget("Good_Qty") = "" : drget("Good_24chul") = "" : drget("Good_Maker") = ""
            ' Every column gets an empty string so consumers receive a complete row; the error
            ' text alone sits in Good_Outline, prefixed with "오류문구".
            drget("Good_img1") = "" : drget("Good_Outline") = "오류문구" & c오류내용 : drget("Good_Price1") = ""
            drget("Good_Price2") = "" : drget("Good_Price") = "" : drget("Good_img2") = ""
            drget("Good_img3") = "" : drget("Good_homepage") = ""
            dtPrice.Rows.Add(drget) : Return dtPrice
        End If
    End Function

    ''' <summary>
    ''' Checks the address, then the mail-server setting, then sends to a single recipient with the
    ''' given attachments. It returns "메일송신 : " plus the address on success, or "오류:" plus the
    ''' form's ErrorMsg on failure.
    ''' </summary>
    Public Function F메일(ByVal oDr As Dr_Web, ByVal tb이메일 As String, ByVal p문서제목 As String, ByVal p문서내용 As String, pa첨부파일() As String) As String
        Dim frm이메일 As frmEMAIL_Web
        ' Only the presence of "@" is checked, so a value such as "a@" passes this test.
        If util.drAT("@", tb이메일, False) = 0 Then Return "이메일주소 입력오류"

        ' The setting value 1 disables mail, and the method stops before any form is created.
        If oDr.cfg숫자("메일서버사용구분", , "") = 1 Then Return "메일서버 사용 안함"

        frm이메일 = New frmEMAIL_Web : frm이메일.p이메일거래처 = 0
        frm이메일.pa첨부파일 = pa첨부파일
        ' Attachments are passed through the form's own pa첨부파일 property, which was just assigned
        ' from the argument.
        If frm이메일.F메일송신(oDr, "", New String() {tb이메일}, p문서제목, p문서내용, frm이메일.pa첨부파일) Then
            Return "메일송신 : " & tb이메일
        Else
            Return "오류:" & frm이메일.ErrorMsg
        End If
    End Function
    ''' <summary>
    ''' Fills two comma-separated code lists from one BASE_거래처 row. Positive values of
    ''' WEB_DAECODE1..50 go into sql대분류, and positive values of WEB_DETCODE51..80 go into
    ''' sql대분류개별품목. Both outputs stay empty when ORD_PTCODE is zero or negative, or when no row
    ''' matches.
    ''' </summary>
    Public Sub F거래처별_온라인주문대대분류(ByVal conn As System.Data.OleDb.OleDbConnection, ByVal ORD_PTCODE As Integer, ByRef sql대분류 As String, ByRef sql대분류개별품목 As String)
        sql대분류 = "" : sql대분류개별품목 = ""
        If ORD_PTCODE > 0 Then
            Dim qry As String = "" : qry = "SELECT WEB_DAECODE1, WEB_DAECODE2, WEB_DAECODE3, WEB_DAECODE4, WEB_DAECODE5, WEB_DAECODE6, WEB_DAECODE7, WEB_DAECODE8, WEB_DAECODE9, WEB_DAECODE10, " & _
                                          "WEB_DAECODE11, WEB_DAECODE12, WEB_DAECODE13, WEB_DAECODE14, WEB_DAECODE15, WEB_DAECODE16, WEB_DAECODE17, WEB_DAECODE18, WEB_DAECODE19, WEB_DAECODE20, " & _
                                          "WEB_DAECODE21, WEB_DAECODE22, WEB_DAECODE23, WEB_DAECODE24, WEB_DAECODE25, WEB_DAECODE26, WEB_DAECODE27, WEB_DAECODE28, WEB_DAECODE29, WEB_DAECODE30, " & _
                                          "WEB_DAECODE31, WEB_DAECODE32, WEB_DAECODE33, WEB_DAECODE34, WEB_DAECODE35, WEB_DAECODE36, WEB_DAECODE37, WEB_DAECODE38, WEB_DAECODE39, WEB_DAECODE40, " & _
                                          "WEB_DAECODE41, WEB_DAECODE42, WEB_DAECODE43, WEB_DAECODE44, WEB_DAECODE45, WEB_DAECODE46, WEB_DAECODE47, WEB_DAECODE48, WEB_DAECODE49, WEB_DAECODE50, " & _
                                          "WEB_DETCODE51, WEB_DETCODE52, WEB_DETCODE53, WEB_DETCODE54, WEB_DETCODE55, WEB_DETCODE56, WEB_DETCODE57, WEB_DETCODE58, WEB_DETCODE59, WEB_DETCODE60, " & _
                                          "WEB_DETCODE61, WEB_DETCODE62, WEB_DETCODE63, WEB_DETCODE64, WEB_DETCODE65, WEB_DETCODE66, WEB_DETCODE67, WEB_DETCODE68, WEB_DETCODE69, WEB_DETCODE70, " & _
                                          "WEB_DETCODE71, WEB_DETCODE72, WEB_DETCODE73, WEB_DETCODE74, WEB_DETCODE75, WEB_DETCODE76, WEB_DETCODE77, WEB_DETCODE78, WEB_DETCODE79, WEB_DETCODE80 " & _
                                          "FROM BASE_거래처 WHERE PTCODE=" & ORD_PTCODE
            ' Fill opens the connection itself if it is closed and restores that state afterwards,
            ' so the caller's connection does not need to be open.
            Dim adp = New OleDb.OleDbDataAdapter(qry, conn) : Dim dt = New DataTable : adp.Fill(dt)
            Dim IJ As Integer = 0 : Dim getVal As Integer = 0
            If dt.Rows.Count > 0 Then
                For IJ = 1 To 50
                    With dt.Rows(0)
                        ' Null columns count as 0 through NullToNum, and zero or negative codes
                        ' are skipped. For example, DAECODE1=3, DAECODE2=0 and DAECODE3=7 give
                        ' "3,7,".
                        getVal = CInt(util.NullToNum(.Item("WEB_DAECODE" & util.PSTR(IJ))))
                        If getVal > 0 Then sql대분류 += CStr(getVal) & ","
                    End With
                Next
                For IJ = 51 To 80
                    With dt.Rows(0)
                        getVal = CInt(util.NullToNum(.Item("WEB_DETCODE" & util.PSTR(IJ))))
                        If getVal > 0 Then sql대분류개별품목 += CStr(getVal) & ","
                    End With
                Next
            End If
            ' Drops the trailing comma with a 1-based substring of length minus one, so "3,7,"
            ' becomes "3,7". The length guard keeps an empty list from becoming a negative length.
            If sql대분류.Length > 0 Then sql대분류 = util.SUBS(sql대분류, 1, sql대분류.Length - 1)
            If sql대분류개별품목.Length > 0 Then sql대분류개별품목 = util.SUBS(sql대분류개별품목, 1, sql대분류개별품목.Length - 1)
        End If
    End Sub
    ''' <summary>
    ''' Rejects blank or whitespace-only keys, then decodes the key like UserKeyConStr_With_Log, but
    ''' every failure here is prefixed with "오류발생:". No login time or work is recorded.
    ''' </summary>
    Public Function UserKeyConStr(ByVal cUserKey As String, ByRef cWEBID As String, ByRef c아이디 As String, ByRef c패스워드 As String) As String
        If cUserKey.Trim.Length = 0 Then Return "오류발생:등록KEY 길이"
        Dim c오류내용 As String = "" : UserKeyConStr = "" : Dim c복호화 As String = ""
        Try
            c복호화 = FEncry.F암호풀기(cUserKey)
        Catch ex As Exception
            c오류내용 = "복호화 도중 문제발생"
            Return "오류발생:" & c오류내용
        End Try

        If util.drAT("#$%", c복호화, False) = 0 Then
            c오류내용 = "유효한 KEY가 아닙니다"
            Return "오류발생:" & c오류내용
        End If

        Try
            cWEBID = Split(c복호화, "=#=")(0)
            c아이디 = Split(c복호화, "=#=")(1)
            c패스워드 = Split(c복호화, "=#=")(2)
        Catch ex As Exception
            c오류내용 = "복호화 리턴키 문제발생"
            Return "오류발생:" & c오류내용
        End Try

        ' SupConStr can still return a message without the prefix for an unregistered or suspended
        ' company.
        UserKeyConStr = SupConStr(cWEBID, c아이디, False, "")

    End Function
    ''' <summary>
    ''' Returns a Jet OLE DB connection string built from the company's BASE_WEB row. On a database
    ''' exception it returns "오류발생:초회사 DB 문제발생"; for an unregistered or suspended company it returns
    ''' the bare message through the 오류발생 label. When is최근접속기록 is True, it also updates the login
    ''' columns. When WORK is non-empty, it stamps the user's row in BASE_WEB_USER.
    ''' </summary>
    Public Function SupConStr(ByVal cWEBID As String, ByVal c아이디 As String, Optional ByVal is최근접속기록 As Boolean = False, Optional WORK As String = "") As String
        SupConStr = "" : Dim nUSERREF As Integer = 0 : Dim c오류내용 As String = ""
        Dim supconn As New OleDb.OleDbConnection(config.SMARTconnStr)
        Dim supcmd As OleDb.OleDbCommand : Dim sup_dr As OleDb.OleDbDataReader
        Dim c웹접속로그ID As Integer
        Try
            supconn.Open() : supcmd = supconn.CreateCommand
            ' OleDb binds "?" placeholders by position, not by name, so parameters must be added
            ' in the same order as the placeholders appear.
            supcmd.Parameters.Add("WEBID", OleDb.OleDbType.VarWChar, 20) : supcmd.Parameters("WEBID").Value = cWEBID
            Dim qry As String
            qry = "SELECT SERVERIP, DBNAME, Mfile, WEB_USE, WEBUSERREF, LASTLOGIN, LOGINCOUNT, ORDERNO FROM BASE_WEB Where WEBID = ?"
            supcmd.CommandText = qry : sup_dr = supcmd.ExecuteReader()
            If sup_dr.Read = True Then
                ' The company must have WEB_USE equal to "사용". A GoTo out of the Try still runs
                ' the Finally block, so the connection closes on these error paths too.
                If util.NullToStr(sup_dr("WEB_USE")) <> "사용" Then
                    c오류내용 = "서비스가 중지되었습니다. 담당자에게 문의하세요" : GoTo 오류발생
                End If
            Else
                sup_dr.Close() : c오류내용 = "등록되지않은 회사입니다" : GoTo 오류발생
            End If
            Dim sentence_srvr, sentence_db, sentence_user, sentence_pass As String
            ' Server, database and user values are upper-cased before they go into the connection
            ' string.
            sentence_srvr = sup_dr("SERVERIP").ToString.ToUpper
            sentence_db = sup_dr("DBNAME").ToString.ToUpper
            sentence_user = sup_dr("Mfile").ToString.ToUpper
            sentence_pass = CStr(sup_dr("WEB_USE"))
            SupConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sentence_srvr _
                        & ";Initial Catalog=" & sentence_db & ";User Id=" & sentence_user _
                        & ";Password=" & FEncry.F디코드(sentence_pass)
            nUSERREF = sup_dr("WEBUSERREF")
            ' A null LOGINCOUNT counts as 0, and the update below writes the value plus one; for
            ' example, 41 is stored as 42.
            c웹접속로그ID = CInt(util.NullToNum(sup_dr("LOGINCOUNT")))
            sup_dr.Close()

            If is최근접속기록 = True Then
                ' The parameters are cleared and re-added in placeholder order: LASTLOGCOM first,
                ' then WEBID.
                supcmd.Parameters.Clear()
                supcmd.Parameters.AddWithValue("LASTLOGCOM", c아이디.ToUpper)
                supcmd.Parameters.AddWithValue("WEBID", cWEBID)
                ' The timestamp comes from the local clock and is written as a "yyyy-MM-dd
                ' HH:mm:ss" literal in the SQL text.
                supcmd.CommandText = "Update BASE_WEB Set LASTLOGIN = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', LASTLOGCOM = ?, LOGINCOUNT = " & (c웹접속로그ID + 1) & " Where WEBID = ?"
                supcmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
            c오류내용 = "초회사 DB 문제발생"
            SupConStr = "오류발생:" & c오류내용 : Exit Function
        Finally
            supconn.Close()
        End Try

        ' Work logging runs in its own Try with an empty catch, so a failure here never changes
        ' the connection string already returned.
        Try
            If WORK <> "" Then
                Dim connUser As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.HostConnStr)
                ' WEBID and 아이디 are upper-cased to match the stored values. The CommandBuilder
                ' generates the UPDATE from this SELECT *, which needs a key column in
                ' BASE_WEB_USER.
                Dim adpUser As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM BASE_WEB_USER WHERE WEBID = ? AND 아이디 = ?", connUser)
                adpUser.SelectCommand.Parameters.AddWithValue("WEBID", cWEBID.ToUpper)
                adpUser.SelectCommand.Parameters.AddWithValue("아이디", c아이디.ToUpper)
                Dim cmdbBase_WEB_USER As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(adpUser)
                Dim dtBase_WEB_USER As DataTable = New DataTable : adpUser.Fill(dtBase_WEB_USER)
                ' Only the first matching user row is stamped with the current time and the WORK
                ' text.
                If dtBase_WEB_USER.Rows.Count > 0 Then
                    dtBase_WEB_USER.Rows(0)("최종작업일시") = Now
                    dtBase_WEB_USER.Rows(0)("작업") = WORK
                    adpUser.Update(dtBase_WEB_USER)
                End If
            End If
        Catch ex As Exception
        End Try
        ' Keeps the success path from falling through into the error label below.
        Exit Function
오류발생:
        ' Reached only through GoTo, for an unknown or suspended company; the message is returned
        ' without the "오류발생:" prefix.
        SupConStr = c오류내용 : Exit Function
    End Function
    ''' <summary>
    ''' Appends the numeric id to the help base URL. When config.is서버대체 is set, util.STRT swaps the
    ''' host part for the alternate server, so the path and id stay the same.
    ''' </summary>
    Public Function url_Help(id As Integer) As String
        url_Help = "http://www.helpdesk.example/help/" & id
        If config.is서버대체 Then url_Help = util.STRT(url_Help, "http://www.helpdesk.example", "http://203.0.113.20:8008")
    End Function
    Public Function url_Help_staff(id As Integer) As String
        url_Help_staff = "http://www.helpdesk.example/help_staff/" & id
        If config.is서버대체 Then url_Help_staff = util.STRT(url_Help_staff, "http://www.helpdesk.example", "http://203.0.113.20:8008")
    End Function
    Public Function url_Help_images() As String
        url_Help_images = "http://www.helpdesk.example/help_staff/images/"
        If config.is서버대체 Then url_Help_images = util.STRT(url_Help_images, "http://www.helpdesk.example", "http://203.0.113.20:8008")
    End Function

    Private Function ExecuteTableCommand(ByVal dtParam As DataTable, ByVal sql As String, ByRef errMsg As String, ByVal isIdentity As Boolean, ByRef newCode As Integer) As Boolean
        Dim conn As New OleDb.OleDbConnection(config.HostConnStr) : Dim cmd As OleDb.OleDbCommand
        cmd = conn.CreateCommand() : errMsg = "" : newCode = -1
        ' Text that is not valid Base64 throws FormatException here, before the Try, so the error
        ' reaches the caller instead of errMsg.
        sql = Base64Decoding(sql)
        If util.drAT(config.xWebServicePass, sql, False) = 0 Then
            errMsg = "KEY암호 인식 오류" : ExecuteTableCommand = False : Exit Function
        End If
        sql = util.STRT(sql, config.xWebServicePass, "")
        Try
            With dtParam
                For i As Integer = 0 To .Rows.Count - 1
                    With .Rows(i)
                        ' Parameters are added in row order, and since OleDb binds positionally,
                        ' the row order must follow the "?" order in the SQL. The Scale column is
                        ' not read here.
                        cmd.Parameters.Add(CStr(.Item("ParameterName")), CType(.Item("OleDbType"), OleDb.OleDbType), CInt(.Item("Size")))
                        If .Item("OleDbType") = OleDb.OleDbType.VarChar Then
                            ' VarChar values were Base64-encoded by cmd2table and are decoded back
                            ' to text; all other types are passed through as stored.
                            cmd.Parameters.Item(.Item("ParameterName")).Value = Base64Decoding(.Item("Value"))
                        Else
                            cmd.Parameters.Item(.Item("ParameterName")).Value = .Item("Value")
                        End If
                    End With
                Next i
            End With
            ' The statement and the @@IDENTITY query share one connection and transaction, so the
            ' identity read refers to the insert just executed.
            conn.Open() : Dim trans As OleDb.OleDbTransaction : trans = conn.BeginTransaction() : cmd.Transaction = trans
            cmd.CommandText = sql : cmd.ExecuteNonQuery()
            If isIdentity = True Then cmd.CommandText = "SELECT @@IDENTITY AS GOODCODE" : newCode = cmd.ExecuteScalar
            trans.Commit()
        Catch ex As Exception
            errMsg = ex.Message : Return False
        Finally
            conn.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Serialises a command for transport. The ByRef sql receives Base64 of the command text with
    ''' the pass text appended, and the returned table holds one row per parameter with its name,
    ''' type as Int32, size, scale and value. For example, the VarChar value "abc" is stored as
    ''' "YWJj".
    ''' </summary>
    Public Function cmd2table(ByVal cmd As OleDb.OleDbCommand, ByRef sql As String) As DataTable
        Dim i As Integer = 0
        sql = Base64Encoding(cmd.CommandText & config.xWebServicePass)
        cmd2table = New DataTable : cmd2table.TableName = "sqlcommand"
        cmd2table.Columns.Add(New DataColumn("ParameterName", Type.GetType("System.String")))
        cmd2table.Columns.Add(New DataColumn("OleDbType", Type.GetType("System.Int32")))
        cmd2table.Columns.Add(New DataColumn("Size", Type.GetType("System.Int32")))
        cmd2table.Columns.Add(New DataColumn("Scale", Type.GetType("System.Int32")))
        cmd2table.Columns.Add(New DataColumn("Value", Type.GetType("System.Object")))
        Dim dr As DataRow, pm As OleDb.OleDbParameter
        For i = 0 To cmd.Parameters.Count - 1
            pm = cmd.Parameters(i) : dr = cmd2table.NewRow : dr("ParameterName") = pm.ParameterName
            dr("OleDbType") = pm.OleDbType : dr("Size") = pm.Size : dr("Scale") = pm.Scale
            ' Only VarChar values are Base64-encoded, matching the decoding rule in
            ' ExecuteTableCommand.
            If pm.OleDbType = OleDb.OleDbType.VarChar Then
                dr("Value") = Base64Encoding(pm.Value)
            Else
                dr("Value") = pm.Value
            End If
            cmd2table.Rows.Add(dr) : pm = Nothing
        Next
    End Function
    ''' <summary>
    ''' UTF-8 bytes to Base64. A Nothing argument makes GetBytes throw ArgumentNullException.
    ''' </summary>
    Public Function Base64Encoding(ByVal ori As String) As String
        Dim byts() As Byte
        byts = System.Text.Encoding.UTF8.GetBytes(ori)
        Return Convert.ToBase64String(byts)
    End Function
    ''' <summary>
    ''' Base64 to UTF-8 text; malformed input throws FormatException.
    ''' </summary>
    Public Function Base64Decoding(ByVal cEncoded As String) As String
        Dim byts() As Byte
        byts = Convert.FromBase64String(cEncoded)
        Return System.Text.Encoding.UTF8.GetString(byts)
    End Function

    ''' <summary>
    ''' Uses NTP unless the mini ERP server is in use or svTM_SERVER is 1. Otherwise it reads the
    ''' first 19 characters from the primary time page, then from the backup page, and converts them
    ''' to Date. An unparsable reply throws inside the Try and counts as a failure.
    ''' </summary>
    Public Function GetDate(ByVal isMiniErp서버사용 As Boolean) As Date
        If isMiniErp서버사용 = False And config.svTM_SERVER <> 1 Then
            Return GetNtpDate()
        End If
        Dim client As New System.Net.WebClient : client.Encoding = System.Text.Encoding.UTF8
        Dim success As Boolean : success = True
        Try
            GetDate = util.drLEFT(client.DownloadString("http://www.helpdesk.example/tools/gettime.asp"), 19)
        Catch ex1 As Exception
            util.F에러리포트("시간서버 시간조회 오류:" & ex1.Message, , False)
            Try
                GetDate = util.drLEFT(client.DownloadString("http://www.backup-server.example/tools/gettime.asp"), 19)
            Catch ex As Exception
                ' When both time pages fail, the local clock is used and success is set to False,
                ' so the offset below is not applied to it.
                success = False : GetDate = Now
                util.F에러리포트("시간서버 시간조회 오류:" & ex.Message, , False)
            End Try
        End Try
        If success = True Then
            ' The configured hour offset is added only to a server-supplied time; for example,
            ' 10:00 with svTIMEDIFF 9 becomes 19:00.
            GetDate = GetDate.AddHours(config.svTIMEDIFF)
        End If
    End Function

    ''' <summary>
    ''' Falls back to the local clock on any NTP failure, and no hour offset is applied on either
    ''' path.
    ''' </summary>
    Private Function GetNtpDate() As Date
        Try
            Dim client As New util.NetworkTime : GetNtpDate = client.GetDateTime(False)
            client = Nothing
        Catch ex As Exception
            GetNtpDate = Now
        End Try
    End Function

    ''' <summary>
    ''' Asks the Etax3 web service for the time; on failure it reports the error and returns the
    ''' local clock.
    ''' </summary>
    Public Function WebGetDate() As Date
        Dim i_dret As New peltefen1444_81_Etax3.Etax3
        Try
            WebGetDate = i_dret.getdate : Exit Function
        Catch ex As Exception
            WebGetDate = Now : util.F에러리포트("웹서버 시간조회 오류:" & ex.Message, , False) : Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Reads the host database clock with GETDATE(). On failure it reports the error and returns
    ''' the local clock; the Finally block closes the connection only if it was created.
    ''' </summary>
    Public Function SqlGetDate() As Date
        Dim i_conn As OleDb.OleDbConnection = Nothing
        Try
            i_conn = New OleDb.OleDbConnection(config.HostConnStr) : Dim i_cmd As OleDb.OleDbCommand
            i_conn.Open() : i_cmd = i_conn.CreateCommand
            i_cmd.CommandText = "SELECT GETDATE() AS TDATE" : SqlGetDate = i_cmd.ExecuteScalar
        Catch ex As Exception
            SqlGetDate = Now : util.F에러리포트("SQL서버 시간조회 오류:" & ex.Message, , False) : Exit Function
        Finally
            If i_conn IsNot Nothing Then i_conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Always queries the database directly; is웹서비스사용허용 does not affect the routing.
    ''' </summary>
    Public Function QryHome(ByVal sql As String, Optional is웹서비스사용허용 As Boolean = True) As DataTable
        Return QryHomeDb(sql)
    End Function

    ''' <summary>
    ''' Sends the SQL with the pass text appended to the Etax3 service. On error it logs the message
    ''' together with the SQL and returns the empty table.
    ''' </summary>
    Private Function QryHomeWeb(ByVal sql As String) As DataTable
        Dim dt As New DataTable : Dim svc As New peltefen1444_81_Etax3.Etax3
        Try
            dt = svc.QryHome(sql & config.xWebServicePass) : Return dt
        Catch ex As Exception
            util.F에러리포트("NONQuery Error:" & ex.Message & vbLf & sql, , False) : Return dt
        Finally
            svc.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Errors are logged and the table is still returned, so an empty result cannot be told apart
    ''' from a failed query.
    ''' </summary>
    Private Function QryHomeDb(ByVal sql As String) As DataTable
        Dim conn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(config.HostConnStr)
        Dim dt As New DataTable : Dim adp As OleDb.OleDbDataAdapter
        Try
            adp = New OleDb.OleDbDataAdapter(sql, conn) : adp.Fill(dt)
        Catch ex As Exception
            util.F에러리포트("NONQuery Error:" & ex.Message & vbLf & sql, , False)
        Finally
            conn.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Routes to the web service only when no substitute server is configured and the
    ''' "미니ERP서버EXE사용" setting is 1; otherwise the statement runs against the host database.
    ''' </summary>
    Public Function NoneQryHome(ByVal sql As String, Optional ByRef ErrMsg As String = "") As Boolean
        If config.is서버대체 = False AndAlso util.cfg숫자("미니ERP서버EXE사용", , "") = 1 Then
            Return NoneQryHomeWeb(sql, ErrMsg)
        Else
            Return NoneQryHomeDb(sql, ErrMsg)
        End If
    End Function

    Private Function NoneQryHomeWeb(ByVal sql As String, ByRef errMsg As String) As Boolean
        Dim svc As New peltefen1444_81_Etax3.Etax3 : Dim encoded As String
        ' The pass text is appended before encoding, so the service receives Base64 of the SQL
        ' plus the pass text.
        encoded = Base64Encoding(sql & config.xWebServicePass)
        Try
            NoneQryHomeWeb = svc.NoneQryHome64(encoded, errMsg)
        Catch ex As Exception
            NoneQryHomeWeb = False : errMsg = ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Returns True whenever ExecuteNonQuery does not throw, even if no rows were affected.
    ''' </summary>
    Private Function NoneQryHomeDb(ByVal sql As String, ByRef errMsg As String) As Boolean
        errMsg = ""
        Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.HostConnStr)
        Dim cmd As OleDb.OleDbCommand
        Try
            conn.Open() : cmd = conn.CreateCommand : cmd.CommandText = sql : cmd.ExecuteNonQuery()
        Catch ex As Exception
            errMsg = ex.Message : Return False
        Finally
            conn.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Uses the same routing rule as NoneQryHome, switching between the web service and the e-tax
    ''' database.
    ''' </summary>
    Public Function QryETax(ByVal sql As String) As DataTable
        If config.is서버대체 = False AndAlso util.cfg숫자("미니ERP서버EXE사용", , "") = 1 Then
            Return QryETaxWeb(sql)
        Else
            Return QryETaxDb(sql)
        End If
    End Function

    Private Function QryETaxWeb(ByVal sql As String) As DataTable
        Dim dt As New DataTable : Dim svc As New peltefen1444_81_Etax3.Etax3
        Try
            dt = svc.QryETax(sql & config.xWebServicePass) : Return dt
        Catch ex As Exception
            ' Unlike QryHomeWeb, the logged message leaves out the SQL text.
            util.F에러리포트("NONQuery Error:" & ex.Message, , False) : Return dt
        Finally
            svc.Dispose()
        End Try
    End Function

    Private Function QryETaxDb(ByVal sql As String) As DataTable
        ' Connects with HostTax싱크ConnStr, not HostConnStr, so e-tax queries hit a separate
        ' database; errors are logged and the table is still returned.
        Dim conn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(config.HostTax싱크ConnStr)
        Dim dt As New DataTable : Dim adp As OleDb.OleDbDataAdapter
        Try
            adp = New OleDb.OleDbDataAdapter(sql, conn) : adp.Fill(dt)
        Catch ex As Exception
            util.F에러리포트("QryETax Error:" & ex.Message, , False)
        Finally
            conn.Close()
        End Try
        Return dt
    End Function
End Module
