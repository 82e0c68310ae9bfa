Imports VelnoLia

''' <summary>
''' The Q&amp;A list (QNAnew) and the goods check-in screen (입출고검수), opened the way the menu opens them
''' (util.F독립폼관리 with a new window): their Load now reaches its end, and the window layout each
''' keeps under its settings key comes back when the screen opens again; so do the order list's (XORDER)
''' column widths. The paper order prints on a copy of its sheet.
''' </summary>
Public Class Open2Tests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    Private Shared Function Open(ByVal f As Form) As Form
        ProgramStart.LogIn()
        Dim shown As Form = util.F독립폼관리(f, "", False, False)
        Application.DoEvents()
        Return shown
    End Function

    <Fact>
    Public Sub 닫을때_남긴_열폭과_선택으로_다시_열린다()
        Dim q As QNAnew = CType(Open(New QNAnew), QNAnew)
        Assert.Empty(ProgramStart.Thrown)
        Assert.True(q.Timer1.Enabled) ' Load's last step
        q.fpS.Columns(2).Width = 80
        q.ctm질문자메일기억.Checked = True
        Done(q)
        q = CType(Open(New QNAnew), QNAnew)
        Try
            Assert.Equal(80.0F, q.fpS.Columns(2).Width)
            Assert.True(q.ctm질문자메일기억.Checked)
        Finally
            Done(q)
        End Try

        Dim g As 입출고검수 = CType(Open(New 입출고검수), 입출고검수)
        Assert.Empty(ProgramStart.Thrown)
        Assert.StartsWith("검수일시: ", g.lb검수일시.Text) ' Load's last step
        g.lstItem.Columns(1).Width = 75
        g.ck검수완료숨기기.Checked = True
        Done(g)
        g = CType(Open(New 입출고검수), 입출고검수)
        Try
            Assert.Equal(75.0F, g.lstItem.Columns(1).Width)
            Assert.True(g.ck검수완료숨기기.Checked)
            Assert.Empty(ProgramStart.Thrown)
        Finally
            Done(g)
        End Try
    End Sub

    ''' <summary>
    ''' XORDER, opened from its menu command, keeps the column widths of its line grid and its order grid under its
    ''' two layout keys when it closes, and its Load gives them back when it opens again.
    ''' </summary>
    <Fact>
    Public Sub XORDER_닫을때_남긴_두_표의_열폭으로_다시_열린다()
        Dim fromMenu = Function() As XORDER
                       ProgramStart.LogIn()
                       menuGO.F폼실행("XORDER", "XORDER")
                       Application.DoEvents()
                       Return Application.OpenForms.OfType(Of XORDER).Single
                   End Function
        Dim f As XORDER = fromMenu()
        f.fpS.Columns(2).Width = 80
        f.FpGTITS.Columns(1).Width = 70
        Done(f)
        f = fromMenu()
        Try
            Assert.Equal(80.0F, f.fpS.Columns(2).Width)
            Assert.Equal(70.0F, f.FpGTITS.Columns(1).Width)
        Finally
            Done(f)
        End Try
    End Sub

    ''' <summary>
    ''' PaperOrder1510's 인쇄 button fills a PaperOrder and calls its Load and F주문서인쇄: the print window
    ''' shows a copy of the order sheet (fpUTIL.fpClone), which later edits of the order leave alone.
    ''' </summary>
    <Fact>
    Public Sub 용지주문서_인쇄창은_주문서의_사본을_보인다()
        Dim o As New PaperOrder
        o.FpS.Cells(2, 2).Text = "가나상사"
        o.isPaperOrder1510호출 = True
        o.Load()
        Dim printed As FarPoint.Win.Spread.SheetView = Nothing, window As Form = Nothing
        ProgramStart.Answering(Function(f) TypeOf f Is frmPRINT,
                               Sub(f)
                                   printed = CType(f, frmPRINT).fp.Sheets(0)
                                   window = f
                                   f.Close()
                               End Sub,
                               Sub() o.F주문서인쇄())
        window.Dispose()
        o.FpS.Cells(2, 2).Text = "바뀐상호"
        Assert.Equal("가나상사", printed.Cells(2, 2).Text)
        Assert.Equal(o.FpS.RowCount, printed.RowCount)
        o.Dispose()
    End Sub

    ''' <summary>
    ''' J_Setting opened before its cut-off rule and its search flags are stored: Load reaches its end with today's date
    ''' in the picker, and it reads the default flags (the fifth one is "Y") as all ticked.
    ''' </summary>
    <Fact>
    Public Sub 미래전표설정_처음_열면_오늘과_모든_항목이_선택된다()
        util.cfg("FK", "")
        util.cfg("FK2", "")
        Dim s As J_Setting = CType(Open(New J_Setting), J_Setting)
        Try
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal(Date.Today, s.dt가수금.Value.Date)
            Assert.True(s.chk적요.Checked)
            Assert.Equal("전체취소", s.btn전체선택.Text)
        Finally
            Done(s)
        End Try
    End Sub

    ''' <summary>
    ''' The customer, employee and card picker (SEL_CUST_SA), opened before its sort choices are stored: Load reaches its
    ''' end with the default choices (customer 6, employee 2, card 1).
    ''' </summary>
    <Fact>
    Public Sub 복수거래처선택_처음_열면_기본_정렬로_열린다()
        util.cfg("옵션거래처마스타", "")
        Dim s As SEL_CUST_SA = CType(Open(New SEL_CUST_SA), SEL_CUST_SA)
        Try
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal({6, 2, 1}, {s.cb거래처정렬.SelectedIndex, s.cb사원정렬.SelectedIndex, s.cb명함정렬.SelectedIndex})
            Assert.EndsWith("별로 출력", s.rd사원.Text) ' Load's last step
        Finally
            Done(s)
        End Try
    End Sub

    ''' <summary>
    ''' The item picker (SEL_ITEM) and the customer picker (SEL_CUST): 제외 takes every selected row out of the list, and
    ''' none while no row is selected.
    ''' </summary>
    <Fact>
    Public Sub 선택창의_제외는_선택한_행만_뺀다()
        Dim rows = Function(l As ListView) String.Join(",", l.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Dim it As SEL_ITEM = CType(Open(New SEL_ITEM), SEL_ITEM)
        Try
            For Each t In {"가", "나", "다"} : it.ListView1.Items.Add(t) : Next
            it.ListView1.Items(0).Selected = True : it.ListView1.Items(2).Selected = True
            it.bt제외.PerformClick()
            Assert.Equal("나", rows(it.ListView1))
        Finally
            Done(it)
        End Try
        Dim c As SEL_CUST = CType(Open(New SEL_CUST), SEL_CUST)
        Try
            For Each t In {"가", "나", "다"} : c.ListView1.Items.Add(t) : Next
            c.bt제외.PerformClick()
            Assert.Equal("가,나,다", rows(c.ListView1))
            c.ListView1.Items(0).Selected = True : c.ListView1.Items(2).Selected = True
            c.bt제외.PerformClick()
            Assert.Equal("나", rows(c.ListView1))
        Finally
            Done(c)
        End Try
    End Sub

    ''' <summary>
    ''' The order editor (XORDERedit), opened as XORDER's 수정 button opens it on the order grid with its second row active:
    ''' 저장 writes that row's edit to its own database row and leaves the first order as it was.
    ''' </summary>
    <Fact>
    Public Sub 발주수정창은_고친_행을_저장한다()
        ProgramStart.Run(config.ConnStr, "CREATE TABLE 발주수정시험 (D2003_01 INTEGER PRIMARY KEY, D2003_0P TEXT(8), D2003_0J TEXT(8), D2003_0C INTEGER, D2003_5C INTEGER, D2003_SC INTEGER, D2003_0N TEXT(8), D2003_0Q DOUBLE, D2003_2Q DOUBLE, D2003_7Q DOUBLE, D2003_8W DOUBLE, D2003_0T TEXT(255), D2003_2J TEXT(30))")
        Dim cols = {"D2003_01", "D2003_0P", "D2003_0D", config.SaName("사원"), "D2003_5N", "D2003_5X", "D2003_0J", "D2003_0N", "D2003_2J", "D2003_0Q", "D2003_2Q", "D2003_7Q", "D2003_8W", "D2003_0T", "D2003_0C", "D2003_SC", "D2003_5C", "D2003_0G"}
        Dim fl(cols.Length - 1, 2) As String
        For i = 0 To cols.Length - 1 : fl(i, 0) = cols(i) : fl(i, 1) = "" : fl(i, 2) = "" : Next
        Dim grid As New FarPoint.Win.Spread.FpSpread
        grid.Sheets.Add(New FarPoint.Win.Spread.SheetView)
        Dim u As New fp유틸(grid) With {.spFIELD = fl}
        Dim sheet = grid.Sheets(0)
        sheet.ColumnCount = cols.Length : sheet.RowCount = 2
        For r = 0 To 1
            ProgramStart.Run(config.ConnStr, "INSERT INTO 발주수정시험 (D2003_01, D2003_0P, D2003_0C, D2003_5C, D2003_SC, D2003_0T) VALUES (?, ?, 3, 7, 0, '처음')", r + 1, "A-" & (r + 1))
            sheet.Cells(r, u.pos("D2003_01")).Value = r + 1
            sheet.Cells(r, u.pos("D2003_0P")).Text = "A-" & (r + 1)
            sheet.Cells(r, u.pos("D2003_0C")).Value = 3
            sheet.Cells(r, u.pos("D2003_5C")).Value = 7
            sheet.Cells(r, u.pos("D2003_SC")).Value = 0
            sheet.Cells(r, u.pos("D2003_2Q")).Text = "0"
            sheet.Cells(r, u.pos("D2003_0T")).Text = "처음"
        Next
        sheet.SetActiveCell(1, 0)
        Dim e As New XORDERedit With {.is추가 = False, .FILE = "발주수정시험", .WorkName = "발주", .WorkName2 = "입고", .f = u, .fpS = sheet}
        Dim result As DialogResult
        ProgramStart.Answering(Function(w) w Is e,
                               Sub(w)
                                   e.tb비고.Text = "고침"
                                   e.bt저장.PerformClick()
                               End Sub,
                               Sub() result = e.ShowDialog())
        e.Dispose()
        grid.Dispose()
        Assert.Equal(DialogResult.OK, result)
        Assert.Equal("고침", ProgramStart.Run(config.ConnStr, "SELECT D2003_0T FROM 발주수정시험 WHERE D2003_01 = 2"))
        Assert.Equal("처음", ProgramStart.Run(config.ConnStr, "SELECT D2003_0T FROM 발주수정시험 WHERE D2003_01 = 1"))
    End Sub

    ''' <summary>
    ''' The day's slip list (clsIL_List_DrPrt): a slip whose first line comes to 0, followed by a cash sale of 300 + 200,
    ''' shows the sale as the slip's total.
    ''' </summary>
    <Fact>
    Public Sub 일보_첫줄이_0인_전표는_판매액을_합계로_보인다()
        Dim t As New DataTable
        For Each c In {"NO", "CODENAME", "Item", "BigoSt", "Sort", "AC"}
            t.Columns.Add(c)
        Next
        t.Columns.Add("DrType", GetType(Integer))
        t.Columns.Add("idr", GetType(Integer))
        For Each c In {"JanR", "SodeL", "SodeR"}
            t.Columns.Add(c, GetType(Decimal))
        Next
        t.Rows.Add("7", "가나상사", "현금", "", "1", "", 1, clsDr.eKindOfJunpo.현금매출, 0D, 0D, 0D)
        t.Rows.Add("7", "가나상사", "현금", "", "2", "", 1, clsDr.eKindOfJunpo.현금매출, 0D, 300D, 200D)
        Dim list As DataTable = New clsIL_List_DrPrt(t).HeaderDt
        Assert.Equal(1, list.Rows.Count)
        Assert.Equal("500원", CStr(list.Rows(0)("totalSum")))
    End Sub

    ''' <summary>
    ''' The customer kinds that the customer registration window lists (clsDbDrSqGeJong, FindOnlyGurae): the rows of
    ''' SQ_Gejong marked for customers, in their Sortno order.
    ''' </summary>
    <Fact>
    Public Sub 거래처구분_목록은_거래처용_구분을_순서대로_읽는다()
        util.cfg("Dir", config.XDIR & "LORMELIA.MDB")
        modCommon.SetInfo = New clsSetInfo
        ProgramStart.Run(ProgramStart.Database, "CREATE TABLE SQ_Gejong (dNo INTEGER, 구분 INTEGER, 구분명 TEXT(20), Name TEXT(20), GURAE INTEGER, Sortno INTEGER)")
        For Each v As Object() In {New Object() {1, "도매", 1, 2}, New Object() {2, "소매", 1, 1}, New Object() {3, "직원", 0, 0}}
            ProgramStart.Run(ProgramStart.Database, "INSERT INTO SQ_Gejong VALUES (?, ?, ?, ?, ?, ?)", v(0), v(0), v(1), v(1), v(2), v(3))
        Next
        Dim g As New clsDbDrSqGeJong
        Assert.True(g.SelectDataTable("", clsSetInfo.eHowSearchGejong.FindOnlyGurae))
        Assert.Equal({"소매", "도매"}, g.DTselect.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("구분명"))))
    End Sub

End Class
