' Serves employee-card and item lookups to web-service callers. Each method turns a user key into
' a connection string through UserKeyConStr, opens an OleDb connection and returns a DataTable.
' CardSelect keeps its connection in a local Dr_Web and runs the query text carried in its key.
' ItemSearch fills the shared mDrWeb and then, in order, runs the initialisation check, LoadCfg
' and two ChkPass tests before searching items and adding head-office and store stock. The
' remaining methods forward their key straight to WS_Util1, or write a test error report.
Option Strict Off
Option Explicit On

Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports dzNet
Imports System.Data.OleDb
Imports System.Math


Partial Public Class WS_EOrder
    Inherits System.Web.Services.WebService

    ''' <summary>
    ''' The key is split on Chr(30). Element 0 is the user key and element 1 is SQL text that runs
    ''' as given on the client's connection, with no initialisation check or ChkPass before it.
    ''' </summary>
    <WebMethod()> _
    Public Function CardSelect(ByVal key As String) As DataTable
        '사원카드 가져오기
        Dim aKey = util.drSPLIT(key, Chr(30), 20, 1000) '토큰 -> 배열로 분리


        Dim UserKey As String = aKey(0) '사용자 key
        Dim SQL1 As String = aKey(1) '조회 SQL
        Dim NewConnStr As String = ""
        Dim WEBID As String = ""
        Dim ID As String = ""
        Dim PASSWORD As String = ""
        Dim ERRMSG As String = ""
        ' UserKeyConStr is called on a fresh WS_EOrder instance. The connection built below lives
        ' in the local Dr_Web asii rather than in mDrWeb.
        Dim btWS_EOrder As New WS_EOrder
        NewConnStr = btWS_EOrder.UserKeyConStr(UserKey, WEBID, ID, PASSWORD)

        Dim dt1 As New DataTable
        dt1.TableName = "사원"
        ' A connection string that begins with the error text yields an empty 사원 table with no
        ' columns.
        If util.drLEFT(NewConnStr, 5) = "오류메세지" Then
            Return dt1
        End If

        Dim asii As New Dr_Web
        asii.ConnStr = NewConnStr
        asii.xWEBID = WEBID
        asii.xID = ID
        asii.xPASSWORD = PASSWORD
        asii.ini = New Dr_ini_Web
        asii.Conn = New Data.OleDb.OleDbConnection(asii.ConnStr)
        asii.Conn.Open()

        Try
            Dim dtp As New OleDbDataAdapter(SQL1, asii.Conn)
            dtp.Fill(dt1)

            Dim i, j As Integer
            Dim obj As Object

            ' Nulls are replaced in place: String columns get an empty string and every other
            ' column type gets 0. For example, 2 rows by 3 columns means 6 cells are checked.
            For i = 0 To dt1.Rows.Count - 1
                For j = 0 To dt1.Columns.Count - 1
                    obj = dt1.Rows(i)(j)
                    If IsDBNull(obj) OrElse obj Is Nothing Then
                        If dt1.Columns(j).DataType.ToString = "System.String" Then
                            dt1.Rows(i)(j) = ""
                        Else
                            dt1.Rows(i)(j) = 0
                        End If

                    End If
                Next
            Next
            dt1.TableName = "사원"
        Catch ex As Exception
            ' A failure in the query or in the null pass returns dt1 as it stands, possibly partly
            ' filled. Finally still closes the connection.
            Return dt1
        Finally
            asii.Conn.Close()
        End Try

        Dim dt As New DataTable
        Dim column As DataColumn
        Dim row As DataRow
        Dim i2, j2 As Integer

        ' The result is copied cell by cell into a new table with the same column names and types,
        ' and that table is also named 사원.
        For j2 = 0 To dt1.Columns.Count - 1  '필드타입복사
            column = New DataColumn
            column.DataType = dt1.Columns(j2).DataType
            column.ColumnName = dt1.Columns(j2).ColumnName
            dt.Columns.Add(column)
        Next
        For i2 = 0 To dt1.Rows.Count - 1
            row = dt.NewRow

            For j2 = 0 To dt1.Columns.Count - 1
                row(j2) = dt1.Rows(i2)(j2)
            Next
            dt.Rows.Add(row)
        Next
        dt.TableName = "사원"
        Return dt
    End Function
    ''' <summary>
    ''' ItemSearchPriceBarcode, ItemSearchPrice, dtLogin150327 and dtLoginOrder all hand their key
    ''' unchanged to the WS_Util1 method of the same name and return its table.
    ''' </summary>
    <WebMethod()> _
    Public Function ItemSearchPriceBarcode(ByVal key As String) As DataTable
        Return WS_Util1.ItemSearchPriceBarcode(key)
    End Function
    <WebMethod()> _
    Public Function ItemSearchPrice(ByVal key As String) As DataTable
        Return WS_Util1.ItemSearchPrice(key)
    End Function
    <WebMethod()> _
    Public Function ItemSearch(ByVal cUserKey As String, ByVal cbBonJi_index As String, ByVal PARTCODE As String _
                                , ByVal SEEK_MAIN As String, ByVal SEEK_SUB As String) As DataTable

        Dim dt As New DataTable
        dt.TableName = "자료"
        ' dt1 is the table returned on every path. Its eleven columns are filled by position
        ' further down, so this order fixes what each index means.
        Dim dt1 As New DataTable
        dt1.TableName = "데이터"
        Dim column As DataColumn
        Dim row As DataRow

        column = New DataColumn
        column.DataType = System.Type.GetType("System.String")
        column.ColumnName = "코드"
        dt1.Columns.Add(column)

        column = New DataColumn
        column.DataType = System.Type.GetType("System.String")
        column.ColumnName = "품명"
        dt1.Columns.Add(column)

        column = New DataColumn
        column.DataType = System.Type.GetType("System.Decimal")
        column.ColumnName = "본사재고"
        dt1.Columns.Add(column)


        column = New DataColumn
        column.DataType = System.Type.GetType("System.Decimal")
        column.ColumnName = "본사창고재고"
        dt1.Columns.Add(column)

        column = New DataColumn
        column.DataType = System.Type.GetType("System.Decimal")
        column.ColumnName = "보관장소"
        dt1.Columns.Add(column)

        column = New DataColumn
        column.DataType = System.Type.GetType("System.Decimal")
        column.ColumnName = "매장재고"
        dt1.Columns.Add(column)

        column = New DataColumn
        column.DataType = System.Type.GetType("System.Decimal")
        column.ColumnName = "매장보관장소"
        dt1.Columns.Add(column)

        column = New DataColumn
        column.DataType = System.Type.GetType("System.Decimal")
        column.ColumnName = "온라인재고"
        dt1.Columns.Add(column)


        column = New DataColumn
        column.DataType = System.Type.GetType("System.Decimal")
        column.ColumnName = "매입단가"
        dt1.Columns.Add(column)
        column = New DataColumn
        column.DataType = System.Type.GetType("System.Decimal")
        column.ColumnName = "판매단가"
        dt1.Columns.Add(column)

        column = New DataColumn
        column.DataType = System.Type.GetType("System.Decimal")
        column.ColumnName = "할인가"
        dt1.Columns.Add(column)

        ' drVAL turns both text arguments into numbers. bonJi_index chooses which stock sources
        ' are read, and PARTCODE_index goes to the item search.
        Dim bonJi_index As Integer = CInt(util.drVAL(cbBonJi_index, True))   '본지 index
        Dim PARTCODE_index As Integer = CInt(util.drVAL(PARTCODE, True))  '코드 index

        Dim UserKey As String = cUserKey '사용자 key

        Dim NewConnStr As String = ""
        Dim WEBID As String = ""
        Dim ID As String = ""
        Dim PASSWORD As String = ""
        Dim ERRMSG As String = ""

        NewConnStr = UserKeyConStr(UserKey, WEBID, ID, PASSWORD)

        ' On a connection error the caller gets dt1 with its columns but no rows.
        If util.drLEFT(NewConnStr, 5) = "오류메세지" Then
            Return dt1
        End If

        mDrWeb.ConnStr = NewConnStr
        mDrWeb.xID = ID
        mDrWeb.xPASSWORD = PASSWORD
        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New Data.OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.Conn.Open()

        ' There is no Catch, so an exception reaches the caller after Finally has closed
        ' mDrWeb.Conn.
        Try
        ERRMSG = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        ' A failed initialisation and a failed rights check produce the same single row: an empty
        ' code, 사용권한오류 as the name, and 0 in all nine numeric columns.
        If ERRMSG <> "" Then

            row = dt1.NewRow
            row(0) = ""
            row(1) = "사용권한오류"
            row(2) = 0
            row(3) = 0
            row(4) = 0
            row(5) = 0
            row(6) = 0
            row(7) = 0
            row(8) = 0
            row(9) = 0
            row(10) = 0
            dt1.Rows.Add(row)

        Else
            mDrWeb.LoadCfg(False)


            ' Or is not short-circuited, so both ChkPass calls run. The search goes ahead only
            ' when both return True.
            If Not mDrWeb.ChkPass("상품정보", 1, "") Or _
                Not mDrWeb.ChkPass("상품정보확인", 2, "") Then

                row = dt1.NewRow
                row(0) = ""
                row(1) = "사용권한오류"
                row(2) = 0
                row(3) = 0
                row(4) = 0
                row(5) = 0
                row(6) = 0
                row(7) = 0
                row(8) = 0
                row(9) = 0
                row(10) = 0
                dt1.Rows.Add(row)
            Else
                Dim rdt As DataTable = ItemUT.F품목검색문자열(mDrWeb, mDrWeb.cfgFITEMCODE _
                                      , PARTCODE_index _
                                      , SEEK_MAIN.Trim() _
                                      , SEEK_SUB.Trim() _
                                      , "" _
                                      , 0 _
                                      , False _
                                      , 0)
                rdt.TableName = "품목"


                Dim index As Integer = -1  '매장인덱스
                Dim arr As New ArrayList ' ArrayList
                Dim idx As Integer


                Dim JangSo_I As String = ""

                ' Case 0 leaves arr empty, and 1 and 2 take every OUTARR2 entry. Any higher value
                ' picks one entry offset by 2, so a bonJi_index of 3 reads OUTARR2(1).
                Select Case bonJi_index
                    Case 0
                    Case 1, 2 '본사 및 매장전체
                        '매장재고
                        For idx = 0 To mDrWeb.OUTARR2.Length - 1
                            arr.Add(mDrWeb.OUTARR2(idx))
                        Next
                    Case Else

                        index = mDrWeb.OUTARR2(bonJi_index - 2)
                        arr.Add(index)
                End Select

                '본사재고 구하기
                Dim i As Integer

                ' 본사외장고재고 is zeroed on every row first. Rows with no head-office match, and every
                ' row when bonJi_index is neither 0 nor 2, therefore report 0.
                For i = 0 To rdt.Rows.Count - 1
                    Dim row1 As DataRow = rdt.Rows(i)
                    row1("본사외장고재고") = 0
                    row1 = Nothing
                Next

                ' Only indexes 0 and 2 include head-office stock. Each item's 부모UKS1 is looked up
                ' in dtA's default view, and a hit copies that entry's 본사외장고재고합계 into the item
                ' row.
                If bonJi_index = 0 Or bonJi_index = 2 Then

                    Dim dtA As New DataTable

                    Dim C As New C본사재고(mDrWeb, dtA, rdt, "본사외장고재고합계")
                    Dim UKS1 As Integer
                    For i = 0 To rdt.Rows.Count - 1
                        Dim rdtA = rdt.Rows(i)
                        UKS1 = dtA.DefaultView.Find(rdtA("부모UKS1"))
                        If UKS1 > -1 Then
                            rdtA("본사외장고재고") = dtA.DefaultView.Item(UKS1)("본사외장고재고합계")
                        End If
                        rdtA = Nothing
                    Next

                End If

                ' Store stock is read for every index of 1 or more, passing rdt and the store list
                ' arr built above.
                If bonJi_index >= 1 Then
                    Dim C As New C매장재고(mDrWeb, rdt, arr, False)


                End If

                ' Values go in by position, not by column name. Column 2 takes the size code, or,
                ' when cfgFWORK is 38, the colour code, a comma, the size code and a closing
                ' bracket. Column 3 takes 본사재고, 4 the outside-warehouse stock, 5 store stock, 6
                ' 창고2재고, 7 online stock, and 8 to 10 the three prices, each passed through
                ' NullToStr.
                For i = 0 To rdt.Rows.Count - 1
                    Dim rdt1 As DataRow = rdt.Rows(i)
                    row = dt1.NewRow
                    row(0) = util.NullToStr(rdt1("코드"))
                    row(1) = util.NullToStr(rdt1("품명"))
                    If mDrWeb.cfgFWORK = 38 Then
                        row(2) = util.NullToStr(rdt1("색구분코드")) & "," & util.NullToStr(rdt1("사이즈코드")) & ")"
                    Else
                        row(2) = util.NullToStr(rdt1("사이즈코드"))
                    End If
                    row(3) = util.NullToStr(rdt1("본사재고"))
                    row(4) = util.NullToStr(rdt1("본사외장고재고"))
                    row(5) = util.NullToStr(rdt1("매장재고"))
                    row(6) = util.NullToStr(rdt1("창고2재고"))
                    row(7) = util.NullToStr(rdt1("온라인재고"))
                    row(8) = util.NullToStr(rdt1("매입단가"))
                    row(9) = util.NullToStr(rdt1("판매단가"))
                    row(10) = util.NullToStr(rdt1("할인가"))
                    ' An item whose 명칭승인 is 99 reports 0 online stock, overriding the value set
                    ' above.
                    If util.NullToNum(rdt1("명칭승인")) = 99 Then row(7) = 0

                    dt1.Rows.Add(row)
                    rdt1 = Nothing
                Next


            End If

        End If
        Finally
            mDrWeb.Conn.Close()
        End Try
        Return dt1
    End Function

    <WebMethod()> _
    Public Function Error로그테스트(ByVal key As String) As String
        ' Writes an error report tagged with this class and method name. The key is not read, and
        ' the result is always an empty string.
        util.F에러리포트("WS_EOrder", "Error로그테스트", False)
        Return ""
    End Function

    <WebMethod()> _
    Public Function dtLogin150327(ByVal key As String) As DataTable
        Return WS_Util1.dtLogin150327(key)
    End Function

    <WebMethod()> _
    Public Function dtLoginOrder(ByVal key As String) As DataTable
        Return WS_Util1.dtLoginOrder(key)
    End Function
End Class
