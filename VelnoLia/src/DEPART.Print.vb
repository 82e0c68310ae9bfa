Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class DEPART
    Inherits System.Windows.Forms.Form

    Private nBarCnt As Integer
    ''' <summary>
    ''' Set to True only as the last step of a full fn_print_SET run; the early exits for no rows or
    ''' a failed query leave it as it was.
    ''' </summary>
    Private bBarExit As Boolean
    ''' <summary>
    ''' Holds every GZ33 row fetched for the current report; the loops that run once per year append
    ''' to it, so it ends up holding the rows for all years.
    ''' </summary>
    Private mDt As DataTable
    ''' <summary>
    ''' Selects one of three query and layout modes. Mode 2 blanks 전월마감 and builds 기초잔액 from the
    ''' per-code total alone, and modes 2 and 3 fill the per-code columns.
    ''' </summary>
    Private nSAVGUBUN As Integer
    ''' <summary>
    ''' One code per dynamic column: index i maps to print field i + 7 and to the grid column named
    ''' "JAJTAG" &amp; STRZERO(i, 3), and ASCAN turns a code read from GZ33 back into that index.
    ''' </summary>
    Private ARY_JAJTAG() As Integer
    Private xST As String
    Private xED As String
    Private nSAVSTYY As Integer
    Private nSAVJAJTAG As Integer
    Private sTag As String
    Private frmPrt As frmPRINT
    ''' <summary>
    ''' Sorted on ITEM so fn_지점현황 can Find an item and read forward through the adjacent rows that
    ''' share its ITEM value.
    ''' </summary>
    Private mDv As DataView
    ''' <summary>
    ''' When empty, no ER33 lookup runs and the dynamic entries of spFIELD and spEXTEND are left
    ''' unset; when set, it is the prefix matched against CLSCD and also a query parameter in modes
    ''' 2 and 3.
    ''' </summary>
    Private sTag6 As String

    ''' <summary>
    ''' Builds the print definition first, because fp정의 and CMP_CREATE create the fpS rows that
    ''' every later loop reads. Then it fetches GZ33 movements, fills and scales each row, drops
    ''' empty rows, hides empty code columns and sets up the totals.
    ''' </summary>
    Private Sub fn_print_SET()
        Dim dt As Decimal, d As Decimal
        Dim nE As Integer, i As Integer, bIS2 As Boolean
        Dim nG As Integer, y As Integer, p As Integer

        Dim dpr As Decimal
        Dim nR As Integer, nCC As Integer
        Dim sSQL As String
        Dim sPar() As String

        If rd수량.Checked = True Then
            sTag = Config.xxPICEA
        Else
            sTag = Config.xxPICGUM
        End If

        frmPrt.Text = Me.Text
        frmPrt.Title = frmPrt.Text

        If rd지점재고현황.Checked = True Then
            frmPrt.SubTitle = New String() {YEAR4(xED)}
        Else
            frmPrt.SubTitle = New String() {YEAR4(xST) & " ~ " & YEAR4(xED)}
        End If


        ' The seven fixed fields occupy indices 0 to 6, and the dynamic code fields start at index
        ' 7.
        nCC = 7

        ' VB array bounds are upper bounds, so with three codes this gives 12 rows: 0 to 6 fixed,
        ' 7 to 9 for the codes, 10 for 기말잔액 and 11 for 합 계.
        frmPrt.spFIELD = New String(ARY_JAJTAG.Length + nCC + 1, 2) {}

        frmPrt.spFIELD(0, 0) = "품번"
        frmPrt.spFIELD(0, 1) = ""
        frmPrt.spFIELD(0, 2) = ""
        frmPrt.spFIELD(1, 0) = "품명"
        frmPrt.spFIELD(1, 1) = ""
        frmPrt.spFIELD(1, 2) = ""
        frmPrt.spFIELD(2, 0) = "거래처"
        frmPrt.spFIELD(2, 1) = ""
        frmPrt.spFIELD(2, 2) = ""
        frmPrt.spFIELD(3, 0) = "규격"
        frmPrt.spFIELD(3, 1) = ""
        frmPrt.spFIELD(3, 2) = ""
        frmPrt.spFIELD(4, 0) = "세분류"
        frmPrt.spFIELD(4, 1) = ""
        frmPrt.spFIELD(4, 2) = ""
        frmPrt.spFIELD(5, 0) = cb표시가격.Text
        frmPrt.spFIELD(5, 1) = Config.xxPICPR
        frmPrt.spFIELD(5, 2) = ""

        frmPrt.spFIELD(6, 0) = "기초잔액"
        frmPrt.spFIELD(6, 1) = sTag
        frmPrt.spFIELD(6, 2) = "^"

        frmPrt.spFIELD(ARY_JAJTAG.Length + nCC, 0) = "기말잔액"
        frmPrt.spFIELD(ARY_JAJTAG.Length + nCC, 1) = sTag
        frmPrt.spFIELD(ARY_JAJTAG.Length + nCC, 2) = "^"

        frmPrt.spFIELD(ARY_JAJTAG.Length + nCC + 1, 0) = "합 계"
        frmPrt.spFIELD(ARY_JAJTAG.Length + nCC + 1, 1) = sTag
        frmPrt.spFIELD(ARY_JAJTAG.Length + nCC + 1, 2) = "^"

        ' Four fixed entries at 0 to 3, then one entry per code at i + 4.
        frmPrt.spEXTEND = New String(ARY_JAJTAG.Length + 3, 2) {}
        frmPrt.spEXTEND(0, 0) = "거래처코드"
        frmPrt.spEXTEND(0, 1) = ""
        frmPrt.spEXTEND(1, 0) = "거래처그룹"
        frmPrt.spEXTEND(1, 1) = "ST106 A/S 그룹"
        frmPrt.spEXTEND(2, 0) = "대표분류"
        frmPrt.spEXTEND(2, 1) = "ST034 대표분류"
        frmPrt.spEXTEND(3, 0) = "세분류"
        frmPrt.spEXTEND(3, 1) = "세부품목분류"

        Dim oDt2 As New DataTable
        Dim oCn As New OleDbConnection(Config.ConnStr)
        oCn.Open()

        If sTag6 <> "" Then
            Dim oAdp As New OleDbDataAdapter("SELECT * FROM ER33 WHERE CLSCD LIKE ? ORDER BY CLSCD", oCn)
            oAdp.SelectCommand.Parameters.AddWithValue("?", sTag6 & "%")
            oAdp.Fill(oDt2)
            ' Sorting the view on CODE is what lets Find locate each ARY_JAJTAG code, and every
            ' code is expected to be among the ER33 rows fetched for the prefix.
            oDt2.DefaultView.Sort = "CODE"

            Dim orowView As DataRowView
            Dim nROW As Integer

            For i = 0 To ARY_JAJTAG.GetUpperBound(0)
                nROW = oDt2.DefaultView.Find(ARY_JAJTAG(i))
                orowView = oDt2.DefaultView(nROW)

                ' The header prefers 예비코드1 when it is non-blank and falls back to ITEMV otherwise.
                If NullToStr(orowView.Item("예비코드1")).Trim.Length > 0 Then
                    frmPrt.spFIELD(i + nCC, 0) = CStr(orowView.Item("예비코드1"))
                Else
                    frmPrt.spFIELD(i + nCC, 0) = CStr(orowView.Item("ITEMV"))
                End If
                orowView = Nothing

                frmPrt.spFIELD(i + nCC, 1) = sTag
                frmPrt.spFIELD(i + nCC, 2) = "/"

                frmPrt.spEXTEND(i + 4, 0) = "장터코드" & STRZERO(i, 3)
                frmPrt.spEXTEND(i + 4, 1) = ""
            Next
        End If

        frmPrt.fp정의(True, True)
        ' Either a failed CMP_CREATE or an empty grid ends the run here: the connection is closed,
        ' the cursor and buttons are restored and a notice is shown.
        If CMP_CREATE(oCn) = False OrElse frmPrt.fpS.RowCount = 0 Then
            oCn.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            BTN_I(False)

            SIGN("출력할 자료가 한건도 없습니다.", 2, "알림", True, False, True)
            Exit Sub
        End If


        mDt = New DataTable

        ' The 지점재고현황 mode runs one query for year cYY(nSAVJAJTAG) with STCD = xED, and the other
        ' mode runs one query per year from nSAVSTYY to nSAVJAJTAG with JAJTAG = xST.
        If rd지점재고현황.Checked = True Then
            sPar = New String() {}
            Select Case nSAVGUBUN
                Case 1
                    sSQL = "SELECT * FROM GZ33 " & _
                        "WHERE BALYY=? AND BALMM='00' " & _
                        "AND STCD=?"
                    ' OLE DB binds "?" placeholders by position, so each sPar array must list its
                    ' values in the same order as the placeholders in its SQL.
                    sPar = New String() {cYY(nSAVJAJTAG), xED}

                Case 2
                    sSQL = "SELECT * FROM GZ33 " & _
                        "WHERE BALYY=? AND BALMM='00' " & _
                        "AND STCD=? " & _
                        "AND CUST=? " & _
                        "AND CUST IN(SELECT CODE FROM ER33 WHERE CLSCD like ?) " & _
                        "ORDER BY CUST"
                    sPar = New String() {cYY(nSAVJAJTAG), xED, sTag6, sTag6 & "%"}

                Case 3
                    sSQL = "SELECT * FROM GZ33 " & _
                        "WHERE BALYY=? AND BALMM='00' " & _
                        "AND STCD=? " & _
                        "AND OPTC=? " & _
                        "AND OPTC IN(SELECT CODE FROM GZ13 WHERE RIGHT(GRPCD,2)=?) " & _
                        "ORDER BY OPTC"
                    ' sTag6 fills two placeholders here, one for the OPTC match and one compared
                    ' against the last two characters of GRPCD.
                    sPar = New String() {cYY(nSAVJAJTAG), xED, sTag6, sTag6}

            End Select

            Dim oAdp = New OleDbDataAdapter(sSQL, oCn)
            For Each sP As String In sPar
                oAdp.SelectCommand.Parameters.AddWithValue("?", sP)
            Next
            ' A failed query closes the connection, restores the UI and leaves before any grid
            ' cell is touched.
            Try
                oAdp.Fill(mDt)
            Catch ex As Exception
                oCn.Close()
                BTN_I(False)
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Else
            For i = nSAVSTYY To nSAVJAJTAG
                sPar = New String() {}
                Select Case nSAVGUBUN
                    Case 1
                        sSQL = "SELECT * FROM GZ33 " & _
                            "WHERE BALYY=? AND BALMM='00' " & _
                            "AND JAJTAG=? " & _
                            "AND STCD=?"
                        sPar = New String() {cYY(i), xST, xED}
                    Case 2
                        sSQL = "SELECT * FROM GZ33 " & _
                       "WHERE BALYY=? AND BALMM='00' " & _
                       "AND JAJTAG=? " & _
                       "AND STCD=? " & _
                       "AND CUST IN(SELECT CODE FROM ER33 WHERE CLSCD like ?) " & _
                       "ORDER BY CUST"
                        sPar = New String() {cYY(i), xST, xED, sTag6 & "%"}
                    Case 3
                        sSQL = "SELECT * FROM GZ33 " & _
                            "WHERE BALYY=? AND BALMM='00' " & _
                            "AND JAJTAG=? " & _
                            "AND STCD=? " & _
                            "AND OPTC IN(SELECT CODE FROM GZ13 WHERE RIGHT(GRPCD,2)=?) " & _
                            "ORDER BY OPTC"
                        sPar = New String() {cYY(i), xST, xED, sTag6}
                End Select
                Dim oAdp = New OleDbDataAdapter(sSQL, oCn)
                For Each sP As String In sPar
                    oAdp.SelectCommand.Parameters.AddWithValue("?", sP)
                Next

                Try
                    ' Fill appends to mDt on every pass, so rows from earlier years are kept.
                    oAdp.Fill(mDt)
                Catch ex As Exception
                    oCn.Close()
                    BTN_I(False)
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                    MsgBox(ex.Message)
                    Exit Sub
                End Try

            Next
        End If
        oCn.Close()

        mDv = New DataView(mDt)
        mDv.RowStateFilter = DataViewRowState.CurrentRows
        mDv.Sort = "ITEM"

        ' Starting at Maximum minus the row count and adding one per row makes nBarCnt reach
        ' PBar1.Maximum exactly on the last row.
        nBarCnt = PBar1.Maximum - frmPrt.fpS.RowCount

        For i = 0 To frmPrt.fpS.RowCount - 1

            nBarCnt += 1

            nE = CInt(frmPrt.fpS.Cells(i, frmPrt.pos("품번", True)).Value)
            nG = CInt(frmPrt.fpS.Cells(i, frmPrt.pos("규격", True)).Value)
            ' The price is read from whichever column cb표시가격 names, parsed through drVAL, and used
            ' only to turn quantities into amounts.
            dpr = CDec(drVAL(frmPrt.fpS.Cells(i, frmPrt.pos(cb표시가격.Text, True)).Text, True))


            If rd지점재고현황.Checked = True Then
                ' Items whose 규격 value is 99 get no movements applied, so their cells keep the
                ' values CMP_CREATE gave them.
                If nG <> 99 Then
                    Call fn_지점현황(i, nE)
                End If

            Else
                Call fn_월마감재고(i, nE)
            End If

            If nSAVGUBUN = 2 Then
                frmPrt.fpS.Cells(i, frmPrt.pos("전월마감", True)).Text = ""
            Else
                ' Only the amount option together with 지점재고현황 multiplies by price: for example 12
                ' units at a price of 1500 gives 18000. Every other combination formats the stored
                ' value as it is.
                If rd금액.Checked = True AndAlso rd지점재고현황.Checked = True Then
                    frmPrt.fpS.Cells(i, frmPrt.pos("전월마감", True)).Text = _
                        TRA(CDec(frmPrt.fpS.Cells(i, frmPrt.pos("전월마감", True)).Value * dpr), sTag, "^", -1, -1)
                Else
                    frmPrt.fpS.Cells(i, frmPrt.pos("전월마감", True)).Text = _
                        TRA(CDec(frmPrt.fpS.Cells(i, frmPrt.pos("전월마감", True)).Value), sTag, "/", -1, -1)
                End If
            End If

            dt = 0

            ' Each code cell is written at 전월마감 + y + 1, so the dynamic columns are assumed to
            ' follow 전월마감 directly, in ARY_JAJTAG order. dt collects their sum for 월별합계.
            If nSAVGUBUN > 1 Then
                For y = 0 To ARY_JAJTAG.GetUpperBound(0)
                    If rd금액.Checked = True AndAlso rd지점재고현황.Checked = True Then
                        d = CDec(frmPrt.fpS.Cells(i, frmPrt.pos("JAJTAG" & STRZERO(y, 3), True)).Value * dpr)
                    Else
                        d = CDec(frmPrt.fpS.Cells(i, frmPrt.pos("JAJTAG" & STRZERO(y, 3), True)).Value)
                    End If
                    dt = dt + d

                    frmPrt.fpS.Cells(i, frmPrt.pos("전월마감", True) + y + 1).Text = TRA(d, sTag, "/", -1, -1)
                Next

                frmPrt.fpS.Cells(i, frmPrt.pos("월별합계", True)).Text = TRA(dt, sTag, "^", -1, -1)
            End If

            If nSAVGUBUN = 2 Then
                frmPrt.fpS.Cells(i, frmPrt.pos("기초잔액", True)).Text = TRA(dt, sTag, "^", -1, -1)
            Else
                ' In mode 1 dt stays 0, so 기초잔액 equals 전월마감. In mode 3, a 전월마감 of 40 with code
                ' cells 5 and -3 gives 40 + 2 = 42.
                frmPrt.fpS.Cells(i, frmPrt.pos("기초잔액", True)).Text = TRA(CDec(CDbl(dt) + drVAL(frmPrt.fpS.Cells(i, frmPrt.pos("전월마감", True)).Text, True)), sTag, "^", -1, -1)
            End If
        Next

        ' Rows are compacted in place: nR is the next write position, kept rows are copied upward
        ' in their original order, and RowCount is cut to nR + 1. For example, if only rows 0 and
        ' 2 are kept, row 2 is copied into row 1 and two rows remain.
        If ck판매재고있는품목만.Checked = True Or ck전체출력.Checked = True Then
            nR = -1

            For i = 0 To frmPrt.fpS.RowCount - 1

                bIS2 = False

                If nSAVGUBUN = 1 Then
                    If drVAL(frmPrt.fpS.Cells(i, frmPrt.pos("기초잔액", True)).Text, True) <> 0 Then bIS2 = True
                ElseIf nSAVGUBUN = 2 Then
                    For y = 0 To ARY_JAJTAG.GetUpperBound(0)
                        ' Not (bIS2 = False AndAlso v = 0) is the same as bIS2 Or v <> 0, so the
                        ' flag turns True on the first non-zero code cell and then stays True.
                        bIS2 = Not (bIS2 = False AndAlso drVAL(frmPrt.fpS.Cells(i, y + nCC).Text, True) = 0)
                    Next
                ElseIf nSAVGUBUN = 3 Then
                    ' Mode 3 also keeps a row whose only non-zero value is 전월마감.
                    bIS2 = Not (bIS2 = False AndAlso drVAL(frmPrt.fpS.Cells(i, frmPrt.pos("전월마감", True)).Text, True) = 0)
                    For y = 0 To ARY_JAJTAG.GetUpperBound(0)
                        bIS2 = Not (bIS2 = False AndAlso drVAL(frmPrt.fpS.Cells(i, y + nCC).Text, True) = 0)
                    Next
                End If

                ' When ck전체출력 is checked every row is kept, and the loop only recopies rows whose
                ' position has not changed.
                If bIS2 Or ck전체출력.Checked = True Then
                    nR = nR + 1
                    If nR <> i Then
                        For p = 0 To frmPrt.fpS.ColumnCount - 1
                            frmPrt.fpS.Cells(nR, p).Value = frmPrt.fpS.Cells(i, p).Value
                        Next
                    End If
                End If
            Next

            frmPrt.fpS.RowCount = nR + 1
        End If

        ' Filtering can remove every row, so the empty-report check is repeated after it.
        If frmPrt.fpS.RowCount = 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            BTN_I(False)
            SIGN("출력할 자료가 한건도 없습니다.", 2, "알림", True, False, True)
            Exit Sub
        End If

        ' A code column is hidden when none of the remaining rows has a non-zero value in it.
        ' Hidden columns stay in the grid, so the column indices used elsewhere do not shift.
        If nSAVGUBUN > 1 AndAlso ck판매재고있는지점만.Checked = True Then
            For y = 0 To ARY_JAJTAG.GetUpperBound(0)
                bIS2 = False

                For i = 0 To frmPrt.fpS.RowCount - 1
                    If drVAL(frmPrt.fpS.Cells(i, y + nCC).Text, True) <> 0 Then bIS2 = True
                Next

                If bIS2 = False Then
                    frmPrt.fpS.Columns().Item(y + nCC).Visible = False
                End If
            Next
        End If

        frmPrt.P합계표시(ck소계.Checked, False, "합 계" & Chr(13) & "소 계", 0, False, 1, ck소계만출력.Checked)
        frmPrt.c환경폭디폴트 = "180" & Chr(13) & REPL("50", 20)
        frmPrt.c환경폰트디폴트 = ASPACE("Wingdings^2^4", 20) & Chr(13) & "Arial"

        bBarExit = True

    End Sub

    ''' <summary>
    ''' Applies one item's GZ33 movements to grid row a, where b is the item number. The loop walks
    ''' mDv forward from the index Find returns and stops at the first row whose ITEM differs, which
    ''' relies on the ITEM sort keeping an item's rows together.
    ''' </summary>
    Private Sub fn_지점현황(ByVal a As Integer, ByVal b As Integer)
        Dim dt As Decimal

        Dim nG As Integer
        Dim nJ As Integer, nC As Integer
        Dim s As Integer
        Dim i As Integer

        Dim rowView As DataRowView
        Dim nR As Integer


        nR = mDv.Find(b)
        ' An item with no movements leaves the row unchanged.
        If nR = -1 Then Exit Sub

        For i = nR To mDv.Count - 1
            rowView = mDv(i)
            If rowView.Item("ITEM") <> b Then Exit For

            nG = CInt(rowView.Item("GUBUN"))
            nJ = CInt(rowView.Item("JAJTAG"))
            nC = CInt(rowView.Item("CNT"))
            dt = CDec(rowView.Item("SUMQT"))

            rowView = Nothing

            ' GUBUN codes outside both lists leave 전월마감 unchanged. Code 17 lowers 전월마감 but raises
            ' its code column, and code 18 does the reverse.
            Select Case nG

                Case 1, 3, 9, 17, 99 '창고출고, 위탁출고, 회사출고, 지점위탁출고
                    frmPrt.fpS.Cells(a, frmPrt.pos("전월마감", True)).Value -= dt

                Case 2, 4, 10, 15, 16, 18 '창고입고, 자동입고, 회사입고, 지점위탁입고, 봉확입고, 봉확등록
                    frmPrt.fpS.Cells(a, frmPrt.pos("전월마감", True)).Value += dt
            End Select

            ' ASCAN returns -1 for a JAJTAG value that is not in ARY_JAJTAG, so such a movement
            ' can only change 전월마감.
            s = ASCAN(ARY_JAJTAG, nJ)
            If s > -1 Then
                Select Case nG
                    Case 18, 19, 22, 26, 98
                        frmPrt.fpS.Cells(a, frmPrt.pos("JAJTAG" & STRZERO(s, 3), True)).Value -= dt
                    Case 17, 23, 27
                        frmPrt.fpS.Cells(a, frmPrt.pos("JAJTAG" & STRZERO(s, 3), True)).Value += dt

                End Select

            End If

            ' For GUBUN 26 the quantity moves between two columns. With SUMQT 5, a JAJTAG at index
            ' 0 and a CNT at index 2, column 000 drops by 5 and column 002 rises by 5.
            s = ASCAN(ARY_JAJTAG, nC)
            If s > -1 Then
                Select Case nG
                    Case 20, 26
                        frmPrt.fpS.Cells(a, frmPrt.pos("JAJTAG" & STRZERO(s, 3), True)).Value += dt
                End Select
            End If
        Next
    End Sub
End Class
