Imports System.Reflection
Imports VelnoLia

''' <summary>
''' Events that no code handled. Each screen is made the way the program makes it, shown
''' (under Xvfb), and its events are raised the way the control raises them: a click, a key, a
''' timer tick, a date change, a grid event.
''' </summary>
Public Class HandlersTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    Private Const NP As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    ''' <summary>What the control does when the user presses and lets go of a key, a tick comes or a menu opens.</summary>
    Private Shared Sub Raise(ByVal c As Object, ByVal method As String, ByVal e As EventArgs)
        c.GetType().GetMethod(method, NP, Nothing, New Type() {e.GetType()}, Nothing).Invoke(c, New Object() {e})
    End Sub

    ''' <summary>Raises a grid event the way the grid raises it: through the event's own delegate.</summary>
    Private Shared Sub RaiseGrid(ByVal fp As FarPoint.Win.Spread.FpSpread, ByVal name As String, ByVal e As EventArgs)
        Dim d = CType(GetType(FarPoint.Win.Spread.FpSpread).GetField(name & "Event", NP).GetValue(fp), [Delegate])
        If d IsNot Nothing Then d.DynamicInvoke(fp, e)
    End Sub

    Private Shared Function GridArgs(Of T)(ByVal ParamArray a() As Object) As T
        Return CType(Activator.CreateInstance(GetType(T), NP, Nothing, a, Nothing), T)
    End Function

    Private Shared Function Field(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetField(name, NP).GetValue(o)
    End Function

    Private Shared Sub SetField(ByVal o As Object, ByVal name As String, ByVal v As Object)
        o.GetType().GetField(name, NP).SetValue(o, v)
    End Sub

    ''' <summary>
    ''' The pickers keep the report's first and last day; a finished job (wcb) ends job mode on the
    ''' next tick and opens its print form; Escape in a range box and the close button close the screen.
    ''' </summary>
    <Fact(Skip:="config.F메뉴포인터 ends the program (End) on a ChkPass code it does not list: frmPRINT.F폼초기화 checks ChkPass(관리자) (a hidden text). Runs once that is settled.")>
    Public Sub ILGEPR_날짜_타이머_종료()
        Dim f As ILGEPR = CType(menuGO.F폼객체("ILGEPR"), ILGEPR)
        f.Show()
        f.dt1.Value = New Date(2024, 3, 5)
        f.dt2.Value = New Date(2024, 3, 9)
        Assert.Equal(util.DTOC(New Date(2024, 3, 5), False, 0), f.MDAY1)
        Assert.Equal(util.DTOC(New Date(2024, 3, 9), False, 0), Field(f, "wcd"))

        Dim p As New frmPRINT With {.Title = "매출이익리스트", .SubTitle = {"2024년"}}
        SetField(f, "wcv", p)
        SetField(f, "wcb", True)
        f.Timer1.Enabled = True : f.bt인쇄.Enabled = False
        Raise(f.Timer1, "OnTick", EventArgs.Empty)
        Assert.False(f.Timer1.Enabled)
        Assert.True(f.bt인쇄.Enabled)
        Assert.True(p.Visible)
        p.Close()

        Raise(f.tb거래처시작범위, "OnKeyUp", New KeyEventArgs(Keys.Escape))
        Assert.True(f.IsDisposed)

        Dim g As ILGEPR = CType(menuGO.F폼객체("ILGEPR"), ILGEPR)
        g.Show()
        g.bt종료.PerformClick()
        Assert.True(g.IsDisposed)
    End Sub

    ''' <summary>
    ''' Copying entries fills the copy buffer with both rows of each entry, and the list menu then
    ''' offers paste and file writing.
    ''' </summary>
    <Fact(Skip:="config.F메뉴포인터 ends the program (End) on a ChkPass code it does not list: ILMAIN Load checks ChkPass(""DIP전표입력환경"") and 17 more DIP codes. Runs once that is settled.")>
    Public Sub ILMAIN_복사읽기와_리스트메뉴()
        Dim f As ILMAIN = CType(menuGO.F폼객체("ILMAIN"), ILMAIN)
        f.Show()
        Try
            f.fpS.RowCount = 4
            f.fpS.Cells(0, 0).Text = "첫줄1" : f.fpS.Cells(1, 0).Text = "첫줄2"
            f.fpS.Cells(2, 0).Text = "둘째1" : f.fpS.Cells(3, 0).Text = "둘째2"
            f.fpS.SetActiveCell(2, 0)
            f.ctm복사읽기.Enabled = True

            f.ctm복사읽기끝까지.PerformClick()
            Dim wmc As ArrayList = CType(Field(f, "wmc"), ArrayList), wmd As ArrayList = CType(Field(f, "wmd"), ArrayList)
            Assert.Equal(1, wmc.Count)
            Assert.Equal("둘째1", wmc(0)(0))
            Assert.Equal("둘째2", wmd(0)(0))

            f.ctm복사읽기전체.PerformClick()
            Assert.Equal(2, CType(Field(f, "wmc"), ArrayList).Count)

            Raise(f.ct리스트, "OnPopup", EventArgs.Empty)
            Assert.True(f.ctm붙여넣기.Enabled)
            Assert.True(f.ctm화일쓰기.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A slip refused while loading (aoep) is closed by the next tick, not during the load.
    ''' </summary>
    <Fact(Skip:="config.F메뉴포인터 ends the program (End) on a ChkPass code it does not list (hidden codes); Load then stops at hidden texts: the slip table ""#gTN전표a"" and the entry kinds aogs looks up.")>
    Public Sub TIOSHEET_거절된_전표는_다음_틱에_닫힌다()
        Dim f As TIOSHEET = CType(menuGO.F폼객체("TIOSHEET", 1), TIOSHEET)
        f.Show()
        Raise(f.Timer1, "OnTick", EventArgs.Empty)
        Assert.False(f.IsDisposed)
        SetField(f, "aoep", True)
        Raise(f.Timer1, "OnTick", EventArgs.Empty)
        Assert.True(f.IsDisposed)
    End Sub

    ''' <summary>
    ''' A user not allowed the fixed-staff slips (svFJEJO not 1) who picks slip type 15 in the type combo is refused:
    ''' the combo and the slip type go back to the type shown before, and no new slip is started.
    ''' </summary>
    <Fact>
    Public Sub TIOSHEET_거절된_입력구분은_되돌아간다()
        Dim saved = {ILUTIL.aComKind제품별콤보, config.svFJEJO}
        Dim f As New TIOSHEET
        Try
            ' The combo lists the kinds as Load lists them, here the kinds in their original order.
            ILUTIL.aComKind제품별콤보 = ILUTIL.aComKind원본
            config.svFJEJO = 0
            f.InWorkKind = 1
            f.cb입력구분.DataSource = ILUTIL.aComKind제품별콤보
            f.cb입력구분.SelectedIndex = 0
            SetField(f, "aode", True)
            f.cb입력구분.SelectedIndex = util.ASCAN(ILUTIL.aInWorkKind, 15)
            Assert.Equal(1, f.InWorkKind)
            Assert.Equal(0, f.cb입력구분.SelectedIndex)
        Finally
            f.Dispose()
            ILUTIL.aComKind제품별콤보 = CType(saved(0), String()) : config.svFJEJO = CInt(saved(1))
        End Try
    End Sub

    ''' <summary>
    ''' The add button opens the add routine of the list's kind: for cards the new card's editor,
    ''' cancelled here, which takes the new card out again.
    ''' </summary>
    <Fact(Skip:="config.F메뉴포인터 ends the program (End) on a ChkPass code it does not list (""거래처코드관리"", ""sacode행삭제""); the add then stops at hidden SQL (cards: MemberGtNew.DbAppend; customers: GuraeGet.DbAppend, table ""#거래처파일"").")>
    Public Sub XBROW_항목추가는_추가창을_연다()
        Dim f As XBROW = CType(menuGO.F폼객체("XBROW", "명함", True), XBROW)
        f.Show()
        Try
            f.WORK = "명함"
            f.tb검색.Text = "추가시험"
            f.bt항목추가.Enabled = True
            Dim opened As Form = Nothing
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each o As Form In Application.OpenForms
                                       If TypeOf o Is MemberGtNew AndAlso o.Modal Then
                                           opened = o : t.Stop() : o.DialogResult = DialogResult.Cancel
                                       End If
                                   Next
                               End Sub
            t.Start()
            f.bt항목추가.PerformClick()
            t.Stop()
            Assert.NotNull(opened)
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a correction reason in the invoice grid turns the correction controls on for a reason
    ''' and off for none; entering a cell starts editing.
    ''' </summary>
    <Fact(Skip:=SlipVatMemberTests.XvatSkip)>
    Public Sub XVAT_수정사유_선택과_셀진입()
        Dim f As XVAT = CType(menuGO.F폼객체("XVAT", 3), XVAT)
        f.Show()
        Try
            f.FpS매출.Cells(10, 25).Text = "1 기재사항 착오"
            RaiseGrid(f.Fp매출, "ComboSelChange", GridArgs(Of FarPoint.Win.Spread.EditorNotifyEventArgs)(f.FpS매출, 10, 25, Nothing))
            Assert.True(f.tb당초승인번호.Enabled)
            Assert.True(f.bt수정사유등록.Enabled)
            f.FpS매출.Cells(10, 25).Text = ""
            RaiseGrid(f.Fp매출, "ComboSelChange", GridArgs(Of FarPoint.Win.Spread.EditorNotifyEventArgs)(f.FpS매출, 10, 25, Nothing))
            Assert.False(f.tb당초승인번호.Enabled)

            f.Fp매출.EditMode = False
            RaiseGrid(f.Fp매출, "EnterCell", GridArgs(Of FarPoint.Win.Spread.EnterCellEventArgs)(f.FpS매출, 13, 5))
            Assert.True(f.Fp매출.EditMode)
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A combo choice on an item row of either correction grid re-totals that grid; a click on a cell
    ''' starts editing, and a typed quantity with Enter prices the row.
    ''' </summary>
    <Fact>
    Public Sub XVATedit_콤보선택은_합계를_다시낸다()
        ' XVAT hands the correction form the reason dialog and its input positions before showing it.
        Dim f As New XVATedit With {.oVATedited = New VATedited With {.p수정사유 = 1}, .al입력위치 = New ArrayList}
        Try
            Dim c공급 As Integer = CInt(Field(f, "mv공급가격열")), c구분 As Integer = CInt(Field(f, "mv매입매출열"))
            For Each s In {f.Fp수정1S, f.Fp수정2S}
                s.Cells(13, c공급).Value = 1000
                s.Cells(14, c공급).Value = 2500
            Next
            RaiseGrid(f.Fp수정2, "ComboSelChange", GridArgs(Of FarPoint.Win.Spread.EditorNotifyEventArgs)(f.Fp수정2S, 13, c구분, Nothing))
            Assert.Equal(util.TRG(3500, config.xxPICGUM), f.Fp수정2S.Cells(10, 4).Text)
            Assert.NotEqual(util.TRG(3500, config.xxPICGUM), f.Fp수정1S.Cells(10, 4).Text)

            ' In the grid's view the current cell moves onto an item row's quantity (as a click does) and
            ' a quantity is typed: the screen's own handlers start editing on entering the cell and, on
            ' Enter, price the row.
            f.Show()
            Application.DoEvents()
            f.Fp수정1S.Cells(13, 14).Text = "1500"
            Dim grid = f.Fp수정1.Controls.OfType(Of DataGridView)().Single()
            grid.CurrentCell = grid(11, 13)
            Application.DoEvents()
            Assert.True(f.Fp수정1.EditMode)
            grid.EditingControl.Text = "3"
            grid.EndEdit()
            Raise(grid, "OnKeyUp", New KeyEventArgs(Keys.Enter))
            Assert.Equal(util.TRA(4500, config.xxPICGUM), f.Fp수정1S.Cells(13, 19).Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The Excel button writes the sheets in the checked format: with the original-format-with-header
    ''' item a new Excel file appears in the Excel folder, and it opens again with the same cells.
    ''' </summary>
    <Fact(Skip:="config.F메뉴포인터 ends the program (End) on a ChkPass code it does not list: frmPRINT.F폼초기화 checks ChkPass(관리자) (a hidden text). Runs once that is settled.")>
    Public Sub frmPRINT_액셀출력은_엑셀파일을_쓴다()
        Dim p As New frmPRINT With {.Title = "출력시험", .SubTitle = {"2024년"}}
        p.Show()
        Try
            p.fpS.RowCount = 1 : p.fpS.ColumnCount = 1
            p.fpS.Cells(0, 0).Text = "출력시험"
            p.ctm수치포맷.Checked = False : p.ctm표준포맷2_xml엑셀.Checked = False : p.ctm엑셀원본포맷.Checked = False
            p.ctm엑셀원본포맷헤더.Checked = True
            util.cfg("엑셀저장경로", config.XDIR & "엑셀" & Guid.NewGuid.ToString("N"))
            Dim dir As String = util.F엑셀파일저장폴더()
            p.bt액셀출력.PerformClick()
            Dim written = IO.Directory.GetFiles(dir).Single()
            Dim back As New FarPoint.Win.Spread.FpSpread
            back.Sheets.Add(New FarPoint.Win.Spread.SheetView)
            Assert.True(back.OpenExcel(written))
            Assert.Equal("출력시험", back.Sheets(0).Cells(0, 0).Text)
        Finally
            p.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The transfer helper's answer that is not JSON (an error text in its answer file) is handled on the
    ''' result timer's tick: the timer stops and the guide turns red, instead of the parser's exception
    ''' escaping the tick.
    ''' </summary>
    <Fact>
    Public Sub CustTeltaDex10_JSON이_아닌_이체결과는_틱이_받는다()
        Dim f As New CustTeltaDex10
        Dim answer As String = IO.Path.GetTempFileName()
        Try
            IO.File.WriteAllText(answer, "ERROR 접속실패")
            ' What the transfer request leaves while its helper runs: the mode, the request and answer
            ' files, the start time and the started process.
            SetField(f, "lm시디모드", "이체등록완료")
            SetField(f, "CdFile", answer & ".in")
            SetField(f, "ImageName", answer)
            SetField(f, "lmRDate", Now)
            SetField(f, "EXEOrc", New Process)
            f.tm결과찾기.Enabled = True
            Raise(f.tm결과찾기, "OnTick", EventArgs.Empty)
            Assert.False(f.tm결과찾기.Enabled)
            Assert.Equal(Color.Red, f.lb안내.ForeColor)
        Finally
            f.Dispose()
            IO.File.Delete(answer)
        End Try
    End Sub

    ''' <summary>
    ''' The this-year button of DeskCallTraffic, SAWON and the paper delivery approval screen (Desk용지택배승인) sets the
    ''' range to the whole year of the program's clock, and the previous-year button then to the whole year before it.
    ''' </summary>
    <Fact>
    Public Sub 금년과_전년은_그해_전체를_고른다()
        Dim y As Integer = config.x가상시계.Year
        Dim a As New DeskCallTraffic, b As New SAWON, c As New Desk용지택배승인
        Try
            For Each s In {(a.bt금년, a.bt전년, a.dt1, a.dt2), (b.bt금년, b.bt전년, b.dt1, b.dt2), (c.bt금년, c.bt전년, c.dt1, c.dt2)}
                Raise(s.Item1, "OnClick", EventArgs.Empty)
                Assert.Equal(New Date(y, 1, 1), s.Item3.Value.Date)
                Assert.Equal(New Date(y, 12, 31), s.Item4.Value.Date)
                Raise(s.Item2, "OnClick", EventArgs.Empty)
                Assert.Equal(New Date(y - 1, 1, 1), s.Item3.Value.Date)
                Assert.Equal(New Date(y - 1, 12, 31), s.Item4.Value.Date)
            Next
        Finally
            a.Dispose() : b.Dispose() : c.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Saving the remarks of a customer whose row is not in CUSTOMER shows the message and closes the remarks
    ''' window with Cancel, not OK: nothing was saved, so the caller must not take the remarks as stored.
    ''' </summary>
    <Fact>
    Public Sub 거래처비고_저장은_거래처가_없으면_취소로_닫힌다()
        ProgramStart.Run(config.ConnStr, "CREATE TABLE CUSTOMER (customer_code INTEGER PRIMARY KEY, basic_add_info MEMO, extra_add_info MEMO)")
        Dim seen As Integer = ProgramStart.Messages.Count
        Using f As New GuraeBigo With {.p거래처코드 = 4711}
            f.tb기본사항비고.Text = "월말 결제"
            Raise(f.bt저장, "OnClick", EventArgs.Empty)
            Assert.Contains(ProgramStart.Messages.Skip(seen), Function(m) m.Contains("기본사항에 핵심자료가 없습니다."))
            Assert.Equal(DialogResult.Cancel, f.DialogResult)
        End Using
    End Sub

    ''' <summary>
    ''' InGSonig: once an amount is typed and the amount box is left, a click on the note box (neither box carries a
    ''' Tag) goes on without an error, and a second click there does too.
    ''' </summary>
    <Fact>
    Public Sub InGSonig_금액을_떠난뒤_비고를_눌러도_계속된다()
        Dim f As New InGSonig
        Try
            f.Show()
            f.tb금액.Text = "1,000"
            Raise(f.tb금액, "OnLostFocus", EventArgs.Empty)
            Raise(f.tb비고, "OnClick", EventArgs.Empty)
            Raise(f.tb비고, "OnClick", EventArgs.Empty)
            Assert.True(f.Visible)
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The passbook load of J_CustTeltaDex (aail) sums one deposit and one withdrawal once each and shows
    ''' the deposit total as 입금 and the withdrawal total as 출금.
    ''' </summary>
    <Fact>
    Public Sub CustTeltaDex_통장입출_합계는_입금과_출금을_한번씩_센다()
        ProgramStart.Run(config.ConnStr, "CREATE TABLE 통장입출 (번호 INTEGER, 일자 TEXT(8), 금액 DOUBLE, 은행 TEXT(20), 적요 TEXT(50), 출금금액 DOUBLE, 입금금액 DOUBLE, 메모 TEXT(50), 입금출금여부 TEXT(20), 변경순번 INTEGER, 처리순번 INTEGER, 구분 TEXT(20), 상대출금구분 TEXT(20), 언어 INTEGER, 사업장 TEXT(20))")
        ProgramStart.Run(config.ConnStr, "INSERT INTO 통장입출 (번호, 일자, 금액, 은행, 출금금액, 입금금액, 변경순번, 처리순번, 사업장) VALUES (1, '20240105', 1000, '', 0, 1000, 1, 0, '본점')")
        ProgramStart.Run(config.ConnStr, "INSERT INTO 통장입출 (번호, 일자, 금액, 은행, 출금금액, 입금금액, 변경순번, 처리순번, 사업장) VALUES (2, '20240106', 500, '', 500, 0, 1, 0, '본점')")
        Dim f As New J_CustTeltaDex
        Try
            ' The grid's columns as the load looks them up (Load defines them from settings this run lacks).
            Dim cols = {"거래일자", "거래일자_별칭", "금액", "은행", "적요", "출금금액", "입금금액", "메모", "번호", "변경순번", "변경", "상대출금구분", "상대출금", "상대입금구분", "처리순번", "dsc", "enm", "mny", "bal", "bno", "dpo", "sta", "mjo", "rem", "cfm"}
            Dim fl(cols.Length - 1, 2) As String
            For i = 0 To cols.Length - 1 : fl(i, 0) = cols(i) : fl(i, 1) = "" : fl(i, 2) = "" : Next
            SetField(f, "aaef", New fp유틸(f.fp) With {.spFIELD = fl})
            f.fpS.ColumnCount = cols.Length
            SetField(f, "aafg", "일당직")
            SetField(f, "aaez", "본점")
            CType(f.GetType().GetProperty("dt1", NP).GetValue(f), DateTimePicker).Value = New Date(2024, 1, 1)
            CType(f.GetType().GetProperty("dt2", NP).GetValue(f), DateTimePicker).Value = New Date(2024, 1, 31)
            f.GetType().GetMethod("aail", NP).Invoke(f, Nothing)
            Assert.Equal(2, f.fpS.RowCount)
            Assert.StartsWith("입금: " & util.TRA(1000, , , -1, -1).Trim & "  출금: " & util.TRA(500, , , -1, -1).Trim & " ", f.lb합계.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The mail screen opened with an attachment loads and tells how the attachment goes out (here, with the
    ''' standard mail settings, as a separate file), instead of failing on the list of extra attachments.
    ''' </summary>
    <Fact>
    Public Sub frmEMAIL_첨부파일이_있으면_화면이_열린다()
        Dim f As New frmEMAIL With {.pa첨부파일 = {"견적서.jpg"}, .p문서명 = "견적서"}
        Try
            Raise(f, "OnLoad", EventArgs.Empty)
            Assert.Equal("1건 은 모두 개별 파일로 전송됩니다.", f.lb첨부파일안내.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' frmDM: confirming the print targets copies the slips of each checked customer (the summary grid holds the
    ''' customer number) from the searched slips into the print list, the slip number included.
    ''' </summary>
    <Fact>
    Public Sub frmDM_인쇄대상확인은_고른_고객의_전표를_옮긴다()
        Dim f As New frmDM("")
        Try
            ' The searched slips as the search leaves them: customer 5's slip on account 7, customer 6's slip.
            Dim t As New DataTable("전표")
            t.Columns.Add("거래번호") : t.Columns.Add("고객번호", GetType(Integer)) : t.Columns.Add("순") : t.Columns.Add("품명")
            t.Columns.Add("거래처", GetType(Integer)) : t.Columns.Add("영업담당자") : t.Columns.Add("계산서발행일자") : t.Columns.Add("계산서번호")
            t.Rows.Add("1001", 5, "1", "복사용지", 7, "2", "20240105", "11")
            t.Rows.Add("1002", 6, "1", "토너", 5, "2", "20240105", "12")
            SetField(f, "pck", New DataView(t))
            ' The print list's columns as pos looks them up.
            Dim cols = {"완결", "전표번호", "계산서번호", "품명", "고객번호", "거래처", "영업담당자", "계산서발행일자", "사업자등록번호", "직인", "출력구분"}
            Dim fl(cols.Length - 1, 2) As String
            For i = 0 To cols.Length - 1 : fl(i, 0) = cols(i) : fl(i, 1) = "" : fl(i, 2) = "" : Next
            SetField(f, "pdr", New fp유틸(f.fp) With {.spFIELD = fl})
            f.fpS.ColumnCount = cols.Length
            ' Customer 5 is checked in the summary grid.
            f.Fp거래S.RowCount = 1
            f.Fp거래S.Cells(0, 0).Value = True
            f.Fp거래S.Cells(0, 1).Text = "5"
            Raise(f.bt인쇄대상확인, "OnClick", EventArgs.Empty)
            Assert.Equal(1, f.fpS.RowCount)
            Assert.Equal("1001", f.fpS.Cells(0, 1).Text)
            Assert.Equal("7", f.fpS.Cells(0, 5).Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' frmDM: a font kept with the screen-apply step (size, style, name) comes back the same when it is loaded.
    ''' </summary>
    <Fact>
    Public Sub frmDM_저장한_폰트는_그대로_읽힌다()
        Dim f As New frmDM("")
        Try
            Dim kept As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
            SetField(f, "pdm", kept)
            f.F폰트("화면적용", "거래처기본폰트2")
            SetField(f, "pdm", Nothing)
            f.F폰트("기본폰트")
            Dim read = CType(Field(f, "pdm"), Font)
            Assert.Equal(kept.Name, read.Name)
            Assert.Equal(14.0F, read.SizeInPoints)
            Assert.Equal(FontStyle.Bold, read.Style)
        Finally
            util.cfg("거래처기본폰트2", "")
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The deposit list's year buttons (vbOrder입금내역, bt금년 and bt전년) set the range to 1 January .. 31 December of
    ''' the screen's year, then of the year before.
    ''' </summary>
    <Fact>
    Public Sub 입금내역_금년과_전년은_1월1일부터_12월31일()
        Using f As New vbOrder입금내역()
            SetField(f, "dtInit", New Date(2024, 5, 12))
            GetType(vbOrder입금내역).GetMethod("bt금년_Click", NP).Invoke(f, New Object() {f, EventArgs.Empty})
            Assert.Equal({New Date(2024, 1, 1), New Date(2024, 12, 31)}, {f.dt1.Value.Date, f.dt2.Value.Date})
            GetType(vbOrder입금내역).GetMethod("bt전년_Click", NP).Invoke(f, New Object() {f, EventArgs.Empty})
            Assert.Equal({New Date(2023, 1, 1), New Date(2023, 12, 31)}, {f.dt1.Value.Date, f.dt2.Value.Date})
        End Using
    End Sub

    ''' <summary>
    ''' The account picker (frmGURSEL2, as the slip's account lookups open it with no row chosen) returns no account
    ''' and stays open when OK is pressed with no row selected.
    ''' </summary>
    <Fact>
    Public Sub 계정선택창_선택없이_확인하면_계정을_돌려주지_않는다()
        Using f As New frmGURSEL2(0, False) With {.MARRNO = {5, 7}, .MARR = {"0005 현금", "0007 예금"}}
            f.ListView1.Items.Add("005").SubItems.Add("0005 현금")
            f.ListView1.Items.Add("007").SubItems.Add("0007 예금")
            GetType(frmGURSEL2).GetMethod("bt확인_Click", NP).Invoke(f, New Object() {Nothing, EventArgs.Empty})
            Assert.Equal(0, f.nReturn)
            Assert.Equal(DialogResult.None, f.DialogResult)
        End Using
    End Sub

    ''' <summary>
    ''' The special-price screen (frm특별단가_대분류할인률) stores a category rate typed for a customer once, in 할인률 (단가
    ''' under setting 25), and a second save of another rate updates that row.
    ''' </summary>
    <Fact>
    Public Sub 대분류할인률_두번_저장해도_한행에_입력값이_남는다()
        ProgramStart.Run(config.ConnStr, "CREATE TABLE 대분류_특별단가관리변환 (대분류코드 INTEGER, 대분류명 TEXT(50), 상세여부 INTEGER, 거래처코드 INTEGER, 단가 DOUBLE, 할인률 DOUBLE, 등록일자 INTEGER)")
        ProgramStart.Run(config.ConnStr, "INSERT INTO 대분류_특별단가관리변환 (대분류코드,대분류명,상세여부,거래처코드,단가,할인률) VALUES (3,'음료',0,0,0,0)")
        Dim f As New frm특별단가_대분류할인률 With {.mCust = 7}
        Try
            f.Show()
            f.GetType().GetMethod("상세변환조회", NP).Invoke(f, Nothing)
            For Each typed As String In {"12.5", "15"}
                f.Fps대분류.Cells(0, 2).Text = typed
                f.Fps대분류.Cells(0, 4).Text = "<변경>"
                SetField(f, "m대분류상세수정", True)
                f.F자료저장()
            Next
            Dim column As String = If(util.cfg숫자("cfgPRICE_SELECTIVE", ":", "") = 25, "단가", "할인률")
            Assert.Equal(1, CInt(ProgramStart.Run(config.ConnStr, "SELECT COUNT(*) FROM 대분류_특별단가관리변환 WHERE 거래처코드=7")))
            Assert.Equal(15.0, CDbl(ProgramStart.Run(config.ConnStr, "SELECT " & column & " FROM 대분류_특별단가관리변환 WHERE 거래처코드=7")))
        Finally
            f.Dispose()
            ProgramStart.Run(config.ConnStr, "DROP TABLE 대분류_특별단가관리변환")
        End Try
    End Sub

End Class
