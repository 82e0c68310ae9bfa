Imports VelnoLia

''' <summary>
''' The program's own classes that were written from their callers, through the screens and jobs that use them: the
''' cash count of the POS (ucTextBoxE, NumStr), the POS settings kept in SetInfo.ini (clsModIni),
''' the windowless sheet of the web services (Cfps), the phone screen, the paper order, the memo
''' notice (ClsTaskBarNotifier), the question window of the Q&amp;A list and the PDF of mailed pages.
''' </summary>
Public Class OwnClassesTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    Private Shared Function Find(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True).Single, T)
    End Function

    Private Shared Function Press(ByVal box As Control, ByVal c As Char) As Boolean
        Dim e As New KeyPressEventArgs(c)
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, New Object() {e})
        Return Not e.Handled
    End Function

    ''' <summary>
    ''' fmCalcCash as fmILMain opens it: the count boxes (ucTextBoxE, numbers only) take digits and
    ''' refuse letters, and each count updates the total of the drawer.
    ''' </summary>
    <Fact>
    Public Sub 현금계산_권종별_수량으로_합계를_낸다()
        Using fm As New fmCalcCash()
            fm.Show()
            Dim tb10000 = Find(Of ucTextBoxE)(fm, "tb10000")
            Assert.True(Press(tb10000, "3"c))
            Assert.False(Press(tb10000, "a"c))
            tb10000.Text = "3"
            Find(Of TextBox)(fm, "tb1000").Text = "2"
            Find(Of TextBox)(fm, "tb100").Text = ""
            Assert.Equal("32,000", Find(Of Label)(fm, "lblTotGum").Text)
            Assert.Equal("0", Find(Of TextBox)(fm, "tb100").Text)
            fm.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The POS dialogs as their callers show them (ShowDialog): the exit question of
    ''' fmDalteVelMain.ExitProgram answers OK to Enter; the day closing of fmMenu's 마감 button
    ''' totals the counted cash and closes on Escape.
    ''' </summary>
    <Fact>
    Public Sub POS_종료확인과_마감현금계산()
        Using ask As New fmAskExit
            Assert.Equal(DialogResult.OK, AnswerDialog(ask, Keys.Enter))
        End Using
        modCommon.SetInfo = New clsSetInfo
        Using f As New fmMagam
            AnswerDialog(f, Keys.Escape, Sub()
                                             Find(Of TextBox)(f, "tb50000").Text = "1"
                                             Find(Of TextBox)(f, "tb100").Text = "4"
                                         End Sub)
            Assert.False(f.Visible)
            Assert.Equal("50,400", Find(Of Label)(f, "lblCashGum").Text)
        End Using
    End Sub

    ''' <summary>
    ''' clsSetInfo is made the way the POS screens make modCommon.SetInfo; what one object writes, a
    ''' new one reads back from the INI file.
    ''' </summary>
    <Fact>
    Public Sub SetInfo_설정이_INI에_남아_새_객체가_읽는다()
        Dim ini As String = System.IO.Path.Combine(Application.StartupPath, "SetInfo.ini")
        If System.IO.File.Exists(ini) Then System.IO.File.Delete(ini)
        Try
            Dim s As New clsSetInfo
            s.SaveId = True
            s.ID = "kim"
            s.EmailFrom = "a@b.c"
            Dim t As New clsSetInfo
            Assert.True(t.SaveId)
            Assert.Equal("kim", t.ID)
            Assert.Equal("a@b.c", t.EmailFrom)
            t.SaveId = False
            Assert.False(New clsSetInfo().SaveId)
        Finally
            If System.IO.File.Exists(ini) Then System.IO.File.Delete(ini)
        End Try
    End Sub

    ''' <summary>
    ''' A key is looked up in its own section only, a rewrite replaces the line, and a missing key
    ''' reads as "".
    ''' </summary>
    <Fact>
    Public Sub ModIni_키는_자기_섹션에서만_읽고_다시쓰면_바뀐다()
        Dim path As String = System.IO.Path.GetTempFileName()
        Try
            Dim ini As New clsModIni(path)
            ini.WriteString("A", "k", "1")
            ini.WriteString("B", "k", "2")
            ini.WriteString("A", "k", "3")
            ini.WriteString("A", "j", "4")
            Assert.Equal("3", ini.ReadString("A", "k"))
            Assert.Equal("2", ini.ReadString("B", "k"))
            Assert.Equal("4", ini.ReadString("A", "j"))
            Assert.Equal("", ini.ReadString("B", "j"))
            Assert.Equal(1, System.IO.File.ReadAllLines(path).Count(Function(l) l = "k=3"))
        Finally
            System.IO.File.Delete(path)
        End Try
    End Sub

    ''' <summary>
    ''' The web services grow the sheet row by row (RowCount += 1) and find columns by name.
    ''' </summary>
    <Fact>
    Public Sub Cfps_행을_늘려_이름으로_찾은_칸에_쓴다()
        Dim s As New Cfps(New String(,) {{"일자", ""}, {"품목", "Item"}})
        s.RowCount += 1
        s.Cells(s.RowCount - 1, s.Pos("품목")).Text = "연필"
        s.RowCount += 1
        s.Cells(1, s.Pos("일자")).Value = 20240101
        Assert.Equal(2, s.Table.Rows.Count)
        Assert.Equal("연필", s.Cells(0, 1).Text)
        Assert.Equal("", s.Cells(1, 1).Text)
        Assert.Equal("20240101", s.Cells(1, 0).Text)
        Assert.Equal(-1, s.Pos("없는칸"))
        s.RowCount = 1
        Assert.Equal("연필", s.Table.Rows(0)(1))
        Assert.Equal(1, s.RowCount)
    End Sub

    ''' <summary>
    ''' The phone screen as GitaForm opens it: it greets, sets its option lists to their defaults
    ''' (login by extension number) and says that no one is logged in.
    ''' </summary>
    <Fact>
    Public Sub 전화화면이_기본선택으로_열린다()
        ' The class is Friend: it is made the way GitaForm's New KTPhone_Sample makes it, by its own constructor.
        Dim fm As Form = CType(Activator.CreateInstance(GetType(config).Assembly.GetType("VelnoLia.KTPhone_Sample")), Form)
        Try
            fm.Show()
            Application.DoEvents()
            Assert.Contains(ProgramStart.Messages, Function(m) m.StartsWith("KTPhone_Sample: "))
            Assert.Equal(3, Find(Of ComboBox)(fm, "cmbLoginIDType").SelectedIndex)
            Assert.Equal("20", Find(Of ComboBox)(fm, "cmbCallConfCallForwardNoAnswer_NoAnswerSecond").Items(4))
            Assert.StartsWith("로그인을 하지 않았습니다.", Find(Of TextBox)(fm, "txtLoginStateText").Text)
        Finally
            fm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The paper order keeps what was entered: closing the window saves the order cells under the
    ''' sheet's name, envelope number first, the three check boxes as T/F.
    ''' </summary>
    <Fact>
    Public Sub 용지주문서는_닫을때_입력을_남긴다()
        Dim fm As New PaperOrder
        fm.Show()
        Dim sheet = Find(Of FarPoint.Win.Spread.FpSpread)(fm, "Fp").Sheets(0)
        Assert.Equal("사용하는 프로그램을 선택해 주십시요.", sheet.Cells(19, 0).Text)
        sheet.Cells(2, 2).Text = "봉투7"
        sheet.Cells(20, 7).Value = True
        fm.Close()
        Dim saved() As String = util.cfgRead(sheet.Name, "", "").Split(ControlChars.Tab)
        Assert.Equal("봉투7", saved(0))
        Assert.Equal({"T", "F", "F"}, saved.Skip(15).Take(3).ToArray)
    End Sub

    ''' <summary>
    ''' The memo notice (clsTaskBarObj of the memo screens) shows its title and text at the bottom of
    ''' the screen, and a click on it brings the memo screen back from the task bar.
    ''' </summary>
    <Fact>
    Public Sub 메모알림을_누르면_화면이_돌아온다()
        Using memo As New Form
            memo.Show()
            memo.WindowState = FormWindowState.Minimized
            Dim t As New clsTaskBarObj("", "정보", "새 메모", 60000, memo)
            Dim n As ClsTaskBarNotifier = Application.OpenForms.OfType(Of ClsTaskBarNotifier).Last
            Assert.Equal("정보" & vbCrLf & "새 메모", n.Controls(0).Text)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(n, New Object() {EventArgs.Empty})
            Assert.Equal(FormWindowState.Normal, memo.WindowState)
            n.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The question window of the Q&amp;A list hands the writer and question back to the list and,
    ''' once closed, asks the list to reload; without a question it refuses.
    ''' </summary>
    <Fact>
    Public Sub 질문창은_질문을_목록에_넘기고_닫히면_새로읽게한다()
        Using list As New QNAnew
            list.is추가 = True
            list.company = "가나상사"
            list.is질문창열림 = True
            Dim q As New QNAnewSub()
            q.oQNAnew = list
            q.Show()
            Assert.Equal("가나상사", Find(Of Label)(q, "lb질문업체").Text)
            Find(Of TextBox)(q, "tb질문자").Text = "김"
            Find(Of Button)(q, "bt확인").PerformClick()
            Assert.True(q.Visible)
            Find(Of TextBox)(q, "tb질문").Text = "세금계산서 인쇄는?"
            Find(Of Button)(q, "bt확인").PerformClick()
            Assert.Equal("김", list.writer)
            Assert.Equal("세금계산서 인쇄는?", list.content)
            Assert.False(list.is질문창열림)
            Assert.True(list.is읽기요청)
        End Using
    End Sub

    ''' <summary>
    ''' The pages attached to a mail become one PDF (util.PDF만들기, written through PDFsharp's
    ''' PdfWriter) in the program's mail folder.
    ''' </summary>
    <Fact>
    Public Sub 메일첨부_이미지가_PDF로_저장된다()
        Dim img As String = IO.Path.Combine(config.XDIR.TrimEnd("\"c), "page1.png")
        Using b As New Bitmap(200, 300)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(Color.White)
                g.DrawString("거래표", SystemFonts.DefaultFont, Brushes.Black, 10, 10)
            End Using
            b.Save(img, Imaging.ImageFormat.Png)
        End Using
        IO.Directory.CreateDirectory(config.XDIR & "mail")
        Assert.True(util.PDF만들기("거래표", True, {img, ""}))
        Dim pdf() As Byte = IO.File.ReadAllBytes(config.XDIR & "\mail\mail_주민번호유심.pdf")
        Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(pdf, 0, 4))
        Assert.Contains("/Count 1", Text.Encoding.ASCII.GetString(pdf))
    End Sub

    ''' <summary>
    ''' The quick item registration that fmDalteVelMain opens for a barcode it does not know (ShowDialog): its part list
    ''' comes from DRPART through clsDbDrPartCode in the POS database the setting "Dir" names, and the barcode is filled in.
    ''' </summary>
    <Fact>
    Public Sub 신속등록창이_부위목록과_바코드로_열린다()
        util.cfg("Dir", config.XDIR & "LORMELIA.MDB")
        modCommon.SetInfo = New clsSetInfo
        ProgramStart.Run(ProgramStart.Database, "INSERT INTO DRPART (PARTCODE, PARTNAME) VALUES (?, ?)", "07", "어깨")
        ProgramStart.Thrown.Clear()
        Dim part As String = Nothing, barcode As String = Nothing
        Using f As New fmQuickRegItem("8801234567893", fmQuickRegItem.eMode.BarCode)
            ProgramStart.Answering(Function(o) o Is f, Sub(o)
                                                           part = CStr(Find(Of ComboBox)(f, "cbPartName").SelectedItem)
                                                           barcode = f.BarCode
                                                           f.Close()
                                                       End Sub, Sub() f.ShowDialog())
        End Using
        Assert.Empty(ProgramStart.Thrown)
        Assert.Equal("어깨 - 07", part)
        Assert.Equal("8801234567893", barcode)
    End Sub

    ''' <summary>
    ''' The electronic bill of the paper orders (Desk용지주문관리.Do전자계산서발행) for a slip whose totals are not built
    ''' yet: it builds them from the item rows and stores one VAT매출 row, every value in its own column.
    ''' </summary>
    <Fact>
    Public Sub 용지주문_전자계산서는_합계를_만들어_제자리에_저장한다()
        Dim connStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IO.Path.Combine(IO.Path.GetTempPath(), "VAT_" & Guid.NewGuid.ToString("N") & ".mdb")
        Dim cat As New ADOX.Catalog
        cat.Create(connStr)
        Dim cols As String = "VAT COUNTER PRIMARY KEY, 상태 TEXT(10), VAT거래처코드 TEXT(255), 작성일자 TEXT(10), 전표번호 INTEGER, 고객코드 INTEGER, 영수청구 TEXT(5)" &
            ", 공급가액 CURRENCY, 세액 CURRENCY, 과세 TEXT(5), 상호 TEXT(70), 성명 TEXT(20), 업태 TEXT(40), 품목 TEXT(40), 주소 TEXT(150), 전자메일 TEXT(40)" &
            ", 종전코드 INTEGER, 비고 TEXT(255), 적요 TEXT(255), 공란수 TEXT(255), 사업자 TEXT(255), 주민등록 TEXT(255), 합계 TEXT(255), 현금 TEXT(255)" &
            ", 수표 TEXT(255), 어음 TEXT(255), 외상미수 TEXT(255), 발행사업자번호 TEXT(13), 월 TEXT(255)"
        For r = 1 To 4
            cols &= ", 품목" & r & " TEXT(50), 규격" & r & " TEXT(30), 수량" & r & " CURRENCY, 단가" & r & " CURRENCY, 공급가액" & r & " CURRENCY, 세액" & r & " CURRENCY, 비고" & r & " TEXT(4)"
        Next
        cols &= ", 발행상태 TEXT(255), 폐업신고일자 TEXT(255), 등록 INTEGER, 발행여부 TEXT(255), 백마진 TEXT(255)"
        ProgramStart.Run(connStr, "CREATE TABLE VAT매출 (" & cols & ")")

        Dim NP = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Using f As New Desk용지주문관리
            Dim t = GetType(Desk용지주문관리)
            t.GetField("ibd", NP).SetValue(f, New COrderMsn With {.V고객코드 = 7, .입금일자 = "240305", .입금일자4자리DOT = "2024.03.05", .dNo = 12})
            t.GetField("ibe", NP).SetValue(f, New List(Of String) From {"A4용지"})
            t.GetField("m_수량목록", NP).SetValue(f, New List(Of Integer) From {3})
            t.GetField("m_단가목록", NP).SetValue(f, New List(Of Integer) From {1000})
            t.GetField("c거래처정보", NP).SetValue(f, New Collection)
            f.write거래처정보("77", CStr(t.GetField("enKTB1001", NP).GetValue(f)))
            ' The program's own OleDb connection (each project compiles the OleDb stand-in into itself).
            Dim m = t.GetMethod("Do전자계산서발행", NP)
            Using cn = CType(Activator.CreateInstance(m.GetParameters()(0).ParameterType, connStr), IDbConnection)
                cn.Open()
                Assert.True(CBool(m.Invoke(f, New Object() {cn, cn})), CStr(t.GetField("ibm", NP).GetValue(f)))
            End Using
        End Using
        Using cn As New System.Data.OleDb.OleDbConnection(connStr)
            cn.Open()
            Dim cmd = cn.CreateCommand
            cmd.CommandText = "SELECT VAT거래처코드, 고객코드, 영수청구, 공급가액, 세액, 품목1, 공급가액1 FROM VAT매출"
            Using rd = cmd.ExecuteReader()
                Assert.True(rd.Read())
                Assert.Equal("77", CStr(rd("VAT거래처코드")))
                Assert.Equal(7, CInt(rd("고객코드")))
                Assert.Equal("1", CStr(rd("영수청구")))
                Assert.Equal(3000D, CDec(rd("공급가액")))
                Assert.Equal(300D, CDec(rd("세액")))
                Assert.Equal("A4용지(품명대표임)", CStr(rd("품목1")))
                Assert.Equal(3000D, CDec(rd("공급가액1")))
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' LogInPc (로그인정보) opened from its menu command as a logged-in user opens it: 확인 stores a
    ''' ticked waiting staff row as done (sf_display 3), so it leaves the waiting list.
    ''' </summary>
    <Fact>
    Public Sub 로그인정보_확인은_체크한_직원을_대기에서_뺀다()
        ProgramStart.Run(config.ConnStr, "INSERT INTO t_staff (sf_delcase, sf_id, logdate, sf_time, sf_display, bc_phone) VALUES ('K1', 'jung', 'PC2026-12-18 11:00', '', 9, '010-5555')")
        ProgramStart.LogIn()
        Try
            menuGO.F폼실행("LogInPc", "LogInPc")
            Application.DoEvents()
            Dim f As LogInPc = Application.OpenForms.OfType(Of LogInPc)().Single()
            For i As Integer = 0 To f.lstItem.RowCount - 1
                f.lstItem.Cells(i, 0).Value = (f.lstItem.Cells(i, 2).Text = "jung")
            Next
            Find(Of Button)(f, "bt확인").PerformClick()
            Application.DoEvents()
            Assert.False(f.Visible)
        Finally
            ProgramStart.LogOut()
        End Try
        Assert.Equal(3, CInt(ProgramStart.Run(config.ConnStr, "SELECT sf_display FROM t_staff WHERE sf_delcase = 'K1'")))
    End Sub

    ''' <summary>
    ''' The item line of the printed statement (TGPR.F품목란, as F인쇄 calls it for each sorted entry {코드, 품번, …, 단가 = the
    ''' quantity at 7, …}) over a column table of 소분류명 (width 8) and 총수량 (width 6): each column keeps its width and the
    ''' total-quantity column shows the entry's quantity.
    ''' </summary>
    <Fact>
    Public Sub 거래명세표_품목줄은_칸폭을_지키고_총수량을_찍는다()
        Dim connStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IO.Path.Combine(IO.Path.GetTempPath(), "ITEM_" & Guid.NewGuid.ToString("N") & ".mdb")
        Dim cat As New ADOX.Catalog
        cat.Create(connStr)
        ProgramStart.Run(connStr, "CREATE TABLE ITEM (제외코드 INTEGER, 소분류명 TEXT(20), 단위 TEXT(10))")
        ProgramStart.Run(connStr, "INSERT INTO ITEM (제외코드, 소분류명, 단위) VALUES (?, ?, ?)", 7701, "Pen", "EA")
        Using f As New TGPR
            GetType(TGPR).GetField("anqv", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, New Object(,) {{"소분류명", 8, "", ""}, {"총수량", 6, "", ""}})
            Dim entry As Object() = {1, 7701, 0, 0, "", "연필", 1, 5D, "5", "", "", 0D, "", 0D, "", 1, 0, "", 0D, ""}
            Dim m = GetType(TGPR).GetMethod("F품목란")
            config.xItem최근읽은코드 = 0
            Using cn = CType(Activator.CreateInstance(m.GetParameters()(0).ParameterType, connStr), IDbConnection)
                cn.Open()
                Dim line As String = CStr(m.Invoke(f, New Object() {cn, New ArrayList From {entry}, 0}))
                Assert.Equal("Pen     ", line.Substring(0, 8))
                Assert.Equal(14, line.Length)
                Assert.Equal("5", line.Substring(8).Trim())
            End Using
            config.xItem최근읽은코드 = 0
        End Using
    End Sub

    ''' <summary>
    ''' The shop web-service test window as GitaForm's menu opens it (util.F독립폼관리): its service check asks WS_Shop,
    ''' which this machine does not serve; the window says what went wrong and gives back the normal cursor.
    ''' </summary>
    <Fact>
    Public Sub 쇼핑몰웹서비스_점검이_실패하면_알리고_커서를_돌려놓는다()
        ProgramStart.LogIn()
        Try
            Dim f As Form = util.F독립폼관리(New TestWebService)
            Application.DoEvents()
            Try
                Dim before As Integer = ProgramStart.Messages.Count
                Find(Of Button)(f, "bt서비스체크").PerformClick()
                Assert.Equal(Cursors.Arrow, f.Cursor)
                Assert.True(ProgramStart.Messages.Count > before)
            Finally
                f.Close()
                f.Dispose()
            End Try
        Finally
            ProgramStart.LogOut()
        End Try
    End Sub

    ''' <summary>
    ''' The due check of the booked transactions (예약거래.예약날자체크, as GTIT예약금일only읽기 runs it for each booking): a
    ''' monthly booking based on the 31st, carried over the short February, is due again on 31 March.
    ''' </summary>
    <Fact>
    Public Sub 예약거래_31일_월간예약은_긴_달의_31일에_대상이_된다()
        Using f As New 예약거래
            f.al당일대상autokey = New ArrayList
            GetType(예약거래).GetMethod("예약날자체크", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {New GTIT_BOOK_INFO With {.기준일 = "2025-01-31", .주기 = 3}, #3/31/2025#, 7})
            Assert.Equal({7}, f.al당일대상autokey.Cast(Of Integer).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' A booking on a weekday of the month (cycles 7 to 10: the first, the last, the 1st and 3rd, the 2nd and 4th such
    ''' weekday), booked four weeks before the screen's check day on the same weekday, is due on the check day as the
    ''' screen holds it (with its time of day).
    ''' </summary>
    <Fact>
    Public Sub 예약거래_몇째_요일_예약은_그_요일에_대상이_된다()
        Using f As New 예약거래
            f.al당일대상autokey = New ArrayList
            Dim day As Date = f.dt체크기준일.Value
            ' The last such weekday of its month takes cycle 8; otherwise the n-th takes 7, 10, 9 or 10.
            Dim cycle As Integer = 8
            If day.AddDays(7).Month = day.Month Then cycle = CInt(Choose((day.Day - 1) \ 7 + 1, 7, 10, 9, 10))
            GetType(예약거래).GetMethod("예약날자체크", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {New GTIT_BOOK_INFO With {.기준일 = util.DTOC4(day.AddDays(-28)), .주기 = cycle}, day, 9})
            Assert.Equal({9}, f.al당일대상autokey.Cast(Of Integer).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' The revised-invoice form (XVATedit, as XVAT hands it its reason dialog) checks the item lines of a grid before
    ''' it saves and issues (F입력체크, as bt저장후전자발행_수정2 calls it): a line dated in another month than the invoice
    ''' is reported and the check fails, so nothing is saved.
    ''' </summary>
    <Fact>
    Public Sub 수정계산서_다른_달의_품목행은_저장을_막는다()
        Using f As New XVATedit With {.oVATedited = New VATedited With {.p수정사유 = 1}, .al입력위치 = New ArrayList}
            f.Fp수정2S.Cells(10, 0).Text = "2026-03-15"
            f.Fp수정2S.Cells(13, 0).Text = "4"
            f.Fp수정2S.Cells(13, 1).Text = "1"
            Dim before As Integer = ProgramStart.Messages.Count
            Dim check = GetType(XVATedit).GetMethod("F입력체크", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Assert.False(CBool(check.Invoke(f, New Object() {f.Fp수정2S, "입력완료_수정2"})))
            Assert.True(ProgramStart.Messages.Count > before)
        End Using
    End Sub

    ''' <summary>
    ''' MONTHCH2 moves the month of a DTOC date ("yyyy-MM-dd", as the ledger and close screens pass it) one on, or one
    ''' back with "DECREASE", whatever the clock says.
    ''' </summary>
    <Fact>
    Public Sub 월이동은_주어진_달에서_한달씩_움직인다()
        Assert.Equal("2024-06", util.MONTHCH2("2024-05-15"))
        Assert.Equal("2024-04", util.MONTHCH2("2024-05-15", "DECREASE"))
    End Sub

    ''' <summary>
    ''' A question to the head office without a screen capture (util.F메신저처리, as the desk's messenger sends it) is
    ''' stored in the host's T96 with each value in its own column.
    ''' </summary>
    <Fact>
    Public Sub 본사문의가_입력한_칸에_기록된다()
        Dim host As String = config.HostConnStr, hostOK As Boolean = config.is호스트OK, getDate As String = config.StrGetDate
        config.HostConnStr = config.ConnStr : config.is호스트OK = True : config.StrGetDate = "'2024-01-02'"
        ProgramStart.Run(config.ConnStr, "CREATE TABLE T96 (autokey COUNTER, 상호 VARCHAR(50), 사업자등록번호 VARCHAR(50), 전화번호 VARCHAR(50), CPU VARCHAR(50), writer VARCHAR(50), writera VARCHAR(50), content MEMO, contenta MEMO, 일자 VARCHAR(20), 처리예정일 VARCHAR(20), 신청년월 VARCHAR(50), state VARCHAR(50), 시리얼번호 INTEGER, 기관설정 VARCHAR(50), CLIPIMAGE LONGBINARY)")
        Try
            util.F메신저처리("문의", "홍길동", "접수", "", "", "가나상사", p사업번호:="1234567890", p전화:="0212345678", pCPU:="CPU1")
            For Each column In {"상호=가나상사", "writer=홍길동", "content=문의", "state=접수"}
                Assert.Equal(column.Split("="c)(1), ProgramStart.Run(config.ConnStr, "SELECT " & column.Split("="c)(0) & " FROM T96"))
            Next
        Finally
            ProgramStart.Run(config.ConnStr, "DROP TABLE T96")
            config.HostConnStr = host : config.is호스트OK = hostOK : config.StrGetDate = getDate
        End Try
    End Sub

End Class
