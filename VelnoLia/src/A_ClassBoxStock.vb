''' <summary>
''' Keeps an in-memory box stock table with one row per item and branch. Rows come from carried-over
''' voucher rows, then each voucher in the period adds its amounts to them. Lookups use
''' DefaultView.Find on the key that ItemUT.F지점이월재고검색문자열 builds.
''' </summary>
Public Class C박스재고
    ''' <summary>
    ''' When not empty, its first two characters pick the year suffix of the 박스전표 table, and the
    ''' whole value is an exclusive upper bound on yymmdd.
    ''' </summary>
    Public ddate조건 As String = ""
    ''' <summary>
    ''' Picks the WHERE clause in 박스전표읽기. With 1 there is no branch filter. With 2 or 3 the rows are
    ''' filtered by 지점조건. Any other value filters by 지점조건 only when 지점조건 is not empty.
    ''' </summary>
    Public JIWORK As Integer = -1
    Public JIGARR() As Integer = {}
    ''' <summary>
    ''' Replaced on every 박스전표읽기 call, then walked row by row in new재고전표처리.
    ''' </summary>
    Dim tb전표 As New DataTable
    ''' <summary>
    ''' Holds the DataTable reference given to the constructor, so every row added or adjusted here
    ''' also shows in the caller's table.
    ''' </summary>
    Dim tb박스재고 As New DataTable
    Dim tb품목 As DataTable
    Dim dv품목 As DataView
    Dim sv시트 As FarPoint.Win.Spread.SheetView
    Dim fp도구 As fp유틸
    Dim str예비1 As String
    Dim str예비2 As String
    Dim 지점목록 As New ArrayList
    Dim 품목목록 As New ArrayList
    ''' <summary>
    ''' 품목조건 and 지점조건 are raw SQL fragments that get spliced into the queries below.
    ''' </summary>
    Dim 품목조건 As String = ""
    Dim 지점조건 As String = ""
    ''' <summary>
    ''' Only stores the table. Nothing is loaded until one of the calculation methods runs.
    ''' </summary>
    Public Sub New(ByVal dt박스재고 As DataTable)
        MyBase.New()

        tb박스재고 = dt박스재고
    End Sub
    ''' <summary>
    ''' Stores the table, the branch work mode (JIWORK) and the branch codes; the caller then runs
    ''' new이월재고호출 and new재고전표처리. The first branch code becomes 지점조건.
    ''' </summary>
    Public Sub New(ByVal dt박스재고 As DataTable, ByVal pJIWORK As Integer, ByVal pJIGARR() As Integer)
        MyBase.New()

        tb박스재고 = dt박스재고
        JIWORK = pJIWORK
        If pJIGARR IsNot Nothing Then JIGARR = pJIGARR
        If JIGARR.Length > 0 Then 지점조건 = CStr(JIGARR(0))
    End Sub
    ''' <summary>
    ''' For an item list on a sheet: dt_pub (itemcode column) limits the items and is searched for
    ''' their category, lstItem and f are the sheet and its column helper, p일자 the optional date
    ''' limit. The box stock is computed at once into a table of its own.
    ''' </summary>
    Public Sub New(ByVal dt_pub As DataTable, ByVal lstItem As FarPoint.Win.Spread.SheetView, ByVal f As fp유틸, Optional ByVal p일자 As String = "")
        MyBase.New()

        tb품목 = dt_pub
        dv품목 = New DataView(dt_pub)
        dv품목.RowStateFilter = DataViewRowState.CurrentRows
        dv품목.Sort = "itemcode"
        sv시트 = lstItem
        fp도구 = f
        ddate조건 = p일자
        tb박스재고 = New DataTable
        박스재고산출()
    End Sub
    ''' <summary>
    ''' Uses one connection for two steps: load carried-over rows, then apply vouchers. The order
    ''' matters because voucher processing finds rows by the key column that new이월재고호출 adds.
    ''' </summary>
    Private Sub 박스재고산출()
        If tb품목.Rows.Count = 0 Then Exit Sub
        ' If is재고조건처리 rejects this item count, the queries get no item filter at all.
        If C매장재고.is재고조건처리(tb품목.Rows.Count) = False Then
            품목조건 = ""
        Else
            품목조건 = " AND b.itemcode  IN ("
            For id As Integer = 0 To tb품목.Rows.Count - 1
                품목조건 += tb품목.Rows(id)("itemcode") & ","
            Next
            품목조건 = util.drLEFT(품목조건, 품목조건.Length - 1) & ")"
        End If
        Dim con1 = New OleDb.OleDbConnection(config.ConnStr)
        con1.Open()

        new이월재고호출(con1)
        new재고전표처리(con1)
        con1.Close()
    End Sub
    ''' <summary>
    ''' Returns {S수량, R수량, 0} from the item's branch-0 row. All zeros come back when the item is in
    ''' category 99 in dv품목 or when no row matches.
    ''' </summary>
    Public Function F박스재고(ByVal itemcode As Integer) As Decimal()
        Dim ci123() As Decimal = {0, 0, 0}

        Dim detailrow As DataRowView
        Dim allrow As DataRowView = Nothing
        Dim ilocate As Integer = tb박스재고.DefaultView.Find(ItemUT.F지점이월재고검색문자열(itemcode, 0))
        Dim ilocate0 As Integer = dv품목.Find(itemcode)
        If ilocate0 > -1 Then
            allrow = dv품목.Item(ilocate0)
            ' A category-99 item returns zeros before the stock row is looked at.
            If util.NullToNum(allrow("분류코드")) = 99 Then Return ci123
        End If
        If ilocate > -1 Then
            detailrow = tb박스재고.DefaultView.Item(ilocate)
            With detailrow
                ci123(0) = util.NullToNum(.Item("S수량"))
                ci123(1) = util.NullToNum(.Item("R수량"))
                ci123(2) = 0
            End With
        End If
        Return ci123
    End Function
    ''' <summary>
    ''' Works without instance state and opens its own connection. If no category is passed, it
    ''' reads it with ItemUT.ItemReadFast. Slot 1 is the running total: the carried-over quantity
    ''' plus the first output of C본사재고.F재고가감 summed over the year's vouchers. For example, a
    ''' carry-over of 40 and vouchers giving +10 and −3 return 47, or 7 when is발생재고only starts the
    ''' sum at zero.
    ''' </summary>
    Public Shared Function F박스재고(ByVal is발생재고only As Boolean, ByVal p품목코드 As Integer, Optional ByVal p대분류코드 As Integer = -1) As Decimal()
        Dim ci123() As Decimal = {0, 0, 0}
        Dim adp이월 As OleDb.OleDbDataAdapter

        Dim con1 As New OleDb.OleDbConnection(config.ConnStr)
        Dim dt As DataTable
        con1.Open()
        If p대분류코드 = -1 Then
            p대분류코드 = ItemUT.ItemReadFast(con1, "대분류코드", p품목코드, False, False)
        End If
        If p대분류코드 = 99 Then
            con1.Close()
            Return ci123
        End If
        ' The year suffix comes from config.x가상시계, so the result follows the configured clock
        ' rather than the system date.
        adp이월 = New OleDb.OleDbDataAdapter("select 입고재고 as S수량 from 박스재고" & util.cYY(config.x가상시계.Year) & "  where item2=" & p품목코드, con1)
        Dim dri003 As DataRow
        dt = New DataTable
        adp이월.Fill(dt)
        Dim in이월 As Decimal = 0
        ' Only the first row is used. With no row, slots 0 and 2 stay 0 and the carry-over counts
        ' as 0.
        If dt.Rows.Count > 0 Then
            dri003 = dt.Rows.Item(0)
            in이월 = util.NullToNum(dri003("입고재고"))
            ci123(0) = util.NullToNum(dri003("출고재고"))
            ci123(1) = 0
            ci123(2) = util.NullToNum(dri003("서비스재고"))
        End If
        Dim ds903 As DataTable = New DataTable
        Dim sql903 As String = "select reccode as cdgubun, a.itemcode,inqty as cdqty from 박스전표" & util.cYY(config.x가상시계.Year) & " A" & " where ITEM2=" & p품목코드
        Dim reader903 As New OleDb.OleDbDataAdapter(sql903, con1)
        reader903.Fill(ds903)
        Dim dr903 As DataRow
        Dim in가감축 As Decimal
        Dim io가감축 As Decimal
        Dim is가감축 As Decimal
        Dim i999 As Integer
        Dim in누계 As Decimal

        If is발생재고only Then
            in누계 = 0
        Else
            in누계 = in이월
        End If
        For i999 = 0 To ds903.Rows.Count - 1
            dr903 = ds903.Rows(i999)
            in가감축 = 0
            io가감축 = 0
            is가감축 = 0
            ' io가감축 and is가감축 are reset for each row but never added into the result.
            C본사재고.F재고가감(dr903("CDGUBUN"), dr903("cdqty"), in가감축, io가감축, is가감축)
            in누계 += in가감축
            dr903 = Nothing
        Next i999
        ' Replaces the 0 placed in slot 1 from the carry-over row.
        ci123(1) = in누계
        con1.Close()
        Return ci123
    End Function
    ''' <summary>
    ''' Joins one formatted quantity per branch, in 지점목록 order. A branch without a row is formatted
    ''' as 0, so each position in the text lines up with 지점목록. An empty list returns an empty
    ''' string.
    ''' </summary>
    Public Function F박스재고값(ByVal itemcode As Integer) As String
        Dim iretstr As String
        Dim id As Integer
        F박스재고값 = ""
        For id = 0 To 지점목록.Count - 1
            Dim ilocate As Integer = tb박스재고.DefaultView.Find(ItemUT.F지점이월재고검색문자열(itemcode, 지점목록(id)))
            If ilocate > -1 Then
                Dim row = tb박스재고.DefaultView(ilocate)
                With row
                    iretstr = util.TRA(util.NullToNum(.Item("수량")), config.xxPICEA, "", -1, -1)
                End With
            Else
                iretstr = util.TRA(0, config.xxPICEA, "", -1, -1)
            End If
            F박스재고값 += iretstr
        Next id
        Exit Function
    End Function
    ''' <summary>
    ''' Runs in two modes. With pCUST조건, that text becomes the branch filter and the item filter is
    ''' dropped. Without it, the distinct branches and items already in tb박스재고 build both filters.
    ''' Vouchers are then applied to the table. The return value is always Nothing; results are read
    ''' from the table.
    ''' </summary>
    Public Function F박스현재고산출(ByVal conn As OleDb.OleDbConnection, Optional ByVal pCUST조건 As String = "") As Object
        Dim idr As DataRow
        Dim id As Integer
        If pCUST조건 <> "" Then
            품목조건 = ""
            지점조건 = pCUST조건
        Else
            지점목록 = New ArrayList
            품목목록 = New ArrayList
            ' Collects distinct values with ArrayList.IndexOf. This is a linear search for each
            ' row, and the first-seen order is kept for F박스재고값.
            For id = 0 To tb박스재고.Rows.Count - 1
                idr = tb박스재고.Rows.Item(id)
                If 지점목록.IndexOf(idr("캐쉬고객코드")) = -1 Then 지점목록.Add(idr("캐쉬고객코드"))
                If 품목목록.IndexOf(idr("itemcode")) = -1 Then
                    품목목록.Add(idr("itemcode"))

                End If
                idr = Nothing
            Next id

            품목조건 = ""
            지점조건 = ""

            For id = 0 To 지점목록.Count - 1
                지점조건 += 지점목록(id) & ""
            Next id
            If 품목목록.Count > 0 Then
                품목조건 = " AND BASEITEM IN ("
                For id = 0 To 품목목록.Count - 1
                    품목조건 += 품목목록(id) & ","
                Next id
                품목조건 = util.drLEFT(품목조건, 품목조건.Length - 1) & ")"
            End If

            지점조건 = util.drLEFT(지점조건, 지점조건.Length - 1)
        End If

        ADD박스검색컬럼(tb박스재고)
        new재고전표처리(conn)

        Return Nothing
    End Function

    ''' <summary>
    ''' Gives each row a copy of 지점코드 and a precomputed search key. It then sorts the view so that
    ''' Find can locate rows by item and branch.
    ''' </summary>
    Public Sub ADD박스검색컬럼(ByVal dt박스재고 As DataTable)
        dt박스재고.Columns.Add(New DataColumn("캐쉬고객코드", Type.GetType("System.Int32")))
        dt박스재고.Columns.Add(New DataColumn("지점이월재고검색문자열", Type.GetType("System.String")))
        For i As Integer = 0 To dt박스재고.Rows.Count - 1
            With dt박스재고.Rows(i)
                .Item("캐쉬고객코드") = .Item("지점코드")
                .Item("지점이월재고검색문자열") = ItemUT.F지점이월재고검색문자열(.Item("itemcode"), .Item("지점코드"))
            End With
        Next i
        ' Find depends on this sort. Rows added later by F박스재고가감 stay findable because the
        ' DefaultView keeps re-sorting.
        dt박스재고.DefaultView.Sort = "itemcode desc, 캐쉬고객코드"
    End Sub
    ''' <summary>
    ''' Takes the year suffix from the configured clock unless ddate조건 names a year whose table is
    ''' listed in config.x전체테이블. If that year has no table, it falls back to the current year and
    ''' clears ddate조건, so 박스전표읽기 also uses the current year with no date cutoff. Fill appends to
    ''' the shared table.
    ''' </summary>
    Public Sub new이월재고호출(ByVal conn As OleDb.OleDbConnection)
        Dim reader903 As OleDb.OleDbDataAdapter
        Dim st_ As String = util.drLEFT(util.DTOC(config.x가상시계, False, 0), 2)
        Dim sql903 As String
        Dim st1 As String
        Dim stw As String
        Dim iyy조건 As Boolean
        If ddate조건 <> "" Then
            st_ = util.drLEFT(ddate조건, 2)
            iyy조건 = util.StrASCAN(config.x전체테이블, "박스전표" & st_) > -1
            If iyy조건 = False Then
                st_ = util.drLEFT(util.DTOC(config.x가상시계, False, 0), 2)
                ddate조건 = ""
            End If
        End If
        ' 지점코드 is the sum of the incoming and outgoing warehouse numbers.
        st1 = "*, Box회사 as item2, BOXINWHNO+OUTWHNO as 지점코드"
        stw = ""

        If 품목조건 <> "" Then
            ' With an item filter active, only rows with BOX회사 = 0 are read.
            stw = " AND BOX회사=0" & stw
        End If
        If 지점조건 <> "" Then
            stw += " AND " & "(cust=0 " & 지점조건 & ")"
        End If

        ' The "(1=1" prefix lets stw be empty, or begin with " AND ", without breaking the SQL.
        sql903 = "select " & st1 & "  from 박스전표" & st_ & " A where (BOXOUTWHNO<>0 OR BOXINWHNO<>0)" & util.STRT(품목조건, "b.itemcode", "BASEITEM") & " AND (1=1" & stw & ")"

        reader903 = New OleDb.OleDbDataAdapter(sql903, conn)
        reader903.Fill(tb박스재고)
        ADD박스검색컬럼(tb박스재고)
    End Sub
    ''' <summary>
    ''' Builds the voucher query for the chosen year. If a table for the year after the configured
    ''' clock exists, the FROM part is removed and util.UNION_ALL_전표 spans the years from nYY to
    ''' that next year.
    ''' </summary>
    Private Sub 박스전표읽기(ByVal conn As OleDb.OleDbConnection)
        Dim adp As OleDb.OleDbDataAdapter

        Dim st_ As String = util.drLEFT(util.DTOC(config.x가상시계, False, 0), 2)
        If ddate조건 <> "" Then
            st_ = util.drLEFT(ddate조건, 2)
        End If

        Dim 전표테이블이름 As String
        Dim 년도조건 As Boolean
        Dim nYY As Integer

        Dim SQL903 As String = "SELECT RECCODE AS CDGUBUN,RTNNO, ITEM1, ITEM2, cust, box회사  boxcom, BOXINWHNO, BOXOUTWHNO, YYMMDD,  INOUTTAG, OUTQTY, INQTY, 박스수량, tagdanga, tagdangb, 비고문자, Empcode"

        Select Case JIWORK
            Case 1
                SQL903 += " from 박스전표" & st_ & "  WHERE BOX회사=0 "
            Case 2
                SQL903 += " from 박스전표" & st_ & "  WHERE BOX회사=0 and (" & 지점조건 & " in (boxinwhno,boxoutwhno) or " & 지점조건 & " in (boxinwhno,boxoutwhno))"
            Case 3
                SQL903 += " from 박스전표" & st_ & "  WHERE BOX회사=0 and (" & 지점조건 & " in (boxinwhno,boxoutwhno) or " & 지점조건 & " in (boxinwhno,boxoutwhno))"
            Case Else
                If 지점조건 = "" Then
                    SQL903 += " from 박스전표" & st_ & "  WHERE BOX회사=0 "
                Else
                    SQL903 += " from 박스전표" & st_ & "  WHERE BOX회사=0 and (" & 지점조건 & " in (boxinwhno,boxoutwhno) or " & 지점조건 & " in (boxinwhno,boxoutwhno))"
                End If
        End Select
        If 품목조건 <> "" Then
            SQL903 += " and  " & 품목조건
        End If

        nYY = config.x가상시계.Year

        If ddate조건 <> "" Then
            ' Doubles single quotes so the value stays inside its SQL literal.
            SQL903 += " and yymmdd<'" & ddate조건.Replace("'", "''") & "'"
            ' Turns the two-digit prefix of ddate조건 into the start year used for the union.
            nYY = CInt(util.drVAL(util.YEAR4(util.drLEFT(ddate조건, 2)), True))
        End If

        전표테이블이름 = "박스전표" & util.cYY(config.x가상시계.AddYears(1).Year)
        년도조건 = util.StrASCAN(config.x전체테이블, 전표테이블이름) > -1

        If 년도조건 Then
            SQL903 = util.STRT(SQL903, "from 박스전표" & st_, "")
            SQL903 = util.UNION_ALL_전표(nYY, config.x가상시계.AddYears(1).Year, SQL903, 1)
        End If
        adp = New OleDb.OleDbDataAdapter(SQL903, conn)
        tb전표 = New DataTable

        adp.Fill(tb전표)
    End Sub
    ''' <summary>
    ''' Reads the vouchers, then feeds each row's category, quantity and warehouse numbers to
    ''' F박스재고가감. The key column and sort must already exist on tb박스재고.
    ''' </summary>
    Public Sub new재고전표처리(ByVal conn As OleDb.OleDbConnection)
        박스전표읽기(conn)

        Dim id As Integer
        Dim i박스수량 As Decimal
        Dim itemcode, ig박스코드, is박스코드, ikey0 As Integer
        For id = 0 To tb전표.Rows.Count - 1
            Dim row = tb전표.Rows(id)
            ig박스코드 = row("BOX회사")
            itemcode = row("itemcode")
            i박스수량 = row("박스수량")
            is박스코드 = row("BOXOUTWHNO")
            ikey0 = row("BOXINWHNO")

            F박스재고가감(itemcode, ig박스코드, i박스수량, is박스코드, ikey0)
            row = Nothing
        Next id
    End Sub

    ''' <summary>
    ''' Skips item 0. F박스수량50 splits the quantity into three deltas. The in delta goes to branch 0,
    ''' the out delta to the outgoing branch and the service delta to the incoming branch, each
    ''' added into 입고재고. A missing row is created with S수량 0. For example, category 17 with quantity
    ''' 5 and outgoing branch 12 adds −5 on branch 0 and +5 on branch 12.
    ''' </summary>
    Private Sub F박스재고가감(ByVal pItemcode As Integer, ByVal p대분류코드 As Integer, ByVal p박스수량 As Decimal, ByVal p출고거래처코드 As Integer, ByVal p입고거래처코드 As Integer)
        If pItemcode = 0 Then Exit Sub
        Dim dec입고 As Decimal = 0
        Dim dec출고 As Decimal = 0
        Dim dec서비스 As Decimal = 0
        F박스수량50(p대분류코드, p박스수량, dec입고, dec출고, dec서비스)
        Dim irow박스재고 As DataRow
        If dec입고 <> 0 Then

            Dim ifind1 As Integer = tb박스재고.DefaultView.Find(ItemUT.F지점이월재고검색문자열(pItemcode, 0))
            If ifind1 = -1 Then
                irow박스재고 = tb박스재고.NewRow
                irow박스재고("지점코드") = 0
                irow박스재고("itemcode") = pItemcode
                irow박스재고("S수량") = 0
                irow박스재고("입고재고") = dec입고
                irow박스재고("지점이월재고검색문자열") = ItemUT.F지점이월재고검색문자열(pItemcode, 0)
                tb박스재고.Rows.Add(irow박스재고)
            Else
                tb박스재고.DefaultView.Item(ifind1)("입고재고") = util.NullToNum(tb박스재고.DefaultView.Item(ifind1)("입고재고")) + dec입고
            End If
        End If

        ' The out and service deltas are dropped unless the matching branch code is positive.
        If dec출고 <> 0 And p출고거래처코드 > 0 Then

            Dim ifind3 As Integer = tb박스재고.DefaultView.Find(ItemUT.F지점이월재고검색문자열(pItemcode, p출고거래처코드))
            If ifind3 = -1 Then
                irow박스재고 = tb박스재고.NewRow
                irow박스재고("지점코드") = p출고거래처코드
                irow박스재고("itemcode") = pItemcode
                irow박스재고("S수량") = 0
                irow박스재고("입고재고") = dec출고
                irow박스재고("지점이월재고검색문자열") = ItemUT.F지점이월재고검색문자열(pItemcode, p출고거래처코드)
                tb박스재고.Rows.Add(irow박스재고)
            Else
                tb박스재고.DefaultView.Item(ifind3)("입고재고") = util.NullToNum(tb박스재고.DefaultView.Item(ifind3)("입고재고")) + dec출고
            End If
        End If
        If dec서비스 <> 0 And p입고거래처코드 > 0 Then
            Dim ifind0001 As Integer = tb박스재고.DefaultView.Find(ItemUT.F지점이월재고검색문자열(pItemcode, p입고거래처코드))
            If ifind0001 = -1 Then
                irow박스재고 = tb박스재고.NewRow
                irow박스재고("지점코드") = p입고거래처코드
                irow박스재고("itemcode") = pItemcode
                irow박스재고("S수량") = 0
                irow박스재고("입고재고") = dec서비스
                irow박스재고("지점이월재고검색문자열") = ItemUT.F지점이월재고검색문자열(pItemcode, p입고거래처코드)
                tb박스재고.Rows.Add(irow박스재고)
            Else
                tb박스재고.DefaultView.Item(ifind0001)("입고재고") = util.NullToNum(tb박스재고.DefaultView.Item(ifind0001)("입고재고")) + dec서비스
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the category code to the signs of the in, out and service deltas. Any code not listed
    ''' leaves all three at the caller's zeros, so that voucher changes nothing. For example, code
    ''' 26 with quantity 4 gives out −4 and service +4.
    ''' </summary>
    Private Sub F박스수량50(ByVal 대분류코드 As Integer, ByVal p박스수량 As Decimal, ByRef pin0 As Decimal, ByRef pout3 As Decimal, ByRef pservice2 As Decimal)
        If 대분류코드 = 1 Or 대분류코드 = 3 Then
            ' When config.svBANIB is 1, negative quantities for codes 1 and 3 are ignored.
            If p박스수량 < 0 AndAlso config.svBANIB = 1 Then Exit Sub
            pin0 = -1 * p박스수량
        ElseIf 대분류코드 = 99 Then
            pin0 = -1 * p박스수량
        ElseIf 대분류코드 = 2 Or 대분류코드 = 4 Or 대분류코드 = 10 Or 대분류코드 = 15 Or 대분류코드 = 16 Then
            pin0 = p박스수량
        ElseIf 대분류코드 = 17 Then
            pin0 = -1 * p박스수량
            pout3 = p박스수량
        ElseIf 대분류코드 = 18 Then
            pin0 = p박스수량
            pout3 = -1 * p박스수량
        ElseIf 대분류코드 = 20 Then
            pservice2 = p박스수량

        ElseIf 대분류코드 = 19 Or 대분류코드 = 22 Or 대분류코드 = 98 Then
            pout3 = -1 * p박스수량
        ElseIf 대분류코드 = 23 Or 대분류코드 = 27 Then
            pout3 = p박스수량
        ElseIf 대분류코드 = 26 Then
            pout3 = -1 * p박스수량
            pservice2 = p박스수량

        End If
    End Sub
End Class
