''' <summary>
''' Lists one customer's transactions in FpItem, with a second grid (FpPart) of distinct 순서 values
''' used as a filter. Load restores the saved layout and menu flags and then calls 단가적용일자. Every
''' menu toggle and every filter change reloads through that same method. Closing writes the layout
''' back to config only when it changed.
''' </summary>
Public Class GUR_HIS
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' When true, ctm전표수정 opens the slip form with ShowDialog. Otherwise it opens the slip form as
    ''' a non-modal window.
    ''' </summary>
    Public is모달폼 As Boolean
    ''' <summary>
    ''' Customer code used in every query: rows match when either 거래선 or 작성자 equals it. It also
    ''' appears in the window title and in the 거래선 name lookup.
    ''' </summary>
    Private i지점N As Integer
    ''' <summary>
    ''' Passed once, at load, as the filter argument of 단가적용일자, so a positive value narrows the
    ''' first fill to that 순서.
    ''' </summary>
    Private i지점 As Integer '-1,0 전체지점    >0 단위지점

    Public Sub New(ByVal pi지점N As Integer, ByVal pi지점 As Integer)
        InitializeComponent()
        i지점N = pi지점N
        i지점 = pi지점
    End Sub
    ''' <summary>
    ''' Stays False until the first 단가적용일자 run reaches its end. LstPart rows are built and sorted
    ''' only while it is False, so later filtered reloads leave the left list untouched.
    ''' </summary>
    Private isFirst As Boolean
    ''' <summary>
    ''' Layout string as read at load. Closing rebuilds it and writes only if the new text differs.
    ''' Chars 1-4 hold Height, 5-8 Width, 9-13 Top, 14-18 Left, then 3 chars per grid column.
    ''' </summary>
    Private sSIZE0 As String
    Private cfg화면Base As String
    Private cfg화면Word As String = "화면크기"
    Private cfgBase As String
    Private cfg설정적용Base As String
    Private cfg설정적용Word As String = "설정적용"
    ''' <summary>
    ''' Settings string: 3 chars of pn대분류 width followed by four ○/× flags, in the order written by
    ''' Closing and read by 사이즈조정.
    ''' </summary>
    Private sSIZE1 As String
    ''' <summary>
    ''' Rows gathered from every yearly table by 단가적용일자. The same table is then read row by row or
    ''' handed to 건별합산표시.
    ''' </summary>
    Private arrMore As DataTable
    ''' <summary>
    ''' Field helper over FpItem. fp.pos maps a field name to its column, so code never depends on
    ''' which of the two field layouts is active.
    ''' </summary>
    Private fp As fp유틸
    ''' <summary>
    ''' When is지점고정 is set, al거래처코드 is loaded per query and rows whose 거래선 and 작성자 are both outside
    ''' it are dropped.
    ''' </summary>
    Private sws As C지점고정
    ''' <summary>
    ''' Created together with tio only in 단위컬럼양식및레코드. The row loop uses both only while ctm단위양식변경적용
    ''' is checked.
    ''' </summary>
    Private cIL As Cilutil
    Private tio As TIOSHEET
    Private fMNG As System.Drawing.Font
    ''' <summary>
    ''' Set True at the end of Load, so 건별합산표시 clicks are ignored until the form has finished its
    ''' first fill.
    ''' </summary>
    Private bool건별합산표시ing As Boolean
    ''' <summary>
    ''' Set after a search miss so the next search restarts from row 0 instead of the row after the
    ''' active one.
    ''' </summary>
    Private bool거래처검색ing As Boolean

    ''' <summary>
    ''' Restoring Normal first makes Height, Width, Top and Left record the restored bounds that
    ''' Load hands back to F폼조정_독립.
    ''' </summary>
    Private Sub GUR_HIS_Closing(ByVal s As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.WindowState = FormWindowState.Normal
        Dim i As Integer
        Dim s설정폭높이 As String = ""
        ' Field widths 4, 4, 5, 5 and then 3 per column must match the offsets read in Load and
        ' 사이즈조정. With LstPart's three columns at chars 19-27, LstItem's first column width sits at
        ' chars 28-30.
        s설정폭높이 &= util.drSTR(Me.Height, 4)
        s설정폭높이 &= util.drSTR(Me.Width, 4)
        s설정폭높이 &= util.drSTR(Me.Top, 5)
        s설정폭높이 &= util.drSTR(Me.Left, 5)
        For i = 0 To LstPart.Columns.Count - 1
            s설정폭높이 &= util.drSTR(LstPart.Columns(i).Width, 3)
        Next
        For i = 0 To LstItem.Columns.Count - 1
            s설정폭높이 &= util.drSTR(LstItem.Columns(i).Width, 3)
        Next
        ' Skipping unchanged text avoids a config write on every close.
        If sSIZE0 <> s설정폭높이 Then
            util.cfg(cfg화면Base, s설정폭높이)
        End If

        ' Width first, then the four menu flags, so 사이즈조정 finds them at chars 4, 5, 6 and 7 in
        ' this order.
        s설정폭높이 = util.drSTR(pn대분류.Width, 3)
        s설정폭높이 &= util.StrIF(Me.ctm견적수발주표시.Checked, "○", "×")
        s설정폭높이 &= util.StrIF(Me.ctm단위양식변경적용.Checked, "○", "×")
        s설정폭높이 &= util.StrIF(Me.ctm계정색상표시.Checked, "○", "×")
        s설정폭높이 &= util.StrIF(Me.ctm건별합산표시.Checked, "○", "×")
        If sSIZE1 <> s설정폭높이 Then
            util.cfg(cfg설정적용Base, s설정폭높이)
        End If
    End Sub

    ''' <summary>
    ''' The counter raised here is lowered in GUR_HIS_Closed. Each menu item is enabled from ChkPass
    ''' results; 품목원장 and 전표수정 need both of their checks to pass.
    ''' </summary>
    Private Sub GUR_HIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        config.x모달창카운트 += 1
        ctm품목수정.Enabled = config.ChkPass("품목수정", 16, "")
        ctm품목조회.Enabled = config.ChkPass("품목조회", 19, "")
        ctm품목최근거래.Enabled = config.ChkPass("품목최근거래", 23, "")
        ctm품목원장.Enabled = config.ChkPass("품목원장", 3, "") And config.ChkPass("품목원장", 4, "")
        ctm전표수정.Enabled = config.ChkPass("전표수정", 2, "") And config.ChkPass("전표수정", 26, "")
        FpPart.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        FpPart.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        FpPart.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        FpItem.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        FpItem.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        FpItem.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        LstPart.RowHeader.Visible = False
        LstPart.Rows.Default.Resizable = False
        LstPart.Protect = True
        LstPart.DefaultStyle.CellType = util_Farpoint.TxtCell
        LstPart.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        LstPart.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        LstPart.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        ' Row 0 is the fixed "전체" row. Rows added by 단가적용일자 start at 1, which is why the later
        ' SortRows call begins at row 1.
        LstPart.RowCount = 1
        LstPart.Cells(0, 0).Text = "전체"
        LstPart.Cells(0, 0).ForeColor = Color.Blue

        fp = New fp유틸(FpItem)
        ' The two layouts order their fields differently. All cell access therefore goes through
        ' fp.pos rather than fixed indexes.
        If config.cfgFWORK = 38 Then '38번 등록된 업체는 적용양식 사용
            fp.spFIELD = New String(,) {{"품목코드", "", ""}, {"품목명칭", "", ""}, {"단위", "", ""}, _
                                        {"최종입고일", "", ""}, {"조정일자", "", ""}, {"구분", "", ""}, {"전표번호", "", ""}, _
                                        {"적요-업황", "", ""}, {"거래선", "", ""}, {"입고수량", config.xxPICEA, ""}, {"입고단가", config.xxPICPR, ""}, _
                                        {"입고금액", config.xxPICGUM, ""}, {"이익", config.xxPICGUM, ""}, {"거래일자", "", ""}, {"발생금액", "", ""}, {"세금", "", ""}, {"출고단가", "", ""}, _
                                        {"출고금액", "", ""}, {"출고수량", config.xxPICEA, ""}, {"담당", config.xxPICGUM, ""}}
        Else
            fp.spFIELD = New String(,) {{"품목코드", "", ""}, {"조정일자", "", ""}, {"구분", "", ""}, _
                                        {"전표번호", "", ""}, {"적요-업황", "", ""}, {"입고수량", config.xxPICEA, ""}, _
                                        {"거래선", "", ""}, {"출고수량", config.xxPICEA, ""}, {"출고단가", config.xxPICPR, ""}, _
                                        {"출고금액", config.xxPICGUM, ""}, {"이익", config.xxPICGUM, ""}, {"입고단가", "", ""}, {"입고금액", "", ""}, _
                                        {"발생금액", "", ""}, {"세금", "", ""}, {"거래일자", "", ""}, _
                                        {"담당", config.xxPICGUM, ""}}

        End If
        fp.spEXTEND = New String(,) {}
        ' spFIELD and spEXTEND are assigned before fp정의 is called. Every later fp.pos lookup
        ' depends on the grid having been defined from them.
        fp.fp정의(False, True)

        ' The same cfgFJUNINP5 = 5 test decides whether the row loop writes 입고수량, so the column is
        ' shown only when it gets filled.
        If config.cfgFJUNINP5 <> 5 Then LstItem.Columns(fp.pos("입고수량", True, True)).Visible = False '발주구매사용유무 확인
        LstItem.Columns(fp.pos("출고수량", True, True)).Visible = MainUt.F특수업종(14)
        LstItem.Rows.Default.Resizable = False

        LstItem.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        ' With cfgFCOLOR 0 both grids use the black skin and the form keeps the system control
        ' colour; any other value uses the yellow skin.
        If config.cfgFCOLOR = 0 Then
            LstPart.ActiveSkin = util_Farpoint.BlackSkin
            LstItem.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            LstPart.ActiveSkin = util_Farpoint.YellowSkin
            LstItem.ActiveSkin = util_Farpoint.YellowSkin
        End If
        '기본폼크기 -->base정보처럼 무조건적인 설정이 아닌 사용환경에 따라 다르게 사용되는 정보입니다.
        ' 따라서 config에서 로드하는것이 아니라 별도로 로드하여 운영합니다.
        sSIZE0 = util.cfgRead(cfg화면Base, cfg화면Word, "")
        ' A blank setting is replaced by the key word so the substring reads below still get a
        ' string. Any width that comes out as zero is set to 50 by 사이즈조정.
        If sSIZE0.Trim = "" Then sSIZE0 = cfg화면Word
        sSIZE1 = util.cfgRead(cfg설정적용Base, cfg설정적용Word, "")
        If sSIZE1.Trim = "" Then sSIZE1 = cfg설정적용Word
        ' The values passed are chars 9-13 (Top as Closing wrote it), 14-18 (Left), 5-8 (Width)
        ' and 1-4 (Height) of the saved string.
        MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(sSIZE0, 9, 5), True)), CInt(util.drVAL(util.SUBS(sSIZE0, 14, 5), True)), CInt(util.drVAL(util.SUBS(sSIZE0, 5, 4), True)), CInt(util.drVAL(util.SUBS(sSIZE0, 1, 4), True)), False)
        사이즈조정(util.SUBS(sSIZE0, 19, 10000000))
        ' Must come after 사이즈조정, which restores the menu check, and before the first fill, because
        ' the row loop needs the cIL and tio objects this call creates.
        If config.cfgFWORK <> 38 Then If ctm단위양식변경적용.Checked Then 단위컬럼양식및레코드()
        단가적용일자(i지점)
        ' Selects the 전체 row so the left grid starts on the unfiltered view.
        LstPart.AddSelection(0, 0, 1, 1)
        LstPart.SetActiveCell(0, 0)
        Cursor.Current = Cursors.Arrow
        ' Enabled only now, because the menu check was just set from saved settings and the first
        ' fill is done.
        bool건별합산표시ing = True
    End Sub

    ''' <summary>
    ''' Width of column n is read from chars n*3+1 to n*3+3. LstItem continues after LstPart's
    ''' columns, so LstItem column 0 reads chars 10-12 of s조정. A zero reading becomes 50.
    ''' </summary>
    Private Sub 사이즈조정(ByVal s조정 As String)
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////
        ' SpreadSheet의 컬럼세팅을 조정합니다.
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Dim intN As Integer
        Dim i화면폭 As Integer
        For intN = 0 To LstPart.Columns.Count - 1
            i화면폭 = util.drVAL(util.SUBS(s조정, intN * 3 + 1, 3), True)
            LstPart.Columns(intN).Width = IIf(i화면폭 = 0, 50, i화면폭)
            LstPart.Columns(intN).AllowAutoSort = True
        Next
        For intN = 0 To LstItem.Columns.Count - 1
            i화면폭 = util.drVAL(util.SUBS(s조정, (intN + LstPart.Columns.Count) * 3 + 1, 3), True)
            LstItem.Columns(intN).Width = IIf(i화면폭 = 0, 50, i화면폭)
            LstItem.Columns(intN).AllowAutoSort = True
        Next
        i화면폭 = util.drVAL(util.SUBS(sSIZE1, 1, 3), True)
        If i화면폭 = 0 Then
            pn대분류.Width = 50
        Else
            pn대분류.Width = i화면폭
        End If
        ' Items 4 and 6 are unchecked only by an explicit ×, so a missing flag leaves them
        ' checked. Items 5 and 7 are checked only by an explicit ○.
        ctm견적수발주표시.Checked = util.BooIF(util.SUBS(sSIZE1, 4, 1) <> "×", True, False)
        ctm단위양식변경적용.Checked = util.BooIF(util.SUBS(sSIZE1, 5, 1) = "○", True, False)
        ctm계정색상표시.Checked = util.BooIF(util.SUBS(sSIZE1, 6, 1) <> "×", True, False)
        ctm건별합산표시.Checked = util.BooIF(util.SUBS(sSIZE1, 7, 1) = "○", True, False)
    End Sub

    ''' <summary>
    ''' Main loader. It picks a start date and slip filter from permissions, then reads yearly
    ''' tables from newest to oldest into arrMore up to a row cap, and sets the title. It then
    ''' either hands the table to 건별합산표시 or writes one LstItem row per record in 작성시간 order. A
    ''' positive argument restricts the query to that 순서.
    ''' </summary>
    Private Sub 단가적용일자(Optional ByVal i변경PartRow As Integer = 0)
        Cursor = Cursors.WaitCursor
        Dim oda As System.Data.OleDb.OleDbDataAdapter
        Dim s As String
        Dim Db As System.Data.OleDb.OleDbConnection
        Dim intD, i거래처코드 As Integer
        Dim intN As Integer
        Dim b단가적용_M As Boolean
        Dim i년 As Integer
        Dim b검색적용, b전표적용 As Boolean
        Dim intM, intP, intR As Integer
        Dim b단가적용 As Boolean
        Dim i단가적용행 As Integer
        Dim i단가적용행_M As Integer
        Dim st시작날짜 As String
        ' Row cap: a setting of 0 gives 1000 rows and a setting of 2 gives 3000.
        Dim CntLimit As Integer = CInt((util.cfg숫자(cfgBase, "단가적용최대행", "") + 1) * 1000) '조회개수설정
        b전표적용 = config.ChkPass("거래내역", 71, "")
        b검색적용 = config.ChkPass("거래내역", 72, "")
        st시작날짜 = ""
        Dim 처음년도, 마지막년도 As Integer
        Dim sSQL, s조건 As String
        Dim s조회조건 As String = ""

        ' The first matching permission among this chain decides the lower date bound; the first
        ' branch sets no bound. If none matches, the grid is emptied and the load stops before any
        ' query.
        If config.ChkPass("거래내역", 50, "") = True Then
            st시작날짜 = ""
        ElseIf config.ChkPass("거래내역", 51, "") = True Then
            st시작날짜 = util.drLEFT(util.DTOC(config.x서버시계.AddYears(-1), False, 0), 2) & "년01월01일"
        ElseIf config.ChkPass("거래내역", 52, "") = True Then
            ' The year is taken from the date one month back, so in January this gives January 1st
            ' of the previous year.
            st시작날짜 = util.drLEFT(util.DTOC(config.x서버시계.AddMonths(-1), False, 0), 2) & "년01월01일"
        ElseIf config.ChkPass("거래내역", 53, "") = True Then
            st시작날짜 = util.drLEFT(util.DTOC(config.x서버시계.AddMonths(-1), False, 0), 5) & "월01일"
        ElseIf config.ChkPass("거래내역", 54, "") = True Then
            st시작날짜 = util.DTOC(config.x서버시계.AddDays(-31), False, 0)
        ElseIf config.ChkPass("거래내역", 55, "") = True Then
            st시작날짜 = util.drLEFT(util.DTOC(config.x서버시계, False, 0), 5) & "월01일"
        ElseIf config.ChkPass("거래내역", 56, "") = True Then
            st시작날짜 = util.DTOC(config.x서버시계.AddDays(-7), False, 0)
        ElseIf config.ChkPass("거래내역", 57, "") = True Then
            st시작날짜 = util.DTOC(config.x서버시계.AddDays(-3), False, 0)
        ElseIf config.ChkPass("거래내역", 58, "") = True Then
            st시작날짜 = util.DTOC(config.x서버시계.AddDays(-1), False, 0)
        ElseIf config.ChkPass("거래내역", 59, "") = True Then
            st시작날짜 = util.DTOC(config.x서버시계, False, 0)
        Else
            util.SIGN("", 3, "조회 날짜 선택조건에 오류가 있습니다", True, False, True)
            LstItem.RowCount = 0
            Exit Sub
        End If
        If st시작날짜 <> "" Then
            s조회조건 = " AND 거래일자 >= '" & st시작날짜 & "'"
        End If

        ' Either permission alone limits rows to 단가사용 > 0, and both together remove that limit.
        ' With neither, the grid is emptied and nothing is queried.
        If b전표적용 And b검색적용 Then
            s조건 = ""
        ElseIf b전표적용 = True Then
            s조건 = " and 단가사용 > 0 "
        ElseIf b검색적용 = True Then
            s조건 = " and 단가사용 > 0 "
        Else
            util.SIGN("", 2, "조회 전표사용 선택조건에 오류가 있습니다", True, False, True)
            LstItem.RowCount = 0
            Exit Sub
        End If
        ' Unless the menu is checked, every yearly query excludes rows with nonzero 견적발주.
        If Not ctm견적수발주표시.Checked Then
            s조건 &= " and 견적발주 = 0 "
        End If

        Db = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Db.Open()
        Try
        Dim i설정년수 As Integer
        ' Loads the customer list that the row loop checks against 거래선 and 작성자.
        If sws.is지점고정 = True Then
            sws.F사원_거래처검색(Db, New Integer() {config.x지점고정}, False)
        End If
        처음년도 = config.x서버시계.Year
        마지막년도 = config.svSTARTYEAR
        i설정년수 = CInt(util.cfg숫자(cfgBase, "설정년수", ""))
        ' The setting caps how many years are read, but never goes below svSTARTYEAR. For current
        ' year Y and a setting of 3, 마지막년도 becomes Y-2.
        If i설정년수 > 0 Then
            마지막년도 = config.x서버시계.Year - i설정년수 + 1
            If 마지막년도 < config.svSTARTYEAR Then 마지막년도 = config.svSTARTYEAR
        End If

        ' If a table for next year is already listed in x전체테이블, the scan starts there.
        If util.StrASCAN(config.x전체테이블, "처리" & util.cYY(처음년도 + 1)) > -1 Then 처음년도 += 1

        arrMore = New System.Data.DataTable

        ' Top shrinks as arrMore fills. With a cap of 1000 and 700 rows from the first table, the
        ' next table is asked for at most 300.
        For i년 = 처음년도 To 마지막년도 Step -1
            sSQL = " from 처리" & util.cYY(i년) & "LIST"
            sSQL = "Select Top " & (CntLimit - arrMore.Rows.Count) & " 코드,순서,입고수량,입고단가,입고금액,출고수량,출고단가,출고금액,적요,단가사용,담당,거래선,작성시간,작성자,거래일자" & sSQL

            If i변경PartRow > 0 Then
                sSQL = sSQL & " where 코드 > 0" & s조건 & " and (거래선 = " & i지점N & " or 작성자 = " & i지점N & ") and 순서 = " & i변경PartRow
            Else
                sSQL = sSQL & " where 코드 > 0" & s조건 & " and (거래선 = " & i지점N & " or 작성자 = " & i지점N & ")"
            End If
            ' An employee lock adds a 작성자 filter unless the 거래처관리 setting is nonzero.
            If config.x사원고정 <> 0 And util.cfg숫자(cfgBase, "거래처관리", "") = 0 Then sSQL = sSQL & " AND 작성자 = " & config.x사원고정
            sSQL &= s조회조건
            sSQL &= " Order By 거래일자 DESC"
            ' On a failed year, Yes moves on to the next year. No closes the connection and
            ' returns, leaving the grids as they were.
            Try
                oda = New System.Data.OleDb.OleDbDataAdapter(sSQL, Db)
                oda.Fill(arrMore)
            Catch ex As Exception
                Cursor = Cursors.Arrow
                If MsgBox(i년 & "년도자료 액세스오류" & ex.Message & _
                        "계속진행합니다", MsgBoxStyle.YesNo, "오류보고") = MsgBoxResult.Yes Then
                Else
                    Exit Sub
                End If
            End Try
            ' Stops reading older years once the cap is reached.
            If arrMore.Rows.Count >= CntLimit Then Exit For
        Next '년도

        ' Title is code, name and balance as of the server date. ctm인쇄_Click later splits this
        ' text for the print subtitle.
        Me.Text = DBUtil.GuraeReadFast(Db, "단가사용수정금액포함코드", i지점N, True, False) & " (" & i지점N & ") " & _
                  DBUtil.GuraeReadFast(Db, "대분류조회명칭", i지점N, False, False) & " 잔액 : " & _
                  util.TRG(MainUt.CUSTJAN_DATE(Db, util.DTOC(config.x서버시계, False, 0), -1, i지점N, 0, 0, False), config.xxPICGUM, "")
        LstItem.RowCount = 0
        ' Display order follows 작성시간 through DefaultView, even though each yearly query picked its
        ' rows by 거래일자 DESC.
        arrMore.DefaultView.Sort = "작성시간"
        ' The grouped view returns here, so this path neither adds LstPart rows nor sets isFirst.
        If ctm건별합산표시.Checked = True Then
            건별합산표시(arrMore)
            Exit Sub
        End If
        For intN = 0 To arrMore.DefaultView.Count - 1
            With arrMore.DefaultView(intN)
                intR = .Item("코드")
                intM = .Item("순서")
                intD = .Item("거래선")
                i거래처코드 = .Item("작성자")
                s = util.NullToStr(.Item("적요"))
                b단가적용 = True
                ' With a fixed branch, a row is kept only if its 거래선 or its 작성자 is in al거래처코드.
                If sws.is지점고정 = True Then
                    ' 거래처, 작성지점고정
                    If sws.al거래처코드.IndexOf(intD) > -1 Or sws.al거래처코드.IndexOf(i거래처코드) > -1 Then
                    Else
                        b단가적용 = False
                    End If
                End If

                If b단가적용 = True Then
                    LstItem.RowCount += 1
                    i단가적용행 = LstItem.RowCount - 1
                    If config.cfgFWORK = 38 Then '38번 등록된 업체는 적용양식 사용
                        ' ReDim Preserve forces exactly three parts and drops any beyond the
                        ' third. For example, "A∬B" keeps A and B and leaves the third part
                        ' Nothing.
                        Dim spl문자열() As String = Split(s, "∬", -1, CompareMethod.Binary)
                        ReDim Preserve spl문자열(2)
                        LstItem.Cells(i단가적용행, fp.pos("적요-업황", True, True)).Text = util.NullToStr(.Item("적요"))
                        LstItem.Cells(i단가적용행, fp.pos("전표번호", True, True)).Text = spl문자열(0)
                        LstItem.Cells(i단가적용행, fp.pos("거래선", True, True)).Text = spl문자열(1)
                        LstItem.Cells(i단가적용행, fp.pos("발생금액", True, True)).Text = spl문자열(2)
                    Else
                        ' 단위양식 사용
                        If ctm단위양식변경적용.Checked Then
                            ' Fills row 0 of tio's grid from this record. The 적요 cell is then read
                            ' back from that grid with its first character dropped.
                            cIL.F단위컬럼레코드(0, arrMore.DefaultView(intN), Db) '적요변경
                            LstItem.Cells(i단가적용행, fp.pos("적요-업황", True, True)).Text = util.SUBS(tio.fpS.Cells(0, tio.f.pos("적요", True, True)).Text, 2, 10000000)
                        Else
                            LstItem.Cells(i단가적용행, fp.pos("적요-업황", True, True)).Text = util.NullToStr(.Item("적요"))
                        End If
                    End If
                    LstItem.Cells(i단가적용행, fp.pos("조정일자", True, True)).Text = .Item("거래일자")
                    LstItem.Cells(i단가적용행, fp.pos("품목코드", True, True)).Text = .Item("코드")
                    LstItem.Cells(i단가적용행, fp.pos("구분", True, True)).Text = MainUt.KSTR2(intR, .Item("단가사용"))
                    ' Checked: the 구분 cell uses the per-code colours, and a negative 단가사용 turns
                    ' four cells red. Unchecked: the cell is white/black, with codes 1, 3, 19, 22
                    ' red and 2, 4, 23 blue.
                    If ctm계정색상표시.Checked = True Then
                        LstItem.Cells(i단가적용행, fp.pos("구분", True, True)).BackColor = MainUt.xKindColor(intR)(0) '배경색상 적용
                        LstItem.Cells(i단가적용행, fp.pos("구분", True, True)).ForeColor = MainUt.xKindColor(intR)(1)
                        If .Item("단가사용") < 0 Then  '음수 빨강으로 전표구분 변경
                            LstItem.Cells(i단가적용행, fp.pos("구분", True, True)).ForeColor = Color.Red
                            LstItem.Cells(i단가적용행, fp.pos("발생금액", True, True)).ForeColor = Color.Red
                            LstItem.Cells(i단가적용행, fp.pos("이익", True, True)).ForeColor = Color.Red
                            LstItem.Cells(i단가적용행, fp.pos("세금", True, True)).ForeColor = Color.Red
                        End If
                    Else
                        LstItem.Cells(i단가적용행, fp.pos("구분", True, True)).BackColor = Color.White
                        LstItem.Cells(i단가적용행, fp.pos("구분", True, True)).ForeColor = Color.Black
                        '계정구분 내역취소 3, 4 내역취소
                        If (.Item("단가사용") = 3 Or .Item("단가사용") = 4) And .Item("단가사용") < 0 Then
                            LstItem.Cells(i단가적용행, fp.pos("구분", True, True)).ForeColor = Color.Red
                        End If
                        If intR = 1 Or intR = 3 Or intR = 19 Or intR = 22 Then
                            LstItem.Cells(i단가적용행, fp.pos("구분", True, True)).ForeColor = Color.Red
                        ElseIf intR = 2 Or intR = 4 Or intR = 23 Then
                            LstItem.Cells(i단가적용행, fp.pos("구분", True, True)).ForeColor = Color.Blue
                        End If
                    End If

                    ' With a positive 순서 the amount columns are filled. Otherwise, when both 거래선
                    ' and 작성자 are positive, the 거래선 column shows the name of whichever of the two
                    ' is not this customer.
                    If intM > 0 Then
                        LstItem.Cells(i단가적용행, fp.pos("출고수량", True, True)).Text = util.NullToStr(.Item("입고수량"))
                        LstItem.Cells(i단가적용행, fp.pos("출고단가", True, True)).Text = util.NullToStr(.Item("입고단가"))
                        LstItem.Cells(i단가적용행, fp.pos("출고금액", True, True)).Text = util.TRA(.Item("입고금액"), config.xxPICEA, "", -1, -1)
                        If (config.cfgFJUNINP5 = 5) Then LstItem.Cells(i단가적용행, fp.pos("입고수량", True, True)).Text = util.TRA(.Item("입고금액"), config.xxPICEA, "", -1, -1)
                        LstItem.Cells(i단가적용행, fp.pos("입고금액", True, True)).Text = util.TRA(util.NullToNum(.Item("출고수량")), config.xxPICGUM, "", -1, -1)
                        LstItem.Cells(i단가적용행, fp.pos("입고단가", True, True)).Text = util.TRA(.Item("출고단가"), config.xxPICPR, "", -1, -1)
                    ElseIf intD > 0 And i거래처코드 > 0 Then
                        If intD <> i지점N Then
                            LstItem.Cells(i단가적용행, fp.pos("거래선", True, True)).Text = DBUtil.GuraeRead("거래처명", intD, False, False)
                        Else
                            LstItem.Cells(i단가적용행, fp.pos("거래선", True, True)).Text = DBUtil.GuraeRead("거래처명", i거래처코드, False, False)
                        End If
                    End If
                    ' 발생금액 is PANVAT of the two amounts, and 세금 shows 단가사용. Both turn red when
                    ' 단가사용 is negative, whatever the colour menu says.
                    LstItem.Cells(i단가적용행, fp.pos("발생금액", True, True)).Text = util.TRG(MainUt.PANVAT(.Item("입고금액"), .Item("출고금액")), "X", "")
                    LstItem.Cells(i단가적용행, fp.pos("세금", True, True)).Text = util.TRG(.Item("단가사용"), "X", "")
                    If .Item("단가사용") < 0 Then
                        LstItem.Cells(i단가적용행, fp.pos("발생금액", True, True)).ForeColor = Color.Red
                        LstItem.Cells(i단가적용행, fp.pos("세금", True, True)).ForeColor = Color.Red
                        LstItem.Cells(i단가적용행, fp.pos("구분", True, True)).ForeColor = Color.Red
                        LstItem.Cells(i단가적용행, fp.pos("이익", True, True)).ForeColor = Color.Red
                    End If
                    LstItem.Cells(i단가적용행, fp.pos("전표번호", True, True)).Text = .Item("순서")
                    LstItem.Cells(i단가적용행, fp.pos("담당", True, True)).Text = util.NullToStr(.Item("담당")) '-담당-
                    LstItem.Cells(i단가적용행, fp.pos("거래일자", True, True)).Text = util.NullToStr(.Item("거래일자"))  ' -거래일자-
                    LstItem.Cells(i단가적용행, fp.pos("이익", True, True)).Text = util.NullToStr(.Item("출고금액"))
                    ' This second write wins, so 조정일자 ends up showing 작성시간 rather than 거래일자.
                    LstItem.Cells(i단가적용행, fp.pos("조정일자", True, True)).Text = .Item("작성시간")

                    ' First fill only: adds one LstPart row per distinct 순서 by scanning the rows
                    ' already present. Column 2 holds the 순서 that FpPart_EnterCell and 품목선택 read
                    ' back.
                    b단가적용_M = False
                    If isFirst = False Then
                        For intP = 0 To LstPart.RowCount - 1
                            If Val(LstPart.Cells(intP, 2).Text) = .Item("순서") Then
                                b단가적용_M = True
                            End If
                        Next
                        If b단가적용_M = False Then
                            LstPart.RowCount += 1
                            i단가적용행_M = LstPart.RowCount - 1
                            LstPart.Cells(i단가적용행_M, 0).Text = util.NullToStr(.Item("코드"))
                            LstPart.Cells(i단가적용행_M, 1).Text = util.NullToStr(.Item("적요"))
                            LstPart.Cells(i단가적용행_M, 2).Text = .Item("순서")
                        End If
                    End If
                End If
            End With
        Next '단가적용
        Finally
            Db.Close()
        End Try
        If LstItem.RowCount > 0 Then
            LstItem.AddSelection(0, 0, 1, 1)
            LstItem.SetActiveCell(0, 0)
            ' Sorts rows 1 onward by column 0 ascending, keeping 전체 on top. This runs only on the
            ' first fill.
            If isFirst = False Then LstPart.SortRows(1, LstPart.RowCount - 1, New FarPoint.Win.Spread.SortInfo() {New FarPoint.Win.Spread.SortInfo(0, True, System.Collections.Comparer.Default)})
        End If
        isFirst = True
        Cursor = Cursors.Arrow
    End Sub

    Private Sub FpPart_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpPart.EnterCell
        ' Reloads LstItem filtered by the 순서 stored in column 2 of the newly entered row.
        Dim i As Integer = LstPart.ActiveRowIndex
        If LstPart.RowCount = 0 Then Exit Sub
        단가적용일자(util.drVAL(LstPart.Cells(i, 2).Text, True))
    End Sub

    ''' <summary>
    ''' One-shot: fires once, 10 ms after load, to hide bt더미, focus FpItem and turn on KeyPreview,
    ''' then disables itself.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        bt더미.Visible = False
        FpItem.Focus()
        Timer1.Enabled = False
        KeyPreview = True
    End Sub

    Private Sub FpItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Enter or Escape in either grid closes the form.
    ''' </summary>
    Private Sub FpItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpItem.KeyUp
        '엔터 및 에스케이프 
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub
    '//////////////////////////////////////////
    '스프레드에서 키를 눌러 창종료.
    '//////////////////////////////////////////
    Private Sub FpPart_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpPart.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub FpItem_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellClick
        If LstItem.RowCount = 0 Then Exit Sub
        Dim i As Integer = e.Row
        ' A right click moves the active cell to the clicked row, because every context-menu
        ' handler acts on ActiveRowIndex.
        If e.Button = MouseButtons.Right Then
            LstItem.SetActiveCell(i, 0)
            LstItem.AddSelection(i, 0, 1, 1)
        End If
    End Sub

    Private Sub FpItem_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellDoubleClick
        품목선택(e.Row, False)
    End Sub

    ''' <summary>
    ''' With b품목거래원장 True it opens ITEM_HIS for the row's 품목코드. Otherwise it toggles the view: a
    ''' filtered view goes back to 전체 and reloads everything. From 전체 it looks for a LstPart row
    ''' whose column 2 equals the code and, if one exists, selects it and reloads filtered by that
    ''' value.
    ''' </summary>
    Private Sub 품목선택(ByVal i As Integer, ByVal b품목거래원장 As Boolean)
        Dim ac품목코드 As Integer
        ac품목코드 = util.drVAL(LstItem.Cells(i, fp.pos("품목코드", True, True)).Text, True)
        If ac품목코드 = 0 Or LstItem.RowCount = 0 Then Exit Sub
        ' 품목원장기능은 일단바로 띄워줌
        If b품목거래원장 = True Then
            Dim frmPD As New ITEM_HIS(ac품목코드)
            frmPD.MinimizeBox = False
            frmPD.ShowDialog()
            Exit Sub
        End If
        ' 주분류를 클릭해서 클릭한 품목코드가 포함된 분류가 아닌경우
        If LstPart.ActiveRowIndex > 0 Then  '선택된것이 단일인 경우만
            단가적용일자(0)
            LstPart.SetActiveCell(0, 0)
            LstPart.AddSelection(0, 0, 1, 1)
            FpPart.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Top)
        Else
            Dim n위치 As Integer = -1
            Dim n분류 As Integer = -1
            For n위치 = 0 To LstPart.RowCount - 1
                ' Stops at the first match. When nothing matches, the view stays as it is.
                If util.drVAL(LstPart.Cells(n위치, 2).Text, True) = ac품목코드 Then
                    n분류 = n위치
                    Exit For
                End If
            Next
            If n분류 > -1 Then
                LstPart.SetActiveCell(n분류, 0)
                LstPart.AddSelection(n분류, 0, 1, 1)
                FpPart.ShowRow(0, n분류, FarPoint.Win.Spread.VerticalPosition.Top)
                단가적용일자(ac품목코드)
            End If
        End If
    End Sub

    Private Sub ctm품목수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목수정.Click
        Dim 수정폼 As System.Windows.Forms.Form
        Dim n As Integer = LstItem.ActiveRowIndex
        Dim i매출품목코드 As Integer = util.drVAL(LstItem.Cells(n, fp.pos("품목코드", True, True)).Text, True)
        ' Codes 96-99 are refused with a message before any form opens.
        If util.ASCAN(New Integer() {96, 97, 98, 99}, i매출품목코드) > -1 Then
            '외상기타및 기성기타 경우
            MsgBox("기성/외상매출,매입, 기타매출매입 코드는 사용할 수 없습니다." & vbCr & "총계정원장조회을 이용하시거나 전표수정을 이용하시기 바랍니다.", MsgBoxStyle.Critical, "품목수정가능 코드아님")
            Exit Sub
        End If
        If i매출품목코드 = 0 Then
            MsgBox("선택된 품목이 없습니다")
            Exit Sub
        End If
        ' Opens the item form in 수정 mode for the active row's code. ctm품목조회 does the same in 조회
        ' mode.
        Cursor.Current = Cursors.WaitCursor
        수정폼 = MainUt.F품목화면("수정", i매출품목코드, False)
        수정폼.MinimizeBox = False
        수정폼.ShowDialog()
    End Sub

    Private Sub ctm품목조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목조회.Click
        Dim 조회폼 As System.Windows.Forms.Form
        Dim n As Integer = LstItem.ActiveRowIndex
        Dim i매출품목코드 As Integer = util.drVAL(LstItem.Cells(n, fp.pos("품목코드", True, True)).Text, True)
        If i매출품목코드 = 0 Then
            MsgBox("선택된 품목이 없습니다")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        조회폼 = MainUt.F품목화면("조회", i매출품목코드, False)
        조회폼.MinimizeBox = False
        조회폼.ShowDialog()
    End Sub

    Private Sub ctm품목최근거래_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목최근거래.Click
        품목선택(LstItem.ActiveRowIndex, True)
    End Sub

    Private Sub ctm품목원장_Click(sender As Object, e As EventArgs) Handles ctm품목원장.Click
        Dim n As Integer = LstItem.ActiveRowIndex
        Dim i매출품목코드 As Integer = util.drVAL(LstItem.Cells(n, fp.pos("품목코드", True, True)).Text, True)
        ' Opens ITEMWON modally, seeded with the active row's code through al품목코드기억.
        If i매출품목코드 > 0 Then
            Dim frm As New ITEMWON
            frm.al품목코드기억.Add(i매출품목코드)
            frm.is모달폼 = True
            frm.MinimizeBox = False
            frm.ShowDialog()
        Else
            util.SIGN("", 2, "조회자료가 없습니다. 확인해보시기 바랍니다", True, False, True)
        End If
    End Sub

    Private Sub GUR_HIS_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Balances the increment made in GUR_HIS_Load.
        config.x모달창카운트 = config.x모달창카운트 - 1
    End Sub


    ''' <summary>
    ''' Opens TIOSHEET with the active row's 적요-업황 text and 전표번호. A zero number is refused.
    ''' </summary>
    Private Sub ctm전표수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm전표수정.Click
        If LstItem.RowCount = 0 Then
            util.SIGN("", 2, "입력된 자료가 없습니다", True, False, True)
            Exit Sub
        End If
        Dim tfrm As TIOSHEET
        Dim i순서 As Integer
        Dim is구분 As String
        Dim i활성행 As Integer = LstItem.ActiveRowIndex
        is구분 = LstItem.Cells(i활성행, fp.pos("적요-업황", True, True)).Text
        i순서 = util.drVAL(LstItem.Cells(i활성행, fp.pos("전표번호", True, True)).Text, True)

        If i순서 = 0 Then
            util.SIGN("", 2, "잘못된 입력입니다", True, False, True)
            Exit Sub
        End If
        tfrm = New TIOSHEET(is구분, i순서)
        tfrm.WindowState = FormWindowState.Normal '독립폼은 전표수정의 정상실행을 위해 필요
        If is모달폼 Then
            tfrm.MinimizeBox = False
            tfrm.ShowDialog()
        Else
            ' When not modal, the slip form becomes an MDI child of n메인폼 unless the 다중창포기 setting
            ' is nonzero.
            If util.cfg숫자(cfgBase, "다중창포기", "") = 0 Then tfrm.MdiParent = config.n메인폼
            tfrm.WindowState = FormWindowState.Normal '독립폼은 전표수정의 정상실행을 위해 필요
            tfrm.Show()
        End If
    End Sub

    Private Sub ctm견적수발주표시_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm견적수발주표시.Click
        ' Toggles the flag, then reloads with the current LstPart row's 순서 so any active filter
        ' survives.
        ctm견적수발주표시.Checked = Not ctm견적수발주표시.Checked
        Dim i As Integer = LstPart.ActiveRowIndex
        If LstPart.RowCount = 0 Then
            단가적용일자(0)
        Else
            단가적용일자(util.drVAL(LstPart.Cells(i, 2).Text, True))
        End If
    End Sub

    ''' <summary>
    ''' Only for non-38 layouts with the menu checked. It builds tio and cIL, reads the unit layout,
    ''' and copies tio's 적요 header text and the fMNG font onto LstItem's 적요-업황 column.
    ''' </summary>
    Private Sub 단위컬럼양식및레코드()
        If config.cfgFWORK <> 38 Then
            If ctm단위양식변경적용.Checked = True Then
                tio = New TIOSHEET()
                tio.fp정의()
                cIL = New Cilutil(tio)
                cIL.F단위컬럼양식읽기()
                LstItem.ColumnHeader.Cells(0, fp.pos("적요-업황", True, True)).Text = tio.fpS.ColumnHeader.Cells(0, tio.f.pos("적요", True, True)).Text
                LstItem.ColumnHeader.Cells(0, fp.pos("적요-업황", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                LstItem.ColumnHeader.Cells(0, fp.pos("적요-업황", True, True)).Font = fMNG
                LstItem.Columns(fp.pos("적요-업황", True, True)).Font = fMNG
            End If
        End If
    End Sub

    Private Sub ctm단위양식변경적용_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm단위양식변경적용.Click
        ctm단위양식변경적용.Checked = Not ctm단위양식변경적용.Checked
        If ctm단위양식변경적용.Checked = True Then
            단위컬럼양식및레코드()
        Else
            ' Unchecking restores the plain header before the reload.
            LstItem.ColumnHeader.Cells(0, fp.pos("적요-업황", True, True)).Text = "적요-업황"
        End If
        Dim i As Integer = LstPart.ActiveRowIndex
        If LstPart.RowCount = 0 Then
            단가적용일자(0)
        Else
            단가적용일자(util.drVAL(LstPart.Cells(i, 2).Text, True))
        End If
    End Sub

    ''' <summary>
    ''' Same toggle-then-reload pattern as the other display flags.
    ''' </summary>
    Private Sub ctm계정색상표시_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm계정색상표시.Click
        ctm계정색상표시.Checked = Not ctm계정색상표시.Checked
        Dim i As Integer = LstPart.ActiveRowIndex
        If LstPart.RowCount = 0 Then
            단가적용일자(0)
        Else
            단가적용일자(util.drVAL(LstPart.Cells(i, 2).Text, True))
        End If
    End Sub

    Private Sub ctm인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm인쇄엑셀.Click
        Dim frmprint As New frmPRINT
        ' Registers the print form in al독립폼 before showing it.
        config.al독립폼.Add(New Object() {frmprint, ""})
        frmprint.Text = "거래처 거래내역"
        frmprint.Title = frmprint.Text
        ' Both subtitle parts come from splitting the current title at "독립폼".
        frmprint.SubTitle = New String() {util.STRT(util.drSPLIT(Me.Text, "독립폼", 2, 1000)(0), "독립폼", ""), util.drSPLIT(Me.Text, "독립폼", 2, 1000)(1)}
        frmprint.c환경폭디폴트 = "거래자료"
        frmprint.c환경폰트디폴트 = "원장"

        ' Replaces the print form's default sheet with a clone of LstItem, so the printout carries
        ' the rows and colours currently shown.
        frmprint.fp.Sheets.Remove(frmprint.fpS)
        frmprint.fp.Sheets.Add(fpUTIL.fpClone(LstItem))
        frmprint.ShowDialog()
    End Sub

    ''' <summary>
    ''' Ignored until Load sets the gate. Once enabled, it toggles the flag and always reloads
    ''' unfiltered.
    ''' </summary>
    Private Sub ctm건별합산표시_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm건별합산표시.Click
        If bool건별합산표시ing = False Then
            Exit Sub
        Else
            ctm건별합산표시.Checked = Not ctm건별합산표시.Checked
            단가적용일자(0)
        End If
    End Sub

    ''' <summary>
    ''' Collapses arrMore rows sharing the same 작성시간 &amp; 거래선 text into one LstItem row each. 코드분류
    ''' columns hold: 0 key, 1 representative code, 2 first source row index, 6 summary text, 8
    ''' summed 발생금액, 9 summed 입고금액, 10 row count.
    ''' </summary>
    Private Sub 건별합산표시(ByVal DataSet As System.Data.DataTable)
        Dim 코드분류(,) As Object = New Object(,) {}
        Dim s거래처명 As String
        Dim intN As Integer
        Dim i단가사용 As Decimal
        Dim i입고금액 As Decimal
        Dim i출고금액 As Decimal
        Dim i거래처코드 As Decimal
        Dim intM As Integer
        Dim i원본행 As Integer
        Dim i단가적용행 As Integer
        Dim intD As Integer
        Dim i분류행 As Integer
        Dim intR As Integer
        Dim i전표번호 As Integer
        Dim s적요 As String
        Dim i출고취소수량 As Decimal
        Dim i출고취소금액 As Decimal
        Dim i입고취소수량 As Decimal
        Dim i입고취소금액 As Decimal
        Dim i입고적용수량 As Decimal
        Dim i출고적용금액 As Decimal
        Dim i출고적용수량 As Decimal
        Dim i입고적용금액 As Decimal
        s적요 = "입고금번내역"
        For intN = 0 To DataSet.DefaultView.Count - 1
            With DataSet.DefaultView(intN)
                intR = .Item("코드")
                i단가사용 = .Item("단가사용")
                i입고금액 = .Item("입고금액")
                i출고금액 = .Item("출고금액")
                Select Case intR
                    Case 1, 3, 19, 22
                        i입고적용수량 += ILUTIL.BUHO(s적요, i입고금액)
                        i입고적용금액 += ILUTIL.BUHO(s적요, i출고금액)
                        If i단가사용 < 0 Then
                            i입고취소수량 += ILUTIL.BUHO(s적요, i입고금액) * -1
                            i입고취소금액 += ILUTIL.BUHO(s적요, i출고금액) * -1
                        End If
                    Case 2, 4, 23
                        i출고적용수량 += ILUTIL.BUHO(s적요, i입고금액)
                        i출고적용금액 += ILUTIL.BUHO(s적요, i출고금액)
                        If i단가사용 < 0 Then
                            i출고취소수량 += ILUTIL.BUHO(s적요, i입고금액) * -1
                            i출고취소금액 += ILUTIL.BUHO(s적요, i출고금액) * -1
                        End If
                End Select
                i분류행 = -1
                ' For the initial empty array GetUpperBound(1) is -1, so the first row skips the
                ' search and starts a new group.
                For intM = 0 To 코드분류.GetUpperBound(1)
                    If 코드분류(0, intM) = .Item("작성시간") & .Item("거래선") Then
                        i분류행 = intM : Exit For
                    End If
                Next
                If i분류행 = -1 Then
                    ' Only the last dimension grows, which ReDim Preserve allows. i단가적용행 is the
                    ' next free group index, starting at 0.
                    ReDim Preserve 코드분류(10, i단가적용행) : i분류행 = i단가적용행
                    코드분류(0, i분류행) = .Item("작성시간") & .Item("거래선")
                    ' 99 maps to 본조, and 98 to 협이 or 협조 depending on the sign of 발생금액. Any other
                    ' code represents itself.
                    Select Case intR
                        Case 99
                            코드분류(1, i분류행) = config.xKIND.본조
                        Case 98
                            If MainUt.PANVAT(i입고금액, i출고금액) > 0 Then
                                코드분류(1, i분류행) = config.xKIND.협이
                            Else
                                코드분류(1, i분류행) = config.xKIND.협조
                            End If
                        Case Else
                            코드분류(1, i분류행) = .Item("코드")
                    End Select
                    ' The representative code is stored in 코드분류(1) when a group is created, and
                    ' the next step compares each row's code with its own group's 코드분류(1).
                    코드분류(2, i분류행) = intN
                    코드분류(6, i분류행) = util.NullToStr(.Item("적요"))
                    코드분류(8, i분류행) = 0
                    코드분류(9, i분류행) = 0
                    코드분류(10, i분류행) = 0
                    i단가적용행 += 1
                End If
                ' A matching code adds to the amount totals. Any other code appends ", name
                ' amount" plus its 적요 to the summary text.
                If .Item("코드") = 코드분류(1, i분류행) Then
                    코드분류(8, i분류행) += MainUt.PANVAT(i입고금액, i출고금액)
                    코드분류(9, i분류행) += .Item("입고금액")
                Else
                    코드분류(6, i분류행) = (util.TRIM(CStr(코드분류(6, i분류행))) & ", " & MainUt.KSTR2(CInt(.Item("코드")), 0) & " " & util.TRA(.Item("입고금액"), config.xxPICGUM, "", -1, -1).Trim()) + .Item("적요")
                End If
                코드분류(10, i분류행) += 1
            End With
        Next
        LstItem.RowCount = 0
        For intN = 0 To 코드분류.GetUpperBound(1)
            LstItem.RowCount += 1 : intM = LstItem.RowCount - 1
            ' The key's first 8 characters go to 조정일자 and the rest to 전표번호. If 작성시간 text is 8
            ' characters long, the rest is the 거래선 part.
            i전표번호 = util.SUBS(코드분류(0, intN), 9, 10000000) '처음발생순서
            LstItem.Cells(intM, fp.pos("조정일자", True, True)).Value = util.drLEFT(코드분류(0, intN), 8)
            LstItem.Cells(intM, fp.pos("전표번호", True, True)).Value = i전표번호
            LstItem.Cells(intM, fp.pos("구분", True, True)).Text = MainUt.KSTR2(코드분류(1, intN), 0)
            If ctm계정색상표시.Checked = True Then
                LstItem.Cells(intM, fp.pos("구분", True, True)).BackColor = MainUt.xKindColor(코드분류(1, intN))(0)
                LstItem.Cells(intM, fp.pos("구분", True, True)).ForeColor = MainUt.xKindColor(코드분류(1, intN))(1)
            Else
                LstItem.Cells(intM, fp.pos("구분", True, True)).BackColor = Color.White
                LstItem.Cells(intM, fp.pos("구분", True, True)).ForeColor = Color.Black
            End If
            i원본행 = 코드분류(2, intN)
            intD = CInt(util.NullToNum(DataSet.DefaultView(i원본행).Item("거래선")))
            i거래처코드 = util.NullToNum(DataSet.DefaultView(i원본행).Item("작성자"))
            ' For 거래선 7 or 8 the name comes from BISTR on 작성자; otherwise it is the 거래처명 of the
            ' group's first source row.
            If intD = 8 Or intD = 7 Then
                s거래처명 = MainUt.BISTR(CInt(i거래처코드), 5, 0, "").Trim
            Else
                s거래처명 = util.NullToStr(DBUtil.GuraeRead("거래처명", intD, False, False)).Trim
            End If
            ' A group of 3 rows shows the name followed by 외2건.
            If 코드분류(10, intN) > 1 Then
                LstItem.Cells(intM, fp.pos("거래선", True, True)).Text = s거래처명 & "외" & util.PSTR(코드분류(10, intN) - 1) & "건"
            Else
                LstItem.Cells(intM, fp.pos("거래선", True, True)).Text = s거래처명
            End If
            LstItem.Cells(intM, fp.pos("담당", True, True)).Text = util.NullToStr(DataSet.DefaultView(i원본행).Item("담당"))
            LstItem.Cells(intM, fp.pos("적요-업황", True, True)).Text = 코드분류(6, intN)
            LstItem.Cells(intM, fp.pos("거래일자", True, True)).Text = util.NullToStr(DataSet.DefaultView(i원본행).Item("거래일자"))
            ' 발생금액 shows the summed 입고금액 (index 9). 이익 shows that sum plus the summed 발생금액 (index
            ' 8).
            LstItem.Cells(intM, fp.pos("발생금액", True, True)).Text = util.TRG(코드분류(9, intN), "X", "")
            LstItem.Cells(intM, fp.pos("이익", True, True)).Text = util.TRG(코드분류(8, intN) + 코드분류(9, intN), "X", "")
        Next
        If LstItem.RowCount > 0 Then
            LstItem.AddSelection(0, 0, 1, 1)
            LstItem.SetActiveCell(0, 0)
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' KeyValue 13 is Enter, which runs the same search as the button.
        If e.KeyValue = Keys.Enter Then '엔터눌린경우
            bt검색_Click(sender, e)
        End If
    End Sub

    Private Sub bt검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt검색.Click
        Dim spFOUND As Integer
        Dim i검색행 As Integer = -1
        Dim i검색열 As Integer = -1
        ' Searching starts on the row after the active one, so repeated searches step through
        ' matches. After a miss the flag makes the next search wrap to row 0.
        Dim i현재행 As Integer = LstItem.ActiveRow.Index + 1
        If bool거래처검색ing = True Then i현재행 = 0
        With LstItem
            FpItem.Search(spFOUND, tb검색.Text, False, True, False, True, i현재행, 0, .RowCount - 1, .ColumnCount - 1, i검색행, i검색열)
            If i검색행 > -1 And i검색열 > -1 Then
                ' Clears the old selection, selects the found cell and scrolls it to the top
                ' before returning focus to the grid.
                .RemoveSelection(0, 0, LstItem.RowCount, LstItem.ColumnCount)
                .SetActiveCell(i검색행, i검색열)
                .AddSelection(i검색행, i검색열, 1, 1)
                FpItem.ActiveSheetIndex = spFOUND
                FpItem.ShowRow(0, i검색행, FarPoint.Win.Spread.VerticalPosition.Top)
                bool거래처검색ing = False
                FpItem.Focus()        '검색시 포커스 변경
            Else
                i현재행 = 0
                util.SIGN("", 2, tb검색.Text, True, False, True)
                bool거래처검색ing = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs the same non-ledger path as a double-click, toggling between the filtered and 전체 views.
    ''' </summary>
    Private Sub 거래처품목최근거래SToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ctm거래처품목최근거래.Click
        품목선택(LstItem.ActiveRowIndex, False)
    End Sub
End Class
