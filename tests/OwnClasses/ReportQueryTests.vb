Imports VelnoLia

''' <summary>
''' Reports built from their own query, on the test's own tables, as their print buttons run them once the date
''' check has given the years: BUGA's statement (F거래처) and BriveLix's monthly production sheet (F월간생산실적); and
''' the tables and rows that GANGIWOLold's carry-over and GURMULTI's payment-only statement row are built from.
''' </summary>
Public Class ReportQueryTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' The statement reads the year table of the period's year and writes its slip row; the production sheet
    ''' lists the day's item with its quantity plus weight (10 + 2 × 10).
    ''' </summary>
    <Fact>
    Public Sub 거래처원장과_월간생산실적은_조회한_행으로_만들어진다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE tb_kwon24년 (거래처 INTEGER, 합지번호 INTEGER, 전표번호 TEXT, 합지금액 DOUBLE, 합지공급가액 DOUBLE, 합지부가세 DOUBLE, 업체코드 TEXT, 공급사 TEXT, 품목명 TEXT, 적요 TEXT, 구분 INTEGER, 전표일부 TEXT, 합지박수 TEXT, 계산서여부 INTEGER, 발생구분 INTEGER, 합지물량 TEXT, 건별 INTEGER, 단가 DOUBLE, 공급사2 TEXT, 소비자가 TEXT, 규격 TEXT, 색 TEXT, 장 TEXT, 장수 TEXT, 도수 TEXT)")
        ProgramStart.Run(db, "INSERT INTO tb_kwon24년 VALUES (0, 1, 'A-1', 11000, 10000, 1000, 'K1', '', '볼트', '볼트납품', 1, '240501', '', 1, 1, '2', 0, 5000, '가나상사', '', '', '', '', '', '')")
        Dim b As New BUGA
        ProgramStart.SetField(b, "v자리", 2024) : ProgramStart.SetField(b, "v자릿수", 2024)
        Dim names() As String = {"전표번호", "거래구분", "품목명", "공급사", "소비자가", "규격", "색", "장", "장수", "도수", "전표일부", "수량", "단위", "업체코드", "전사송장번호", "BOX", "계약번호", "포장", "매출금액", "매입금액", "매입잔금"}
        Dim a As New frmPRINT With {.spFIELD = New String(names.Length - 1, 2) {}, .spEXTEND = New String(-1, -1) {}}
        For i As Integer = 0 To names.Length - 1
            a.spFIELD(i, 0) = names(i) : a.spFIELD(i, 1) = "" : a.spFIELD(i, 2) = ""
        Next
        a.fp정의(False, True)
        ProgramStart.Invoke(b, "F거래처", a)
        a.Close()
        Assert.Equal(2, a.fpS.RowCount)
        Assert.Equal("A-1", a.fpS.Cells(0, a.pos("전표번호")).Text)
        Assert.Equal("가나상사", a.fpS.Cells(0, a.pos("공급사")).Text)
        Assert.Equal("총계", a.fpS.Cells(1, 0).Text)

        ProgramStart.Run(db, "CREATE TABLE [인사관리$] (라인 INTEGER, JG TEXT, JIGCODE INTEGER, GBN INTEGER)")
        ProgramStart.Run(db, "INSERT INTO [인사관리$] VALUES (1, '', 7, 1)")
        ProgramStart.Run(db, "CREATE TABLE [JIGCODE$] (JIGCODE INTEGER, JIGNAME TEXT)")
        ProgramStart.Run(db, "INSERT INTO [JIGCODE$] VALUES (7, '지점1')")
        ProgramStart.Run(db, "CREATE TABLE [자재코드$] (ITEMCODE TEXT, ITEMCODE_RMK1 INTEGER, ITEMCODE_RMK2 TEXT, ITEMCODE_NAME TEXT, gun DOUBLE, htuksoo DOUBLE, 지름 DOUBLE, piecewt DOUBLE)")
        ProgramStart.Run(db, "INSERT INTO [자재코드$] VALUES ('ITEM000001', 5, '', '주물', 0, 0, 0, 2)")
        ProgramStart.Run(db, "CREATE TABLE [주조외주-서대구_ONLINE] (WDATE TEXT, ITEMCODE TEXT, KIND TEXT, REALQTY DOUBLE, LINENO INTEGER, JIGCODE INTEGER, IFLAG TEXT, 메모 TEXT)")
        ProgramStart.Run(db, "INSERT INTO [주조외주-서대구_ONLINE] VALUES ('2024-05-15', 'ITEM000001', 'A01', 10, 1, 7, 'F', '')")
        Dim p As New BriveLix
        ProgramStart.SetField(p, "adcv", 2024) : ProgramStart.SetField(p, "adct", "2024-05-15") : ProgramStart.SetField(p, "addn", 2)
        ProgramStart.SetField(p, "지점배열", New Integer() {1}) : ProgramStart.SetField(p, "adcl", New ArrayList)
        ProgramStart.Invoke(p, "F월간생산실적")
        Dim sheet = CType(ProgramStart.GetField(p, "인쇄창"), frmPRINT).fpS
        Assert.True(CBool(ProgramStart.GetField(p, "adcq")))
        Assert.Equal("주물내(", sheet.Cells(0, 3).Text)
        Assert.Equal("30", sheet.Cells(0, 4).Text.Trim)
        p.Dispose()
    End Sub

    ''' <summary>
    ''' The carry-over copies each of last year's WOL tables (I, SJ, WO) into its own table of the new year, once;
    ''' the run stops at the cash step, as this database has no cash book (Mngm2087).
    ''' </summary>
    <Fact>
    Public Sub 이월은_WOL_테이블마다_한번씩_복사한다()
        Dim db = ProgramStart.Database
        Dim cols As String = "CODE INTEGER, IKSAN DOUBLE, BIMOK DOUBLE, ISACT DOUBLE, MISUIP DOUBLE, BAL_PASSIP DOUBLE, MISUOUT DOUBLE, IDANGANOW DOUBLE"
        For i As Integer = 1 To 12
            cols &= String.Format(", STATMM{0:00} DOUBLE, MISU{0:00} DOUBLE, CDANGA{0:00} DOUBLE, IDANGA{0:00} DOUBLE", i)
        Next
        Dim n As Integer = 0
        For Each t In {"WOL_MI", "WOL_WO", "WOL_SJ"}
            n += 1
            ProgramStart.Run(db, "CREATE TABLE " & t & "86 (" & cols & ")")
            ProgramStart.Run(db, "CREATE TABLE " & t & "87 (" & cols & ")")
            ProgramStart.Run(db, "INSERT INTO " & t & "86 (CODE, IDANGANOW) VALUES (?, 5)", n)
        Next
        ProgramStart.Run(db, "CREATE TABLE SET_Y86 (SEQ INTEGER)")
        ProgramStart.Run(db, "CREATE TABLE SET_SS86 (SEQ INTEGER)")
        ProgramStart.Run(db, "CREATE TABLE SET_SJ87 (YYYYMM TEXT, CSHBALANCE DOUBLE)")
        Dim f As New GANGIWOLold With {.WORK = "시스템관리", .MYEAR = "87", .OLDYEAR = "86"}
        f.F강제이월실행(False)
        f.Dispose()
        Assert.Equal(1L, CLng(ProgramStart.Run(db, "SELECT COUNT(*) FROM WOL_MI87")))
        Assert.Equal(2L, CLng(ProgramStart.Run(db, "SELECT MAX(CODE) FROM WOL_WO87")))
        Assert.Equal(0L, CLng(ProgramStart.Run(db, "SELECT MAX(IDANGANOW) FROM WOL_WO87")))
    End Sub

    ''' <summary>
    ''' A trade with payments only gets its statement row with the customer of its search row (code 9871, which
    ''' the customer table doesn't hold).
    ''' </summary>
    <Fact>
    Public Sub 입금만_있는_거래의_행에_거래처가_들어간다()
        ProgramStart.Run(ProgramStart.Database, "CREATE TABLE IF NOT EXISTS MST (nid INTEGER, kindno INTEGER, juno INTEGER, table0 INTEGER, table1 INTEGER, jubun2 INTEGER, FMEMO TEXT, TMEMO TEXT)")
        Dim g As New GURMULTI
        Dim search As New fp유틸(g.Fp) With {.spEXTEND = New String(-1, -1) {}}
        Dim sheet As New fp유틸(g.FpDB) With {.spEXTEND = New String(-1, -1) {}}
        Dim a() As String = {"C4", "C3명", "매출처코드", "매출처번호", "매입처번호", "", "업종번호", "5", "거래처코드"}
        Dim b() As String = {"년월일", "일련번호", "거래처", "주소", "전화", "FAX", "호칭", "담당자명", "사업자번호", "업태", "시저", "100", "101"}
        search.spFIELD = New String(a.Length - 1, 2) {} : sheet.spFIELD = New String(b.Length - 1, 2) {}
        For i As Integer = 0 To a.Length - 1 : search.spFIELD(i, 0) = a(i) : Next
        For i As Integer = 0 To b.Length - 1 : sheet.spFIELD(i, 0) = b(i) : Next
        g.FpS.ColumnCount = a.Length : g.FpS.RowCount = 1 : g.FpsDB.ColumnCount = b.Length
        g.FpS.Cells(0, 8).Text = "9871"
        ProgramStart.SetField(g, "fp검색창유틸", search) : ProgramStart.SetField(g, "fpDB유틸", sheet) : ProgramStart.SetField(g, "al결제행", New ArrayList)
        ProgramStart.SetField(g, "ar품목란정의", New Object(-1, 1) {}) : ProgramStart.SetField(g, "ar날짜란정의", New Object(-1, 1) {})
        Dim conn As Object = ProgramStart.OwnConnection(ProgramStart.Database)
        g.품목없이입금내역만있을때(conn, 0, 0, 0)
        conn.Close()
        Assert.Equal("9871", g.FpsDB.Cells(g.FpsDB.RowCount - 1, 10).Text)
        Assert.Contains("9871", g.FpsDB.Cells(g.FpsDB.RowCount - 1, 2).Text)
        g.Dispose()
    End Sub

End Class
