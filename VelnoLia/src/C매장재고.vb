''' <summary>
''' Keeps carried-over stock per branch and item, as stock rows plus the quantity effect of the
''' year's transactions, and turns it into fixed-width text for the sheet's branch columns. F지점목록준비
''' reads the branch slots from configuration and builds one header caption per branch. It then
''' calls new이월재고호출 to load custstock rows into 박스1재고표 (and into 박스2재고표 for box type 2), and
''' new재고전표처리/지점전표읽기/F지점재고가감/F수불수량분배 to add transaction quantities onto those rows. F지점재고값 and the related value
''' functions then read 박스1재고표 or 박스2재고표 through the CUST_ITEMCODE-sorted view, always in 지점순서 order.
''' Call the Fis… checks before F지점목록준비, and call the header and value functions only after F지점목록준비 or
''' F지점현재고산출 has filled the tables.
''' </summary>
Public Class C매장재고
    ''' <summary>
    ''' The first two characters of ddate조건 pick the yearly table suffix, and the whole value
    ''' becomes a TDATE cutoff in 지점전표읽기. When pis월별재고산출 is set, TDATE is also loaded and quantities
    ''' are split into twelve CUST_WAMT01..CUST_WAMT12 columns.
    ''' </summary>
    Public ddate조건 As String = "", pis월별재고산출 As Boolean
    Private 웹Dr As Dr_Web
    Public cReturn(3) As Decimal

    ''' <summary>
    ''' 전표표 holds the loaded transaction rows, 박스1재고표 the box type 1 stock rows and 박스2재고표 the box type
    ''' 2 rows. is박스이월재고칼럼 and is월초정미칼럼 are set by the Fis… checks, and is월초정미칼럼 gates F지점목록준비.
    ''' </summary>
    Private 전표표 As New DataTable, 박스1재고표 As DataTable, 박스2재고표 As DataTable, is박스이월재고칼럼 As Boolean, is월초정미칼럼 As Boolean
    ''' <summary>
    ''' 품목표 supplies the ITEMCODE filter list, and 품목뷰 is searched by item code for ITEMGROUP and
    ''' BRATE. 품목시트 is the sheet that gets restyled, and fp품목유틸 resolves column positions by name.
    ''' </summary>
    Private is지점박스환산칼럼 As Boolean, 품목표 As DataTable, 품목뷰 As DataView, 품목시트 As FarPoint.Win.Spread.SheetView, fp품목유틸 As fp유틸
    ''' <summary>
    ''' 지점코드목록 is the comma list of branch codes, abgn flags used config slots, and 월초정미제목/박스이월재고제목/지점박스환산제목 are
    ''' the stacked header captions for the three branch columns.
    ''' </summary>
    Private 지점코드목록 As String, 지점품목쿼리 As String, abgn(400) As Boolean, 월초정미제목 As String, 박스이월재고제목 As String, 지점박스환산제목 As String
    ''' <summary>
    ''' 지점순서 fixes branch order for every text segment, 품목그룹목록 collects item groups, 품목조건절 is an extra
    ''' SQL filter clause, and 지점CUST목록/지점CUST2목록 are comma lists matched against CUST and CUST2.
    ''' </summary>
    Private 지점순서 As New ArrayList, 품목그룹목록 As New ArrayList, 품목조건절 As String, 지점CUST목록 As String, 지점CUST2목록 As String

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The table passed here must already have CUST, ITEMCODE, ITEMGROUP and WAMT columns, because
    ''' F지점현재고산출 reads them and ADD지점검색컬럼 extends it.
    ''' </summary>
    Public Sub New(ByVal dt지점재고 As DataTable)
        박스1재고표 = dt지점재고
    End Sub

    ''' <summary>
    ''' Stock of one item in the given branches: pConn must be open. cReturn(1) is the sum over
    ''' p지점, cReturn(2) the first branch's stock, and with is박스재고 cReturn(3) is the box type 2
    ''' sum. cReturn(0) stays 0.
    ''' </summary>
    Public Sub New(ByVal pConn As System.Data.OleDb.OleDbConnection, ByVal itemcode As Integer, ByVal p지점() As Integer, Optional ByVal is박스재고 As Boolean = False)
        품목조건절 = " AND ITEMCODE IN (" & CStr(itemcode) & ") "
        지점순서 = New ArrayList
        For Each j As Integer In p지점
            If j > 0 Then 지점순서.Add(j)
        Next
        If 지점순서.Count = 0 Then Exit Sub
        지점CUST목록 = Join(지점순서.ToArray().Select(Function(o) CStr(o)).ToArray(), ",") : 지점CUST2목록 = 지점CUST목록

        Me.new이월재고호출(pConn, False, 1) : Me.new재고전표처리(pConn)
        If is박스재고 Then Me.new이월재고호출(pConn, False, 2) : Me.new재고전표처리(pConn, 2)

        For i As Integer = 0 To 지점순서.Count - 1
            Dim v As Decimal = F지점WAMT값(박스1재고표, itemcode, CInt(지점순서(i)))
            cReturn(1) += v
            If i = 0 Then cReturn(2) = v
            If is박스재고 Then cReturn(3) += F지점WAMT값(박스2재고표, itemcode, CInt(지점순서(i)))
        Next
    End Sub

    ''' <summary>
    ''' Branch stock for a web item list: the rows of pDT품목 (ITEMCODE or FITEMCODE column) get the
    ''' summed stock of the branches in p지점 in their 매장재고 column, when the table has one.
    ''' is박스재고 reads the box type 2 stock instead.
    ''' </summary>
    Public Sub New(ByVal oDr As Dr_Web, ByVal pDT품목 As DataTable, ByVal p지점 As ArrayList, Optional ByVal is박스재고 As Boolean = False)
        웹Dr = oDr
        품목표 = pDT품목
        지점순서 = New ArrayList
        For Each j As Object In p지점
            If Util.NullToNum(j) > 0 Then 지점순서.Add(CInt(j))
        Next
        If 지점순서.Count = 0 Then Exit Sub
        지점CUST목록 = Join(지점순서.ToArray().Select(Function(o) CStr(o)).ToArray(), ",") : 지점CUST2목록 = 지점CUST목록

        Dim c코드 As String = IIf(pDT품목.Columns.Contains("ITEMCODE"), "ITEMCODE", "FITEMCODE")
        품목조건절 = ""
        If pDT품목.Columns.Contains(c코드) AndAlso pDT품목.Rows.Count > 0 AndAlso is재고조건처리(pDT품목.Rows.Count) Then
            품목조건절 = " AND ITEMCODE IN ("
            For Each r As DataRow In pDT품목.Rows
                품목조건절 += CStr(Util.NullToNum(r(c코드))) & ","
            Next
            품목조건절 = Util.drLEFT(품목조건절, 품목조건절.Length - 1) & ") "
        End If

        Dim c As Integer = IIf(is박스재고, 2, 1)
        Me.new이월재고호출(웹Dr.Conn, False, c) : Me.new재고전표처리(웹Dr.Conn, c)
        If Not pDT품목.Columns.Contains("매장재고") Or Not pDT품목.Columns.Contains(c코드) Then Exit Sub
        For Each r As DataRow In pDT품목.Rows
            Dim v As Decimal = 0
            For i As Integer = 0 To 지점순서.Count - 1
                v += F지점WAMT값(IIf(c = 1, 박스1재고표, 박스2재고표), CInt(Util.NullToNum(r(c코드))), CInt(지점순서(i)))
            Next
            r("매장재고") = v
        Next
    End Sub

    ''' <summary>
    ''' Creates the branch-column helper for a sheet: pDT품목 supplies the ITEMCODE list and the
    ''' ITEMGROUP/BRATE lookups, lstItem and f the sheet and its column positions, p일자 the stock
    ''' date (empty for none). The stock is loaded at once when the sheet has a branch column.
    ''' </summary>
    Public Sub New(ByVal pDT품목 As DataTable, ByVal lstItem As FarPoint.Win.Spread.SheetView, ByVal f As fp유틸, Optional ByVal p일자 As String = "")
        품목표 = pDT품목
        품목뷰 = New DataView(pDT품목)
        품목뷰.RowStateFilter = DataViewRowState.CurrentRows
        품목뷰.Sort = "ITEMCODE"
        품목시트 = lstItem
        fp품목유틸 = f
        ddate조건 = p일자
        Fis지점재고항목()
        Fis지점박스재고항목()
        Fis지점박스환산항목()
        F지점목록준비()
    End Sub

    ''' <summary>
    ''' WAMT of one item and branch in a table filled by new이월재고호출/new재고전표처리, 0 when there is no row.
    ''' </summary>
    Private Function F지점WAMT값(ByVal dt As DataTable, ByVal itemcode As Integer, ByVal cust As Integer) As Decimal
        If dt Is Nothing Then Return 0
        Dim idx As Integer = dt.DefaultView.Find(ItemUT.F지점이월재고검색문자열(itemcode, cust))
        If idx = -1 Then Return 0
        Return Util.NullToNum(dt.DefaultView.Item(idx).Item("WAMT"))
    End Function


    ''' <summary>
    ''' A configured item count outside 10..2000 falls back to 100 when XDB is "DOWN" and to 500
    ''' otherwise. Example: config 5, not DOWN, and 600 items gives a limit of 500, so the result is
    ''' False.
    ''' </summary>
    Public Shared Function is재고조건처리(ByVal p품목수 As Integer) As Boolean
        Dim icnt As Integer = Util.cfg숫자("재지점조건", "품목수", ""), limitCnt As Integer
        If XDB = "DOWN" Then
            limitCnt = util.IntIF(icnt < 10 Or icnt > 2000, 100, icnt)
        Else
            limitCnt = util.IntIF(icnt < 10 Or icnt > 2000, 500, icnt)
        End If
        If p품목수 > limitCnt Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs only when the branch column exists (is월초정미칼럼) and there are item rows. 월초정미제목/박스이월재고제목/지점박스환산제목 are
    ''' rebuilt only when at least one branch is found.
    ''' </summary>
    Private Sub F지점목록준비()
        If Not is월초정미칼럼 Or CInt(품목표.Rows.Count) = 0 Then Exit Sub
        Dim i As Integer, ido As Integer, icnt As Integer
        Dim scfgread As String, ic As Integer
        Dim oda As System.Data.OleDb.OleDbDataAdapter
        Dim dtd As DataTable
        Dim oConn As System.Data.OleDb.OleDbConnection

        ' When there are too many items the ITEMCODE IN list is dropped, so the queries cover all
        ' items instead of carrying a very long list.
        If CInt(품목표.Rows.Count) = 0 OrElse Not is재고조건처리(CInt(품목표.Rows.Count)) Then
            품목조건절 = ""
        Else
            품목조건절 = " AND ITEMCODE IN ("
            For i = 0 To CInt(품목표.Rows.Count) - 1
                품목조건절 += 품목표.Rows.Item(i).Item("ITEMCODE") & ","
            Next
            ' Drops the trailing comma: " AND ITEMCODE IN (3,8," becomes " AND ITEMCODE IN (3,8)
            ' ".
            품목조건절 = Util.drLEFT(품목조건절, 품목조건절.Length - 1) & ") "
        End If

        ' The config value starts with a three-character count, followed by three-character slot
        ' numbers. Example: "002005012" gives ic=2, and slots are read at positions 4 and 7,
        ' giving 5 and 12.
        scfgread = Util.cfgRead("거래처재고", "", "")
        ic = Val(Util.SUBS(scfgread, 1, 3))


        지점순서 = New ArrayList
        지점코드목록 = "" : 지점CUST목록 = "" : 지점CUST2목록 = ""

        For i = 1 To ic
            ido = Val(Util.SUBS(scfgread, (4 + (3 * i) - 3), 3))
            ' Slots outside 1..300, or whose OUTARR value is not positive, are skipped. Repeated
            ' slots are not filtered, so a branch can appear twice in 지점순서.
            If ido >= 1 And ido <= 300 Then
                If OUTARR(ido) > 0 Then
                    abgn(ido) = True
                    지점코드목록 += CStr(OUTARR(ido)) & ","
                    지점CUST목록 += CStr(OUTARR(ido)) & ","
                    지점CUST2목록 += CStr(OUTARR(ido)) & ","
                    지점순서.Add(OUTARR(ido))
                End If
            End If
        Next
        ' With no branch found, is월초정미칼럼 is cleared and nothing is loaded.
        If 지점순서.Count > 0 Then
            지점코드목록 = Util.drLEFT(지점코드목록, 지점코드목록.Length - 1) : 지점CUST목록 = Util.drLEFT(지점CUST목록, 지점CUST목록.Length - 1) : 지점CUST2목록 = Util.drLEFT(지점CUST2목록, 지점CUST2목록.Length - 1)

            oConn = New System.Data.OleDb.OleDbConnection(ConnStr) : oConn.Open()
            Try

            지점품목쿼리 = "SELECT ITEMCODE, CUST, PICEA, PICE_B, PICE_E FROM cust_item WHERE CUST IN (" + 지점코드목록 + ")"
            oda = New System.Data.OleDb.OleDbDataAdapter(지점품목쿼리, oConn)
            dtd = New DataTable() : oda.Fill(dtd)
            dtd.DefaultView.Sort = "CUST"

            ' Each caption is a run of fixed-width pieces, one per branch in 지점순서 order, so each
            ' piece sits over the same-width cell segment built by the value functions. A blank
            ' PICEA falls back to PICE_B, and the box-converted piece is 5 wider.
            월초정미제목 = "" : 박스이월재고제목 = "" : 지점박스환산제목 = ""
            For i = 0 To CInt(지점순서.Count - 1)
                ic = dtd.DefaultView.Find(지점순서.Item(i))
                If ic > -1 Then
                    With dtd.DefaultView.Item(ic)
                        If Util.NullToStr(.Item("PICEA")).Trim.Length > 0 Then
                            월초정미제목 += Util.prtRSPACE(.Item("PICEA"), xxPICEA.Length)
                            박스이월재고제목 += Util.prtRSPACE(.Item("PICE_B"), xxPICEA.Length)
                            지점박스환산제목 += Util.prtRSPACE(.Item("PICE_E"), 5 + xxPICEA.Length)
                        Else
                            월초정미제목 += Util.prtRSPACE(.Item("PICE_B"), xxPICEA.Length)
                            박스이월재고제목 += Util.prtRSPACE(.Item("PICE_B"), xxPICEA.Length)
                            지점박스환산제목 += Util.prtRSPACE(.Item("PICE_E"), 5 + xxPICEA.Length)
                        End If
                    End With
                End If
            Next i
            ' The order matters: new이월재고호출 replaces 박스1재고표 with stock rows and its search key, and only
            ' then does new재고전표처리 add transactions onto it. The box type 2 pass repeats this into 박스2재고표
            ' only when the box column exists.
            Me.new이월재고호출(oConn, False, 1)
            Me.new재고전표처리(oConn)
            If is박스이월재고칼럼 Then Me.new이월재고호출(oConn, False, 2) : Me.new재고전표처리(oConn, 2)
            Finally
                oConn.Close()
            End Try
        Else
            is월초정미칼럼 = False
        End If
    End Sub

    ''' <summary>
    ''' The result also sets is월초정미칼럼, which F지점목록준비 needs to be true before it does any work.
    ''' </summary>
    Public Function Fis지점재고항목() As Boolean
        Dim icol As Integer
        icol = HSCAN(품목시트, "월초정미")
        If icol > -1 Then
            is월초정미칼럼 = True : 품목시트.Columns(icol).Font = New Font("돋음체", 9, FontStyle.Regular)
        Else
            is월초정미칼럼 = False
        End If
        Return is월초정미칼럼
    End Function
    Public Function Fis지점박스재고항목() As Boolean
        Dim icol As Integer
        icol = HSCAN(품목시트, "박스이월재고")
        If icol > -1 Then
            is박스이월재고칼럼 = True : 품목시트.Columns(icol).Font = New Font("돋음체", 9, FontStyle.Regular)
        Else
            is박스이월재고칼럼 = False
        End If
        Return is박스이월재고칼럼
    End Function

    Public Function Fis지점박스환산항목() As Boolean
        Dim icol As Integer
        icol = HSCAN(품목시트, "지점별박스환산재고")
        If icol > -1 Then
            is지점박스환산칼럼 = True : 품목시트.Columns(icol).Font = New Font("돋음체", 9, FontStyle.Regular)
        Else
            is지점박스환산칼럼 = False
        End If
        Return is지점박스환산칼럼
    End Function


    ''' <summary>
    ''' The caption is replaced only when F지점목록준비 built one. The word-wrapping cell type lets the
    ''' stacked per-branch pieces show as one block.
    ''' </summary>
    Public Sub F지점재고헤더변경()
        Dim f10 As Font, cst As FarPoint.Win.Spread.CellType.TextCellType
        If 월초정미제목 <> "" Then
            f10 = New Font("돋음체", 9, FontStyle.Regular)
            cst = New FarPoint.Win.Spread.CellType.TextCellType() : cst.WordWrap = True
            품목시트.ColumnHeader.Cells.Item(0, fp품목유틸.pos("지점", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            품목시트.ColumnHeader.Cells.Item(0, fp품목유틸.pos("월초정미", True, True)).Font = f10
            품목시트.Columns(fp품목유틸.pos("지점", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            품목시트.Columns(fp품목유틸.pos("월초정미", True, True)).Font = f10
            품목시트.Columns(fp품목유틸.pos("월초정미", True, True)).CellType = cst
            품목시트.ColumnHeader.Cells.Item(0, fp품목유틸.pos("월초정미", True, True)).Text = 월초정미제목
        End If
    End Sub

    Public Sub F지점박스재고헤더변경()
        Dim f10 As Font, cst As FarPoint.Win.Spread.CellType.TextCellType
        If 박스이월재고제목 <> "" Then
            f10 = New Font("돋음체", 9, FontStyle.Regular)
            cst = New FarPoint.Win.Spread.CellType.TextCellType() : cst.WordWrap = True
            품목시트.ColumnHeader.Cells.Item(0, fp품목유틸.pos("지점_박스_이월재고", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            품목시트.ColumnHeader.Cells.Item(0, fp품목유틸.pos("박스이월재고", True, True)).Font = f10
            품목시트.Columns(fp품목유틸.pos("지점_박스_이월재고", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            품목시트.Columns(fp품목유틸.pos("박스이월재고", True, True)).Font = f10
            품목시트.Columns(fp품목유틸.pos("박스이월재고", True, True)).CellType = cst
            품목시트.ColumnHeader.Cells.Item(0, fp품목유틸.pos("박스이월재고", True, True)).Text = 박스이월재고제목
        End If
    End Sub

    Public Sub F지점박스환산헤더변경()
        Dim f10 As Font, cst As FarPoint.Win.Spread.CellType.TextCellType
        If 지점박스환산제목 <> "" Then
            f10 = New Font("돋음체", 9, FontStyle.Regular)
            cst = New FarPoint.Win.Spread.CellType.TextCellType() : cst.WordWrap = True
            품목시트.ColumnHeader.Cells.Item(0, fp품목유틸.pos("지점_박스환산", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            품목시트.ColumnHeader.Cells.Item(0, fp품목유틸.pos("지점_박스환산", True, True)).Font = f10
            품목시트.Columns(fp품목유틸.pos("지점_박스환산", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            품목시트.Columns(fp품목유틸.pos("지점_박스환산", True, True)).Font = f10
            품목시트.Columns(fp품목유틸.pos("지점_박스환산", True, True)).CellType = cst
            품목시트.ColumnHeader.Cells.Item(0, fp품목유틸.pos("지점_박스환산", True, True)).Text = 지점박스환산제목
        End If
    End Sub

    ''' <summary>
    ''' Concatenates one fixed-width segment per branch in 지점순서 order. Items with ITEMGROUP 99 get
    ''' zero segments. Example: two branches, the first with WAMT 12 and the second with no row,
    ''' give "12" padded followed by a padded zero segment.
    ''' </summary>
    Public Function F지점재고값(ByVal itemcode As Integer, Optional ByVal is박스환산 As Boolean = False) As String
        Dim strR As String = "", strrr As String
        Dim i As Integer, idx As Integer, idx2 As Integer

        For i = 0 To CInt(지점순서.Count - 1)
            idx = 품목뷰.Find(itemcode)
            If idx > -1 AndAlso Util.NullToNum(품목뷰.Item(idx).Item("ITEMGROUP")) = 99 Then
                If is박스환산 Then
                    strrr = Util.RSPACE(Ea2Box(0, 0, False, 0, 0, False), 5 + xxPICEA.Length)
                Else
                    strrr = Util.TRA(0, xxPICEA, "", -1, -1)
                End If
                GoTo zzSkipAll
            End If
            ' 박스1재고표's default view is sorted on CUST_ITEMCODE by ADD지점검색컬럼, so the key must come
            ' from the same ItemUT function for Find to match.
            idx2 = 박스1재고표.DefaultView.Find(ItemUT.F지점이월재고검색문자열(itemcode, 지점순서.Item(i)))
            If idx2 > -1 Then
                With 박스1재고표.DefaultView.Item(idx2)
                    If is박스환산 Then
                        ' The box form converts the quantity with the item's BRATE through Ea2Box
                        ' and pads it 5 wider than the plain form, matching 지점박스환산제목's piece width.
                        strrr = Util.RSPACE(Ea2Box(품목뷰.Item(idx).Item("BRATE"), Util.NullToNum(.Item("WAMT")), False, 0, 0, False), 5 + xxPICEA.Length)
                    Else
                        strrr = Util.TRA(Util.NullToNum(.Item("WAMT")), xxPICEA, "", -1, -1)
                    End If
                End With
            Else
                If is박스환산 Then
                    strrr = Util.RSPACE(Ea2Box(0, 0, False, 0, 0, False), 5 + xxPICEA.Length)
                Else
                    strrr = Util.TRA(0, xxPICEA, "", -1, -1)
                End If
            End If
zzSkipAll:
            strR += strrr
        Next i
        Return strR
    End Function

    ''' <summary>
    ''' Works like the plain form of F지점재고값, but reads the box type 2 rows in 박스2재고표.
    ''' </summary>
    Public Function F지점박스재고값(ByVal itemcode As Integer) As String
        Dim strR As String = "", strrr As String
        Dim i As Integer, idx As Integer, idx2 As Integer

        For i = 0 To CInt(지점순서.Count - 1)
            idx = 품목뷰.Find(itemcode)
            If idx > -1 AndAlso Util.NullToNum(품목뷰.Item(idx).Item("ITEMGROUP")) = 99 Then
                strrr = Util.TRA(0, xxPICEA, "", -1, -1)
                GoTo zzSkipAll
            End If
            idx2 = 박스2재고표.DefaultView.Find(ItemUT.F지점이월재고검색문자열(itemcode, 지점순서.Item(i)))
            If idx2 > -1 Then
                With 박스2재고표.DefaultView.Item(idx2)
                    strrr = Util.TRA(Util.NullToNum(.Item("WAMT")), xxPICEA, "", -1, -1)
                End With
            Else
                strrr = Util.TRA(0, xxPICEA, "", -1, -1)
            End If
zzSkipAll:
            strR += strrr
        Next i
        Return strR
    End Function

    ''' <summary>
    ''' Returns the plain sum over all branches instead of text. Example: 12, a missing row and 5
    ''' give 17, and an ITEMGROUP 99 item adds 0 for every branch.
    ''' </summary>
    Public Function F지점재고값수치(ByVal itemcode As Integer) As Decimal
        Dim decX As Decimal, decR As Decimal, i As Integer, idx As Integer


        For i = 0 To CInt(지점순서.Count - 1)
            idx = 품목뷰.Find(itemcode)
            If idx > -1 AndAlso Util.NullToNum(품목뷰.Item(idx).Item("ITEMGROUP")) = 99 Then
                decR = 0
                GoTo zzSkipAll
            End If
            idx = 박스1재고표.DefaultView.Find(ItemUT.F지점이월재고검색문자열(itemcode, 지점순서.Item(i)))
            If Not idx > -1 Then
                decR = 0
                GoTo zzSkipAll
            End If
            With 박스1재고표.DefaultView.Item(idx)
                decR = Util.NullToNum(.Item("WAMT"))
            End With
zzSkipAll:
            decX += decR
        Next i

        Return decX
    End Function

    ''' <summary>
    ''' With pCUST조건 given, the supplied customer list filters both CUST and CUST2 and no group
    ''' filter is used. Otherwise the branch and group lists are taken from the distinct values in
    ''' 박스1재고표.
    ''' </summary>
    Public Function F지점현재고산출(ByVal conn As System.Data.OleDb.OleDbConnection, Optional ByVal pCUST조건 As String = "")
        If pCUST조건 <> "" Then
            품목조건절 = "" : 지점CUST목록 = pCUST조건 : 지점CUST2목록 = pCUST조건
            GoTo zzSkip
        End If
        Dim i As Integer, str As String, dr As DataRow

        지점순서 = New ArrayList : 품목그룹목록 = New ArrayList

        For i = 0 To CInt(박스1재고표.Rows.Count - 1)
            dr = 박스1재고표.Rows.Item(i)
            ' IndexOf keeps each branch and item group once, in first-seen order, and that order
            ' becomes the segment order in the value functions.
            If 지점순서.IndexOf(dr.Item("CUST")) = -1 Then 지점순서.Add(dr.Item("CUST"))
            If 품목그룹목록.IndexOf(dr.Item("ITEMGROUP")) = -1 Then 품목그룹목록.Add(dr.Item("ITEMGROUP"))
            dr = Nothing
        Next
        품목조건절 = "" : 지점CUST목록 = "" : 지점CUST2목록 = ""
        For i = 0 To CInt(지점순서.Count - 1)
            지점CUST목록 += 지점순서.Item(i) & ","
            지점CUST2목록 += 지점순서.Item(i) & ","
        Next
        If 품목그룹목록.Count > 0 Then
            품목조건절 = " AND ITEMGROUP IN ("
            For i = 0 To 품목그룹목록.Count - 1
                품목조건절 += 품목그룹목록.Item(i) & ","
            Next i
            품목조건절 = Util.drLEFT(품목조건절, 품목조건절.Length - 1) & ")"
        End If
        str = Util.drLEFT(지점CUST목록, 지점CUST목록.Length - 1)
        지점CUST목록 = str : 지점CUST2목록 = str
zzSkip:
        ' Adding the search columns to a table that already has them raises a duplicate-column
        ' error, so each table can pass through here only once.
        ADD지점검색컬럼(박스1재고표)
        Me.new재고전표처리(conn)
    End Function

    ''' <summary>
    ''' ITEMCODE_CUST copies the item code. CUST_ITEMCODE holds the ItemUT key built from item and
    ''' branch, and the view is sorted on it so every Find here can use that key.
    ''' </summary>
    Public Shared Sub ADD지점검색컬럼(ByVal dt지점재고 As DataTable)
        Dim i As Integer
        dt지점재고.Columns.Add(New DataColumn("ITEMCODE_CUST", Type.GetType("System.String")))
        dt지점재고.Columns.Add(New DataColumn("CUST_ITEMCODE", Type.GetType("System.Decimal")))
        For i = 0 To CInt(dt지점재고.Rows.Count - 1)
            With dt지점재고.Rows.Item(i)
                .Item("ITEMCODE_CUST") = .Item("ITEMCODE")
                .Item("CUST_ITEMCODE") = ItemUT.F지점이월재고검색문자열(.Item("ITEMCODE"), .Item("CUST"))
            End With
        Next
        dt지점재고.DefaultView.Sort = "CUST_ITEMCODE"
    End Sub

    ''' <summary>
    ''' a is the open connection, b excludes ITEMGROUP '31', and c picks BOXGB and the target table
    ''' (1 for 박스1재고표, anything else for 박스2재고표). If the year named by ddate조건 has no taxcode table, the
    ''' current clock year is used and ddate조건 is cleared, so 지점전표읽기 also runs without a cutoff.
    ''' </summary>
    Private Sub new이월재고호출(ByVal a As System.Data.OleDb.OleDbConnection, Optional ByVal b As Boolean = False, Optional ByVal c As Integer = 1)
        Dim oda As System.Data.OleDb.OleDbDataAdapter, sql As String, stry As String, xm As String
        If ddate조건 <> "" Then
            stry = Util.drLEFT(ddate조건, 2)
            Dim rtn As Boolean = Util.StrASCAN(x전체테이블, "taxcode" & stry) > -1
            If rtn = False Then
                stry = Util.drLEFT(DTOC(x가상시계, False, 0), 2)
                ddate조건 = ""
            End If
        Else
            stry = Util.drLEFT(DTOC(x가상시계, False, 0), 2)
        End If

        xm = " WHERE WAMT <> 0"
        Dim str박스환산 As String
        str박스환산 = " AND A.BOXGB = " & CStr(c)
        If b Then
            xm += " AND ITEMGROUP <> '31'"
        End If

        ' The Util.STRT call in the SQL below rewrites " AND " in 품목조건절 to " AND A.", so the filter
        ' refers to the aliased subquery's columns.
        If 품목조건절 <> "" Then str박스환산 = " AND A.ITEMCODE > 0" + str박스환산

        If 지점CUST목록 <> "" Then
            str박스환산 = str박스환산 & " AND A.CUST IN (" & 지점CUST목록 & ") "
        End If

        sql = "SELECT A.CUST, A.ITEMCODE, A.ITEMGROUP, A.WAMT FROM (SELECT * FROM custstock" & xm & " AND YY = '" & stry & "') A WHERE 1 = 1" & Util.STRT(품목조건절, " AND ", " AND A.") & " " & str박스환산 & " ORDER BY A.CUST, A.ITEMCODE"

        oda = New System.Data.OleDb.OleDbDataAdapter(sql, a)
        ' The previous table is discarded, including one passed to the constructor, and the new
        ' one gets its search key before any transaction is merged.
        If c = 1 Then
            박스1재고표 = New DataTable : oda.Fill(박스1재고표) : ADD지점검색컬럼(박스1재고표)
        Else
            박스2재고표 = New DataTable : oda.Fill(박스2재고표) : ADD지점검색컬럼(박스2재고표)
        End If
    End Sub

    ''' <summary>
    ''' An empty customer list yields an empty transaction table, so new재고전표처리 adds nothing.
    ''' </summary>
    Private Sub 지점전표읽기(ByVal a As System.Data.OleDb.OleDbConnection)
        If 지점CUST목록 = "" Then
            전표표 = New DataTable : Exit Sub
        End If
        Dim oda As System.Data.OleDb.OleDbDataAdapter, str As String, stry As String
        If ddate조건 <> "" Then
            stry = Util.drLEFT(ddate조건, 2)
            Dim rtn As Boolean = Util.StrASCAN(x전체테이블, "taxcode" & stry) > -1
            If rtn = False Then
                stry = Util.drLEFT(DTOC(x가상시계, False, 0), 2)
                ddate조건 = ""
            End If
        Else
            stry = Util.drLEFT(DTOC(x가상시계, False, 0), 2)
        End If

        str = "SELECT EMPNO,CUST,ITEMCODE,NIWAMT,WAMT,CUST2,ITEMGROUP"
        ' The monthly columns are added to 박스1재고표 and 박스2재고표 where missing, and zeroed before any transaction is merged,
        ' because F지점재고가감 adds into them.
        If Me.pis월별재고산출 Then
            Dim i As Integer, icount As Integer
            For i = 1 To 12
                For Each mt As DataTable In New DataTable() {박스1재고표, 박스2재고표}
                    If mt IsNot Nothing AndAlso Not mt.Columns.Contains("CUST_WAMT" & Util.STRZERO(i, 2)) Then
                        mt.Columns.Add(New DataColumn("CUST_WAMT" & Util.STRZERO(i, 2)))
                        For icount = 0 To CInt(mt.Rows.Count - 1)
                            mt.Rows.Item(icount).Item("CUST_WAMT" & Util.STRZERO(i, 2)) = 0
                        Next
                    End If
                Next
            Next
            str += ",TDATE"
        End If


        Dim Y As Integer

        str = str & " FROM taxcode" & stry & " WHERE (CUST IN (" & 지점CUST목록 & ") OR CUST2 IN (" & 지점CUST2목록 & "))"

        If 품목조건절 <> "" Then str = str + " " & 품목조건절

        Y = x가상시계.Year
        If ddate조건 <> "" Then
            ' Example: ddate조건 "2405" queries taxcode24 with TDATE < '240501'. Quotes are doubled
            ' so the value cannot break the literal.
            str = str + " AND TDATE < '" & ddate조건.Replace("'", "''") & "01'" : Y = drVAL(YEAR4(Util.drLEFT(ddate조건, 2)), True)
        End If
        Dim sql As String, brtn As Boolean
        ' When next year's taxcode table exists and monthly mode is off, the query is passed to
        ' Util.UNION_ALL_전표 with years Y to next year.
        sql = "taxcode" & cYY(x가상시계.AddYears(1).Year)
        brtn = Util.StrASCAN(x전체테이블, sql) > -1
        If Me.pis월별재고산출 = False Then
            If brtn Then
                str = Util.STRT(str, "taxcode" & stry, "taxcodeYY")
                str = Util.UNION_ALL_전표(Y, x가상시계.AddYears(1).Year, str, 1)
            End If
        End If
        oda = New System.Data.OleDb.OleDbDataAdapter(str, a)
        전표표 = New DataTable : oda.Fill(전표표)
    End Sub

    ''' <summary>
    ''' The first pass merges NIWAMT and pass 2 merges WAMT. In monthly mode the month is characters
    ''' 3-4 of TDATE.
    ''' </summary>
    Private Sub new재고전표처리(ByVal a As System.Data.OleDb.OleDbConnection, Optional ByVal b As Integer = 1)
        Dim icust, ifieldname As Integer, idec, idec2 As Decimal
        Dim i, itemcode, iempno As Integer
        Dim MM As String = ""
        지점전표읽기(a)
        For i = 0 To CInt(전표표.Rows.Count - 1)
            With 전표표.Rows.Item(i)
                If pis월별재고산출 Then
                    MM = Util.SUBS(.Item("TDATE"), 3, 2)
                End If
                iempno = .Item("EMPNO")
                icust = .Item("CUST")
                itemcode = .Item("ITEMCODE")
                idec = .Item("NIWAMT")
                idec2 = .Item("WAMT")
                ifieldname = .Item("CUST2")
                If b = 1 Then
                    Me.F지점재고가감(itemcode, iempno, idec, icust, ifieldname, MM, b)
                Else
                    Me.F지점재고가감(itemcode, iempno, idec2, icust, ifieldname, MM, b)
                End If
            End With
        Next i
    End Sub

    ''' <summary>
    ''' a is the item, b the transaction code, c the quantity, d the CUST branch, e the CUST2
    ''' branch, f the month and g the table (1 for 박스1재고표). Item 0 is ignored, and only the d and e
    ''' parts from F수불수량분배 are posted, each only to a positive branch code.
    ''' </summary>
    Private Sub F지점재고가감(ByVal a As Integer, ByVal b As Integer, ByVal c As Decimal, ByVal d As Integer, ByVal e As Integer, ByVal f As String, Optional ByVal g As Integer = 1)
        Dim mtr As DataTable
        If g = 1 Then
            mtr = 박스1재고표
        Else
            mtr = 박스2재고표
        End If
        If a = 0 Then Exit Sub
        Dim n4 As Decimal = 0, dar As Decimal = 0, ida As Decimal = 0
        Call F수불수량분배(b, c, n4, dar, ida)

        Dim dr As DataRow, idx As Integer

        ' A row added through Rows.Add joins the sorted default view, so a later transaction for
        ' the same item and branch finds it and accumulates. Example: code 26, quantity 10, CUST
        ' 5, CUST2 7 gives -10 on branch 5 and +10 on branch 7.
        If Not dar = 0 And d > 0 Then
            idx = mtr.DefaultView.Find(ItemUT.F지점이월재고검색문자열(a, d))

            If idx = -1 Then
                dr = mtr.NewRow
                dr.Item("CUST") = d
                dr.Item("ITEMCODE") = a
                ' New rows get ITEMGROUP 0, so the value functions' group-99 check never matches
                ' them.
                dr.Item("ITEMGROUP") = 0
                dr.Item("WAMT") = dar
                dr.Item("CUST_ITEMCODE") = ItemUT.F지점이월재고검색문자열(a, d)
                mtr.Rows.Add(dr)
                If Me.pis월별재고산출 Then
                    dr("CUST_WAMT" & f) = dar
                End If
            Else
                With mtr.DefaultView.Item(idx)
                    .Item("WAMT") = Util.NullToNum(.Item("WAMT")) + dar
                    If Me.pis월별재고산출 Then
                        Dim dece As Decimal
                        dece = Util.NullToNum(.Item("CUST_WAMT" & f))
                        .Item("CUST_WAMT" & f) = dece + dar
                    End If
                End With
            End If
        End If
        If Not ida = 0 And e > 0 Then
            idx = mtr.DefaultView.Find(ItemUT.F지점이월재고검색문자열(a, e))
            If idx = -1 Then
                dr = mtr.NewRow
                dr.Item("CUST") = e
                dr.Item("ITEMCODE") = a
                dr.Item("ITEMGROUP") = 0
                dr.Item("WAMT") = ida
                dr.Item("CUST_ITEMCODE") = ItemUT.F지점이월재고검색문자열(a, e)
                mtr.Rows.Add(dr)
                If Me.pis월별재고산출 Then
                    dr("CUST_WAMT" & f) = ida
                End If
            Else
                With mtr.DefaultView.Item(idx)
                    .Item("WAMT") = Util.NullToNum(.Item("WAMT")) + ida
                    If Me.pis월별재고산출 Then
                        Dim dece As Decimal
                        dece = Util.NullToNum(.Item("CUST_WAMT" & f))
                        .Item("CUST_WAMT" & f) = dece + ida
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Splits quantity b for code a into three signed parts: c, d for the CUST branch and e for the
    ''' CUST2 branch. Codes not listed leave all three at zero, as do codes 1 and 3 with a negative
    ''' quantity when svBANIB is 1. Example: code 17 with b=4 gives c=-4 and d=4.
    ''' </summary>
    Private Sub F수불수량분배(ByVal a As Integer, ByVal b As Decimal, ByRef c As Decimal, ByRef d As Decimal, ByRef e As Decimal)
        If a = 1 Or a = 3 Then
            If b < 0 And svBANIB = 1 Then Exit Sub
            c = -b
        ElseIf a = 99 Then
            c = -b
        ElseIf a = 2 Or a = 4 Or a = 10 Or a = 15 Or a = 16 Then
            c = b
        ElseIf a = 17 Then
            c = -b : d = b
        ElseIf a = 18 Then
            c = b : d = -b
        ElseIf a = 20 Then
            e = b
        ElseIf a = 19 Or a = 22 Or a = 98 Then
            d = -b
        ElseIf a = 23 Or a = 27 Then
            d = b
        ElseIf a = 26 Then
            d = -b : e = b
        End If
    End Sub
End Class
