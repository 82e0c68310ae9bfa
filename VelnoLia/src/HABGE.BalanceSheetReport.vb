Option Strict Off
Option Explicit On 
Partial Public Class HABGE
	Inherits System.Windows.Forms.Form
    Private Sub PR_대차대조표보고식인쇄()
        ' DkSum is indexed directly by account number, with column 1 for the base period and
        ' column 2 for the comparison period. DjSum and DwkSum are indexed by the order of rows
        ' read, with column 1 seeded from 합계 and column 2 from 기금.
        Dim nCHASEONG_INDEX, j, i, k As Integer
        Dim strDATE_FR, strDATE20 As String
        Dim DkSum(,) As Decimal
        Dim DjSum(,) As Decimal
        Dim DwkSum(,) As Decimal


        Dim DsORG_TOTAL As Decimal
        Dim DhORG_TOTAL As Decimal
        Dim DsCHA_TOTAL As Decimal
        Dim DhCHA_TOTAL As Decimal

        Dim DwrTOTAL As Decimal
        Dim IrTOTAL As Decimal
        Dim Dwr456_TOTAL As Decimal
        Dim Ir456_TOTAL As Decimal
        Dim DWR456SUM_TOTAL As Decimal
        Dim IR456SUM_TOTAL As Decimal
        Dim DWR456SUM_SUB As Decimal
        Dim IR456SUM_SUB As Decimal
        Dim DwrSUM_TOTAL As Decimal
        Dim IrSUM_TOTAL As Decimal
        Dim KNTOTAL As Decimal
        Dim KNTOTAL_NANG As Decimal


        Dim strACCOUNT_INFO As String

        Dim nACCOUNT_START As Integer
        Dim nACCOUNT_END As Integer
        Dim nMONTH_START As Integer
        Dim nMONTH_END As Integer
        Dim nARR_ROW_MAX, nGURAR_ROW, nPRINT_ROW As Integer
        Dim nSUM As Integer
        Dim strDATEA, strDATEB As String
        Dim ConnDb As OleDb.OleDbConnection
        Dim rs As OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader

        Dim DkA_TOTAL_TEMP As Decimal
        Dim DkA_TOTAL_NANG_TEMP As Decimal
        Dim DkD_TOTAL_TEMP As Decimal
        Dim DkD_TOTAL_NANG_TEMP As Decimal


        ' The print form is created before any check below can return early. It is registered in
        ' config.al독립폼 only just before it is shown.
        frm인쇄 = New frmPRINT

        frm인쇄.Text = Me.Text
        frm인쇄.Title = Me.Text

        frm인쇄.c환경폭디폴트 = "8;1;1;7;12;12;12;12"
        frm인쇄.c환경폰트디폴트 = "HY신명조,HY신명조,HY신명조,HY신명조,HY신명조,HY신명조,HY신명조,HY신명조"

        ' Each spFIELD row holds a key, a picture format and a header text. frm인쇄.pos looks columns
        ' up by these keys, and only D0 and D3 receive values in this method.
        frm인쇄.spFIELD = New String(,) {{"사업명", "", ""},
        {"D0", config.xxPICGUM, "전월미집행액"},
        {"D1", config.xxPICGUM, "전년대비증감"},
        {"D2", config.xxPICGUM, "당월예산액"},
    {"D3", config.xxPICGUM, "당월집행액"}}
        frm인쇄.spEXTEND = New String(-1, -1) {}

        ' Every column is right-aligned first, and then the 사업명 column alone is switched to left
        ' alignment. This order matters, because the range assignment would otherwise overwrite
        ' the single-column setting.
        frm인쇄.fpS.Columns(0, frm인쇄.fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        frm인쇄.fpS.Columns(frm인쇄.pos("사업명", True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

        ' A text cell type makes the spreadsheet show exactly the strings TRG produces, rather
        ' than reformatting them as numbers.
        frm인쇄.fpS.Columns(0, frm인쇄.fpS.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType

        fpUTIL.fp속성복사(frm인쇄.fpS, Me.myfps2, False) '출력할곳에 속성을 복사해주고

        ' The string is built by appending "01" and the two-digit value of LASTDAY to s당기종료월. Its
        ' year is then used in the subtitle and the D0 header.
        strDATE_FR = s당기종료월 & "01" & STRZERO(LASTDAY(CTOD(YEAR4(s당기종료월 & "-12-01"))), 2)

        strDATE20 = s전기종료월 & "01" & STRZERO(LASTDAY(CTOD(YEAR4(s전기종료월 & "-02-01"))), 2)
        frm인쇄.SubTitle = New String() {YEAR4(s당기시작월) & "년" & YEAR4(strDATE_FR), YEAR4(s전기시작월) & "년" & YEAR4(strDATE20)}

        ' The D0 header covers the base period (s당기시작월 to s당기종료월), and the D3 header covers the
        ' comparison period (s전기시작월 to s전기종료월).
        frm인쇄.fpS.ColumnHeader.Cells(0, frm인쇄.pos("D0", True)).Text = YEAR4(s당기시작월) & "년" & "1월~" & YEAR4(strDATE_FR) & "년" & "1월"
        frm인쇄.fpS.ColumnHeader.Cells(0, frm인쇄.pos("D3", True)).Text = YEAR4(s전기시작월) & "년" & "1월~" & YEAR4(strDATE20) & "년" & "1월"

        ' The upper bound of GURARR sets the account range for DkSum. The first query filters on
        ' [계정]<=x계정최대인덱스 so that account numbers stay inside it, and index 398 is read later, so
        ' the bound must be at least 398.
        nARR_ROW_MAX = config.GURARR.GetUpperBound(0)
        ReDim DkSum(nARR_ROW_MAX, 2)
        ReDim DjSum(5, 2) '전년
        ReDim DwkSum(5, 2) '금년 누계

        ' Both period-end values must pass MISUCHECK, or the report stops before any database
        ' work.
        If MainUt.MISUCHECK("LormeLia", s당기종료월, Nothing) = False Then Return
        If MainUt.MISUCHECK("LormeLia", s전기종료월, Nothing) = False Then Return


        ' nMONTH_START and nMONTH_END are derived from s당기시작월 and s당기종료월. They bound the month columns
        ' summed for the base period.
        nMONTH_START = MONTH(CTOD(YEAR4(s당기시작월 & "-01-01")))
        nMONTH_END = MONTH(CTOD(YEAR4(s당기종료월 & "-01-01")))

        ConnDb = New OleDb.OleDbConnection(ConnStr)
        ConnDb.Open()
        Try
        rs = ConnDb.CreateCommand

        ' The table name is built from the first two characters of s당기시작월, so each base period reads
        ' its own 지출기안 table.
        rs.CommandText = " " & vbNewLine _
                & "  SELECT *  " & vbNewLine _
                & "    FROM " & vbNewLine _
                & "            [지출기안." & drLEFT(s당기시작월, 2) & "]" & vbNewLine _
                & "  WHERE   [계정]<=" & x계정최대인덱스

        rd = rs.ExecuteReader
        Do Until rd.Read = False
            nACCOUNT_START = rd.Item("계정")
            For k = nMONTH_START To nMONTH_END
                strDATEA = "[" & STRZERO(k, 2)
                strDATEB = "[" & STRZERO(k, 2)

                ' Accounts 341 through 397 only accumulate their month columns. Accounts for which
                ' isCHA is true add strDATEA and subtract strDATEB, and all other accounts apply
                ' the opposite signs.
                If nACCOUNT_START >= 341 And nACCOUNT_START <= 397 Then
                    DkSum(nACCOUNT_START, 1) = DkSum(nACCOUNT_START, 1) + rd.Item(strDATEA)
                ElseIf MainUt.isCHA(nACCOUNT_START) Then
                    DkSum(nACCOUNT_START, 1) = DkSum(nACCOUNT_START, 1) + rd.Item(strDATEA)
                    DkSum(nACCOUNT_START, 1) = DkSum(nACCOUNT_START, 1) - rd.Item(strDATEB)
                Else
                    DkSum(nACCOUNT_START, 1) = DkSum(nACCOUNT_START, 1) - rd.Item(strDATEA)

                    DkSum(nACCOUNT_START, 1) = DkSum(nACCOUNT_START, 1) + rd.Item(strDATEB)
                End If

            Next k
        Loop
        rd.Close()

        ' i restarts at zero because it numbers the rows of this second reader. Row n goes to
        ' DjSum(n, …), and rows 3, 4 and 5 feed the summary lines below.
        i = 0
        rs.CommandText = " " & vbNewLine _
                & "SELECT *" & vbNewLine _
                & "FROM [지출기안." & drLEFT(s당기시작월, 2) & "]"


        rd = rs.ExecuteReader
        Do Until rd.Read = False
            nACCOUNT_START = rd.Item("계정")
            i = i + 1
            DjSum(i, 1) = rd.Item("합계")

            DjSum(i, 2) = rd.Item("기금")
            ' For accounts 42 and 43 only, the base-period month columns are also summed into
            ' DsORG_TOTAL and DhORG_TOTAL respectively.
            If nACCOUNT_START = 42 Or nACCOUNT_START = 43 Then
                For k = nMONTH_START To nMONTH_END
                    strDATEA = "[" & STRZERO(k, 2)
                    strDATEB = "[" & STRZERO(k, 2)
                    If nACCOUNT_START = 42 Then
                        DsORG_TOTAL = DsORG_TOTAL + rd.Item(strDATEA)
                    Else
                        DhORG_TOTAL = DhORG_TOTAL + rd.Item(strDATEA)
                    End If

                Next
            End If
            ' nACCOUNT_START is reused here to hold a month number. If that month is 4, k runs 1
            ' to 3, so column 1 adds only the months before the period start.
            nACCOUNT_START = MONTH(CTOD(YEAR4(s당기시작월 & "-01-01")))

            For k = 1 To nACCOUNT_START - 1
                strDATEA = "[" & STRZERO(k, 2)
                strDATEB = "[" & STRZERO(k, 2)
                DjSum(i, 1) = DjSum(i, 1) + rd.Item(strDATEA)
                DjSum(i, 1) = DjSum(i, 1) - rd.Item(strDATEB)
            Next

            ' Column 2 runs from month 1 through the end month inclusive. For an end month of 6, k
            ' runs 1 to 6.
            nACCOUNT_END = MONTH(CTOD(YEAR4(s당기종료월 & "-01-01")))

            For k = 1 To nACCOUNT_END
                strDATEA = "[" & STRZERO(k, 2)
                strDATEB = "[" & STRZERO(k, 2)
                DjSum(i, 2) = DjSum(i, 2) + rd.Item(strDATEA)
                DjSum(i, 2) = DjSum(i, 2) - rd.Item(strDATEB)
            Next
        Loop
        rd.Close()

        ' When both periods are identical, the comparison figures are copied from the base figures
        ' instead of being queried again. Only DkSum accounts from 341 up to x계정최대인덱스 get column 2
        ' this way, so lower accounts keep zero in that column.
        If s당기시작월 = s전기시작월 And s당기종료월 = s전기종료월 Then
            For i = 341 To x계정최대인덱스
                DkSum(i, 2) = DkSum(i, 1)
            Next i
            For k = 1 To 5
                For j = 1 To 2
                    DwkSum(k, j) = DjSum(k, j)
                Next j
            Next k
            DsCHA_TOTAL = DsORG_TOTAL
            DhCHA_TOTAL = DhORG_TOTAL

        Else
            ' The month bounds are recomputed from s전기시작월 and s전기종료월, overwriting the base-period
            ' values, which are no longer needed.
            nMONTH_START = MONTH(CTOD(YEAR4(s전기시작월 & "-01-01")))
            nMONTH_END = MONTH(CTOD(YEAR4(s전기종료월 & "-01-01")))


            ' This query mirrors the base query, but it reads the table chosen by s전기시작월 and fills
            ' column 2 of DkSum.
            rs.CommandText = " " & vbNewLine _
                      & "  SELECT *  " & vbNewLine _
                      & "    FROM " & vbNewLine _
                      & "            [지출기안." & drLEFT(s전기시작월, 2) & "]" & vbNewLine _
                      & "  WHERE   [계정]<=" & x계정최대인덱스

            rd = rs.ExecuteReader
            Do Until rd.Read = False
                nACCOUNT_START = rd.Item("계정")
                For k = nMONTH_START To nMONTH_END
                    strDATEA = "[" & STRZERO(k, 2)
                    strDATEB = "[" & STRZERO(k, 2)

                    If nACCOUNT_START >= 341 And nACCOUNT_START <= 397 Then
                        DkSum(nACCOUNT_START, 2) = DkSum(nACCOUNT_START, 2) + rd.Item(strDATEA)
                    ElseIf MainUt.isCHA(nACCOUNT_START) Then
                        DkSum(nACCOUNT_START, 2) = DkSum(nACCOUNT_START, 2) + rd.Item(strDATEA)
                        DkSum(nACCOUNT_START, 2) = DkSum(nACCOUNT_START, 2) - rd.Item(strDATEB)
                    Else
                        DkSum(nACCOUNT_START, 2) = DkSum(nACCOUNT_START, 2) - rd.Item(strDATEA)
                        DkSum(nACCOUNT_START, 2) = DkSum(nACCOUNT_START, 2) + rd.Item(strDATEB)

                    End If

                Next k

            Loop
            rd.Close()

            ' Row numbering restarts so that DwkSum rows line up with the DjSum rows of the base
            ' period.
            i = 0

            rs.CommandText = " " & vbNewLine _
                    & "SELECT *" & vbNewLine _
                    & "FROM [지출기안." & drLEFT(s전기시작월, 2) & "]"

            rd = rs.ExecuteReader
            Do Until rd.Read = False
                nACCOUNT_START = rd.Item("계정")
                i = i + 1
                DwkSum(i, 1) = rd.Item("합계")

                DwkSum(i, 2) = rd.Item("기금")

                ' Accounts 42 and 43 feed DsCHA_TOTAL and DhCHA_TOTAL here, in parallel with the
                ' base-period totals.
                If nACCOUNT_START = 42 Or nACCOUNT_START = 43 Then
                    For k = nMONTH_START To nMONTH_END
                        strDATEA = "[" & STRZERO(k, 2)
                        strDATEB = "[" & STRZERO(k, 2)
                        If nACCOUNT_START = 42 Then
                            DsCHA_TOTAL = DsCHA_TOTAL + rd.Item(strDATEA)
                        Else
                            DhCHA_TOTAL = DhCHA_TOTAL + rd.Item(strDATEA)
                        End If

                    Next
                End If
                nACCOUNT_START = MONTH(CTOD(YEAR4(s전기시작월 & "-01-01")))

                For k = 1 To nACCOUNT_START - 1
                    strDATEA = "[" & STRZERO(k, 2)
                    strDATEB = "[" & STRZERO(k, 2)
                    DwkSum(i, 1) = DwkSum(i, 1) + rd.Item(strDATEA)
                    DwkSum(i, 1) = DwkSum(i, 1) - rd.Item(strDATEB)

                Next
                nACCOUNT_END = MONTH(CTOD(YEAR4(s전기종료월 & "-01-01")))

                For k = 1 To nACCOUNT_END
                    strDATEA = "[" & STRZERO(k, 2)
                    strDATEB = "[" & STRZERO(k, 2)
                    DwkSum(i, 2) = DwkSum(i, 2) + rd.Item(strDATEA)
                    DwkSum(i, 2) = DwkSum(i, 2) - rd.Item(strDATEB)


                Next
            Loop
            rd.Close()
        End If
        ' The connection is closed only after every reader on this path has been closed.
        Finally
            ConnDb.Close()
        End Try
        i = 0

        ' For example, DjSum(3,1)=1000, DsORG_TOTAL=200 and DjSum(3,2)=300 give DwrTOTAL=900. The
        ' line-4 figures are combined the same way with DhORG_TOTAL, and the two results are added
        ' for the grand total.
        DwrTOTAL = DjSum(3, 1) + DsORG_TOTAL - DjSum(3, 2)
        Dwr456_TOTAL = DjSum(4, 1) + DhORG_TOTAL - DjSum(4, 2)
        DWR456SUM_TOTAL = DwrTOTAL + Dwr456_TOTAL

        ' The comparison-period counterparts are built from DwkSum, DsCHA_TOTAL and DhCHA_TOTAL
        ' with the same formula.
        IrTOTAL = DwkSum(3, 1) + DsCHA_TOTAL - DwkSum(3, 2)
        Ir456_TOTAL = DwkSum(4, 1) + DhCHA_TOTAL - DwkSum(4, 2)
        IR456SUM_TOTAL = IrTOTAL + Ir456_TOTAL


        ' Clearing the rows starts the sheet empty. Each block below grows RowCount by one and
        ' writes to the new last row.
        frm인쇄.fpS.RowCount = 0


        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1
        ' The first summary row shows the combined base and comparison grand totals,
        ' DWR456SUM_TOTAL and IR456SUM_TOTAL.
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = "총계" & "("
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DWR456SUM_TOTAL, xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(IR456SUM_TOTAL, xxPICGUM, "F0")

        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = " 1.업무비+인건비"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DwrTOTAL, xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(IrTOTAL, xxPICGUM, "F0")

        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = " 공,노"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DjSum(3, 1), xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(DwkSum(3, 1), xxPICGUM, "F0")


        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = " 직무(과목41)"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DsORG_TOTAL, xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(DsCHA_TOTAL, xxPICGUM, "F0")


        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = " 판관(과목111)"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DjSum(3, 2), xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(DwkSum(3, 2), xxPICGUM, "F0")


        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = " 2.사업비"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(Dwr456_TOTAL, xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(Ir456_TOTAL, xxPICGUM, "F0")


        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = "  경상"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DjSum(4, 1), xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(DwkSum(4, 1), xxPICGUM, "F0")


        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = "    (과목411)"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DhORG_TOTAL, xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(DhCHA_TOTAL, xxPICGUM, "F0")

        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = "    (과목412)"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DjSum(4, 2), xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(DwkSum(4, 2), xxPICGUM, "F0")

        nSUM = 0
        ' One row is reserved here, and nGURAR_ROW remembers it so the 사업계 subtotal can be written
        ' back into it after the loop.
        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1
        nGURAR_ROW = frm인쇄.fpS.RowCount - 1
        ' Positions start at 10, so GURARR인덱스정렬 entries 0 to 9 are skipped. Each position is
        ' mapped to a GURARR index, which also indexes DkSum.
        For j = 9 + 1 To nARR_ROW_MAX
            nCHASEONG_INDEX = GURARR인덱스정렬(j)
            strACCOUNT_INFO = drLEFT(GURARR(nCHASEONG_INDEX), 4)
            ' Only entries whose first two characters are 사업 are passed to F행추가 with their
            ' base and comparison sums. The running totals are the last two arguments.
            If drLEFT(strACCOUNT_INFO, 2) = "사업" Then
                Call F행추가(nCHASEONG_INDEX, nSUM, DkSum(nCHASEONG_INDEX, 1), DkSum(nCHASEONG_INDEX, 2), DkA_TOTAL_TEMP, DkA_TOTAL_NANG_TEMP)
            End If
        Next j
        ' nPRINT_ROW is pointed back at the reserved row, so the subtotal lands above whatever
        ' rows followed it.
        nPRINT_ROW = nGURAR_ROW
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = "사업계"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DkA_TOTAL_TEMP, xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(DkA_TOTAL_NANG_TEMP, xxPICGUM, "F0")

        ' A blank spacer row is added only when either subtotal is nonzero.
        If DkA_TOTAL_TEMP <> 0 Or DkA_TOTAL_NANG_TEMP <> 0 Then
            frm인쇄.fpS.RowCount += 1
        End If

        ' The 비목 group repeats the same pattern, with fresh totals and a new reserved row.
        DkD_TOTAL_TEMP = 0
        DkD_TOTAL_NANG_TEMP = 0
        frm인쇄.fpS.RowCount += 1

        nPRINT_ROW = frm인쇄.fpS.RowCount - 1
        nGURAR_ROW = frm인쇄.fpS.RowCount - 1
        nSUM = 0
        For j = 9 + 1 To nARR_ROW_MAX
            nCHASEONG_INDEX = GURARR인덱스정렬(j)
            strACCOUNT_INFO = drLEFT(GURARR(nCHASEONG_INDEX), 4)
            If drLEFT(strACCOUNT_INFO, 2) = "비목" Then
                Call F행추가(nCHASEONG_INDEX, nSUM, DkSum(nCHASEONG_INDEX, 1), DkSum(nCHASEONG_INDEX, 2), DkD_TOTAL_TEMP, DkD_TOTAL_NANG_TEMP)
            End If
        Next j
        nPRINT_ROW = nGURAR_ROW
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = "비목계"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DkD_TOTAL_TEMP, xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(DkD_TOTAL_NANG_TEMP, xxPICGUM, "F0")

        If DkD_TOTAL_TEMP <> 0 Or DkD_TOTAL_NANG_TEMP <> 0 Then
            frm인쇄.fpS.RowCount += 1
        End If
        ' KNTOTAL adds the grand total and both group subtotals. For example, 900 + 500 + 250
        ' gives 1650 for the base period.
        KNTOTAL = DWR456SUM_TOTAL + DkA_TOTAL_TEMP + DkD_TOTAL_TEMP
        KNTOTAL_NANG = IR456SUM_TOTAL + DkA_TOTAL_NANG_TEMP + DkD_TOTAL_NANG_TEMP
        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1

        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = "경상금계"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(KNTOTAL, xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(KNTOTAL_NANG, xxPICGUM, "F0")

        ' This empty row separates the blocks, as do the other bare increments that follow.
        frm인쇄.fpS.RowCount += 1

        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = "집행잔액"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DjSum(5, 1), xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(DwkSum(5, 1), xxPICGUM, "F0")
        frm인쇄.fpS.RowCount += 1

        ' 경상금계+잔액 adds the fifth reader row's column 1 to KNTOTAL. For example, 1650 + 350 gives
        ' 2000.
        DwrSUM_TOTAL = KNTOTAL + DjSum(5, 1)
        IrSUM_TOTAL = KNTOTAL_NANG + DwkSum(5, 1)

        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = "경상금계+잔액"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DwrSUM_TOTAL, xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(IrSUM_TOTAL, xxPICGUM, "F0")
        frm인쇄.fpS.RowCount += 1
        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1

        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = "    2.전년도이월금"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DjSum(5, 2), xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(DwkSum(5, 2), xxPICGUM, "F0")
        frm인쇄.fpS.RowCount += 1
        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1

        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = " 전체잔액"
        ' The 전체잔액 row reads account 398 directly from DkSum. Account 398 falls outside the 341 to
        ' 397 branch, so it is summed by the isCHA or the sign-reversed rule.
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DkSum(398, 1), xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(DkSum(398, 2), xxPICGUM, "F0")


        frm인쇄.fpS.RowCount += 1

        ' The 사업비 figure takes the carry-forward in column 2 of row 5 and account 398 away from
        ' the sum above. For example, 2000 − 400 − 600 gives 1000.
        DWR456SUM_SUB = DwrSUM_TOTAL - DjSum(5, 2) - DkSum(398, 1)
        IR456SUM_SUB = IrSUM_TOTAL - DwkSum(5, 2) - DkSum(398, 2)


        frm인쇄.fpS.RowCount += 1
        nPRINT_ROW = frm인쇄.fpS.RowCount - 1


        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("사업명", True)).Text = "사업비"
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D0", True)).Text = TRG(DWR456SUM_SUB, xxPICGUM, "F0")
        frm인쇄.fpS.Cells(nPRINT_ROW, frm인쇄.pos("D3", True)).Text = TRG(IR456SUM_SUB, xxPICGUM, "F0")

        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' When cfg숫자 returns 0, the print form opens as an MDI child of config.n메인폼; otherwise it
        ' opens as a separate window.
        If cfg숫자("04", "Vs_출력", "") = 0 Then
            frm인쇄.MdiParent = config.n메인폼
        End If
        config.al독립폼.Add(New Object() {frm인쇄, ""})
        frm인쇄.Show()
    End Sub
End Class
