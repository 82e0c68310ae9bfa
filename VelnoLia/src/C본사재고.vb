Public Class C본사재고
    ''' <summary>
    ''' Set only by the constructor that takes a Dr_Web; the shared F본사재고 overload that needs a
    ''' Dr_Web takes its own parameter instead.
    ''' </summary>
    Private oDr As Dr_Web
    ''' <summary>
    ''' Per-item stock rows read by F본사재고(itemcode), F본사현재고 and F월이하백업. Lookups go through
    ''' DefaultView.Find, so the view must already be sorted on the item code, which ADD본사검색컬럼 does,
    ''' before those calls.
    ''' </summary>
    Public dt본사재고 As New DataTable
    ''' <summary>
    ''' Set by the dt_pub constructor or by F월이하백업, which stores util.ENDDAY of the given date here
    ''' before loading.
    ''' </summary>
    Public ddate조건 As String = ""
    Public pis월별재고산출 As Boolean
    ''' <summary>
    ''' Filled by make품목조건 with an " AND itemcode IN (...)" clause over dt_pub's item codes. It is
    ''' left empty when C매장재고.is재고조건처리 rejects the row count.
    ''' </summary>
    Public itemcode조건 As String = ""
    ''' <summary>
    ''' What the " AND (" opening of the item clause becomes in the 매장재고 query (svFJEGO = 2).
    ''' </summary>
    Private Const cm_품목조건2 As String = " AND ("
    Private dt_Account As New DataTable

    ''' <summary>
    ''' Built only by the dt_pub constructor, so F본사재고(itemcode) needs an instance made that way;
    ''' with the other constructors this stays Nothing.
    ''' </summary>
    Private dv_pub As DataView
    Private dt_pub As DataTable
    Private msv_item As FarPoint.Win.Spread.SheetView
    Private af As fp유틸
    Private msCustomCode_월이하백업가능지점 As String
    Private msTemp As String

    Dim msBlkTable As New ArrayList
    Public Sub New()
        MyBase.New()

    End Sub
    Public Sub New(ByVal oDr As Dr_Web, ByVal dt본사재고 As DataTable)
        MyBase.New()
        Me.oDr = oDr
        Me.dt본사재고 = dt본사재고

    End Sub
    ''' <summary>
    ''' Web form: oDr supplies the open connection, dt본사재고 receives the head-office stock, dt품목
    ''' and itemcode필드 (its item-code column) limit the items through make품목조건; the stock is
    ''' computed at once with F본사현재고산출.
    ''' </summary>
    Public Sub New(ByVal oDr As Dr_Web, ByVal dt본사재고 As DataTable, ByVal dt품목 As DataTable, ByVal itemcode필드 As String)
        Me.New(oDr, dt본사재고)
        Me.dt_pub = dt품목
        Call make품목조건(dt품목, itemcode필드)
        F본사현재고산출(oDr.Conn)
    End Sub
    ''' <summary>
    ''' Desktop form of the one above: the caller's open connection in place of oDr.Conn (ITEMGT3,
    ''' SOYO, Tio수발주).
    ''' </summary>
    Public Sub New(ByVal conn As OleDb.OleDbConnection, ByVal dt본사재고 As DataTable, ByVal dt품목 As DataTable, ByVal itemcode필드 As String)
        Me.New(dt본사재고)
        Me.dt_pub = dt품목
        Call make품목조건(dt품목, itemcode필드)
        F본사현재고산출(conn)
    End Sub
    ''' <summary>
    ''' The sorted view and dt_pub are stored before make품목조건 runs, because that method reads
    ''' dt_pub's rows.
    ''' </summary>
    Public Sub New(ByVal dt_pub As DataTable, ByVal lstItem As FarPoint.Win.Spread.SheetView _
                    , ByVal f As fp유틸, Optional ByVal ddate조건 As String = "")
        MyBase.New()


        dv_pub = New DataView(dt_pub)
        ' CurrentRows leaves out rows marked deleted and shows modified rows with their current
        ' values, so Find never returns a deleted item.
        dv_pub.RowStateFilter = DataViewRowState.CurrentRows
        ' This sort is what lets dv_pub.Find(itemcode) match on the item code. If an item has
        ' several rows, Find returns one of them.
        dv_pub.Sort = "itemcode"
        Me.dt_pub = dt_pub

        msv_item = lstItem
        af = f
        Me.ddate조건 = ddate조건

        Call make품목조건()

    End Sub
    Public Sub New(ByVal dt본사재고 As DataTable)
        MyBase.New()
        Me.dt본사재고 = dt본사재고

    End Sub
    ''' <summary>
    ''' Brings stock up to the end of d날짜's month and writes it to c실제테이블. The date condition is set
    ''' first because the two loading calls read it. After that, every dt본사재고 row whose 월이하재고
    ''' differs from 재고 gets one UPDATE keyed by 품목코드.
    ''' </summary>
    Public Sub F월이하백업(ByVal d날짜 As Date, ByVal c실제테이블 As String)
        '마감 전 월 테이블로 백업
        If 1 = 2 Then
            Return
        End If



        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        conn.Open()
        Try

        ' This must be assigned before the two calls below, since both build their queries from
        ' ddate조건.
        ddate조건 = util.ENDDAY(util.DTOC(d날짜, False, 0))

        Call 본사재고조건처리(conn)
        Call new재고전표처리(conn)

        Dim ocmd As OleDb.OleDbCommand = conn.CreateCommand

        Dim i품목코드 As Integer
        Dim dea As Decimal

        For i As Integer = 0 To (dt본사재고.Rows.Count - 1)
            With dt본사재고.Rows(i)
                i품목코드 = .Item("품목코드")
                ' NullToNum turns a null 월이하재고 into 0. For example, a row with 월이하재고 null and 재고 5
                ' is written back as 재고=0.
                dea = util.NullToNum(.Item("월이하재고"))
                ' Rows whose values already match are skipped, so only changed items cost a
                ' statement.
                If dea <> .Item("재고") Then
                    ' c실제테이블 goes straight into the statement text, so it must name a table that
                    ' has 재고 and 품목코드 columns.
                    ocmd.CommandText = "UPDATE " & c실제테이블 & " SET 재고=" & dea & " WHERE 품목코드=" & i품목코드
                    ocmd.ExecuteNonQuery()
                End If

            End With
        Next
        ocmd.Dispose()
        Finally
            conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Copies each row's 품목코드 into a new string column 검색컬럼 and sorts DefaultView on it, so later
    ''' Find calls on the view search by item code. Calling this twice on the same table throws,
    ''' because Columns.Add rejects a duplicate column name.
    ''' </summary>
    Public Shared Sub ADD본사검색컬럼(ByVal dt본사재고 As DataTable)
        dt본사재고.Columns.Add(New DataColumn("검색컬럼", System.Type.GetType("System.String")))
        For i As Integer = 0 To dt본사재고.Rows.Count - 1
            With dt본사재고.Rows(i)
                .Item("검색컬럼") = .Item("품목코드")
            End With
        Next
        dt본사재고.DefaultView.Sort = "검색컬럼"

    End Sub
    Private Sub make품목조건()
        If 1 = 2 Then
            Return
        End If


        ' An empty dt_pub leaves itemcode조건 unchanged and skips both loading steps.
        If dt_pub.Rows.Count = 0 Then Return

        ' When is재고조건처리 returns False for this row count, no item filter is built and the loads
        ' cover every item.
        If C매장재고.is재고조건처리(dt_pub.Rows.Count) = False Then

            itemcode조건 = ""
        Else

            ' Example: itemcodes 3 and 7 first build " AND itemcode IN (3,7,". Then drLEFT with
            ' Length-1 drops the trailing comma before ")" is added, giving " AND itemcode IN
            ' (3,7)".
            itemcode조건 = " AND itemcode IN ("
            For i As Integer = 0 To dt_pub.Rows.Count - 1
                itemcode조건 += dt_pub.Rows(i).Item("itemcode") & ","
            Next
            itemcode조건 = util.drLEFT(itemcode조건, itemcode조건.Length - 1) & ")"
        End If
        ' The connection is opened here only for the two loading steps. They run in a fixed order,
        ' base stock conditions first and voucher totals second, and the connection is closed
        ' after both.
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        conn.Open()
        Try


        Call 본사재고조건처리(conn)
        Call new재고전표처리(conn)

        Finally
            conn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Runs the same two loading steps on a connection the caller owns. It leaves that connection
    ''' open and returns no value of its own.
    ''' </summary>
    Public Function F본사현재고산출(conn As OleDb.OleDbConnection)

        Call 본사재고조건처리(conn)
        Call new재고전표처리(conn)
    End Function
    ''' <summary>
    ''' Returns three values for one item. Slot 0 holds 반품재고 and slot 2 holds 생산재고, both from this
    ''' year's 매장재고 row. Slot 1 holds the voucher stock: the config.Company column's opening value
    ''' plus each voucher's MJEGO, or the voucher movement alone when is발생재고only is True.
    ''' </summary>
    Public Shared Function F본사재고(ByVal oDr As Dr_Web, ByVal is발생재고only As Boolean _
        , ByVal p품목코드 As Integer, Optional ByVal p대분류코드 As Integer = -1) As Decimal()
        Dim ret(2) As Decimal
        ret(0) = 0
        ret(1) = 0
        ret(2) = 0
        ' When svFJEGO is 2, only slot 1 is filled, from the item's MJEGO2 field, and no stock or
        ' voucher tables are read.
        If oDr.svFJEGO = 2 Then
            ret(1) = ItemUT.ItemReadFast(oDr.ParamConn, "MJEGO2", p품목코드, False, False)
            Return ret
        End If

        '대분류코드 아이템에서 구하기 -재고 빠른처리
        If p대분류코드 = -1 Then
            ' A p대분류코드 of -1 means the caller did not supply it, so it is read from the item
            ' record.
            p대분류코드 = ItemUT.ItemReadFast(oDr.ParamConn, "daecode", p품목코드, False, False)
        End If
        '무제한 삭제
        If p대분류코드 = 99 Then
            ' Items in category 99 always return three zeros.
            Return ret
        End If

        Dim od_year_end As DataTable

        Dim cmd_year_end As String = "SELECT  *  " & "FROM 매장재고" & util.cYY(Today.Year) & " WHERE 품목코드=" & p품목코드
        Dim da_year_end As New OleDb.OleDbDataAdapter(cmd_year_end, oDr.ParamConn)
        od_year_end = New DataTable
        da_year_end.Fill(od_year_end)

        Dim y전표누적 As Decimal, Omji As Decimal

        Dim dr_year_end As DataRow


        ' With no opening row, Omji stays 0 and slots 0 and 2 stay 0, so only voucher movement
        ' counts.
        If od_year_end.Rows.Count > 0 Then
            dr_year_end = od_year_end.Rows(0)
            Omji = util.NullToNum(dr_year_end.Item(config.Company))
            ret(0) = util.NullToNum(dr_year_end.Item("반품재고"))
            ret(1) = 0
            ret(2) = util.NullToNum(dr_year_end.Item("생산재고"))
            dr_year_end = Nothing
        End If
        '전표 발생재고 
        Dim od_year As New DataTable
        Dim cmd_year As String = "SELECT c전표코드,품목코드,ea,지점출고,출고금지,업체코드 FROM 전표" & util.cYY(Today.Year) & " WHERE 품목코드=" & p품목코드
        Dim da_year As New OleDb.OleDbDataAdapter(cmd_year, oDr.ParamConn)
        da_year.Fill(od_year)
        If is발생재고only = True Then
            y전표누적 = 0
        Else
            y전표누적 = Omji
        End If
        Dim MJEGO, MJEGOJ, MJEGOJ2 As Decimal
        For i As Integer = 0 To (od_year.Rows.Count - 1)
            With od_year.Rows(i)

                ' This calls Dr_Web's F재고가감 through oDr, not the shared F재고가감 defined in this
                ' class, and the kind passed is the voucher's c전표코드.
                oDr.F재고가감(.Item("c전표코드"), .Item("ea"), MJEGO, MJEGOJ, MJEGOJ2)

                y전표누적 += MJEGO
            End With
        Next
        ret(1) = y전표누적

        Return ret
    End Function

    ''' <summary>
    ''' Gives the same three-slot result as the Dr_Web overload, with three differences. It opens
    ''' and closes its own connection. Its yearly table names come from config.x가상시계 instead of
    ''' Today. It can also fold in branch-purchase movement (MJEGOJ).
    ''' </summary>
    Public Shared Function F본사재고(ByVal is발생재고only As Boolean _
        , ByVal p품목코드 As Integer, Optional ByVal p대분류코드 As Integer = -1, Optional ByVal is지점매입포함 As Boolean = False) As Decimal()
        Dim ret(2) As Decimal
        ret(0) = 0
        ret(1) = 0
        ret(2) = 0
        ' This is the same svFJEGO shortcut, read through ItemRead without a connection.
        If config.svFJEGO = 2 Then
            ret(1) = ItemUT.ItemRead("MJEGO2", p품목코드, False, False)
            Return ret
        End If

        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        conn.Open()
        Try
        '대분류코드 아이템에서 구하기 -재고 빠른처리
        If p대분류코드 = -1 Then
            p대분류코드 = ItemUT.ItemReadFast(conn, "daecode", p품목코드, False, False)
        End If
        '무제한 삭제
        If p대분류코드 = 99 Then
            ' The connection is closed on this early exit as well as at the end.
            conn.Close()
            Return ret
        End If

        Dim od_year_end As DataTable

        Dim cmd_year_end As String = "SELECT  *  " & "FROM 매장재고" & util.cYY(config.x가상시계.Year) & " WHERE 품목코드=" & p품목코드
        Dim da_year_end As New OleDb.OleDbDataAdapter(cmd_year_end, conn)
        od_year_end = New DataTable
        da_year_end.Fill(od_year_end)

        Dim y전표누적 As Decimal, Omji As Decimal

        Dim dr_year_end As DataRow

        If od_year_end.Rows.Count > 0 Then
            dr_year_end = od_year_end.Rows(0)
            Omji = util.NullToNum(dr_year_end.Item(config.Company))
            ret(0) = util.NullToNum(dr_year_end.Item("반품재고"))
            ret(1) = 0
            ret(2) = util.NullToNum(dr_year_end.Item("생산재고"))
            dr_year_end = Nothing
        End If
        ' With is지점매입포함 set, the config.Company column is read again from the same 매장재고 table, and
        ' each returned value is added to both Omji and slot 0.
        If is지점매입포함 Then
            Dim da_year_end_jijum As OleDb.OleDbDataAdapter
            Dim dt_year_end_jijum As DataTable
            da_year_end_jijum = New OleDb.OleDbDataAdapter("SELECT [" & config.Company & "] FROM 매장재고" &
                                    util.cYY(config.x가상시계.Year) & " WHERE 품목코드=" & p품목코드, conn)
            dt_year_end_jijum = New DataTable
            da_year_end_jijum.Fill(dt_year_end_jijum)

            For i As Integer = 0 To dt_year_end_jijum.Rows.Count - 1
                With dt_year_end_jijum.Rows(i)
                    Omji += util.NullToNum(.Item(config.Company))
                    ret(0) += util.NullToNum(.Item(config.Company))
                End With
            Next
        End If

        '전표 발생재고 
        Dim dt_year As New DataTable

        Dim cmd_year As String = "SELECT c전표코드,품목코드,ea,지점출고,출고금지,업체코드 FROM 전표" & util.cYY(config.x가상시계.Year) & " WHERE 품목코드=" & p품목코드
        Dim da_year As New OleDb.OleDbDataAdapter(cmd_year, conn)
        da_year.Fill(dt_year)

        ' When is발생재고only is True, the opening balance Omji is left out and only this year's
        ' vouchers count.
        If is발생재고only = True Then
            y전표누적 = 0
        Else
            y전표누적 = Omji
        End If
        Dim MJEGO, MJEGOJ, MJEGOJ2 As Decimal
        For i As Integer = 0 To (dt_year.Rows.Count - 1)
            With dt_year.Rows(i)
                ' The three deltas are cleared for each voucher so one row's values never carry
                ' into the next.
                MJEGO = 0
                MJEGOJ = 0
                MJEGOJ2 = 0
                F재고가감(.Item("c전표코드"), .Item("ea"), MJEGO, MJEGOJ, MJEGOJ2)

                y전표누적 += MJEGO
                ' Example: with Omji 10, a kind 17 voucher of ea 2 gives MJEGO -2 and MJEGOJ 2, so
                ' the total is 8 without branch purchases and 10 with them. A kind 1 voucher of ea
                ' 3 subtracts 3 either way.
                If is지점매입포함 Then y전표누적 += MJEGOJ
            End With
        Next
        ret(1) = y전표누적

        Finally
            conn.Close()
        End Try

        Return ret
    End Function
    ''' <summary>
    ''' Reads one item's three stock values from already loaded tables without touching the
    ''' database. It returns zeros when the item is category 99 in dt_pub or is missing from dt본사재고.
    ''' </summary>
    Public Function F본사재고(ByVal itemcode As Integer) As Decimal()
        If 1 = 2 Then
            Return Nothing
        End If

        Dim ret(2) As Decimal
        ret(0) = 0
        ret(1) = 0
        ret(2) = 0


        Dim index_item As Integer, rowv As DataRowView

        ' DefaultView must already be sorted, as ADD본사검색컬럼 leaves it; DataView.Find throws when no
        ' sort is set.
        index_item = Me.dt본사재고.DefaultView.Find(itemcode)
        Dim index2 As Integer = Me.dv_pub.Find(itemcode)
        ' The category check comes before the stock lookup, so a category-99 item reports zeros
        ' even when it has stock rows.
        If index2 > -1 Then
            rowv = Me.dv_pub.Item(index2)

            If util.NullToNum(rowv.Item("대분류코드")) = 99 Then
                Return ret

            End If
            rowv = Nothing
        End If

        If index_item > -1 Then


            With Me.dt본사재고.DefaultView.Item(index_item)
                ret(0) = util.NullToNum(.Item("반품재고"))
                ret(1) = util.NullToNum(.Item("전표재고"))
                ret(2) = util.NullToNum(.Item("생산재고"))
            End With
        End If

        Return ret
    End Function
    ''' <summary>
    ''' Returns the 재고 column for the item, or 0 when Find reports no match, because ret starts at
    ''' its default value.
    ''' </summary>
    Public Function F본사현재고(ByVal itemcode As Integer) As Decimal
        Dim ret As Decimal
        With Me.dt본사재고.DefaultView
            Dim index As Integer = .Find(itemcode)
            If index > -1 Then
                ret = util.NullToNum(.Item(index).Item("재고"))
            End If
            Return ret
        End With

    End Function
    Public Sub make품목조건(ByVal dt As DataTable, Optional ByVal itemcode필드 As String = "itemcode")

    End Sub


    Private Sub 본사재고조건처리(ByVal conn As OleDb.OleDbConnection)
        If 1 = 2 Then

            Dim da_item As OleDb.OleDbDataAdapter

            Dim c월 As String = util.drLEFT(util.DTOC(config.x가상시계, False, 0), 2)
            Dim cmd301 As String
            Dim c품목조건 As String
            '날짜별 조회
            If Me.ddate조건 <> "" Then
                c월 = util.drLEFT(Me.ddate조건, 2)
                Dim bExist As Boolean = (util.StrASCAN(config.x전체테이블, "SUBTOTAL" & c월) > -1)

                If Not bExist Then
                    c월 = util.drLEFT(util.DTOC(config.x가상시계, False, 0), 2)
                    Me.ddate조건 = ""
                End If
            End If
            c품목조건 = Me.itemcode조건
            If Me.itemcode조건 <> "" Then c품목조건 = " AND " & Me.itemcode조건

            If config.svFJEGO = 2 Then
                cmd301 = "SELECT *,ifnull(goodsro,0) as 반품재고,ifnull(MJEGO2,0) as 전표재고,ifnull([" & config.Company & "],0) as 생산재고 " &
                                   "FROM 매장재고 WHERE 현재고<>0 " & util.STRT(c품목조건, " AND (", cm_품목조건2)
                da_item = New OleDb.OleDbDataAdapter(cmd301, conn)

                da_item.Fill(Me.dt본사재고)
                Me.dt본사재고.DefaultView.Sort = "itemcode"
                Exit Sub
            End If
            Dim cmd302 As String
            cmd302 = "SELECT *,ifnull(goodsro,0) as 반품재고,ifnull(MJEGO2,0) as 전표재고,ifnull([" & config.Company & "],0) as 생산재고 " & " FROM SUBTOTAL" & c월 & c품목조건

            da_item = New OleDb.OleDbDataAdapter(cmd302, conn)

            da_item.Fill(dt본사재고)
            ADD본사검색컬럼(dt본사재고)

        End If

    End Sub
    '본사 
    Public Sub new재고전표처리(conn As OleDb.OleDbConnection)
        If 1 = 2 Then
            If config.svFJEGO = 2 Then Return


            Dim da전표 As OleDb.OleDbDataAdapter, c월2바이트 As String, c테이블 As String
            c월2바이트 = util.drLEFT(util.DTOC(config.x가상시계, False, 0), 2)

            If Me.ddate조건 <> "" Then c월2바이트 = util.drLEFT(Me.ddate조건, 2)

            Dim commandSUBTOTAL As String
            If pis월별재고산출 Then
                '월별재고 수량
                For i월 As Integer = 1 To 12
                    Me.dt본사재고.Columns.Add(New DataColumn("월별재고" & util.STRZERO(i월, 2)))


                    For i As Integer = 0 To (Me.dt본사재고.Rows.Count - 1)
                        Me.dt본사재고.Rows(i).Item("월별재고" & util.STRZERO(i월, 2)) = 0
                    Next

                Next

                commandSUBTOTAL = "SELECT FORMAT(도착일자, 'YYYY/MM') as c마감월별,품목코드,sum(ea) as 재고 from  전표" & c월2바이트 & " WHERE 품목코드<>''"
            Else
                commandSUBTOTAL = "SELECT 품목코드,sum(ea) as 재고 from  전표" & c월2바이트 & " WHERE 품목코드<>''"
            End If

            If Me.itemcode조건 <> "" Then commandSUBTOTAL &= " AND itemcode " & Me.itemcode조건


            Dim n년도 As Integer = config.x가상시계.Year


            If Me.ddate조건 <> "" Then
                commandSUBTOTAL += " AND ddate<'" & Me.ddate조건 & "'"
                n년도 = util.drVAL(util.YEAR4(util.drLEFT(Me.ddate조건, 2)), True)
            End If

            '20150127 전년도 합 
            c테이블 = "전표" & util.cYY(config.x가상시계.AddYears(1).Year)

            Dim b내년도데이타존재 As Boolean = (util.StrASCAN(config.x전체테이블, c테이블) > -1)
            '2015/02/15 월별재고 계산시 내년도 데이타 포함 안함 
            If pis월별재고산출 = False Then

                If b내년도데이타존재 Then
                    '전년도 DB
                    '전전년도 DB 
                    If util.CTOD(c월2바이트 & "/01").Year < config.x가상시계.AddYears(1).Year Then
                        commandSUBTOTAL = util.STRT(commandSUBTOTAL, " c전표코드<'" & c월2바이트, "")
                        commandSUBTOTAL = util.UNION_ALL_전표(n년도, config.x가상시계.AddYears(1).Year, commandSUBTOTAL, 1)
                    End If
                End If
            End If

            da전표 = New OleDb.OleDbDataAdapter(commandSUBTOTAL, conn)
            '합산재고
            dt_Account = New DataTable
            da전표.Fill(dt_Account)

            Dim n재고 As Decimal, n품목코드 As Integer, n매장코드 As Integer, i매장코드 As Integer, n월 As Integer, c월 As String = ""

            For i As Integer = 0 To dt_Account.Rows.Count - 1
                With dt_Account.Rows(i)
                    If pis월별재고산출 Then
                        c월 = util.SUBS(.Item("c마감월별"), 4, 2)
                    End If

                    n품목코드 = .Item("품목코드")

                    n매장코드 = .Item("품목코드")
                    n재고 = .Item("재고")
                    F본사재고가산(n매장코드, n품목코드, n재고, i매장코드, n월, c월)
                End With
            Next
        End If
    End Sub

    ''' <summary>
    ''' Turns one voucher kind and quantity into three deltas: MJEGO (head-office stock), MJEGOJ and
    ''' MJEGOJ2. All three are cleared first, so any kind not listed contributes nothing.
    ''' </summary>
    Public Shared Sub F재고가감(ByVal kind As Integer, ByVal ea As Decimal, ByRef MJEGO As Decimal, ByRef MJEGOJ As Decimal, ByRef MJEGOJ2 As Decimal)


        If 1 = 2 Then Return
        MJEGO = 0
        MJEGOJ = 0
        MJEGOJ2 = 0


        'in,out
        If kind = 1 Or kind = 3 Then
            ' With svBANIB 1, a negative quantity on kinds 1 or 3 leaves all deltas at zero. For
            ' example, kind 1 with ea -2 gives 0 instead of MJEGO 2.
            If ea < 0 AndAlso config.svBANIB = 1 Then Return
            ' Kinds 1 and 3 subtract the quantity from head-office stock, so ea 3 gives MJEGO -3;
            ' kind 99 does the same.
            MJEGO = -ea
            'back
        ElseIf kind = 99 Then
            MJEGO = -ea
            '계약재고는 본사현재고 안빠짐 2016/05/06
            'in_back
        ElseIf kind = 2 Or kind = 4 Or kind = 10 Or kind = 15 Or kind = 16 Then
            MJEGO = ea
            '계약재고 패턴
        ElseIf kind = 17 Then
            MJEGO = -ea
            MJEGOJ = ea
            '계약반품재고 패턴
        ElseIf kind = 18 Then
            MJEGO = ea
            MJEGOJ = -ea
            '본사이동재고
        ElseIf kind = 20 Then
            MJEGOJ2 = ea
            '본사재고 감소하는 케이스 
            '계약입고 결과 삭제
            '계약반품 결과삭제
        ElseIf kind = 19 Or kind = 22 Or kind = 98 Then
            MJEGOJ = -ea
            '지점매입 지점매입반품 지점재고예약 
        ElseIf kind = 23 Or kind = 27 Then
            '지점매입 지점매입반품 지점재고예약 
            MJEGOJ = ea
            '계약입고 결과삭제

        ElseIf kind = 26 Then '계약반품입고
            MJEGOJ = -ea
            MJEGOJ2 = ea

        End If

    End Sub
    Private Sub F본사재고가산(ByVal p품목코드 As Integer, ByVal kind As Integer, ByVal ea As Decimal _
                            , ByVal p매장코드 As Integer, ByVal p월 As Integer, ByVal c월 As String)
        If 1 = 2 Then
            If p품목코드 = 0 Then Return
            Dim MJEGO, MJEGOJ, MJEGOJ2 As Decimal, index As Integer
            MJEGO = 0
            MJEGOJ = 0
            MJEGOJ2 = 0
            F재고가감(kind, ea, MJEGO, MJEGOJ, MJEGOJ2)

            index = Me.dt본사재고.DefaultView.Find(p품목코드)
            If index = -1 Then
                Dim new_row As DataRow

                new_row = dt본사재고.NewRow
                new_row.Item("itemcode") = p품목코드
                new_row.Item("검색컬럼") = 0
                new_row.Item("전표재고") = MJEGO
                Me.dt본사재고.Rows.Add(new_row)
                If pis월별재고산출 Then
                    '월별재고 수량
                    For i월 As Integer = 1 To 12
                        If util.STRZERO(i월, 2) = c월 Then
                            new_row.Item("월별재고" & c월) = MJEGO
                        Else
                            new_row.Item("월별재고" & util.STRZERO(i월, 2)) = 0
                        End If
                    Next

                End If

            Else
                Me.dt본사재고.DefaultView.Item(index).Item("전표재고") = util.NullToNum(Me.dt본사재고.DefaultView.Item(index).Item("전표재고")) + MJEGO

                If pis월별재고산출 Then
                    '월별재고 수량
                    Me.dt본사재고.DefaultView.Item(index).Item("월별재고" & c월) += MJEGO

                End If

            End If

        End If

    End Sub
End Class
