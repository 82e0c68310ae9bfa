Imports System.IO
Imports System.Data.OleDb
Imports DevExpress.XtraWizard
Imports DevExpress.XtraEditors
Partial Public Class SetupWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the product key against the licence server and records the install. A key with no
    ''' MacAddr is claimed for this PC. A key already on this PC with the same number allows
    ''' reinstall without writing anything. A key on exactly one other PC can be moved: the old
    ''' row's expiry is pulled in and a new row is added. Every refusal returns False and sets
    ''' is사업자번호wrong.
    ''' </summary>
    Function F제품번호인증() As Boolean
        Dim da As OleDbDataAdapter, cb As OleDbCommandBuilder
        Dim dt As DataTable
        Dim OLEconn As OleDbConnection
        Dim cSQL As String
        Dim dr As DataRow

        c제품번호 = tb제품번호1.Text.Trim + tb제품번호2.Text.Trim + tb제품번호3.Text.Trim
        ' Single quotes are passed to STRT along with an empty string before the key is sent as a
        ' query parameter.
        c제품번호 = STRT(c제품번호, "'", "")

        If which제품2_1 = "개인" Then
            ' Example: cb개인 "010", tb사업번호2 "1234", tb사업번호3 "5678" gives "010-1234-5678". The next
            ' line passes spaces to STRT with an empty string.
            c사업번호 = cb개인.Text + "-" + tb사업번호2.Text.Trim + "-" + tb사업번호3.Text.Trim
            c사업번호 = STRT(c사업번호, " ", "")
        Else
            c사업번호 = tb사업번호1.Text.Trim + "-" + tb사업번호2.Text.Trim + "-" + tb사업번호3.Text.Trim
            ' A number that fails SAUPCHK is still accepted if the user answers Yes.
            If Not SAUPCHK(c사업번호) Then
                If MsgBox("사업자등록번호가 틀렸습니다. 계속진행할까요?", MsgBoxStyle.YesNo, c사업번호) = MsgBoxResult.No Then
                    is사업자번호wrong = True
                    Return False
                End If
            End If
        End If
        If MsgBox("위 사업자번호(휴대폰)로 경영박사를 사용 및 등록할까요?", MsgBoxStyle.YesNo, c사업번호) <> MsgBoxResult.Yes Then
            is사업자번호wrong = True
            Return False
        End If

        ' The server clock must be read before the query, because the expiry filter uses it.
        If Not F시계동기화() Then
            is사업자번호wrong = True
            Return False
        End If

        ' Only rows that have a dealer, match the key in column mac, have ddate2 not before
        ' today's server date, and are not marked '승인취소' count as active. ddate2 is compared in
        ' the text form produced by DTOC4. Sorting by autokey descending makes Rows(0) the newest
        ' active row.
        cSQL = "select * from drnokey where dealer is not null and rtrim(dealer)<>'' and mac=? and ddate2>=? and ddate2<>'승인취소' order by autokey desc"
        OLEconn = New OleDbConnection(HostConnStr)
        da = New OleDbDataAdapter(cSQL, OLEconn)
        da.SelectCommand.Parameters.AddWithValue("@mac", c제품번호)
        da.SelectCommand.Parameters.AddWithValue("@ddate2", DTOC4(x서버시계))
        ' The command builder supplies the insert and update commands that da.Update uses at the
        ' end.
        cb = New OleDbCommandBuilder(da)

        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count = 0 Then
            MsgBox("CD에 있는 제품번호 12자리를 확인하세요.", MsgBoxStyle.Critical, "경영박사 설치 프로그램 - 설치오류DB")
            is사업자번호wrong = True
            Return False
        End If
        dr = dt.Rows(0)
        c제품명코드 = NullToStr(dr("prod"))
        n유저수 = NullToNum(dr("users"))
        c가상제품번호 = NullToNum(dr("vt_sn"))
        cMacAddr = NullToStr(dr("MacAddr"))

        ' An empty MacAddr means the key has never been activated, so this row is filled in for
        ' this PC. The three keycheck hashes are then computed from the new values.
        If NullToStr(dr("MacAddr")).Trim = "" Then
            dr("saup") = c사업번호
            dr("company") = tb상호.Text.Trim
            dr("MacAddr") = xMacAddr
            dr("os") = OS2()
            dr("ddate") = DTOC4(x서버시계)
            dr("recent") = x서버시계

            dr("keycheck") = FEncry.F암호걸기(dr("mac") & ASPACE(c제품명코드, 1) & drSTR(n유저수, 3))
            dr("keycheck2") = FEncry.F암호걸기(dr("ddate") & dr("ddate2") & dr("saup"))
            dr("keycheck3") = FEncry.F암호걸기(dr("MacAddr") & dr("ddate2") & dr("saup") & drSTR(dr("vt_sn"), 6))
        Else
            ' The same PC with a different registration number is refused; only the customer
            ' centre can change the number.
            If NullToStr(dr("MacAddr")).Trim = xMacAddr Then
                If dr("saup") = c사업번호 Then
                    If MsgBox("이미 등록된 제품입니다. 재설치 할까요?", MsgBoxStyle.YesNo, c사업번호) = MsgBoxResult.No Then
                        is사업자번호wrong = True
                        Return False
                    Else
                        ' A reinstall returns before da.Update, so the server row is left
                        ' untouched.
                        Return True
                    End If
                Else
                    MsgBox("이미 등록된 제품입니다. 사업번호 변경시 고객센터로 문의하세요.", MsgBoxStyle.Critical, "경영박사 설치 프로그램 - 사업번호 오류")
                    is사업자번호wrong = True
                    Return False
                End If
            Else
                ' A move is offered only when exactly one active row exists. Two or more active
                ' rows mean the key is already in use elsewhere and is refused.
                If dt.Rows.Count = 1 Then
                    If MsgBox("이미 다른PC에 설치된 제품입니다." & vbCrLf & vbCrLf & "현재의 PC로 이동설치 할까요?", MsgBoxStyle.YesNo, "이동설치:" + c사업번호) = MsgBoxResult.Yes Then
                        is사업자번호wrong = False
                        ' The clock is read again because the user may have waited at the dialog
                        ' before answering.
                        If Not F시계동기화() Then
                            is사업자번호wrong = True
                            Return False
                        End If
                        dr("recent") = x서버시계
                        ' The old PC's row now expires three days after the server time, and its
                        ' keycheck2 and keycheck3 are recomputed for the new ddate2.
                        dr("ddate2") = DTOC4(x서버시계.AddDays(3))
                        dr("keycheck") = FEncry.F암호걸기(dr("mac") & ASPACE(c제품명코드, 1) & drSTR(n유저수, 3))
                        dr("keycheck2") = FEncry.F암호걸기(dr("ddate") & dr("ddate2") & dr("saup"))
                        dr("keycheck3") = FEncry.F암호걸기(dr("MacAddr") & dr("ddate2") & dr("saup") & drSTR(dr("vt_sn"), 6))

                        Dim dr_이동설치 As DataRow
                        ' The new row copies the licence fields from the old row. It gets this
                        ' PC's address, a ddate2 thirty years ahead, and a bigo note naming the
                        ' old autokey, company and address.
                        dr_이동설치 = dt.NewRow
                        dr_이동설치("company") = dr("company")
                        dr_이동설치("saup") = dr("saup")
                        dr_이동설치("tel") = dr("tel")
                        dr_이동설치("prod") = dr("prod")
                        dr_이동설치("users") = dr("users")
                        dr_이동설치("cpu") = dr("cpu")
                        dr_이동설치("jigwon") = dr("jigwon")
                        dr_이동설치("mac") = dr("mac")
                        dr_이동설치("dealer") = dr("dealer")
                        dr_이동설치("vt_sn") = dr("vt_sn")
                        dr_이동설치("ddate") = DTOC4(x서버시계)
                        dr_이동설치("ddate2") = DTOC4(x서버시계.AddYears(30))
                        dr_이동설치("recent") = x서버시계
                        dr_이동설치("bigo") = "이동설치 from " & dr("autokey") & " " & dr("company") & " " & dr("MacAddr")
                        dr_이동설치("MacAddr") = xMacAddr
                        dr_이동설치("os") = OS2()
                        dr_이동설치("keycheck") = FEncry.F암호걸기(dr("mac") & ASPACE(c제품명코드, 1) & drSTR(n유저수, 3))
                        dr_이동설치("keycheck2") = FEncry.F암호걸기(dr_이동설치("ddate") & dr_이동설치("ddate2") & dr("saup"))
                        dr_이동설치("keycheck3") = FEncry.F암호걸기(dr_이동설치("MacAddr") & dr_이동설치("ddate2") & dr("saup") & drSTR(dr("vt_sn"), 6))
                        dt.Rows.Add(dr_이동설치)
                    Else
                        is사업자번호wrong = True
                        Return False
                    End If
                Else
                    MsgBox("이미 다른PC에 설치된 제품입니다.", MsgBoxStyle.Critical, "경영박사 설치 프로그램 - 중복설치오류:" & dt.Rows.Count)
                    is사업자번호wrong = True
                    Return False
                End If
            End If
        End If
        Try
            ' Sends the changed or added rows back to the server. A failure here rejects the
            ' install, even though the dialogs have already passed.
            da.Update(dt)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "경영박사 설치 프로그램 - 제품번호인증")
            is사업자번호wrong = True
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Stores the licence server's current time in x서버시계. Returns False and shows the error if the
    ''' connection or query fails.
    ''' </summary>
    Function F시계동기화() As Boolean
        Dim myConn As OleDbConnection = Nothing
        Try
            Dim myCommand As OleDbCommand

            myConn = New OleDbConnection(HostConnStr)
            myConn.Open()
            myCommand = myConn.CreateCommand
            myCommand.CommandText = "select getdate()"
            x서버시계 = myCommand.ExecuteScalar
            myConn.Close()
            Return True
        Catch ex As Exception
            MsgBox("시계동기화 오류 " + ex.Message)
            Return False
        Finally
            If myConn IsNot Nothing Then myConn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Builds a short OS label from Environment.OSVersion.VersionString, with "Microsoft Windows"
    ''' and "Service Pack" passed through STRT. If the exception path is taken, " OS2 ER" is
    ''' appended, and an empty result becomes "OS ER".
    ''' </summary>
    Function OS2() As String
        Dim RetStr As String = ""
        Try
            Dim myString As String = ""
            Dim myOS As OperatingSystem
            myOS = System.Environment.OSVersion
            myString = myOS.VersionString
            myString = STRT(myString, "Microsoft Windows", "").Trim
            myString = STRT(myString, "Service Pack", "SP").Trim
            RetStr += myString
        Catch ex As Exception
            RetStr += " OS2 ER"
        End Try
        If RetStr <> "" Then
            Return RetStr.Trim
        Else
            Return "OS ER"
        End If
    End Function


    ''' <summary>
    ''' Shows an frmSIGN message form. nSec of zero or less stops its timer. Otherwise the interval
    ''' is nSec seconds in milliseconds, so the default 2 gives 2000. With cModal the call blocks in
    ''' ShowDialog until the form closes, so the returned form is already closed; otherwise the
    ''' returned form is still open.
    ''' </summary>
    Function SIGN(ByVal cMsg As String, Optional ByVal nSec As Decimal = 2, Optional ByVal cTit As String = "[안내]", Optional ByVal cModal As Boolean = True, Optional ByVal is숨기기 As Boolean = False) As frmSIGN
        Dim ft As New Font("맑은 고딕", 9, FontStyle.Regular)
        Dim ftTit As New Font("맑은 고딕", 12, FontStyle.Regular)
        Dim y As New frmSIGN
        y.Label1.Text = cMsg
        y.Text = cTit
        If nSec <= 0 Then
            y.Timer1.Stop()
        Else
            y.Timer1.Interval = nSec * 1000
            y.Timer1.Start()
        End If
        y.TopMost = True

        If is숨기기 Then
            y.Opacity = 0
            y.ShowInTaskbar = False
        End If

        If cModal Then
            y.ShowDialog()
        Else
            y.Show()
        End If
        Return y
    End Function

    ''' <summary>
    ''' An empty cWrite means read, so this function cannot write an empty value. The ini object is
    ''' created once from the install folder, which must end with a path separator because "DRW.INI"
    ''' is appended directly. Keys are passed through drLEFT with 10 and upper-cased before use.
    ''' </summary>
    Function cfg(ByVal cField As String, Optional ByVal cWrite As String = "") As String
        cField = drLEFT(cField, 10)
        If ini Is Nothing Then
            ini = New Dr_ini(lb설치폴더.Text + "DRW.INI")
        End If
        If cWrite = "" Then
            Return ini.Read("CONFIG", cField.ToUpper, cWrite)
        Else
            ini.WriteDS("CONFIG", cField.ToUpper, cWrite)
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Extracts only program files (*.exe *.dll *.ico *.lic *.config and post.mdb) from the archive
    ''' next to the setup program into the install folder. Directory names are dropped, so every
    ''' file lands flat in that folder.
    ''' </summary>
    Function F프로그램압축풀기() As Boolean
        pBar.Maximum = 100
        pbarSUB.Maximum = 100
        lb테이블.Text = "프로그램 압축해제"
        gbCancel = False

        CdUnZipNET1.OverwriteFlag = True

        ' Retrieve percent complete notification (see Status, MajorStatusChange event)
        CdUnZipNET1.MajorStatusFlag = True  ' Set to true to get percent complete for entire ZIP file (instead of just each ZIP entry)

        ' Retrieve current status notification (see Status, MinorStatusChange event)
        CdUnZipNET1.MinorStatusFlag = True

        ' Retrieve messages (Note: there is a lot of info if also the MinorStatus is turned on)
        CdUnZipNET1.MessageCallbackFlag = True

        CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.CDUS_NOOVERWRITE

        CdUnZipNET1.ZIPFile = F실행폴더 & "LormeLia.zip"
        If File.Exists(CdUnZipNET1.ZIPFile) = False Then
            MsgBox(CdUnZipNET1.ZIPFile & "없습니다")
            is설치wrong = True
            Return False
        End If
        CdUnZipNET1.Filespec = "*.exe *.dll *.ico *.lic *.config post.mdb"

        CdUnZipNET1.Destination = lb설치폴더.Text
        CdUnZipNET1.RecurseFlag = False
        CdUnZipNET1.NoDirectoryItemsFlag = True
        CdUnZipNET1.NoDirectoryNamesFlag = True

        ' Assigning ActionDZ performs the extraction; ErrorCode is read right after to see how it
        ' ended.
        CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.CDUZ_ZipToFile
        If CdUnZipNET1.ErrorCode = CDUnZipNET.UNZIPRESPONSE.NOERROR Then

        Else
            MsgBox("자료복구 에러: " & CdUnZipNET1.ErrorCode.ToString)
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Column 2 of the OLE DB Tables schema is TABLE_NAME. The match ignores case, so "acc24" finds
    ''' "ACC24".
    ''' </summary>
    Private Function BeTable(ByVal schemaTable As DataTable, ByVal cTable As String) As Boolean
        For i As Integer = 0 To schemaTable.Rows.Count - 1
            If schemaTable.Rows(i).ItemArray(2).ToUpper = cTable.ToUpper Then
                Return True
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' In MDB mode the name is ignored and only the existence of DR.mdb in the data folder is
    ''' checked. In SQL mode the tables reached through ConnStr are searched. A connection error is
    ''' shown and treated as not found.
    ''' </summary>
    Private Function BeTable(ByVal cTable As String) As Boolean
        MDBConnStr임시 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + lbMDB폴더.Text + "DR.mdb"
        If rdMDB.Checked Then
            If File.Exists(lbMDB폴더.Text + "DR.mdb") Then
                Return True
            Else
                Return False
            End If
        Else
            Dim OLEconn As New OleDbConnection(ConnStr)
            Dim schemaTable As DataTable
            Try
                OLEconn.Open()
                schemaTable = OLEconn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
                For i As Integer = 0 To schemaTable.Rows.Count - 1
                    If schemaTable.Rows(i).ItemArray(2).ToUpper = cTable.ToUpper Then
                        OLEconn.Close()
                        Return True
                    End If
                Next
                OLEconn.Close()
            Catch ex As Exception
                OLEconn.Close()
                MsgBox(ex.Message)
            End Try
        End If
        Return False
    End Function

    ''' <summary>
    ''' Restores the data archive into the data folder. A backup path, if given, replaces the
    ''' default archive. Any existing dr.mdb is first copied over dr.bak, so a failed restore leaves
    ''' the previous data beside it.
    ''' </summary>
    Function F자료압축풀기() As Boolean
        lb테이블.Text = "자료 압축해제"
        pBar.Maximum = 100
        pbarSUB.Maximum = 100
        gbCancel = False

        If rdMSSQL.Checked Then
            CdUnZipNET1.OverwriteFlag = True
        End If

        ' Retrieve percent complete notification (see Status, MajorStatusChange event)
        CdUnZipNET1.MajorStatusFlag = True  ' Set to true to get percent complete for entire ZIP file (instead of just each ZIP entry)

        ' Retrieve current status notification (see Status, MinorStatusChange event)
        CdUnZipNET1.MinorStatusFlag = True

        ' Retrieve messages (Note: there is a lot of info if also the MinorStatus is turned on)
        CdUnZipNET1.MessageCallbackFlag = True

        CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.CDUS_NOOVERWRITE

        If lb백업자료의복구.Text.Trim <> "" Then
            CdUnZipNET1.ZIPFile = lb백업자료의복구.Text.Trim
        Else
            CdUnZipNET1.ZIPFile = F실행폴더 & "LormeLia.zip"
        End If

        If File.Exists(CdUnZipNET1.ZIPFile) = False Then
            MsgBox(CdUnZipNET1.ZIPFile & "없습니다")
            Return False
        End If
        If File.Exists(lbMDB폴더.Text + "dr.mdb") Then
            File.Copy(lbMDB폴더.Text + "dr.mdb", lbMDB폴더.Text + "dr.bak", True)
        End If


        CdUnZipNET1.Destination = lbMDB폴더.Text
        CdUnZipNET1.Filespec = "*.mdb *.ini"
        CdUnZipNET1.RecurseFlag = False
        CdUnZipNET1.NoDirectoryItemsFlag = True
        CdUnZipNET1.NoDirectoryNamesFlag = True
        ' A password turns on decryption; an empty password clears any code left from an earlier
        ' run of the same component.
        If tb백업자료의복구암호.Text.Trim = "" Then
            CdUnZipNET1.DecryptFlag = False
            CdUnZipNET1.DecryptCode = ""
        Else
            CdUnZipNET1.DecryptFlag = True
            CdUnZipNET1.DecryptCode = tb백업자료의복구암호.Text
        End If
        CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.CDUZ_ZipToFile
        If CdUnZipNET1.ErrorCode = CDUnZipNET.UNZIPRESPONSE.NOERROR Then

        Else
            MsgBox("자료복구 에러: " & CdUnZipNET1.ErrorCode.ToString)
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' For every year from 2001 to the current year, creates any missing MISU, SA, ACC, IL, IT and
    ''' ITN tables named with cYY(y). Errors end the loop without a message, and the connection is
    ''' closed in Finally.
    ''' </summary>
    Private Sub MakeYearTable()
        Dim c년도테이블() As String = {"MISU", "SA", "ACC", "IL", "IT", "ITN"}
        Dim myConn As New OleDbConnection(ConnStr)
        Dim myComm As OleDbCommand = myConn.CreateCommand
        Dim cTable As String
        Dim cDef, cDefN As String
        Dim dt As DataTable
        Dim y As Integer
        Dim Y생성 As Boolean
        Dim x As Integer

        Try
            myConn.Open()
            ' The schema is read once before the loop. Each generated name is checked only once,
            ' so tables created during the loop do not need to appear in it.
            dt = myConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            For y = 2001 To Now.Year
                Y생성 = False
                For x = 0 To c년도테이블.Length - 1
                    cTable = c년도테이블(x) + cYY(y)
                    If BeTable(dt, cTable) = False Then
                        If c년도테이블(x) = "ACC" Then Y생성 = True
                        ' TableSource gives the template name whose DDL DBCreate1 produces. Its
                        ' CREATE TABLE clause is then renamed to the year table.
                        cDef = TableSource(cTable)
                        cDefN = DBCreate.DBCreate1(cDef)
                        If rdMSSQL.Checked Then
                            ' memo is a Jet type, so for SQL Server it is replaced with
                            ' nvarchar(4000).
                            cDefN = STRT(cDefN, "memo", "nvarchar(4000)")
                        End If
                        myComm.CommandText = STRT(cDefN, "CREATE TABLE " & cDef, "CREATE TABLE " & cTable)
                        myComm.ExecuteNonQuery()
                    End If
                Next
                ' When a year's ACC table was created, the rows of ACC00 are copied into that
                ' year's ACC table.
                If Y생성 Then
                    myComm.CommandText = "insert into ACC" + cYY(y) + " select * from ACC00"
                    myComm.ExecuteNonQuery()
                End If
            Next

            Return
        Catch ex As Exception
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the MDB's tables into al테이블MDB as {actual name, template name} pairs. It needs
    ''' MDBConnStr임시 from BeTable(cTable) and a filled a고정테이블. Examples: "IT24" maps to IT05 and
    ''' "ITN24" to ITN05, because both start with "IT" and are told apart by length; "IL24" maps to
    ''' IL05, "SA24" to SA05 and "ACC24" to ACC05. Other IT lengths are skipped, and unknown names
    ''' are reported and skipped.
    ''' </summary>
    Private Sub MDB테이블정의()
        Dim myConn As New OleDbConnection(MDBConnStr임시)
        Dim dt As DataTable
        myConn.Open()
        Try
            dt = myConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        Finally
            myConn.Close()
        End Try
        al테이블MDB = New ArrayList
        Dim x, i As Integer
        Dim cTable, cTable고정 As String
        For x = 0 To dt.Rows.Count - 1
            '타입:SYSTEM TABLE이면 읽지 않는다.
            cTable = dt.Rows(x).ItemArray(2)
            ' A result above -1 is treated as found, and that table is its own template.
            i = StrASCAN(a고정테이블, cTable)
            cTable고정 = ""
            If i > -1 Then
                cTable고정 = cTable
            ElseIf drLEFT(cTable, 2) = "IT" Then
                If LEN(cTable) = 4 Then
                    cTable고정 = "IT05"
                ElseIf LEN(cTable) = 5 Then
                    cTable고정 = "ITN05"
                Else
                    cTable고정 = "IT05001"
                    cTable고정 = ""
                End If
            ElseIf drLEFT(cTable, 2) = "IL" Then
                cTable고정 = "IL05"
            ElseIf drLEFT(cTable, 4) = "MISU" Then
                cTable고정 = "MISU05"
            ElseIf drLEFT(cTable, 2) = "SA" And LEN(cTable) = 4 Then
                cTable고정 = "SA05"
            ElseIf drLEFT(cTable, 3) = "ACC" Then
                cTable고정 = "ACC05"
            Else
                MsgBox("테이블에러(a고정테이블):" + cTable)
            End If
            If cTable고정 <> "" Then
                al테이블MDB.Add(New String() {cTable, cTable고정})
            End If
        Next

    End Sub

    ''' <summary>
    ''' Drops every user table in the SQL Server database, then creates one table per al테이블MDB pair.
    ''' Data is not copied here.
    ''' </summary>
    Private Sub SQL테이블작성()
        Dim myCommSQL As OleDbCommand
        Dim SQLConn As New OleDbConnection(SQLOLEconnSTR)

        Dim cDefN, cTable, cTable고정 As String
        Dim i As Integer
        Dim dt As DataTable
        Dim cSQL As String
        cSQL = ""


        SQLConn.Open()
        Try
        dt = SQLConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        ' The drop runs before any create, so an existing SQL Server schema is always replaced
        ' entirely.
        For i = 0 To dt.Rows.Count - 1
            cTable = dt.Rows(i).ItemArray(2)
            cSQL = "drop table " + cTable
            myCommSQL = New OleDbCommand(cSQL, SQLConn)
            myCommSQL.ExecuteNonQuery()
        Next
        For i = 0 To al테이블MDB.Count - 1
            ' Index 0 holds the actual table name and index 1 its template. The template's DDL is
            ' generated and its CREATE TABLE clause is renamed to the actual name.
            cTable고정 = al테이블MDB(i)(0)
            cTable = al테이블MDB(i)(1)
            cDefN = DBCreate.DBCreate1(cTable)
            cDefN = STRT(cDefN, "CREATE TABLE " & cTable, "CREATE TABLE " & cTable고정)
            cDefN = STRT(cDefN, "memo", "nvarchar(4000)")

            myCommSQL = New OleDbCommand(cDefN, SQLConn)
            myCommSQL.ExecuteNonQuery()
        Next
        Finally
        SQLConn.Close()
        End Try

    End Sub
End Class
