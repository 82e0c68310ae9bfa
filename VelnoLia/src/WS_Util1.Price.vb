' Looks up items for a price search and returns them as a table whose columns are all strings. A
' Chr(20)-separated key supplies the login key, item code, quantities, search texts and flags. The
' login key resolves to a connection string, and the connection opened from it is closed in the
' Finally block on every return after it is opened. A failed common initialisation or a failed
' ChkPass comes back as one row with its message in F12. Otherwise the item search rows get stock
' figures, can be repriced by OrderPrice8, and are copied column by column into dtBAS.
Imports System.Data.OleDb


Partial Module WS_Util1


    Public Function ItemSearchPrice(ByVal key As String) As DataTable


        Dim S_V() As String


        ' Fields are read by position: 0 UserKey, 1 ITEMCODE, 2 ORDERQTY, 3 DIVQTY, 4 PROPERTY, 5
        ' TYPE, 6 SHOPNO, 7 and 8 the search texts, 9 SEARCHKIND, 10 NOPASS and 11 HOGI.
        S_V = drSPLIT(key, Chr(20), 20, 1000)
        Dim UserKey As String = S_V(0)
        Dim ITEMCODE As String = S_V(1)
        Dim ORDERQTY As Integer = drVAL(S_V(2), True)
        Dim DIVQTY As Integer = drVAL(S_V(3), True)
        Dim [PROPERTY] As String = S_V(4)
        Dim [TYPE] As Object = drVAL(S_V(5), True)
        Dim SHOPNO As Object = drVAL(S_V(6), True)
        Dim SEARCH1 As String = S_V(7)
        Dim SEARCH2 As String = S_V(8)
        Dim SEARCHKIND As Integer = drVAL(S_V(9), True)
        Dim NOPASS As Integer = drVAL(S_V(10), True)
        Dim HOGI As Integer = drVAL(S_V(11), True)

        Dim dt As New DataTable
        Dim DR As DataRow
        dt.TableName = "dt"
        Dim dtBAS As New DataTable
        ' dtBAS is the table every path returns, so numbers and messages are both stored in it as
        ' text.
        dtBAS.TableName = "bas"
        Dim dc As DataColumn

        Dim S2() As Decimal    '전체
        Dim dbPath As String = ""
        Dim DBNAME As String = ""
        Dim ID As String = ""
        Dim PASS As String = ""

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "FITEMCODE"            '품목코드

        dtBAS.Columns.Add(dc)         '2004.08.14 fri [추가]

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "ITEMNAME"    '품명
        dtBAS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "BUYCUST"
        dtBAS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "MAXAMT"    '매입가
        dtBAS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "MINAMT"    '매입VAT
        dtBAS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "AFEDE"    '면세여부
        dtBAS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "BASAMT"    '단가
        dtBAS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "F12"    '출고가 인상전
        dtBAS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "RAMT"    '단가 (매장출고가)
        dtBAS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "F13"    '출고가 인상 후
        dtBAS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "F14"    '출고가 인상 후
        dtBAS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "F15"    '출고가 인상 후
        dtBAS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "F16"    '시중가
        dtBAS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "F17"    '시중가
        dtBAS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "F19"    '시중가
        dtBAS.Columns.Add(dc)


        Dim ueo As New WS_EOrder


        Dim OUTDATE As String = ""

        dbPath = ueo.UserKeyConStr(UserKey, DBNAME, ID, PASS)

        ' On this path the table comes back with its columns but no rows, and no connection has
        ' been opened yet.
        If util.drLEFT(dbPath, 5) = "error" Then
            Return dtBAS
        End If


        Dim drWeb As New Dr_Web

        drWeb.ConnStr = dbPath
        drWeb.xID = ID
        drWeb.xPASSWORD = PASS

        ' NOPASS = 1 clears the password here and is also passed on as True to the item search and
        ' to OrderPrice8.
        If NOPASS = 1 Then drWeb.xPASSWORD = ""

        drWeb.ini = New Dr_ini_Web


        drWeb.Conn = New Data.OleDb.OleDbConnection(drWeb.ConnStr)
        drWeb.Conn.Open()
        ' Each Return inside this Try still runs the Finally block, so the connection opened above
        ' is closed on every exit.
        Try

        OUTDATE = drWeb.ini.F공통처리초기화읽기(drWeb)

        Dim ROW As DataRow
        ' A non-empty initialisation message goes to GTCO, which returns a single error row. An
        ' empty message jumps past it to gtend.
        If OUTDATE <> "" Then GoTo GTCO

        GoTo gtend


GTCO:
        ROW = dtBAS.NewRow

        ROW.Item("FITEMCODE") = ""
        ROW.Item("ITEMNAME") = ""
        ROW.Item("BUYCUST") = ""
        ROW.Item("MAXAMT") = ""
        ROW.Item("MINAMT") = ""
        ROW.Item("AFEDE") = ""
        ROW.Item("BASAMT") = ""
        ' F12 is the only field that carries the message, prefixed with "에러:". All other fields
        ' are empty.
        ROW.Item("F12") = "에러:" & OUTDATE
        ROW.Item("RAMT") = ""
        ROW.Item("F13") = ""
        ROW.Item("F14") = ""
        ROW.Item("F15") = ""
        ROW.Item("F16") = ""
        ROW.Item("F17") = ""
        ROW.Item("F19") = ""


        dtBAS.Rows.Add(ROW)

        Return dtBAS

gtend:


        drWeb.LoadCfg(False)
        ' Or does not short-circuit, so both ChkPass calls always run. If either returns False,
        ' one row is returned with the expiry text in F12.
        If drWeb.ChkPass("280", 1, "") = False Or drWeb.ChkPass("750", 2, "") = False Then

            ROW = dtBAS.NewRow

            ROW.Item("FITEMCODE") = ""
            ROW.Item("ITEMNAME") = ""
            ROW.Item("BUYCUST") = ""
            ROW.Item("MAXAMT") = ""
            ROW.Item("MINAMT") = ""
            ROW.Item("AFEDE") = ""
            ROW.Item("BASAMT") = ""
            ROW.Item("F12") = "인증 기간 만료"
            ROW.Item("RAMT") = ""
            ROW.Item("F13") = ""
            ROW.Item("F14") = ""
            ROW.Item("F15") = ""
            ROW.Item("F16") = ""
            ROW.Item("F17") = ""
            ROW.Item("F19") = ""


            dtBAS.Rows.Add(ROW)

            Return dtBAS

        End If


        Dim dts As DataTable = ItemUT.F품목검색문자열(drWeb, drWeb.cfgFITEMCODE, CInt(SHOPNO), SEARCH1.Trim(), SEARCH2.Trim(), [PROPERTY], SEARCHKIND, BooIF(NOPASS = 1, True, False), HOGI)
        dts.TableName = "ds"

        ' No search rows gives an empty table, not an error row.
        If dts.Rows.Count = 0 Then
            Return dtBAS
        End If

        Dim i As Integer
        Dim FSUMQTY As Integer

        Dim aryx As Integer = -1
        Dim arr As New ArrayList
        Dim m_shop As String = ""

        ' TYPE decides which OUTARR2 entries go into arr for the store-stock step. With 0 there
        ' are none, with 1 or 2 all of them are added, and with any larger value one entry at TYPE
        ' - 2 is added, so TYPE 5 adds OUTARR2(3).
        Select Case [TYPE]
            Case 0
            Case 1, 2
                For i = 0 To drWeb.OUTARR2.Length - 1

                    arr.Add(drWeb.OUTARR2(i))

                Next
            Case Else
                aryx = drWeb.OUTARR2([TYPE] - 2)
                arr.Add(aryx)

        End Select




        For i = 0 To dts.Rows.Count - 1
            DR = dts.Rows(i)
            ' F19 on every search row is reset to 0 before the stock steps run.
            DR.Item("F19") = 0


        Next

        If [TYPE] = 0 Or [TYPE] = 2 Then
            Dim dt본사재고 As New DataTable
            Dim c본사재고 As New C본사재고(drWeb, dt본사재고, dts, "FITEMCODE")
            For i = 0 To dts.Rows.Count - 1
                DR = dts.Rows(i)


                ' Find on the view returns a row index, or -1 when FITEMCODE is absent. FSUMQTY
                ' holds that index, not a quantity.
                FSUMQTY = dt본사재고.DefaultView.Find(DR.Item("FITEMCODE"))
                If FSUMQTY > -1 Then
                    DR.Item("본사재고") = dt본사재고.DefaultView(FSUMQTY).Item("QTY")
                End If
            Next

        End If

        ' TYPE 2 runs both the head-office step above and this store-stock step.
        If [TYPE] >= 1 Then
            Dim c매장재고 As New C매장재고(drWeb, dts, arr, False)
        End If


        Dim VAL() As Integer
        ' VAL is built in search-row order, and the output loop reads S2(i) with the same index i.
        ReDim VAL(dts.Rows.Count - 1)

        For i = 0 To dts.Rows.Count - 1
            VAL(i) = Convert.ToInt32(NullToNum(dts.Rows(i).Item("SIDAMT")))
        Next

        ' S2 is filled only by this call, and BASAMT reads it only under the same DIVQTY > 0
        ' condition.
        If DIVQTY > 0 Then
            OrderPrice8(drWeb, ITEMCODE, ORDERQTY, DIVQTY, VAL, S2, OUTDATE, BooIF(NOPASS = 1, True, False))
        End If


        For i = 0 To dts.Rows.Count - 1
            Dim DRT As DataRow
            DRT = dts.Rows(i)

            ROW = dtBAS.NewRow
            ROW.Item("FITEMCODE") = NullToStr(DRT.Item("FITEMCODE"))
            ROW.Item("ITEMNAME") = NullToStr(DRT.Item("FITEMNAME"))
            If drWeb.cfgFWORK = 38 Then
                ' With cfgFWORK 38, BUYCUST and FCUSTOMERNAME are joined and each is followed by a
                ' colon, so "A1" and "X" give "A1:X:".
                ROW.Item("BUYCUST") = NullToStr(DRT.Item("BUYCUST")) & ":" & NullToStr(DRT.Item("FCUSTOMERNAME")) & ":"
            Else
                ROW.Item("BUYCUST") = NullToStr(DRT.Item("BUYCUST"))
            End If

            ROW.Item("MAXAMT") = NullToStr(DRT.Item("MAXAMT"))
            ROW.Item("MINAMT") = NullToStr(DRT.Item("MINAMT"))
            ROW.Item("AFEDE") = NullToStr(DRT.Item("AFEDE"))

            If DIVQTY > 0 Then
                ' The repriced value is formatted with the xxPICPR setting. Without DIVQTY, the
                ' stored FPRICE text is copied unchanged.
                ROW.Item("BASAMT") = drWeb.TRA(S2(i), drWeb.xxPICPR, ".")
            Else
                ROW.Item("BASAMT") = NullToStr(DRT.Item("FPRICE"))
            End If

            ROW.Item("F12") = NullToStr(DRT.Item("F12"))
            ROW.Item("RAMT") = NullToStr(DRT.Item("listprice"))

            ROW.Item("F13") = NullToStr(DRT.Item("FLISTPRICE"))

            ROW.Item("F14") = NullToStr(DRT.Item("FSANGPUM"))
            ROW.Item("F15") = NullToStr(DRT.Item("F15"))
            ROW.Item("F16") = NullToStr(DRT.Item("F16"))
            ROW.Item("F17") = NullToStr(DRT.Item("F17"))
            ROW.Item("F19") = NullToStr(DRT.Item("F19"))

            ' FABC3 equal to 99 overrides the copied F19 with 0.
            If NullToNum(DRT.Item("FABC3")) = 99 Then ROW.Item("F19") = 0


            dtBAS.Rows.Add(ROW)
        Next

        Return dtBAS

        Finally
            drWeb.Conn.Close()
        End Try

    End Function



End Module
