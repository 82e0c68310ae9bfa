Imports System.Data.OleDb
Imports VelnoLia.Util
Imports dznet
Partial Public Class GURMULTI : Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region
    ''' <summary>
    ''' vjx and vjz hold the customer code and employee number used as filters in bt검색_Click; a
    ''' value of zero or less turns that filter off even when its checkbox is ticked.
    ''' </summary>
    Dim vjx, vjz As Integer
    ''' <summary>
    ''' vkb and vkc are the start and end dates as DTOC strings, compared as quoted values against
    ''' ARI_ILA in every query.
    ''' </summary>
    Dim vkb, vkc As String
    ''' <summary>
    ''' vkd and vke are passed to DemoCheck with the dates and then bound the loop that issues one
    ''' query per step, each step matching ARI_NO by the prefix cYY gives for it.
    ''' </summary>
    Dim vkd, vke As Integer
    ''' <summary>
    ''' When b부가세분리 is true, amounts are split into supply and VAT: per line when the total-split box
    ''' is off and the line carries no separate tax, or per grid row after grouping when the box is
    ''' on.
    ''' </summary>
    Dim b부가세분리 As Boolean
    ''' <summary>
    ''' dv판매 is the sorted view of all loaded sale lines that drives grouping; dv품목 is a product code
    ''' and name view sorted by PROD_CODE.
    ''' </summary>
    Dim dv판매, dv품목 As DataView
    ''' <summary>
    ''' fp검색창유틸 maps column names to grid column indexes through pos; when b수주만인쇄 is true the query joins a
    ''' derived table matched on ARI_NO.
    ''' </summary>
    Dim vlo As ArrayList
    Dim b수주만인쇄 As Boolean
    ''' <summary>
    ''' Loads sale lines for the date range, merges them into grid rows by the key from F키, sums
    ''' amounts per row, optionally splits row totals into supply and VAT, then formats the money
    ''' columns and writes the grand totals to lb합계.
    ''' </summary>
    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        Dim dao As OleDbDataAdapter
        Dim query As String, 키 As String
        Dim con As OleDbConnection
        Dim 테이블 As String
        Dim nDate As Integer
        Dim 부모키 As String, 품명 As String
        Dim nDR As Integer
        Dim rst As DataTable, rst_IO As DataTable
        Dim 금액 As Decimal, 세액 As Decimal, i As Integer, 공급가 As Decimal, 부가세 As Decimal
        Dim 계정 As Integer, 고유코드 As Integer
        Dim 총액 As Decimal, 총세 As Decimal
        Dim 순번 As Integer, 차대 As Integer, 전표번호 As Integer
        Dim 출력여부 As Boolean
        Dim 합계금액 As Decimal, 합계세액 As Decimal

        ' ENV("4") being zero ends the search before anything changes; F키 reads the same setting.
        If ENV("4") = 0 Then Exit Sub
        vkb = DTOC(dt1.Value, False, 0) : vkc = DTOC(dt2.Value, False, 0)
        ' A False result from DemoCheck stops the search before the grid is cleared.
        If DemoCheck(vkb, vkc, vkd, vke, True) = False Then Exit Sub

        Cursor = Cursors.WaitCursor

        ' The grid is emptied first because later steps find existing rows by key, and old rows
        ' would otherwise collect new sums.
        FpS.RowCount = 0

        con = New OleDbConnection(ConnStr)
        테이블 = S거래한선
        If b수주만인쇄 = True Then
            테이블 = S거래한선 & ", ( SELECT ARI_NO,STKA_SNO FROM YEEUN" & CByte(21) & ") AS BOO WHERE A.ARI_NO = BOO.ARI_NO"
        End If

        con.Open()

        rst = New DataTable
        ' Every step's rows are appended to the same DataTable by Fill, so rst ends up holding the
        ' whole range.
        For nDate = vkd To vke
            query = "AND A.ARI_NO LIKE '" & cYY(nDate) & "%'"
            query = "SELECT A.ARI_NO,A.ARI_ILA,A.DRG_CODE,A.DRG_GICO,A.SUB_SEQ,A.DRG_INAM,A.SIZ_NAME,A.DRG_USPR,A.DRG_INQT,A.DRG_UPAY,A.DRG_UNTX FROM " & 테이블 & " " & query
            query = query _
                    & " AND A.ARI_ILA>=" & vbQuote & vkb & vbQuote _
                    & " AND A.ARI_ILA<=" & vbQuote & vkc & vbQuote
            ' Both filters apply only when both boxes are ticked and both codes are positive;
            ' otherwise the first branch whose box is ticked and whose code is positive applies
            ' alone.
            If ck거래처별.Checked = True And vjx > 0 And (ck사원별.Checked = True And vjz > 0) Then
                query = query & " AND A.GUE_CODE=" & vjx & " AND A.GUE_CODE=" & vjx & " AND A.GSA_SANO=" & vjz
            ElseIf ck거래처별.Checked = True And vjx > 0 Then
                query = query & " AND A.GUE_CODE=" & vjx & " AND A.GUE_CODE=" & vjx & " "
            ElseIf ck사원별.Checked = True And vjz > 0 Then
                query = query & " AND A.GSA_SANO=" & vjz
            End If

            dao = New OleDbDataAdapter(query, con)
            ' A failed query shows its message, restores the cursor and abandons the search,
            ' leaving the grid empty.
            Try
                dao.Fill(rst)
            Catch ex As Exception
                con.Close() : Cursor = Cursors.Arrow : MsgBox(ex.Message) : Exit Sub
            End Try
        Next

        ' Sorting by ARI_NO and then DRG_INAM fixes the order in which lines reach the grid, so
        ' new group rows appear in the order their keys are first seen.
        dv판매 = New DataView(rst)
        dv판매.RowStateFilter = DataViewRowState.CurrentRows
        dv판매.Sort = "ARI_NO ASC,DRG_INAM"

        query = "SELECT PROD_CODE,PRO_NAME FROM HEADER(1 1)"
        dao = New OleDbDataAdapter(query, con)
        rst_IO = New DataTable : dao.Fill(rst_IO)
        dv품목 = New DataView(rst_IO)
        dv품목.RowStateFilter = DataViewRowState.CurrentRows
        dv품목.Sort = "PROD_CODE"

        con.Close()

        '입력부분
        For i = 0 To dv판매.Count - 1
            계정 = dv판매(i).Item("ARI_DSA")
            고유코드 = dv판매(i).Item("DRG_GOYU")
            ' For accounts 12 and 22, the text columns are rewritten through NullToStr.
            If 계정 = 12 Or 계정 = 22 Then
                dv판매(i).Item("DRG_UNTX") = dv판매(i).Item("DRG_UNTX")
                dv판매(i).Item("DRG_TENO") = NullToStr(dv판매(i).Item("DRG_TENO"))
                dv판매(i).Item("DRG_HINA") = NullToStr(dv판매(i).Item("DRG_HINA"))
                dv판매(i).Item("GUBI_COD") = NullToStr(dv판매(i).Item("GUBI_COD"))
                dv판매(i).Item("DRG_CID1") = NullToStr(dv판매(i).Item("DRG_CID1"))
                dv판매(i).Item("DRG_CID2") = NullToStr(dv판매(i).Item("DRG_CID2"))
                dv판매(i).Item("DRG_CID3") = NullToStr(dv판매(i).Item("DRG_CID3"))
            End If
            전표번호 = NullToNum(dv판매(i).Item("ARI_NO"))
            순번 = NullToNum(dv판매(i).Item("DRG_KIJU"))
            차대 = NullToNum(dv판매(i).Item("DRG_STEP"))

            출력여부 = True
            출력여부 = 출력여부 AndAlso (PART_FOUND(전표번호, 차대) OrElse vlo.Count > 0)
            ' Lines that fail the check get an empty key and are skipped entirely.
            If 출력여부 Then
                키 = F키(i)
            Else
                키 = ""
            End If

            If 키 <> "" Then
                ' A result of -1 means no row has this key yet, so a row is appended and its
                ' descriptive cells are filled from this first line only; later lines with the
                ' same key only add to the sums.
                nDR = FSCAN(Fp, 키, fp검색창유틸.pos("F키", True, True), False, 0)
                If nDR = -1 Then
                    FpS.RowCount += 1 : nDR = FpS.RowCount - 1
                    FpS.Cells(nDR, fp검색창유틸.pos("F키", True, True)).Text = 키
                    부모키 = NullToStr(dv판매(i).Item("PARENT_KEYS"))
                    FpS.Cells(nDR, fp검색창유틸.pos("PARENT_KEYS", True, True)).Text = NullToStr(dv판매(i).Item("PARENT_KEYS"))
                    FpS.Cells(nDR, fp검색창유틸.pos("VIEW_FLAG", True, True)).Text = NullToStr(dv판매(i).Item("VIEW_FLAG"))
                    FpS.Cells(nDR, fp검색창유틸.pos("PROD_CODE", True, True)).Text = NullToStr(dv판매(i).Item("PROD_CODE"))
                    FpS.Cells(nDR, fp검색창유틸.pos("PROD_NAME", True, True)).Text = NullToStr(dv판매(i).Item("PROD_NAME"))
                    FpS.Cells(nDR, fp검색창유틸.pos("PART_CHECK", True, True)).Text = NullToStr(dv판매(i).Item("PART_CHECK"))
                    FpS.Cells(nDR, fp검색창유틸.pos("SIZ_NAME", True, True)).Text = NullToStr(dv판매(i).Item("SIZ_NAME"))
                    FpS.Cells(nDR, fp검색창유틸.pos("PART_MC", True, True)).Value = BooIF(부모키 <> "", True, False)

                    FpS.Cells(nDR, fp검색창유틸.pos("품명확인여부", True, True)).Text = 부모키
                    FpS.Cells(nDR, fp검색창유틸.pos("출고일자", True, True)).Text = YEAR4(CStr(dv판매(i).Item("ARI_NO")))
                    FpS.Cells(nDR, fp검색창유틸.pos("참조", True, True)).Text = NullToStr(dv판매(i).Item("SJG_BIGO"))

                    FpS.Cells(nDR, fp검색창유틸.pos("DRG_KIJU", True, True)).Value = dv판매(i).Item("DRG_KIJU")

                    FpS.Cells(nDR, fp검색창유틸.pos("SEQ_NO", True, True)).Text = CStr(고유코드)
                    FpS.Cells(nDR, fp검색창유틸.pos("ARI_DSA", True, True)).Text = CStr(dv판매(i).Item("ARI_DSA"))
                    FpS.Cells(nDR, fp검색창유틸.pos("DRG_GOYU", True, True)).Text = CStr(dv판매(i).Item("DRG_GOYU"))
                    FpS.Cells(nDR, fp검색창유틸.pos("DRG_UPUM", True, True)).Text = CStr(dv판매(i).Item("DRG_UPUM"))
                    FpS.Cells(nDR, fp검색창유틸.pos("DRG_UBUN", True, True)).Text = CStr(dv판매(i).Item("DRG_UBUN"))
                End If
                금액 = CDec(dv판매(i).Item("DRG_UPAY"))
                세액 = CDec(dv판매(i).Item("DRG_UNTX"))
                총세 = CDec(dv판매(i).Item("DRG_NTXM"))

                ' Per-line split when the line has no separate tax: 세액 1005 gives 1005 / 1.1 =
                ' 913.6, truncated to a supply of 913 and VAT of 92.
                If ck총액나누기.Checked = False And b부가세분리 = True And 총세 = 0 Then
                    공급가 = Int(세액 / 1.1)
                    부가세 = 세액 - 공급가
                Else
                    공급가 = 세액 : 부가세 = 총세
                End If

                ' Accounts 1, 5, 11 and 12 add the tax-column amount to DRG_UPAY, and only account
                ' 1 also adds the separate tax to 총세금.
                If 계정 = 1 Or 계정 = 5 Or 계정 = 11 Or 계정 = 12 Then
                    FpS.Cells(nDR, fp검색창유틸.pos("DRG_UPAY", True, True)).Value += 세액
                    If 계정 = 1 Then
                        FpS.Cells(nDR, fp검색창유틸.pos("총세금", True, True)).Value += 총세
                    End If
                End If
                ' Accounts outside 5, 6, 11 and 12 add the amount and the split supply and VAT;
                ' COLUMN_FLAG then counts every line merged into the row.
                If ASCAN(New Integer() {5, 6, 11, 12}, 계정) = -1 Then
                    FpS.Cells(nDR, fp검색창유틸.pos("데이터행수", True, True)).Value += 금액
                    FpS.Cells(nDR, fp검색창유틸.pos("DRG_INQT", True, True)).Value += 공급가
                    FpS.Cells(nDR, fp검색창유틸.pos("DRG_PDAM", True, True)).Value += 부가세
                End If
                FpS.Cells(nDR, fp검색창유틸.pos("COLUMN_FLAG", True, True)).Value += 1
                FpS.Cells(nDR, fp검색창유틸.pos("전표종류", True, True)).Value = ILUTIL.F계정2전표종류(계정)

            End If
        Next
        ' Row-level split of amount plus tax: a total of 10005 rounds 9095.45 to 9095 with VAT
        ' 910; Int(909.5) = 909 is below 910, so the result is moved to 9096 and 909.
        If ck총액나누기.Checked = True And b부가세분리 = True Then
            For nDR = 0 To FpS.RowCount - 1
                총액 = FpS.Cells(nDR, fp검색창유틸.pos("데이터행수", True, True)).Value + FpS.Cells(nDR, fp검색창유틸.pos("총세금", True, True)).Value
                공급가 = ROUND(총액 / 1.1, 0) : 부가세 = 총액 - 공급가
                If (Int(공급가 / 10)) < 부가세 Then 공급가 = 공급가 + 1 : 부가세 = 부가세 - 1
                FpS.Cells(nDR, fp검색창유틸.pos("DRG_UPAY", True, True)).Value = 공급가
                FpS.Cells(nDR, fp검색창유틸.pos("DRG_UNTX", True, True)).Value = 부가세
            Next
        End If

        Dim 구분 As Integer
        Dim 보조 As Integer

        ' Formatting pass over the finished rows, which also accumulates the grand totals from
        ' DRG_UPAY and DRG_UNTX.
        For nDR = 0 To FpS.RowCount - 1
            품명 = FpS.Cells(nDR, fp검색창유틸.pos("PROD_NAME", True, True)).Text
            보조 = FpS.Cells(nDR, fp검색창유틸.pos("COLUMN_FLAG", True, True)).Value
            구분 = drVAL(FpS.Cells(nDR, fp검색창유틸.pos("ARI_DSA", True, True)).Text, True)

            금액 = FpS.Cells(nDR, fp검색창유틸.pos("DRG_UPAY", True, True)).Value
            세액 = FpS.Cells(nDR, fp검색창유틸.pos("DRG_UNTX", True, True)).Value

            FpS.Cells(nDR, fp검색창유틸.pos("공급액", True, True)).Text = TRG(금액, xxPICGUM, "Z,ZZZ,ZZZ,ZZR")
            FpS.Cells(nDR, fp검색창유틸.pos("세　액", True, True)).Text = TRG(세액, xxPICGUM, "Z,ZZZ,ZZZ,ZZR")
            FpS.Cells(nDR, fp검색창유틸.pos("합　계", True, True)).Text = TRG(금액 + 세액, xxPICGUM, "Z,ZZZ,ZZZ,ZZR")
            합계금액 += 금액 : 합계세액 += 세액

            금액 = FpS.Cells(nDR, fp검색창유틸.pos("총세금", True, True)).Value
            FpS.Cells(nDR, fp검색창유틸.pos("총세금", True, True)).Text = TRG(금액, xxPICGUM, "Z,ZZZ,ZZZ,ZZR")
            FpS.Cells(nDR, fp검색창유틸.pos("총액", True, True)).Value = FpS.Cells(nDR, fp검색창유틸.pos("총세금", True, True)).Value
            ' Rows that merged more than one line get a marker appended in ARI_STAS, spanning two
            ' columns.
            If FpS.Cells(nDR, fp검색창유틸.pos("COLUMN_FLAG", True, True)).Value > 1 Then
                FpS.Cells(nDR, fp검색창유틸.pos("ARI_STAS", True, True)).ColumnSpan = 2
                FpS.Cells(nDR, fp검색창유틸.pos("ARI_STAS", True, True)).Text += "¤총액¤"
            End If
        Next
        lb합계.Text = "총금액:" & TRG(합계금액, xxPICGUM, "#####,###,##0").Trim & "　총세액:" & TRG(합계세액, xxPICGUM, "#####,###,##0").Trim
        Call KEYSET(sender, e)

        bt검색.BackColor = SystemColors.Control : bt검색.ForeColor = Color.Black : Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Builds the grouping key for line i from the output option: the first option uses DRG_CODE
    ''' alone, the second adds ARI_NO and SUB_SEQ, and the third adds DRG_KIJU; any other selection
    ''' returns an empty key, which makes the caller skip the line.
    ''' </summary>
    Public Function F키(ByVal i As Integer) As String
        Dim qf As String, b As String, c As String, d As String, e As String

        ' When ENV("4") is zero, b, c, d and e stay unset, but bt검색_Click has already exited for
        ' that setting.
        If ENV("4") <> 0 Then
            Dim nDate As Integer, 금액 As Decimal
            nDate = NullToNum(dv판매(i).Item("ARI_NO"))
            금액 = dv판매(i).Item("DRG_UPAY")

            b = drSTR(dv판매(i).Item("DRG_CODE"), 7)
            d = drSTR(dv판매(i).Item("DRG_KIJU"), 7)
            e = dv판매(i).Item("ARI_NO")
            c = drSTR(dv판매(i).Item("SUB_SEQ"), 5)
        End If

        qf = ""
        ' When nothing is selected, SelectedIndex + 1 is 0, so no case matches and the key stays
        ' empty.
        Select Case cb출력조건.SelectedIndex + 1
            Case 1 : qf = b
            Case 2 : qf = b & e & c
            Case 3 : qf = b & d
        End Select
        Return qf

    End Function
    ''' <summary>
    ''' Closes the form without any further action.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub
End Class
