Option Strict Off
Option Explicit On
Imports System.Web.Mail
Imports System.Web.Services
Imports System.Runtime.CompilerServices
Imports System.Web.HttpUtility
Imports System.Security.Cryptography
Imports cdrnet
Imports System.Data.OleDb
Imports System.Web
Partial Module WS_Util1

    ''' <summary> 
    ''' ItemSearchPriceBarcode
    ''' </summary>
    Public Function ItemSearchPriceBarcode(ByVal key As String) As DataTable
        ' Turns a barcode sent in a CRLF-separated key into a DataTable of product rows, with
        ' every column typed as a string. The login key gives a connection string, which opens the
        ' database and loads the shared configuration. When the price-type setting is 1, a barcode
        ' pattern can pick the lookup barcode, an extra price and a single matching row; otherwise
        ' a plain barcode search returns every match. Prices come from OrderPrice8 when a column
        ' number is given, or else from the product row's own price.
        Dim arr = drSPLIT(key, Chr(13) & Chr(10), 20, 1000)
        Dim logkey = CStr(arr(0)) '로그인키 
        Dim ACCODE = CStr(arr(1)) '코드 
        ' Fields are read by position: 0 login key, 1 account code, 2 account type, 3 column
        ' number, 4 barcode, 5 search flag. A key with fewer than six parts fails on these
        ' indexes.
        Dim endprice As Integer = CInt(drVAL(CStr(arr(2)), True)) '계정구분 
        Dim column As Integer = CInt(drVAL(CStr(arr(3)), True)) '공급처 
        Dim ItemName = CStr(arr(4))     '바코드 
        Dim gubunx As Integer = CInt(drVAL(CStr(arr(5)), True)) '구분
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim sUserConnStr, topic As String
        Dim ij As Integer
        Dim column_LOG, column_ID, column_PW As String
        Dim DR_WEB As Dr_Web
        Dim NewPrice() As Decimal = Nothing
        Dim dc As DataColumn
        Dim dtLASTok As DataTable
        Dim item_code() As Integer

        dt.TableName = DrTable.Table      'M바코드 테이블
        dt = New DataTable
        dt.TableName = mTABLENAME_BASE      '상품마스타
        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "ROWID"
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = mCODE
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = mITEMBARCODE
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = mCUSTOMCODE
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = mITEMNAME
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = mPACKAMOUNT
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = mCOSTPER
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = mITEMGUBUN

        dt.Columns.Add(dc)
        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = mPRICE
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = mPRICEA
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = mCUSTOMER_NAME

        dt.Columns.Add(dc)
        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = mCPRODUCT

        dt.Columns.Add(dc)
        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = mCHOODAE

        dt.Columns.Add(dc)
        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = mCNGGU

        dt.Columns.Add(dc)
        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = MRECV3

        dt.Columns.Add(dc)
        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "패턴바코드"

        dt.Columns.Add(dc)
        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "공급처번호"

        dt.Columns.Add(dc)
        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "주문검색"

        dt.Columns.Add(dc)

        sUserConnStr = ""
        topic = ""
        column_LOG = ""
        column_ID = ""
        column_PW = ""
        ' After this call, column_ID, column_LOG and column_PW are copied into DR_WEB, so their
        ' values after the call are the ones used.
        Dim newAES As New WS_EOrder
        sUserConnStr = newAES.UserKeyConStr(logkey, column_ID, column_LOG, column_PW)

        ' On this path the table is returned with all its columns but no rows.
        If drLEFT(sUserConnStr, 5) = "ERROR" Then Return dt

        DR_WEB = New Dr_Web
        DR_WEB.ConnStr = sUserConnStr
        DR_WEB.xWEBID = column_ID
        DR_WEB.xID = column_LOG
        DR_WEB.xPASSWORD = column_PW
        DR_WEB.ini = New Dr_ini_Web
        DR_WEB.Conn = New OleDb.OleDbConnection(DR_WEB.ConnStr)
        DR_WEB.Conn.Open()
        ' A non-empty result means the shared settings could not be read. The same topic variable
        ' is passed to OrderPrice8 later.
        topic = DR_WEB.ini.F공통처리초기화읽기(DR_WEB)
        If topic <> "" Then
            ' Failure is reported as one row whose only non-empty field is the price, set to
            ' "SystemError". The connection is closed before this return.
            dr = dt.NewRow
            dr("ROWID") = ""
            dr(mCODE) = ""
            dr(mITEMBARCODE) = ""
            dr(mCUSTOMCODE) = ""
            dr(mITEMNAME) = ""
            dr(mPACKAMOUNT) = ""
            dr(mCOSTPER) = ""
            dr(mITEMGUBUN) = ""
            dr(mPRICE) = "SystemError"
            dr(mPRICEA) = ""
            dr(mCUSTOMER_NAME) = ""
            dr(mCPRODUCT) = ""
            dr(mCHOODAE) = ""
            dr(mCNGGU) = ""
            dr(MRECV3) = ""
            dr("패턴바코드") = ""
            dr("공급처번호") = ""
            dr("주문검색") = ""

            dt.Rows.Add(dr)
            DR_WEB.Conn.Close()
            Return dt
        End If

        '------------------------------------------------------------------------------------------
        DR_WEB.LoadCfg(False)

        ' nPICEA starts as the requested column and may be replaced by the supplier found for a
        ' sales account. column itself still decides whether OrderPrice8 runs and which price is
        ' shown.
        Dim nPICEA As Integer = column
        Dim valSearchItem As String = ""
        Dim 복수가격검색 As String = ""
        Dim 가격유형사용 As String = ""
        Dim sqlGyeolja As String = ""
        Dim itemBarcode As String = ""
        Dim tempcustomername As String = ""
        Dim tempitembarcode As String = ""
        ' -1 means every search row is returned; any other value picks that single row in the
        ' output loop.
        Dim ipos As Integer = -1
        Dim vaBarcode_item() As Object
        Dim temppricea As Decimal
        Dim tempcost As Decimal
        Dim temprate As Decimal

        ' The pattern path runs only when the configured number is exactly 1. Outside it,
        ' temppricea and tempcost stay 0 and the pattern fields stay empty.
        If DR_WEB.cfg숫자("가격유형사용", "0", "") = 1 Then
            가격유형사용 = ItemUT.F주문패턴환경복수처리(DR_WEB, ItemName.Trim)
            ' For a receiving account, a supplier pattern replaces the general one only when a
            ' positive column was given.
            If ILUTIL.is입고계정(endprice) Then
                If nPICEA > 0 Then
                    '-복수가격검색-공급처 패턴 
                    가격유형사용 = ItemUT.F주문매입처패턴(DR_WEB, nPICEA, ItemName.Trim)
                End If
            ElseIf ILUTIL.is매출계정(endprice) Then
                Dim AdapterM As OleDbDataAdapter
                Dim Conn As OleDbConnection = New OleDbConnection(sUserConnStr)
                Dim DtemSelect As DataTable = New DataTable
                ' Single quotes in the barcode are doubled so it fits inside the SQL literal. The
                ' query is then widened by UNION_ALL_전표 from the configured start year to the
                ' current year.
                sqlGyeolja = "SELECT A.CUSNO AS 공급처번호, A.CUSTOMCODE AS 공급처 FROM TBTRM1 A WHERE A.BARCODE = '" & ItemName.Replace("'", "''") & "'"
                sqlGyeolja = UNION_ALL_전표(Now.Year, DR_WEB.svSTARTYEAR, sqlGyeolja, -1)

                AdapterM = New OleDbDataAdapter(sqlGyeolja, Conn)
                ' Fill opens the closed connection itself and closes it again. Only the first
                ' returned row is used.
                AdapterM.Fill(DtemSelect)
                If DtemSelect.Rows.Count > 0 Then
                    복수가격검색 = NullToStr(DtemSelect.Rows(0)("공급처번호")).Trim
                    Dim column_일반매출_매입처 As Integer = NullToNum(DtemSelect.Rows(0)("공급처"))
                    If column_일반매출_매입처 > 0 Then
                        nPICEA = column_일반매출_매입처
                        '-복수가격검색-공급처 패턴 
                        가격유형사용 = ItemUT.F주문매입처패턴(DR_WEB, column_일반매출_매입처, ItemName.Trim)
                    End If
                End If
            End If

            ' If no supplier pattern matched, the general pattern lookup is used again.
            If 가격유형사용.Length = 0 Then 가격유형사용 = ItemUT.F주문패턴환경복수처리(DR_WEB, ItemName.Trim)

            If 가격유형사용.Length > 0 Then
                ' The returned array is read by position: 0 lookup barcode, 1 extra price, 2
                ' pattern barcode, 3 cost, 4 rate, 5 name.
                vaBarcode_item = ItemUT.F주문바코드(DR_WEB, ItemName.Trim, 가격유형사용)
                itemBarcode = CType(vaBarcode_item(0), String)
                temppricea = CType(vaBarcode_item(1), Decimal)
                tempitembarcode = CType(vaBarcode_item(2), String)
                tempcost = CType(vaBarcode_item(3), Decimal)
                temprate = CType(vaBarcode_item(4), Decimal)
                tempcustomername = CType(vaBarcode_item(5), String)

                ' With one hit, that row is shown. With several hits, the row whose supplier
                ' number equals nPICEA is chosen, and row 0 is kept if none matches. In both
                ' cases, 주문검색 gets the trimmed input barcode.
                dtLASTok = ItemUT.F바코드검색(DR_WEB, itemBarcode.Trim, True, 0)
                If dtLASTok.Rows.Count = 1 Then
                    valSearchItem = ItemName.Trim
                    ipos = 0
                ElseIf dtLASTok.Rows.Count >= 2 Then
                    valSearchItem = ItemName.Trim
                    ipos = 0
                    For ij = 0 To dtLASTok.Rows.Count - 1
                        If nPICEA > 0 AndAlso util.NullToNum(dtLASTok.Rows(ij)("공급처번호")) = nPICEA Then
                            ipos = ij
                            Exit For
                        End If
                    Next
                Else
                    ' If the pattern barcode finds nothing, the raw barcode is searched with the
                    ' caller's flag. ipos stays -1, so every hit is returned.
                    dtLASTok = ItemUT.F바코드검색(DR_WEB, ItemName.Trim, False, CType(gubunx, Integer))
                End If
            Else
                dtLASTok = ItemUT.F바코드검색(DR_WEB, ItemName.Trim, False, CType(gubunx, Integer))
            End If
        Else
            가격유형사용 = ""
            dtLASTok = ItemUT.F바코드검색(DR_WEB, ItemName.Trim, False, CType(gubunx, Integer))
        End If  '-복수가격검색-

        '바코드 검색이 없으면 빠져 나간다 
        If dtLASTok.Rows.Count = 0 Then
            DR_WEB.Conn.Close()
            Return dt
        End If

        ' item_code has one entry per search row, in row order, so NewPrice is read with the same
        ' index ij.
        ReDim item_code(dtLASTok.Rows.Count - 1)
        '  가격 찾기
        For ij = 0 To dtLASTok.Rows.Count - 1
            item_code(ij) = util.NullToNum(dtLASTok.Rows(ij)("itemcode"))
        Next
        ' NewPrice is filled only when column is positive, and it is read only under the same
        ' condition.
        If column > 0 Then ILUTIL.OrderPrice8(DR_WEB, ACCODE, endprice, column, item_code, NewPrice, topic, False)

        ' When ipos is set, the first pass jumps straight to that row and leaves after adding it.
        ' For example, with 3 hits and a supplier match at row 2, only row 2 is returned.
        For ij = 0 To dtLASTok.Rows.Count - 1
            If ipos > -1 Then ij = ipos
            Dim drrecord = dtLASTok.Rows(ij)
            dr = dt.NewRow
            dr(mCODE) = util.NullToStr(drrecord("itemcode"))
            dr(mITEMNAME) = util.NullToStr(drrecord("item_name"))
            ' When cfgFWORK is 38, the barcode field holds the item barcode, a tab, barcode1 and a
            ' trailing CRLF.
            If DR_WEB.cfgFWORK = 38 Then
                dr(mITEMBARCODE) = util.NullToStr(drrecord(mITEMBARCODE)) & Chr(9) & "" & util.NullToStr(drrecord("barcode1")) & vbCrLf
            Else
                dr(mITEMBARCODE) = util.NullToStr(drrecord(mITEMBARCODE))
            End If


            dr(mITEMGUBUN) = util.NullToStr(drrecord(mITEMGUBUN))
            dr(mCUSTOMCODE) = util.NullToStr(drrecord(mCUSTOMCODE))
            dr(mPACKAMOUNT) = util.NullToStr(drrecord(mPACKAMOUNT))
            If column > 0 Then
                ' The computed price is formatted with the xxPICPR setting. Without a column, the
                ' stored price text is passed through unchanged.
                dr(mPRICE) = DR_WEB.TRA(NewPrice(ij), DR_WEB.xxPICPR, "")
            Else
                dr(mPRICE) = util.NullToStr(drrecord("price"))
            End If
            dr(mCOSTPER) = util.NullToStr(drrecord(mCOSTPER))
            dr(mCUSTOMER_NAME) = util.NullToStr(drrecord(mCUSTOMER_NAME))
            dr(mCPRODUCT) = util.NullToStr(drrecord(mCPRODUCT))
            dr(mCHOODAE) = util.NullToStr(drrecord("choodae"))
            dr(mCNGGU) = util.NullToStr(drrecord("cnggu"))
            dr(MRECV3) = util.NullToStr(drrecord("recv3"))
            ' The extra price is left empty when it is 0.
            If temppricea = 0 Then
                dr(mPRICEA) = ""
            Else
                dr(mPRICEA) = DR_WEB.TRA(temppricea, DR_WEB.xxPICEA, "")
            End If

            ' A non-zero cost overrides the extra price. For example, with temppricea 1200 and
            ' tempcost 0, 1200 is shown; with tempcost 1100, 1100 is shown.
            If tempcost <> 0 Then
                dr(mPRICEA) = DR_WEB.TRA(tempcost, DR_WEB.xxPICEA, "")
            End If

            dr("패턴바코드") = tempitembarcode
            ' This is filled only when a sales account's query found a supplier number, and it is
            ' empty otherwise.
            dr("공급처번호") = 복수가격검색
            ' When cfgFWORK is 14, the pattern's name is shown. Otherwise the value is the trimmed
            ' barcode, or empty when the plain search was used.
            If DR_WEB.cfgFWORK = 14 Then
                dr("주문검색") = tempcustomername
            Else
                dr("주문검색") = valSearchItem
            End If
            dr(mPACKAMOUNT) = util.NullToStr(drrecord(mPACKAMOUNT))

            dt.Rows.Add(dr)
            If ipos > -1 Then Exit For
        Next
        ' The connection is also closed on this normal return path.
        DR_WEB.Conn.Close()

        Return dt
    End Function

End Module
