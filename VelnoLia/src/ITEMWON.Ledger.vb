Imports FarPoint.Win.Spread
Imports System.Drawing.Font
Imports System.Data.OleDb
Partial Public Class ITEMWON
    Inherits System.Windows.Forms.Form
    Dim gs정렬 As String
    ''' <summary>
    ''' Item codes that get a sheet. F품목원장 resets it to empty, then appends each checked code that
    ''' has rows or is forced by ck거래내역없어도인쇄.
    ''' </summary>
    Dim gi품목코드() As Integer
    Dim gs유효기간 As String
    ''' <summary>
    ''' Branch code from config.OUTARR. It is assigned only when a branch other than index 0 is
    ''' chosen, and it is tested again in the sheet loop.
    ''' </summary>
    Dim g지점 As Integer

    ''' <summary>
    ''' Every Fill appends into this one table, so it holds the rows of all checked items and all
    ''' indexes together.
    ''' </summary>
    Dim DontChangeE As DataTable
    Dim DontChangeV As DataView
    Dim f4arr As Array
    Dim frm As frmPRINT

    Private Sub F품목원장()
        ' A zero-length array lets AADD append from empty and lets the Length = 0 test below catch
        ' the case where no item qualifies.
        ReDim gi품목코드(-1)
        Dim oDA As OleDbDataAdapter
        Dim oConn As New OleDbConnection(ConnStr)
        DontChangeE = New DataTable
        DontChangeV = New DataView(DontChangeE)
        ' Fill leaves loaded rows in the Unchanged state, so CurrentRows includes everything
        ' fetched and excludes only deleted rows.
        DontChangeV.RowStateFilter = DataViewRowState.CurrentRows   '화면에 보이는 것만 검색
        oConn.Open()

        Dim i, ix, ip, ig As Integer
        Dim strQuery, ss, st As String
        For Each ix In lv복수품목.CheckedIndices
            ' Column 3 of the list row holds the item code. CInt throws if that text is not
            ' numeric.
            ig = CInt(lv복수품목.Items.Item(ix).SubItems.Item(3).Text)
            ip = 0

            ' zaz to zba (the years DemoCheck gave) is the index range passed to cYY. One query per
            ' index is run for every checked item.
            For i = zaz To zba
                strQuery = "select * from JAGO where INOUTGUBUN < 3 and JAGODATE >= '" & cYY(i) & "'"
                If cb지점.SelectedIndex = 0 Then
                    ' OLE DB binds ? markers by position, not by name, so the start date must be
                    ' added before the end date.
                    strQuery = strQuery & " and " & gs정렬 & " and ITEMCODE = " & ig & " and (JAGODATE >= ?)" & " and (JAGODATE <= ?)"
                Else
                    g지점 = config.OUTARR(cb지점.SelectedIndex)
                    strQuery = strQuery & " and " & gs정렬 & " and ITEMCODE = " & ig & " and (JAGODATE >= ?)" & " and (JAGODATE <= ?)" & " and OUTCODE = " & g지점
                End If
                oDA = New OleDbDataAdapter(strQuery, oConn)
                Try
                    oDA = New OleDbDataAdapter(strQuery, oConn)
                    oDA.SelectCommand.Parameters.AddWithValue("@시작일", yyw)
                    oDA.SelectCommand.Parameters.AddWithValue("@종료일", yyx)
                    ' Rows are appended for this item and index on top of earlier results.
                    oDA.Fill(DontChangeE)
                Catch ex As Exception
                    ' On any query error, the connection is closed, the cursor and timer are
                    ' reset, and the method leaves before any print form setup.
                    oConn.Close()
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                    F작업모드(False)
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            Next

            ' The view is narrowed to the current item, so Count is only that item's rows across
            ' all indexes.
            DontChangeV.RowFilter = "ITEMCODE = " & ig  '선택한 품목코드만 필터
            ' Example: items 101 and 205 are checked, 205 returns no rows and the box is
            ' unchecked, so gi품목코드 ends as {101}.
            If ck거래내역없어도인쇄.Checked = True Or DontChangeV.Count > 0 Then
                AADD(gi품목코드, ig)
            End If
        Next
        oConn.Close()
        i = DontChangeE.Rows.Count  '인터넷 속도가 느린 경우는 비효율적임
        ' The total row count over all items becomes PBar1.Maximum.
        Dim progressbar As Integer = DontChangeE.Rows.Count
        If gi품목코드.Length = 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            F작업모드(False)
            MsgBox("작업할 품목이 없습니다.", MsgBoxStyle.OkOnly) : Exit Sub
        End If

        f4arr = FreeFormUtil.F046_품목별거래원장()

        ' The saved layout is looked up under the key f4arr(0, 0). If the first two positions read
        ' as 0 (nothing saved or not numeric), that default string is used as the layout instead.
        Dim strT As String = cfgRead("form폭계산", f4arr(0, 0), "")
        If Val(SUBS(strT, 1, 2)) = 0 Then strT = f4arr(0, 0)
        Dim iCol As Integer = Val(SUBS(strT, 1, 2))

        ' A failed layout check stops the report with the cursor and timer reset.
        If CHK_FORM(iCol, f4arr.GetUpperBound(0), strT, "") = False Then   '2007.04.01
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            F작업모드(False)
            Exit Sub
        End If

        ' Each printed column gets one row of five fields.
        frm.spFIELD = New String(iCol - 1, 4) {}

        For j As Integer = 1 To iCol
            ' Field j is read at position 4*j-1, so with j = 1, 2, 3 it reads positions 3, 7 and
            ' 11. Each field sits in a four-position slot after the two-position count. An index k
            ' = 5 stores 4 in field 4.
            Dim k As Integer = CInt(Val(SUBS(strT, 4 * j - 1, 2)))
            frm.spFIELD(j - 1, 0) = f4arr(k, 1)
            frm.spFIELD(j - 1, 1) = f4arr(k, 2)
            frm.spFIELD(j - 1, 2) = f4arr(k, 4)
            frm.spFIELD(j - 1, 3) = f4arr(k, 2)
            frm.spFIELD(j - 1, 4) = k - 1
        Next

        frm.F항목변경값불러오기("품목별거래원장TITLE", 0)

        ' There are 38 key/value pairs, keys 0 to 37, with every value empty. Only key 18 goes
        ' through SaName.
        frm.spEXTEND = New String(37, 1) {}
        frm.spEXTEND(0, 0) = "PRNTITLE1" : frm.spEXTEND(0, 1) = ""
        frm.spEXTEND(1, 0) = "PRNTITLE2" : frm.spEXTEND(1, 1) = ""
        frm.spEXTEND(2, 0) = "PRNTITLE3" : frm.spEXTEND(2, 1) = ""
        frm.spEXTEND(3, 0) = "PRNTITLE4" : frm.spEXTEND(3, 1) = ""
        frm.spEXTEND(4, 0) = "PRNTITLE5" : frm.spEXTEND(4, 1) = ""
        frm.spEXTEND(5, 0) = "PRNTITLE6" : frm.spEXTEND(5, 1) = ""
        frm.spEXTEND(6, 0) = "PRNTITLE7" : frm.spEXTEND(6, 1) = ""
        frm.spEXTEND(7, 0) = "PRNTITLE8" : frm.spEXTEND(7, 1) = ""
        frm.spEXTEND(8, 0) = "PRNTITLE9" : frm.spEXTEND(8, 1) = ""
        frm.spEXTEND(9, 0) = "PRNTITLE10" : frm.spEXTEND(9, 1) = ""
        frm.spEXTEND(10, 0) = "PRNTITLE11" : frm.spEXTEND(10, 1) = ""
        frm.spEXTEND(11, 0) = "PRNTITLE12" : frm.spEXTEND(11, 1) = ""
        frm.spEXTEND(12, 0) = "PRNTITLE13" : frm.spEXTEND(12, 1) = ""
        frm.spEXTEND(13, 0) = "PRNTITLE14" : frm.spEXTEND(13, 1) = ""
        frm.spEXTEND(14, 0) = "PRNTITLE15" : frm.spEXTEND(14, 1) = ""
        frm.spEXTEND(15, 0) = "PRNTITLE16" : frm.spEXTEND(15, 1) = ""
        frm.spEXTEND(16, 0) = "PRNTITLE17" : frm.spEXTEND(16, 1) = ""
        frm.spEXTEND(17, 0) = "PRNTITLE18" : frm.spEXTEND(17, 1) = ""
        frm.spEXTEND(18, 0) = SaName("PRNTITLE19") : frm.spEXTEND(18, 1) = ""
        frm.spEXTEND(19, 0) = "PRNTITLE20" : frm.spEXTEND(19, 1) = ""
        frm.spEXTEND(20, 0) = "폭계산항목" : frm.spEXTEND(20, 1) = ""
        frm.spEXTEND(21, 0) = "부서명" : frm.spEXTEND(21, 1) = "" '부서명
        frm.spEXTEND(22, 0) = "영업신고번호" : frm.spEXTEND(22, 1) = "" '사업자등록번호
        frm.spEXTEND(23, 0) = "숨길컬럼" : frm.spEXTEND(23, 1) = ""
        frm.spEXTEND(24, 0) = "잔액=" : frm.spEXTEND(24, 1) = ""
        frm.spEXTEND(25, 0) = "셀오브젝트1" : frm.spEXTEND(25, 1) = ""
        frm.spEXTEND(26, 0) = "셀오브젝트2" : frm.spEXTEND(26, 1) = ""
        frm.spEXTEND(27, 0) = "셀오브젝트3" : frm.spEXTEND(27, 1) = ""
        frm.spEXTEND(28, 0) = "셀오브젝트4" : frm.spEXTEND(28, 1) = ""
        frm.spEXTEND(29, 0) = "셀오브젝트5" : frm.spEXTEND(29, 1) = ""
        frm.spEXTEND(30, 0) = "셀오브젝트6" : frm.spEXTEND(30, 1) = ""
        frm.spEXTEND(31, 0) = "셀오브젝트7" : frm.spEXTEND(31, 1) = ""
        frm.spEXTEND(32, 0) = "셀오브젝트8" : frm.spEXTEND(32, 1) = ""
        frm.spEXTEND(33, 0) = "셀오브젝트9" : frm.spEXTEND(33, 1) = ""
        frm.spEXTEND(34, 0) = "셀오브젝트10" : frm.spEXTEND(34, 1) = ""
        frm.spEXTEND(35, 0) = "셀오브젝트11" : frm.spEXTEND(35, 1) = ""
        frm.spEXTEND(36, 0) = "셀오브젝트12" : frm.spEXTEND(36, 1) = ""
        frm.spEXTEND(37, 0) = "쉬트제목1" : frm.spEXTEND(37, 1) = ""
        ' This runs only after spFIELD and spEXTEND are filled. The column hiding below then acts
        ' on frm.fpS.
        frm.fp정의(True, True)

        frm.Title = "품목별거래원장"

        ' Two or more qualifying items switch the print form to one sheet per item.
        If gi품목코드.Length > 1 Then '엑스트라 정보
            frm.is일반멀티쉬트 = True
        Else
            frm.is일반멀티쉬트 = False
        End If
        frm.a복수쉬트Title = New ArrayList

        ' Each ledger type hides its own set of columns by name through frm.pos on the base sheet
        ' fpS.
        ' n출력양식, the layout number (1 to 5), picks the title and the hidden columns.
        Select Case n출력양식
            Case 1 : frm.Text = "품목별거래기본원장"
                frm.fpS.Columns.Item(frm.pos("거래처코드", True)).Visible = False     '거래처코드
                frm.fpS.Columns.Item(frm.pos("메모1", True)).Visible = False
                frm.fpS.Columns.Item(frm.pos("메모2", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("사진1", True)).Visible = False
                frm.fpS.Columns.Item(frm.pos("사진2", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("사진3", True)).Visible = False
                frm.fpS.Columns.Item(frm.pos("현장여부", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("유통기한", True)).Visible = False
                frm.fpS.Columns.Item(frm.pos("제조일자", True)).Visible = False
            Case 2 : frm.Text = "품목별거래상세원장"
                frm.fpS.Columns.Item(frm.pos("건별단가", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("건별수량", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("건별금액", True)).Visible = False
                frm.fpS.Columns.Item(frm.pos("부가세", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("총금액", True)).Visible = False
                frm.fpS.Columns.Item(frm.pos("전표번호", True)).Visible = False

            Case 3 : frm.Text = "품목별거래담당원장"
                frm.fpS.Columns.Item(frm.pos("건별단가", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("건별수량", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("건별금액", True)).Visible = False
                frm.fpS.Columns.Item(frm.pos("입고지점", True)).Visible = False
            Case 4 : frm.Text = "품목별거래적요원장"
                frm.fpS.Columns.Item(frm.pos("건별단가", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("건별수량", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("건별금액", True)).Visible = False
            ' With cfgFWORK = 31, type 5 is a sales ledger and hides 입고지점. Otherwise it is a
            ' receipt ledger and hides 출고지점 instead.
            Case 5 : If cfgFWORK = 31 Then
                    frm.Text = "품목별단가기간별 판매원장"
                    frm.fpS.Columns.Item(frm.pos("입고지점", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("담당자", True)).Visible = False
                    frm.fpS.Columns.Item(frm.pos("거래처코드", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("거래처명", True)).Visible = False
                    frm.fpS.Columns.Item(frm.pos("전표번호", True)).Visible = False '장부번호
                    frm.fpS.Columns.Item(frm.pos("부가세", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("총금액", True)).Visible = False
                    frm.fpS.Columns.Item(frm.pos("건별단가", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("건별수량", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("건별금액", True)).Visible = False
                Else
                    frm.Text = "품목별단가기간별 입고원장"
                    frm.fpS.Columns.Item(frm.pos("출고지점", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("담당자", True)).Visible = False
                    frm.fpS.Columns.Item(frm.pos("거래처코드", True)).Visible = False : frm.fpS.Columns.Item(frm.pos("거래처명", True)).Visible = False
                    frm.fpS.Columns.Item(frm.pos("전표번호", True)).Visible = False '장부번호
                    frm.fpS.Columns.Item(frm.pos("부가세", True)).Visible = False
                End If
            Case Else : Me.Cursor = System.Windows.Forms.Cursors.Arrow : MsgBox("미정의 화면입니다") : Exit Sub
        End Select
        frm.c환경폭디폴트 = "000000000000000000000704030303030303030209030303010107020303030303030302020201"
        frm.c환경폰트디폴트 = "돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|21|0|돋움체|11|False|False|0|0|0|0|돋움체|11|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|돋움체|9|False|False|0|0|0|0|Microsoft Sans Serif|8.25|False|False|0|0|0|0|Microsoft Sans Serif|8.25|False|False|0|0|0|0|Microsoft Sans Serif|8.25|False|False|0|0|0|0|Microsoft Sans Serif|8.25|False|False|0|0|0|0|Microsoft Sans Serif|8.25|False|False|0|0|0|0|Microsoft Sans Serif|8.25|False|False|0|0|0|0|Microsoft Sans Serif|8.25|False|False|0|0|0|0|Microsoft Sans Serif|8.25|False|False|0|0|0|0|Microsoft Sans Serif|8.25|False|False|0|0|0|0|"

        ' A configured title, trimmed, replaces the type title. Title is then copied from Text,
        ' which replaces the value set earlier.
        If cfgRead("품목별거래원장TITLE", "", "") <> "" Then frm.Text = TRIM(cfgRead("품목별거래원장TITLE", "", ""))
        frm.Title = frm.Text

        PBar1.Maximum = progressbar : n진행값 = 0

        Me.Cursor = System.Windows.Forms.Cursors.Arrow

        ' The header text is changed on fpS before the loop clones fpS for the later items.
        If n출력양식 = 2 Or n출력양식 = 4 Then
            '메인 fp값 변경
            frm.fpS.ColumnHeader.Cells(0, frm.pos("분류지출", True)).Text = "출고처"
        End If

        ' iG is the same variable as ig declared above, since Visual Basic names are not
        ' case-sensitive. Its value here runs over gi품목코드 indexes.
        For iG = 0 To gi품목코드.Length - 1
            Call 유효기간설정(gi품목코드(iG))

            ' Sheet 0 already exists, so only later items add a clone of fpS. This keeps sheet
            ' index equal to item index, which the Sheets(iG) calls below need.
            If iG > 0 Then
                frm.fp.Sheets.Add(fpClone(frm.fpS))
            End If

            ss = ItemRead("ItemOrg", gi품목코드(iG), False, False)
            st = ItemRead("ItemTrd", gi품목코드(iG), False, False)

            ' The expiry line is built only for a positive branch code; otherwise it is blank.
            If g지점 > 0 Then
                gs유효기간 = "유효기간=" & GuraeRead("유효기간", g지점, False, False)
            Else
                gs유효기간 = ""
            End If

            ' The form subtitle comes from the first item only. Every sheet, the first included,
            ' gets its own title entry in a복수쉬트Title.
            If iG = 0 Then '타이틀설정
                frm.SubTitle = New String() {ss & " " & st & "  " & gi품목코드(iG) & " ", YEAR4(yyw) & " - " & YEAR4(yyx), gs유효기간} '조건 출력
            End If
            Dim ospread As FarPoint.Win.Spread.SheetView = frm.fp.Sheets(iG)
            ' The amount column is hidden when ck금액표시 is unchecked. The site column is hidden
            ' unless VIP유료 returns True and ck현장인쇄 is checked.
            If ck금액표시.Checked = False Then frm.fpS.Columns.Item(frm.pos("금액", True)).Visible = False    '2016.9.7
            If VIP유료(False) = False OrElse ck현장인쇄.Checked = False Then frm.fpS.Columns.Item(frm.pos(SaName("현장"), True)).Visible = False
            ' The sheet name is the ss text, plus st when st is not blank, passed through STRT
            ' with "\" and an empty string.
            ospread.SheetName = util.STRT(ss & StrIF(st.Trim.Length > 0, " " & st, ""), "\", "")

            ' Entries are added in sheet order, so entry iG belongs to sheet iG.
            frm.a복수쉬트Title.Add(New String() {"거래원장", ss & " " & st & "  " & gi품목코드(iG) & " ", YEAR4(yyw) & " - " & YEAR4(yyx), gs유효기간})

            ospread = Nothing
            ' FillLedgerSheet fills sheet iG with the rows for its item code.
            Call FillLedgerSheet(frm.fp.Sheets(iG), gi품목코드(iG))
        Next
        ' iCol is reused here to collect the indexes of every hidden column of fpS into
        ' ColVisualFalse.
        For iCol = 0 To frm.fpS.ColumnCount - 1
            If frm.fpS.Columns(iCol).Visible = False Then frm.ColVisualFalse.Add(iCol)
        Next
        ' The flag is set only when the method reaches its end. Every early exit leaves it
        ' unchanged.
        is출력완료 = True
    End Sub
End Class
