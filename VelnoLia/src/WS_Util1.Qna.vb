Option Strict Off
Option Explicit On

Imports System.Security.Cryptography
Imports System.Web
Imports System.Data.OleDb
Imports System.DateTime
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Excel


Partial Module WS_Util1


    Public Function QnaSub(ByVal cUserKey As String, ByVal autokey As Integer) As DataTable
        '주문리스팅
        Dim ds As New DataTable
        ' Every early exit below returns this QnA table as it stands (empty, or holding the raw
        ' hwp_qna rows), not the reshaped tabSetting table built at the end.
        ds.TableName = "QnA"
        Dim ds2 As New DataTable
        ds2.TableName = "QnASub"
        Dim ds3 As New DataTable
        ' The tabSetting table is the only normal result: fifteen fixed columns, strings and
        ' Int32, into which every collected row is copied at the end.
        With ds3
            .TableName = "tabSetting"
            Dim col As DataColumn
            col = New DataColumn()
            col.DataType = Type.GetType("System.String")
            col.ColumnName = "menu_code"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.String")
            col.ColumnName = "menu_title"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.Int32")
            col.ColumnName = "active"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.Int32")
            col.ColumnName = "major"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.Int32")
            col.ColumnName = "minor"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.Int32")
            col.ColumnName = "sort"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.String")
            col.ColumnName = "comment"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.String")
            col.ColumnName = "open_event"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.Int32")
            col.ColumnName = "popup"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.Int32")
            col.ColumnName = "width"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.Int32")
            col.ColumnName = "height"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.Int32")
            col.ColumnName = "nowrap"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.String")
            col.ColumnName = "qbuff"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.String")
            col.ColumnName = "fsk"
            ds3.Columns.Add(col)
            col = New DataColumn()
            col.DataType = Type.GetType("System.String")
            col.ColumnName = "remark"
            ds3.Columns.Add(col)
        End With
        ' Tzs carries the company connection and user settings that the helper functions below
        ' read (F공통처리초기화읽기, DB호스팅, F거래처최근거래, F용지읽기).
        Dim Tzs As New Dr_Web
        Dim cmpConStr As String = ""
        Dim autoUserKey As String = ""
        Dim 사원 As String = ""
        Dim 패스워드 As String = ""
        Dim Msg As String = ""
        Dim enOrder As New WS_EOrder
        ' The user key resolves to a company connection string; 사원 and 패스워드 are read from here on
        ' as this user's credentials.
        cmpConStr = enOrder.UserKeyConStr(cUserKey, autoUserKey, 사원, 패스워드)
        ' A connection string starting with "Error", or a non-empty autoUserKey, stops the lookup
        ' and returns the empty QnA table.
        If util.drLEFT(cmpConStr, 5) = "Error" Or autoUserKey <> "" Then
            Return ds
        End If

        '공통 데이터 처리
        With Tzs
            ' The order matters: ConnStr must be set before the connection is built from it, and
            ' the connection must be open before the common initialisation reads through Tzs.
            .ConnStr = cmpConStr
            .xID = 사원
            .xPASSWORD = 패스워드
            .ini = New Dr_ini_Web
            .Conn = New OleDbConnection(.ConnStr)
            .ParamConn = .Conn
            .Conn.Open()
            ' Any non-empty message from the common initialisation aborts and returns the empty
            ' QnA table.
            Msg = .ini.F공통처리초기화읽기(Tzs)
            If Msg <> "" Then
                .Conn.Close()
                Return ds
            End If
            ' A failed staff lookup is ignored, so cfg영업고정코드 keeps whatever value Tzs already
            ' held.
            Try
                Dim 사원dt As DataTable = dt사원읽기(.Conn, 사원)
                If 사원dt.Rows.Count > 0 Then
                    Tzs.cfg영업고정코드 = 사원dt.Rows(0)("s_code")
                End If
            Catch ex As Exception

            End Try

        End With
        ' The question tables hwp_qna and hwp_qna_sub are read through the host connection,
        ' separate from the company connection held in Tzs.Conn.
        Dim Conn As New OleDbConnection(config.HostConnStr)

        '=========주문기본정보 읽기==============
        Dim 주문조회SQL As String = "select * from hwp_qna where autokey=" & autokey
        Try
            Conn.Open()
            Dim myAdapter As OleDbDataAdapter = New OleDbDataAdapter(주문조회SQL, Conn)
            myAdapter.Fill(ds)
            ' No matching question row means there is nothing to enrich, so the empty table is
            ' returned.
            If ds.Rows.Count = 0 Then
                Tzs.Conn.Close()
                Return ds
            End If
            주문조회SQL = "select * from hwp_qna_sub where fcust=? and autokey=? order by title,code"

            ' OleDb binds "?" markers by position, so the parameters must be added in the order
            ' fcust, then autokey; the names are not used for matching.
            myAdapter = New OleDbDataAdapter(주문조회SQL, Conn)
            myAdapter.SelectCommand.Parameters.AddWithValue("@fcust", ds.Rows(0)("fcust"))
            myAdapter.SelectCommand.Parameters.AddWithValue("@autokey", autokey)
            myAdapter.Fill(ds2)
        Catch ex As Exception
            ' Any query failure returns whatever ds already holds, and the Finally block still
            ' closes the host connection.
            Tzs.Conn.Close()
            Return ds
        Finally
            Conn.Close()
        End Try
        ' These controls are never shown; their Enabled and Text properties act as flags and a
        ' value holder that the later sections and the final command row read.
        Dim btn인쇄 As New Button
        Dim btn재인쇄 As New Button
        Dim TB인판 As New TextBox
        Dim 거래처dt As New DataTable
        Dim 용지dt As New DataTable
        Dim 랜dt As New DataTable

        Dim fcust As String = ""
        Dim 고객명 As String = ""
        Dim 핸드폰 As String = ""
        Dim 품목 As String
        Dim cbText As String = ""
        Dim r As DataRow
        Dim i, j, k As Integer
        Dim join_product As String
        Dim bget_k As Boolean
        Dim Fn As Integer
        Dim imgBytes As Byte()
        Dim nr As DataRow
        Dim 주문r As DataRow = ds.Rows(0)
        ' The trimmed code, name and phone from the order row key the customer, paper and reprint
        ' lookups further down.
        fcust = util.NullToStr(주문r("fcust")).Trim
        고객명 = util.NullToStr(주문r("Name")).Trim
        핸드폰 = util.NullToStr(주문r("Phone")).Trim

        ' The rtcd prefix decides whether the print flag is on, and that flag gates the
        ' paper-price section.
        If util.drLEFT(util.NullToStr(주문r("rtcd")), 9) = "auto 1 1 " Then
            btn인쇄.Enabled = True
        Else
            btn인쇄.Enabled = False
        End If
        If util.drLEFT(util.NullToStr(주문r("rtcd")), 8) = "auto 2 1" Then
            btn재인쇄.Enabled = True
        Else
            btn재인쇄.Enabled = False
        End If
        품목 = util.NullToStr(주문r("item"))
        cbText = ""
        ' Characters 1 to 4 of item are on/off flags; for example "1011" yields "앞표지,링,보드", and a
        ' leading 0 leaves the text starting with a comma.
        If util.SUBS(품목, 1, 1) = "1" Then
            cbText = cbText + "앞표지"
        End If
        If util.SUBS(품목, 2, 1) = "1" Then
            cbText = cbText + ",속지"
        End If
        If util.SUBS(품목, 3, 1) = "1" Then
            cbText = cbText + ",링"
        End If
        If util.SUBS(품목, 4, 1) = "1" Then
            cbText = cbText + ",보드"
        End If

        ' Character 5 picks exactly one coating label, and any other value, including a missing
        ' character, adds ",코팅없음".
        Dim mySwitchValue = util.SUBS(품목, 5, 1)
        Select Case mySwitchValue
            Case "1"
                cbText = cbText + ",유광코팅"
            Case "2"
                cbText = cbText + ",무광코팅"
            Case "3"
                cbText = cbText + ",유광PP"
            Case "4"
                cbText = cbText + ",무광PP"
            Case "5"
                cbText = cbText + ",스치롤"
            Case Else
                cbText = cbText + ",코팅없음"
        End Select


        ' Characters 6 and 7 give a 1-based index into config.aFWORK, raised to at least 1; for
        ' example "03" selects aFWORK(2).
        Dim idxAfWork As Integer = util.drVAL(util.SUBS(품목, 6, 2), True)
        If idxAfWork <= 1 Then
            idxAfWork = 1
        End If
        Dim 후가공 = config.aFWORK(idxAfWork - 1)

        '==============================
        거래처dt = dt거래처읽기(fcust, 고객명, 핸드폰)

        ' The customer section runs only when a customer row is found; it builds 제품정보 as
        ' multi-line text, and each ▣ section is added only when its trimmed content is non-blank.
        If 거래처dt.Rows.Count > 0 Then
            Dim 거래처r As DataRow = 거래처dt.Rows(0)
            Dim 원본자동키 As Integer = 거래처r("s_code")
            Dim 거래처등록구분 As String = 거래처r("regdate")
            Dim fcustinfo As String = util.NullToStr(거래처r("info"))
            Dim 제품정보 As String = ""
            Dim 등록용지 As String = ""
            Dim tmpStr As String = ""   '임시용 스트링 
            ' 원판설계 starts at 100000 and gains 100000 for each rule that matches: the publisher
            ' contains 지에스/GS, it contains 하얀/HY, or the special-industry code is not 1, 3 or 4. A
            ' GS publisher with code 2 therefore ends at 300000.
            Dim 원판설계 As Decimal = 100000
            Dim 보조출판사 As String
            Dim 오아이북 As Boolean
            Dim t특수 As String() '특수정보
            Dim trolls As ArrayList
            Dim 심화처리 As String

            보조출판사 = util.NullToStr(거래처r("rtcd"))

            제품정보 = "[" & 원본자동키 & "] " & 보조출판사 & " / " & util.NullToStr(거래처r("Name")) & " / " & util.NullToStr(거래처r("Phone"))
            ' 주소
            tmpStr = util.NullToStr(거래처r("addr1")) & vbCrLf & util.NullToStr(거래처r("addr2")) & vbCrLf & util.NullToStr(거래처r("zipcode"))
            If tmpStr.Trim <> "" Then
                제품정보 = 제품정보 + vbCrLf + "▣주소:" + tmpStr
            End If
            '특수(약품) 
            t특수 = F특수업종읽기(Conn, util.NullToStr(거래처r("sidx")), util.NullToStr(거래처r("sinfo")))
            제품정보 = 제품정보 + vbCrLf + "▣약품특수:" & util.drLEFT(t특수(0), 12) & t특수(1) & t특수(2)
            ' drAT returns a position greater than zero when the text is found; upper-casing the
            ' publisher lets "gs" and "hy" match as well.
            If util.drAT("지에스", 보조출판사, False) > 0 OrElse util.drAT("GS", 보조출판사.ToUpper, False) > 0 Then
                원판설계 = 원판설계 + 100000
            End If
            If util.drAT("하얀", 보조출판사, False) > 0 OrElse util.drAT("HY", 보조출판사.ToUpper, False) > 0 Then
                원판설계 = 원판설계 + 100000
            End If
            ' t특수(3)=3 제약  t특수(3)=4 우수의약품
            If t특수(3) = 1 OrElse t특수(3) = 3 OrElse t특수(3) = 4 Then
                오아이북 = False
            Else
                오아이북 = True
                원판설계 = 원판설계 + 100000
            End If

            ' Each line returned by DB호스팅 is appended to 제품정보 on its own line.
            trolls = DB호스팅(Tzs, Conn, util.NullToStr(거래처r("sinfo")))
            If trolls.Count > 0 Then
                For j = 0 To trolls.Count - 1
                    제품정보 = 제품정보 + vbCrLf & trolls(j)
                Next
            End If

            ' z용지
            tmpStr = util.NullToStr(거래처r("z용지")) & vbCrLf & util.NullToStr(거래처r("zmemo"))
            If tmpStr.Trim <> "" Then
                제품정보 = 제품정보 + vbCrLf + "▣z용지:" + tmpStr
            End If
            ' 광고(원판)
            tmpStr = util.NullToStr(거래처r("광고")) & vbCrLf & util.NullToStr(거래처r("광고입력"))
            If tmpStr.Trim <> "" Then
                제품정보 = 제품정보 + vbCrLf + "▣광고:" + tmpStr
            End If
            ' 차량이름
            tmpStr = util.NullToStr(거래처r("car")) & vbCrLf & util.NullToStr(거래처r("carmemo"))
            If tmpStr.Trim <> "" Then
                제품정보 = 제품정보 + vbCrLf + "▣차량명:" + tmpStr
            End If
            ' 인테리어 기준
            tmpStr = util.NullToStr(거래처r("인테리어"))
            If tmpStr.Trim <> "" Then
                제품정보 = 제품정보 + vbCrLf + "▣인테리어정보:" + tmpStr
            End If
            ' 유성별점
            tmpStr = util.NullToStr(거래처r("유성별점"))
            If tmpStr.Trim <> "" Then
                제품정보 = 제품정보 + vbCrLf + "▣유성별점:" + tmpStr
            End If
            ' 메모
            tmpStr = util.NullToStr(거래처r("memo"))
            If tmpStr.Trim <> "" Then
                제품정보 = 제품정보 + vbCrLf + "▣메모:" + tmpStr
            End If
            ' 비고
            tmpStr = util.NullToStr(거래처r("bigo"))
            If tmpStr.Trim <> "" Then
                제품정보 = 제품정보 + vbCrLf + "▣비고:" + tmpStr
            End If
            ' 특이사항
            tmpStr = util.NullToStr(거래처r("etc"))
            If tmpStr.Trim <> "" Then
                제품정보 = 제품정보 + vbCrLf + "▣특이사항:" + tmpStr
            End If
            제품정보 = 제품정보.Trim

            심화처리 = ""
            ' 심화처리 is cleared before this call and tested afterwards; only a non-blank value adds
            ' the ▣장정명 row.
            F거래처최근거래(Tzs, 원본자동키, 원판설계, Fn, 심화처리)

            ' 원판설계 and the 오아이북 flag worked out above feed the paper lookup, and its text ends up
            ' in cmtView of the summary row.
            F용지읽기(Tzs, Conn, 원본자동키, 거래처등록구분, fcustinfo, 사원, 오아이북, 원판설계, Fn, 등록용지)

            ' The customer summary row is tagged with test = "min" so it can be told apart from
            ' the question row at index 0.
            nr = ds.NewRow
            nr("test") = "min"
            nr("Msg") = "핸드폰[" & util.NullToStr(거래처r("phone"))
            nr("Name") = util.NullToStr(거래처r("Name")) & " " & 후가공
            nr("sinfo") = cbText
            nr("rtcd") = 핸드폰
            nr("rtname") = util.NullToStr(거래처r("tel"))
            nr("item_info") = 제품정보
            nr("cmtView") = 등록용지
            ds.Rows.Add(nr)
            ' ▣추가출판정보 장정명
            If 심화처리.Trim.Length > 0 Then
                nr = ds.NewRow
                nr("Msg") = "▣장정명"
                nr("test") = 심화처리
                ds.Rows.Add(nr)
            End If

            거래처r = Nothing
        End If

        If btn인쇄.Enabled Then
            Dim rmturn As DataRow
            용지dt = dt용지읽기(fcust, 고객명, 핸드폰)

            ' Only the first paper row is used; characters 1 to 8 and 9 to 10 of ymds are shown as
            ' separate parts.
            If 용지dt.Rows.Count > 0 Then
                rmturn = 용지dt.Rows(0)
                nr = ds.NewRow
                nr("Msg") = "원단가 " & util.NullToStr(rmturn("Name"))
                nr("rtcd") = "매장원단가 " & util.SUBS(util.NullToStr(rmturn("ymds")), 1, 8) & " / " & util.SUBS(util.NullToStr(rmturn("ymds")), 9, 2) & util.NullToStr(rmturn("tel")) & util.NullToStr(rmturn("mymemo"))
                ds.Rows.Add(nr)
                rmturn = Nothing
            End If
        End If

        ' i ends up holding the code of the first reprint row with an empty mymemo, and k holds
        ' the quantity from the first row that has one; k stays 2 when no row carries a memo.
        If btn재인쇄.Enabled Then
            i = 0
            랜dt = dt랜읽기(fcust, 고객명, 핸드폰)
            'k는 종이
            k = 2
            If 랜dt.Rows.Count > 0 Then
                r = 랜dt.Rows(0)
                nr = ds.NewRow
                nr("Msg") = "랜정보."
                nr("item_info") = ""
                ' All reprint rows are folded into one row by appending to its Name, rtcd, sinfo,
                ' item, item_info and cmtView columns.
                For 랜형식 = 0 To 랜dt.Rows.Count - 1
                    nr("Name") = nr("Name") & "▣" & util.NullToStr(랜dt.Rows(랜형식)("lancode")) & " "
                    nr("rtcd") = nr("rtcd") & "▣" & util.SUBS(util.NullToStr(랜dt.Rows(랜형식)("ymds")), 3, 8) & " "
                    Dim mymemo As String = util.NullToStr(랜dt.Rows(랜형식)("mymemo"))
                    If mymemo = "" Then
                        nr("sinfo") = nr("sinfo") & ",-"
                        If i = 0 Then
                            i = 랜dt.Rows(랜형식)("code")
                            join_product = CStr(랜dt.Rows(랜형식)("item"))
                        End If
                    Else
                        nr("item") = nr("item") & "♥"
                        ' After decoding, the memo is read by position: characters 1 to 6 are
                        ' year, month and day, 7 to 8 the quantity, and 9 to 20 the weight. For
                        ' example, "240315" followed by "05" gives a date built from 24, 03 and
                        ' 15, and the 05 passes through drVAL before "부" is appended.
                        mymemo = FEncry.F디코드(mymemo)
                        Dim ymds = util.YEAR4(util.SUBS(mymemo, 1, 2)) & "년" & util.SUBS(mymemo, 3, 2) & "월" & util.SUBS(mymemo, 5, 2)
                        Dim 수량 As String = util.SUBS(mymemo, 7, 2)
                        Dim 무게 As String = util.SUBS(mymemo, 9, 12)
                        If bget_k = False Then
                            bget_k = True
                            ' Option Strict Off lets the quantity text convert implicitly to the
                            ' integer k, which TB인판 then holds for the command row.
                            k = 수량
                            TB인판.Text = k
                        End If
                        nr("sinfo") = nr("sinfo") & util.drVAL(수량, True) & "부"
                        nr("item_info") = nr("item_info") & ymds
                        nr("cmtView") = nr("cmtView") & "▣" & util.NullToStr(랜dt.Rows(랜형식)("mymemo")) & " "
                    End If
                Next
                ' Without a reprint row that has an empty memo there is no code to reprint, so the
                ' reprint flag and the plate-count box are both turned off.
                If i = 0 Then
                    btn재인쇄.Enabled = False
                    TB인판.Enabled = False
                End If
                ds.Rows.Add(nr)
                r = Nothing
            End If
        End If
        주문r = Nothing

        ' ** 작업명단관련
        For Each r In ds2.Rows
            ' Work-list rows are copied by column position, so the first columns of ds2 must line
            ' up in order and type with those of ds.
            nr = ds.NewRow
            For j = 0 To ds2.Columns.Count - 1
                nr(j) = r(j)
            Next
            ds.Rows.Add(nr)
            r = Nothing

        Next
        ' ** 작업명단관련

        '최종 등록
        nr = ds.NewRow
        ' The closing command row carries the results for the client: the after-work index, the
        ' question row's test value, the reprint code i (0 when none), the plate count and the
        ' product taken from the reprint rows.
        nr("Table") = "command"
        nr("c") = idxAfWork
        nr("b") = ds.Rows(0)("test")
        nr("a") = i
        nr("d") = util.drVAL(TB인판.Text, True)
        nr("Name") = join_product
        If btn인쇄.Enabled Then
            nr("sinfo") = "on"
        End If
        If btn재인쇄.Enabled Then
            nr("item") = "on"
        End If
        ' A failed read of tui is ignored and leaves imgBytes as Nothing, so "hasimage" is set
        ' only when the question row actually holds a byte array.
        Try
            imgBytes = ds.Rows(0)("tui")

        Catch ex As Exception

        End Try

        If imgBytes Is Nothing Then
        Else
            nr("img") = "hasimage"
        End If
        ds.Rows.Add(nr)

        Dim drSetting As DataRow

        ' Every collected row, including the command row, is reduced to the fifteen tabSetting
        ' columns; each value goes through NullToStr, and the Int32 columns take the converted
        ' text.
        For Each ctrl As DataRow In ds.Rows
            drSetting = ds3.NewRow
            drSetting("menu_code") = util.NullToStr(ctrl("menu_code"))
            drSetting("menu_title") = util.NullToStr(ctrl("menu_title"))
            drSetting("active") = util.drVAL(util.NullToStr(ctrl("active")), True)
            drSetting("major") = util.drVAL(util.NullToStr(ctrl("major")), True)
            drSetting("minor") = util.drVAL(util.NullToStr(ctrl("minor")), True)
            drSetting("sort") = util.drVAL(util.NullToStr(ctrl("sort")), True)
            drSetting("comment") = util.NullToStr(ctrl("comment"))
            drSetting("open_event") = util.NullToStr(ctrl("open_event"))
            drSetting("popup") = util.drVAL(util.NullToStr(ctrl("popup")), True)
            drSetting("width") = util.drVAL(util.NullToStr(ctrl("width")), True)
            drSetting("height") = util.drVAL(util.NullToStr(ctrl("height")), True)
            drSetting("nowrap") = util.drVAL(util.NullToStr(ctrl("nowrap")), True)
            drSetting("qbuff") = util.NullToStr(ctrl("qbuff"))
            drSetting("fsk") = util.NullToStr(ctrl("fsk"))
            drSetting("remark") = util.NullToStr(ctrl("remark"))
            ds3.Rows.Add(drSetting)
        Next
        ' Only the reshaped tabSetting table is returned on this path; ds and its other columns
        ' are not part of the result.
        Tzs.Conn.Close()
        QnaSub = ds3
    End Function

End Module
