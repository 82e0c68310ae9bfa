Imports VelnoLia

''' <summary>
''' The screens that read tables no code of any part creates, now that LORMELIA.sql ships them in their
''' plainest working form. No screen writes these rows (the program's own database came with them), so
''' each test puts in the rows the screen reads and runs the screen's own code on them.
''' </summary>
Public Class TablesTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    Private Shared Sub Run(ByVal ParamArray sql() As String)
        For Each s In sql
            ProgramStart.Run(ProgramStart.Database, s)
        Next
    End Sub

    ''' <summary>Shows the screen the way the menu opens it (menuGO.F폼객체, separate window), as a logged-in user.</summary>
    Private Function Open(ByVal name As String, ByVal p1 As Object) As Form
        ProgramStart.LogIn()
        Dim f As Form = menuGO.F폼객체(name, p1)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' XVAT opens on an empty invoice book (계산서대장 has no newest 일자); once the book holds an invoice newer
    ''' than the stored date, reading the list keeps that date and asks whether to run the expanded pass.
    ''' </summary>
    <Fact(Skip:=SlipVatMemberTests.XvatSkip)>
    Public Sub XVAT_빈_계산서대장으로_열리고_새_계산서는_확장수행을_묻는다()
        Dim f As XVAT = CType(Open("XVAT", 3), XVAT)
        Try
            Assert.Empty(ProgramStart.Thrown)
            Run("INSERT INTO 계산서대장 (일자,거래처명2,세금계산서상태,합계금액,부가세제외가격) VALUES (20260315,'한빛상사',1,11000,0)")
            Dim seen As Integer = ProgramStart.Messages.Count
            f.F읽기("")
            Assert.Contains(ProgramStart.Messages.Skip(seen), Function(m) m.StartsWith("신규계산서는 20260315: ") AndAlso m.Contains("확장수행"))
            Assert.Equal(20260315D, util.cfg숫자("xxx전자계산서SYNC날짜"))
            Assert.Empty(ProgramStart.Thrown)
        Finally
            Done(f)
            Run("DELETE FROM 계산서대장")
        End Try
    End Sub

    ''' <summary>ITEMMOVE lists the publishers 96 to 99 of 도서출판사 in code order, and labels the new code from 출판사코드.</summary>
    <Fact>
    Public Sub ITEMMOVE_도서출판사_96부터_99까지를_코드순으로_보인다()
        Run("INSERT INTO 도서출판사 (코드,출판사명) VALUES (98,'다람출판')", "INSERT INTO 도서출판사 (코드,출판사명) VALUES (95,'제외출판')",
            "INSERT INTO 도서출판사 (코드,출판사명) VALUES (96,'가람출판')", "INSERT INTO 출판사코드 (코드,출판사명,사업자번호,필요아님) VALUES (5,'새출판','123-45-67890',0)")
        Dim f As ITEMMOVE = CType(Open("ITEMMOVE", Nothing), ITEMMOVE)
        Try
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal({"96 가람출판", "98 다람출판"}, f.lstPart.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text).ToArray)
            Assert.Equal("5", f.lbNewCode.Text)
        Finally
            Done(f)
            Run("DELETE FROM 도서출판사", "DELETE FROM 출판사코드")
        End Try
    End Sub

    ''' <summary>PartChange lists the categories of 대분류 without the deleted ones, and all of them once 제외품목보기 is ticked.</summary>
    <Fact>
    Public Sub PartChange_삭제된_대분류는_체크할때만_보인다()
        Run("INSERT INTO 대분류 (대분류코드,대분류명) VALUES (2,'의류')", "INSERT INTO 대분류 (대분류코드,대분류명,삭제일) VALUES (1,'잡화','2025-12-01')")
        util.cfg("PartChange", "0")
        Dim f As PartChange = CType(Open("PartChange", Nothing), PartChange)
        Try
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal(1, f.Fps대분류.RowCount)
            Assert.Equal("의류", f.Fps대분류.Cells(0, 1).Text)
            f.ck제외품목보기.Checked = True
            Assert.Equal({"잡화", "의류"}, {f.Fps대분류.Cells(0, 1).Text, f.Fps대분류.Cells(1, 1).Text})
        Finally
            Done(f)
            Run("DELETE FROM 대분류")
        End Try
    End Sub

    ''' <summary>frmMisu lists the months already processed, once each, from the four tables it joins, or says there are none.</summary>
    <Fact>
    Public Sub frmMisu_처리된_월을_한번씩_보인다()
        Dim f As Form = Open("frmMisu", Nothing)
        Dim list As ListBox = CType(f.Controls.Find("ListBox1", True).Single, ListBox)
        Try
            Assert.Equal("현재까지 미수미지급작업 이력없음", list.Items(0))
        Finally
            Done(f)
        End Try
        Run("INSERT INTO SOK3 (MISUSTAT) VALUES ('26-03')", "INSERT INTO B4120 (MISUSTAT) VALUES ('26-03')", "INSERT INTO JANGBU3 (MISUSTAT) VALUES ('26-01')")
        f = Open("frmMisu", Nothing)
        list = CType(f.Controls.Find("ListBox1", True).Single, ListBox)
        Try
            Assert.Equal({"2026-01", "2026-03", "", "현재까지 미수미지급처리 2건임", "", "아래기간 입력후 실행요망"}, list.Items.Cast(Of String).ToArray)
            Assert.Empty(ProgramStart.Thrown)
        Finally
            Done(f)
            Run("DELETE FROM SOK3", "DELETE FROM B4120", "DELETE FROM JANGBU3")
        End Try
    End Sub

    ''' <summary>
    ''' PAYROLL made as the menu makes it: switching to the pay slip or the ledger sets the item labels up from
    ''' 시스템환경's rows &amp;H205 (payments) and &amp;H206 (deductions), eight characters each.
    ''' </summary>
    <Fact>
    Public Sub PAYROLL_항목이름은_시스템환경에서_온다()
        Run("INSERT INTO 시스템환경 (관리코드,관리번호,내용) VALUES ('1',517,'기본급  상여금  ')", "INSERT INTO 시스템환경 (관리코드,관리번호,내용) VALUES ('1',518,'소득세  주민세  ')")
        Dim f As PAYROLL = CType(menuGO.F폼객체("PAYROLL", "급여대장"), PAYROLL)
        Try
            f.rd급여명세서.Checked = True
            Assert.Equal({"기본급", "상여금", "소득세", "주민세"}, {f.Fp급여명세서S.Cells(0, 0).Text, f.Fp급여명세서S.Cells(1, 0).Text, f.Fp급여명세서S.Cells(0, 2).Text, f.Fp급여명세서S.Cells(1, 2).Text})
            f.rd급여대장.Checked = True
            Assert.Equal({"기본급", "소득세"}, {f.Fp급여대장S.ColumnHeader.Cells(0, 2).Text, f.Fp급여대장S.ColumnHeader.Cells(2, 2).Text})
        Finally
            f.Dispose()
            Run("DELETE FROM 시스템환경")
        End Try
    End Sub

    ''' <summary>
    ''' Main's 계정전기이월수정 asks SOS2.isF회계계정확대 first: with no version in WaterSaleCount it says the
    ''' version can't be checked and opens nothing; with version 700 it opens GEIWOL_EDIT.
    ''' </summary>
    <Fact>
    Public Sub 계정전기이월수정은_WaterSaleCount_버전이_700일때만_열린다()
        Dim menu As New Main
        Dim opened As Form = Nothing
        Try
            ProgramStart.Answering(Function(o) TypeOf o Is GEIWOL_EDIT AndAlso o.Modal,
                                   Sub(o)
                                       opened = o
                                       o.DialogResult = DialogResult.Cancel
                                   End Sub,
                                   Sub()
                                       Dim seen As Integer = ProgramStart.Messages.Count
                                       menu.ctm계정전기이월수정.PerformClick()
                                       Assert.Contains(ProgramStart.Messages.Skip(seen), Function(m) m.Contains("버젼 확인 불가"))
                                       Assert.Null(opened)
                                       Run("INSERT INTO WaterSaleCount (VersionRev) VALUES (700)")
                                       menu.ctm계정전기이월수정.PerformClick()
                                   End Sub)
            Assert.NotNull(opened)
        Finally
            menu.Dispose()
            Run("DELETE FROM WaterSaleCount")
        End Try
    End Sub

    ''' <summary>
    ''' The price list (ITEMLISTpr) fills its 매출단가 and 매입단가 columns through ItemUT.F최종매출가 and F최종매입가,
    ''' which look for the item's last price year by year down to the first year of the data. A year in which the item
    ''' was neither sold nor bought answers max() with an empty row: the search goes on through the earlier years and
    ''' reports an item never traded as unpriced (0), instead of failing on that empty row.
    ''' </summary>
    <Fact>
    Public Sub 최종매출가와_매입가는_거래가_없는_해를_건너뛴다()
        Dim years() As Integer = {config.svSTARTYEAR + 1, config.svSTARTYEAR}
        For Each y In years
            Run("CREATE TABLE SALEDCO" & util.cYY(y) & " (cust INTEGER, custindex INTEGER, gubun TEXT(20), itemcode INTEGER, DANGA DOUBLE, 일자 TEXT(10))")
        Next
        ' The program's own connection class (each project compiles its own copy of the OleDb stand-in).
        Dim conn As Object = Activator.CreateInstance(GetType(ItemUT).Assembly.GetType("System.Data.OleDb.OleDbConnection"), ProgramStart.Database)
        Dim none As New RadioButton
        Try
            conn.Open()
            Dim lastDay As String = "", unpriced As Boolean
            Assert.Equal(0D, ItemUT.F최종매출가(conn, lastDay, 17, 0, unpriced, years(0), none, none, ""))
            Assert.True(unpriced)
            Assert.Equal(0D, ItemUT.F최종매입가(conn, lastDay, 17, 0, unpriced, years(0), none, none, ""))
            Assert.True(unpriced)
        Finally
            conn.Close()
            none.Dispose()
            For Each y In years
                Run("DROP TABLE SALEDCO" & util.cYY(y))
            Next
        End Try
    End Sub

    ''' <summary>
    ''' ItemUT.ITEMSUB reads an item's 적립율 and 할인율 from itemtab for the price and stock lists; an item whose 적립율
    ''' is empty (null) gets 0 for it, with its 할인율 as stored, instead of failing the cast.
    ''' </summary>
    <Fact>
    Public Sub ITEMSUB_빈_적립율은_0으로_읽는다()
        Run("CREATE TABLE itemtab (코드번호 INTEGER, 적립율 DOUBLE, 할인율 DOUBLE)", "INSERT INTO itemtab (코드번호,적립율,할인율) VALUES (17,NULL,5)")
        Dim conn As Object = Activator.CreateInstance(GetType(ItemUT).Assembly.GetType("System.Data.OleDb.OleDbConnection"), ProgramStart.Database)
        Try
            Assert.Equal({0D, 5D}, ItemUT.ITEMSUB(conn, 17))
        Finally
            conn.Dispose()
            Run("DROP TABLE itemtab")
        End Try
    End Sub

End Class
