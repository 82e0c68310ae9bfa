Imports VelnoLia

''' <summary>
''' Members of the slip entry (ILMAIN), the tax-invoice screen (XVAT) and the multi-issue screen (VATMULTI) that
''' their callers reach from a user's clicks: paste and undo-delete, the search a shown window runs for the
''' name it was opened with, the save of the buttons that save and then print or issue, the one-line issue.
''' </summary>
Public Class SlipVatMemberTests

    Friend Const XvatSkip As String = "config.F메뉴포인터 ends the program (End) on a ChkPass code it does not list: XVAT.F로딩초기화 checks ChkPass(#3867250, 70) and ChkPass(#3867258, 2) (hidden menu codes). Runs once that is settled."

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' XVAT opened for a customer's name (as the trade screen's revised-invoice button opens it) searches its list for
    ''' that name once it is shown, in the column its first sort choice names: a hidden text, so the list is asked for
    ''' a field it does not hold.
    ''' </summary>
    <Fact(Skip:=XvatSkip)>
    Public Sub XVAT_이름으로_열면_그_이름을_찾는다()
        ProgramStart.LogIn()
        Dim f As New XVAT(1, "한빛상사")
        Try
            f.Show()
            Application.DoEvents()
            f.fpS.RowCount = 1
            Dim seen As Integer = ProgramStart.Messages.Count
            ' Xvfb has no window manager to activate the window: it gets the activation a click on it gives.
            GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
            Application.DoEvents()
            Assert.Equal("한빛상사", f.tb검색.Text)
            Assert.Contains("QQ:" & f.cb정렬.Items(0).ToString & ": 올바르지 않은 필드요청입니다! 코드확인요망!", ProgramStart.Messages.Skip(seen))
        Finally
            ProgramStart.Done(f)
        End Try
    End Sub

    ''' <summary>
    ''' "Save, then print on paper" saves the entry sheet through the screen's own save (its checks, the copy of the
    ''' command record it updates into INVCMD1, its statement) and goes on only when that stored a row. The list holds
    ''' no 대금전송번호 column, so the record it updates is key 0, and its statement (parameters named, bound by
    ''' position) fails: nothing is stored, reloaded or printed.
    ''' </summary>
    <Fact(Skip:=XvatSkip)>
    Public Sub XVAT_저장후종이인쇄는_저장한_건수로_진행한다()
        ProgramStart.Run(ProgramStart.Database, "INSERT INTO INVCMD (INVCMD_MGTKEY,INVCMD_TAXAMT) VALUES ('0',100)")
        ProgramStart.LogIn()
        Dim f As XVAT = CType(menuGO.F폼객체("XVAT", 1), XVAT)
        Try
            f.Show()
            Application.DoEvents()
            f.bt추가.PerformClick()
            For Each c In {(2, 4, "123456-7890123"), (3, 4, "123-45-67890"), (3, 11, "한빛상사"), (2, 20, "654321-0987654"), (3, 20, "987-65-43210"), (3, 27, "buyer@example.kr")}
                f.FpS매출.Cells(c.Item1, c.Item2).Text = c.Item3
            Next
            Dim seen As Integer = ProgramStart.Messages.Count, thrown As Integer = ProgramStart.Thrown.Count
            f.bt저장후종이인쇄.PerformClick()
            Application.DoEvents()
            Assert.Contains("QQ:대금전송번호: 올바르지 않은 필드요청입니다! 코드확인요망!", ProgramStart.Messages.Skip(seen))
            Assert.Equal(1, CInt(ProgramStart.Run(ProgramStart.Database, "SELECT COUNT(*) FROM INVCMD1 WHERE INVCMD_MGTKEY='0'")))
            Assert.Equal(100D, CDec(ProgramStart.Run(ProgramStart.Database, "SELECT INVCMD_TAXAMT FROM INVCMD")))
            Assert.Equal(0, f.fpS.RowCount)
            Assert.Equal(thrown, ProgramStart.Thrown.Count)
        Finally
            ProgramStart.Done(f)
            ProgramStart.Run(ProgramStart.Database, "DELETE FROM INVCMD")
            ProgramStart.Run(ProgramStart.Database, "DELETE FROM INVCMD1")
        End Try
    End Sub

    ''' <summary>
    ''' In the slip entry the undo of a delete puts the removed entry back where it was, and a paste puts the copied
    ''' entry below the selected line.
    ''' </summary>
    <Fact(Skip:="config.F메뉴포인터 ends the program (End) on a ChkPass code it does not list: ILMAIN Load checks ChkPass(""DIP전표입력환경"") and 17 more DIP codes. Runs once that is settled.")>
    Public Sub ILMAIN_삭제취소와_붙여넣기()
        ProgramStart.LogIn()
        ProgramStart.Answers("확인") = DialogResult.Yes
        Dim f As ILMAIN = CType(menuGO.F폼객체("ILMAIN"), ILMAIN)
        f.Show()
        Try
            Dim lines = Function() Enumerable.Range(0, f.fpS.RowCount).Select(Function(r) f.fpS.Cells(r, 0).Text).ToArray
            f.fpS.RowCount = 6
            For r = 0 To 5 : f.fpS.Cells(r, 0).Text = {"A1", "A2", "B1", "B2", "C1", "C2"}(r) : Next
            f.fpS.SetActiveCell(2, 0)
            f.ctm삭제선택.PerformClick()
            Assert.Equal({"A1", "A2", "C1", "C2"}, lines())
            f.ctm삭제취소.PerformClick()
            Assert.Equal({"A1", "A2", "B1", "B2", "C1", "C2"}, lines())

            f.fpS.SetActiveCell(0, 0)
            f.ctm복사읽기선택.PerformClick()
            f.fpS.SetActiveCell(4, 0)
            f.ctm복사쓰기뒤.PerformClick()
            Assert.Equal({"A1", "A2", "B1", "B2", "C1", "C2", "A1", "A2"}, lines())
        Finally
            ProgramStart.Answers.Remove("확인")
            ProgramStart.Done(f)
        End Try
    End Sub

    ''' <summary>
    ''' The multi-issue screen issues a row as one line: one issue whose one item carries the row's supply amount
    ''' and tax.
    ''' </summary>
    <Fact(Skip:="config.F메뉴포인터 ends the program (End) on a ChkPass code it does not list: VATMULTI's Load reaches ChkPass(""복수공급자권한부여"", 74) through MainUt.F복수공급자컨트롤제어. Runs once that is settled.")>
    Public Sub VATMULTI_한줄발행은_행을_한줄로_낸다()
        ProgramStart.LogIn()
        Dim f As VATMULTI = CType(menuGO.F폼객체("VATMULTI"), VATMULTI)
        f.Show()
        Try
            Dim col = Function(s As FarPoint.Win.Spread.SheetView, name As String) Enumerable.Range(0, s.ColumnCount).First(Function(c) s.Columns(c).Label = name)
            f.FpS.RowCount = 1
            f.FpS.Cells(0, col(f.FpS, "공급가액")).Text = "10000"
            f.FpS.Cells(0, col(f.FpS, "세액")).Text = "1000"
            ' The program's own connection type (the OleDb stand-in compiled into VelnoLia), open as F출력처리 hands it on.
            Dim cn As Object = Activator.CreateInstance(GetType(VATMULTI).Assembly.GetType("System.Data.OleDb.OleDbConnection"), config.ConnStr)
            cn.Open()
            Assert.True(f.F한줄발행(cn, 0))
            cn.Close()
            Assert.Equal(1, f.FpsDB.RowCount)
            Assert.Equal(10000.0, util.drVAL(f.FpsDB.Cells(0, col(f.FpsDB, "총공급가액")).Text, True))
            Assert.Equal(1000.0, util.drVAL(f.FpsDB.Cells(0, col(f.FpsDB, "총세액")).Text, True))
        Finally
            ProgramStart.Done(f)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilding one item's receivable rows (MainUt.MISUCHECK with an eight-character code) deletes the MISU rows of
    ''' its five-character prefix and copies them back from JAN, so a sibling code of the same prefix keeps its row.
    ''' </summary>
    <Fact>
    Public Sub MISUCHECK_품목재작성은_같은_앞자리의_다른_품목을_남긴다()
        ProgramStart.Run(config.ConnStr, "CREATE TABLE JAN (품목코드 VARCHAR(10), 금액합 DOUBLE)")
        ProgramStart.Run(config.ConnStr, "CREATE TABLE MISU (품목코드 VARCHAR(10), 금액합 DOUBLE)")
        Try
            ProgramStart.Run(config.ConnStr, "INSERT INTO JAN (품목코드, 금액합) VALUES ('18101001', 100)")
            ProgramStart.Run(config.ConnStr, "INSERT INTO JAN (품목코드, 금액합) VALUES ('18101002', 200)")
            ProgramStart.Run(config.ConnStr, "INSERT INTO MISU (품목코드, 금액합) VALUES ('18101002', 200)")
            Assert.True(MainUt.MISUCHECK("", "18101001", Nothing))
            Assert.Equal(2, CInt(ProgramStart.Run(config.ConnStr, "SELECT COUNT(*) FROM MISU")))
            Assert.Equal(200.0, CDbl(ProgramStart.Run(config.ConnStr, "SELECT 금액합 FROM MISU WHERE 품목코드 = '18101002'")))
        Finally
            ProgramStart.Run(config.ConnStr, "DROP TABLE JAN")
            ProgramStart.Run(config.ConnStr, "DROP TABLE MISU")
        End Try
    End Sub

    ''' <summary>
    ''' A short notice (MainUt.F공지문자발송, up to 80 bytes) goes into the SMS server's SMS_MSG with the receiver, the
    ''' text and the two memos in their own columns; the caller's tag (here "Naver") is not sent as the sender number.
    ''' </summary>
    <Fact>
    Public Sub 공지문자발송_단문은_SMS_MSG에_받는번호와_메모와_함께_넣는다()
        Dim saved As String = config.SMSConnStr
        config.SMSConnStr = config.ConnStr
        ProgramStart.Run(config.ConnStr, "CREATE TABLE SMS_MSG (SEQ COUNTER, NAME VARCHAR(20), SUBJECT VARCHAR(20), MSG_BODY VARCHAR(160), SEND_PHONE VARCHAR(20), DEST_PHONE VARCHAR(20), REQ_DATE DATETIME, status_code VARCHAR(2), PRIORITY INTEGER, CMID DATETIME, MTYPE VARCHAR(2), ID VARCHAR(10), ASP_UNDEFINED2 VARCHAR(160), ASP_UNDEFINED3 VARCHAR(160), ASP_UNDEFINED4 VARCHAR(160), ASP_UNDEFINED5 VARCHAR(160), ASP_UNDEFINED VARCHAR(160), ASP_UNDEFINED7 VARCHAR(160))")
        Try
            Assert.NotEqual(-1, MainUt.F공지문자발송({"010-1234-5678"}, "주문이 접수되었습니다", "수신처", "비고", "Naver", False))
            Assert.Equal("010-1234-5678||주문이 접수되었습니다|수신처|비고|Y", CStr(ProgramStart.Run(config.ConnStr, "SELECT DEST_PHONE || '|' || SEND_PHONE || '|' || MSG_BODY || '|' || ASP_UNDEFINED2 || '|' || ASP_UNDEFINED4 || '|' || ASP_UNDEFINED7 FROM SMS_MSG")))
        Finally
            ProgramStart.Run(config.ConnStr, "DROP TABLE SMS_MSG")
            config.SMSConnStr = saved
        End Try
    End Sub

    ''' <summary>
    ''' A long notice (over 80 bytes) goes into the LMS server's SC_TRAN with the two memos and the postpaid mark 99
    ''' in their own columns.
    ''' </summary>
    <Fact>
    Public Sub 공지문자발송_장문은_SC_TRAN에_넣는다()
        Dim saved As String = config.LMSConnStr
        config.LMSConnStr = config.ConnStr
        ProgramStart.Run(config.ConnStr, "CREATE TABLE SC_TRAN (ID COUNTER, SUBJECT VARCHAR(60), SEND_NUMBER VARCHAR(15), SEND_NAME VARCHAR(15), SMS_TEXT VARCHAR(2000), REQUEST_TIME DATETIME, MSG_TYPE VARCHAR(2), RESERVED1 VARCHAR(2), SMS_ID VARCHAR(10), ASP_UNDEFINED2 VARCHAR(32), ASP_UNDEFINED3 VARCHAR(32), ASP_UNDEFINED4 VARCHAR(32), ASP_UNDEFINED5 VARCHAR(32), ASP_UNDEFINED VARCHAR(32), ASP_UNDEFINED6 VARCHAR(20))")
        Try
            Assert.NotEqual(-1, MainUt.F공지문자발송({"010-1234-5678"}, New String("a"c, 100), "수신처", "비고", "02-123-4567", False))
            Assert.Equal("수신처|비고|99", CStr(ProgramStart.Run(config.ConnStr, "SELECT ASP_UNDEFINED2 || '|' || ASP_UNDEFINED4 || '|' || ASP_UNDEFINED6 FROM SC_TRAN")))
        Finally
            ProgramStart.Run(config.ConnStr, "DROP TABLE SC_TRAN")
            config.LMSConnStr = saved
        End Try
    End Sub

    ''' <summary>The amount in words (util.Number2Hangle, as the estimate prints it) names the ten-thousand unit once.</summary>
    <Fact>
    Public Sub Number2Hangle_십만은_만을_한번_쓴다()
        Assert.Equal("일십만", util.Number2Hangle(100000))
    End Sub

    ''' <summary>
    ''' The e-tax sync (VatUtil.P전자계산서SYNC, as the desk's sync button runs it over the last three days) answers False
    ''' for a business that has no tax invoice in the period, once the host is reached.
    ''' </summary>
    <Fact>
    Public Sub 전자계산서SYNC_기간에_계산서가_없으면_False()
        Dim saved As Boolean = config.is호스트OK
        config.is호스트OK = True
        ProgramStart.Run(config.ConnStr, "CREATE TABLE 세금계산서 (eTAX_SEQ INTEGER, SAL_TAX DOUBLE, SUP_VAT DOUBLE, BUS_NO1 VARCHAR(20), BUS_NO2 VARCHAR(20), CREE_DAT VARCHAR(14), PUB_DAT1 VARCHAR(8))")
        Try
            ' The program's own connection type (the OleDb stand-in compiled into VelnoLia), unopened as the button hands it on.
            Dim cn As Object = Activator.CreateInstance(GetType(VATMULTI).Assembly.GetType("System.Data.OleDb.OleDbConnection"), config.ConnStr)
            Assert.False(VatUtil.P전자계산서SYNC(cn, util.DTOC(Today.AddDays(-3), False, 0), util.DTOC(Today, False, 0), New ArrayList From {"123-45-67890"}, True))
        Finally
            ProgramStart.Run(config.ConnStr, "DROP TABLE 세금계산서")
            config.is호스트OK = saved
        End Try
    End Sub

    ''' <summary>
    ''' A settings file value that itself holds an equals sign (Dr_ini, as config.ini reads dr200.ini) is read whole, so
    ''' the next save writes it back unchanged.
    ''' </summary>
    <Fact>
    Public Sub Dr_ini_등호가_든_값을_그대로_읽는다()
        Dim path As String = IO.Path.GetTempFileName()
        Try
            IO.File.WriteAllText(path, "[사용환경설정]" & vbLf & "URL=http://h/?a=1" & vbLf, Text.Encoding.UTF8)
            Assert.Equal("http://h/?a=1", New Dr_ini(path).Read("사용환경설정", "URL", ""))
        Finally
            IO.File.Delete(path)
        End Try
    End Sub

    ''' <summary>
    ''' After a key is read from one section, the same key read from a section that lacks it gives the caller's default.
    ''' </summary>
    <Fact>
    Public Sub Dr_ini_다른_섹션에_없는_키는_기본값이다()
        Dim path As String = IO.Path.GetTempFileName()
        Try
            IO.File.WriteAllText(path, "[A]" & vbLf & "K1=1" & vbLf & "[B]" & vbLf & "K2=2" & vbLf, Text.Encoding.UTF8)
            Dim ini As New Dr_ini(path)
            Assert.Equal("1", ini.Read("A", "K1", "x"))
            Assert.Equal("d", ini.Read("B", "K1", "d"))
        Finally
            IO.File.Delete(path)
        End Try
    End Sub

    ''' <summary>
    ''' The waiting list's header table (clsWaitHeaders_List, as clsDbDrWait.HeaderDt hands it the date range's rows) makes
    ''' one header row for a waiting order, with its order amount and its paid amount.
    ''' </summary>
    <Fact>
    Public Sub 대기목록_헤더는_주문금액과_입금금액을_담는다()
        modCommon.SetInfo = New clsSetInfo
        Dim src As New DataTable
        For Each c In {"대분류명", "수주명", "공장코드", "메모", SetInfo.SawonTitleName}
            src.Columns.Add(c, GetType(String))
        Next
        For Each c In {"대분류코드", "합계수량", "수주금액", "입금금액", "배송비"}
            src.Columns.Add(c, GetType(Decimal))
        Next
        src.Columns.Add("수주일", GetType(Date))
        Dim r As DataRow = src.NewRow
        r("대분류코드") = If(SetInfo.수주를견적으로대체, 14, 21) : r("대분류명") = "대기" : r("수주명") = "대기주문" : r("공장코드") = "F1"
        r("메모") = "" : r(SetInfo.SawonTitleName) = "kim" : r("합계수량") = 3 : r("수주금액") = 10000 : r("입금금액") = 5000
        r("배송비") = 2000 : r("수주일") = #1/5/2026#
        src.Rows.Add(r)
        Dim h As DataTable = New clsWaitHeaders_List(src).HeaderDT()
        Assert.Equal(1, h.Rows.Count)
        Assert.Equal("10000", CStr(h.Rows(0)(SetInfo.SujuName & "금액")))
        Assert.Equal("5000", CStr(h.Rows(0)("입금금액")))
    End Sub
End Class
