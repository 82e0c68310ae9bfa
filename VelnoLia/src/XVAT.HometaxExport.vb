Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    Private Sub ctm홈텍스업로드용엑셀저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm홈텍스업로드용엑셀저장.Click
        ' The whole export runs only when RUN_MODE equals "TEST"; in any other mode clicking
        ' the menu item does nothing and shows no message.
        If RUN_MODE = "TEST" Then

            Dim iik As Integer
            Dim skey As String

            Dim iROW As Integer
            Dim iCnt As Integer

            ' These counters split the checked rows by their 과세구분 text: "매출" rows increment
            ' iROW_전산세금계산서 and every other value increments iROW_전자세금계산서. They drive the
            ' one-type check after the first pass and the choice of output layout later.
            Dim iROW_전산세금계산서 As Integer = 0
            Dim iROW_전자세금계산서 As Integer = 0

            Dim mName As String
            Dim mName_매입 As String

            iCnt = 0

            ' An empty grid ends the handler silently, without the "no checked rows" message
            ' given further down.
            If fpS.RowCount = 0 Then
            Else
                Dim bSIGN_OKAY As Boolean = False

                Dim cbConn1 As New OleDb.OleDbConnection(config.ConnStr)
                DBConn(cbConn1, True, False)

                ' The first pass only validates and counts. Every failure exits before any
                ' print form is created, so a rejected export leaves no partial workbook
                ' behind.
                For iROW = 0 To fpS.RowCount - 1
                    ' Column 0 of the grid holds the row's check box; only rows whose value is
                    ' True are exported.
                    If fpS.Cells(iROW, 0).Value = True Then

                        '키 추출 -----------------------------------------------
                        iik = drVAL(fpS.Cells(iROW, pos("key", True, True)).Text, True)

                        ' DefaultView.Find searches the view by its Sort key, so the row's key
                        ' must still exist in dt조회. A result of -1 means the grid no longer
                        ' matches the last query, and the export stops with the 1-based grid
                        ' row number appended to the message.
                        i조회위치 = dt조회.DefaultView.Find(iik)
                        If i조회위치 = -1 Then
                            Cursor = Cursors.Arrow
                            MsgBox("최신 데이타가 아닙니다. 재조회후 다시 출력해 주세요." & iROW + 1, MsgBoxStyle.Critical, "알림")
                            Exit Sub
                        End If

                        ' iCnt counts checked rows that passed the freshness check. It sizes
                        ' the output sheet and enforces the 100-row limit.
                        iCnt = iCnt + 1
                        mName = fpS.Cells(iROW, pos("사업장명", True, True)).Text
                        skey = fpS.Cells(iROW, pos("거래처", True, True)).Text
                        ' A checked row aborts the whole export when its 거래처 is non-blank and
                        ' its 사업장명 is non-empty but differs from the single permitted business
                        ' name. Rows with a blank 거래처 or a blank 사업장명 pass this check.
                        If skey.Trim <> "" AndAlso mName <> "" AndAlso mName <> "샘플상사(주)" Then
                            MsgBox("건수가 제한 되어 있어 사업장건수는 예시물산(주)으로 출력해 주세요." _
                                   , MsgBoxStyle.Information, "건수가 제한 되어 있어 " & iROW + 1 & "행건수는 - 샘플상사(주)로 출력해 주세요." & mName)
                            Exit Sub
                        End If


                        ' Only the exact text "매출" counts toward the first counter. "매입",
                        ' blank or any other text counts toward the second.
                        If fpS.Cells(iROW, pos("과세구분", True, True)).Text = "매출" Then
                            iROW_전산세금계산서 = iROW_전산세금계산서 + 1
                        Else
                            iROW_전자세금계산서 = iROW_전자세금계산서 + 1
                        End If
                    End If

                    ' The limit is tested on every row, checked or not, but iCnt changes only
                    ' on checked rows. So 100 checked rows pass, and the export stops as soon
                    ' as the 101st checked row is counted.
                    If iCnt > 100 Then
                        MsgBox("건수가 제한 되어 있어 100건 이하로 출력해 주세요.", MsgBoxStyle.Information, "건수제한 " & iROW + 1)
                        Exit Sub
                    End If
                Next iROW

                ' If the checked rows include at least one "매출" row and at least one row of
                ' any other type, nothing is exported. Each output workbook holds a single
                ' invoice type.
                If iROW_전자세금계산서 > 0 AndAlso iROW_전산세금계산서 > 0 Then

                    MsgBox("적용가능한 세율항목인 경우에 한하여 일괄적용하세요.", MsgBoxStyle.Information, "적용가능한 세율항목인 경우에 한하여 일괄적용하세요.")
                    Exit Sub

                End If

                '-----------------------------------
                If iCnt = 0 Then
                    ' A non-empty grid with no checked rows ends here.
                    SIGN("체크된 건이 존재하지 않습니다.", 2D, , True, False, True) : Exit Sub
                Else

                    ' Two frmPRINT forms are built, one per column layout, and both are
                    ' registered in config.al독립폼. In each spFIELD row, a second element
                    ' starting with "U" marks a numeric column, which the Interop path later
                    ' formats with F엑셀수치포맷; all other columns are formatted as text. The 매출
                    ' layout has no 세액 or 세액USDn columns.
                    Dim mPRINT_매입용 As New frmPRINT
                    Dim mPRINT_매출용 As New frmPRINT
                    config.al독립폼.Add(New Object() {mPRINT_매입용, ""})
                    config.al독립폼.Add(New Object() {mPRINT_매출용, ""})

                    '-------------------[ 매입세금계산서 ]------------------------

                    mPRINT_매입용.spFIELD = New String(,) {{"*", "", ""}, _
                            {"전표일자", "", ""}, _
                            {"계산서번호", "", ""}, _
                            {"문서명", "", ""}, _
                            {"문서번호", "", ""}, _
                            {"거래처", "", ""}, _
                            {"사업자번호", "", ""}, _
                            {"대표자", "", ""}, _
                            {"업태", "", ""}, _
                            {"종목", "", ""}, _
                            {"전표번호", "", ""}, _
                            {"거래처명코드", "", ""}, _
                            {"품목", "", ""}, _
                            {"규격", "", ""}, _
                            {"단위", "", ""}, _
                            {"수량", "", ""}, _
                            {"단가", "", ""}, _
                            {"공급가액(USD)", "", ""}, _
                            {"세액(USD)", "", ""}, _
                            {"공급가액", "U", ""}, _
                            {"세액", "U", ""}, _
                            {"단위1", "", ""}, _
                            {"수량1", "", ""}, _
                            {"적요USD1", "", ""}, _
                            {"통화1", "", ""}, _
                            {"공급가액USD1", "U2", ""}, _
                            {"수량USD1", "U2", ""}, _
                            {"단가USD1", "U", ""}, _
                            {"세액USD1", "U", ""}, _
                            {"단위2", "", ""}, _
                            {"수량2", "", ""}, _
                            {"적요USD2", "", ""}, _
                            {"통화2", "", ""}, _
                            {"공급가액USD2", "U2", ""}, _
                            {"수량USD2", "U2", ""}, _
                            {"단가USD2", "U", ""}, _
                            {"세액USD2", "U", ""}, _
                            {"단위3", "", ""}, _
                            {"수량3", "", ""}, _
                            {"적요USD3", "", ""}, _
                            {"통화3", "", ""}, _
                            {"공급가액USD3", "U2", ""}, _
                            {"수량USD3", "U2", ""}, _
                            {"단가USD3", "U", ""}, _
                            {"세액USD3", "U", ""}, _
                            {"단위4", "", ""}, _
                            {"수량4", "", ""}, _
                            {"적요USD4", "", ""}, _
                            {"통화4", "", ""}, _
                            {"공급가액USD4", "U2", ""}, _
                            {"수량USD4", "U2", ""}, _
                            {"단가USD4", "U", ""}, _
                            {"세액USD4", "U", ""}, _
                            {"SUD적용유무", "", ""}, _
                            {"SUD공급가액외화", "U", ""}, _
                            {"SUD단가외화", "U", ""}, _
                            {"SUD세액외화", "U", ""}, _
                            {"SUD환율", "U", ""}, _
                            {"비고", "", ""}}
                    '-------------------[ 매출세금계산서 ]------------------------

                    mPRINT_매출용.spFIELD = New String(,) {{"*", "", ""}, _
                            {"전표일자", "", ""}, _
                            {"계산서번호", "", ""}, _
                            {"문서명", "", ""}, _
                            {"문서번호", "", ""}, _
                            {"거래처", "", ""}, _
                            {"사업자번호", "", ""}, _
                            {"대표자", "", ""}, _
                            {"업태", "", ""}, _
                            {"종목", "", ""}, _
                            {"거래처주소", "", ""}, _
                            {"전표번호", "", ""}, _
                            {"거래처명코드", "", ""}, _
                            {"품목", "", ""}, _
                            {"규격", "", ""}, _
                            {"단위", "", ""}, _
                            {"수량", "", ""}, _
                            {"단가", "", ""}, _
                            {"공급가액(USD)", "", ""}, _
                            {"세액(USD)", "", ""}, _
                            {"단위1", "", ""}, _
                            {"수량1", "", ""}, _
                            {"적요USD1", "", ""}, _
                            {"통화1", "", ""}, _
                            {"공급가액USD1", "U2", ""}, _
                            {"수량USD1", "U2", ""}, _
                            {"단가USD1", "U", ""}, _
                            {"단위2", "", ""}, _
                            {"수량2", "", ""}, _
                            {"적요USD2", "", ""}, _
                            {"통화2", "", ""}, _
                            {"공급가액USD2", "U2", ""}, _
                            {"수량USD2", "U2", ""}, _
                            {"적요", "", ""}, _
                            {"단위3", "", ""}, _
                            {"수량3", "", ""}, _
                            {"적요USD3", "", ""}, _
                            {"통화3", "", ""}, _
                            {"공급가액USD3", "U2", ""}, _
                            {"수량USD3", "U2", ""}, _
                            {"단가USD3", "U", ""}, _
                            {"단위4", "", ""}, _
                            {"수량4", "", ""}, _
                            {"적요USD4", "", ""}, _
                            {"통화4", "", ""}, _
                            {"공급가액USD4", "U2", ""}, _
                            {"수량USD4", "U2", ""}, _
                            {"단가USD4", "U", ""}, _
                            {"SUD적용유무", "", ""}, _
                            {"SUD공급가액외화", "U", ""}, _
                            {"SUD단가외화", "U", ""}, _
                            {"SUD세액외화", "U", ""}, _
                            {"SUD환율", "U", ""}, _
                            {"비고", "", ""}}

                    ' spFIELD and spEXTEND must both be assigned before fp정의 is called.
                    ' RowCount reserves rows 0 to 5 for the title and the field-name row, so
                    ' data starts at row 6. For example, with iCnt = 3 the sheet has 9 rows
                    ' and data fills rows 6, 7 and 8.
                    mPRINT_매입용.spEXTEND = New String(-1, -1) {}
                    mPRINT_매입용.fp정의(True, True)
                    mPRINT_매입용.fpS.RowCount = 6 + iCnt
                    mPRINT_매출용.spEXTEND = New String(-1, -1) {}
                    mPRINT_매출용.fp정의(True, True)
                    mPRINT_매출용.fpS.RowCount = 6 + iCnt

                    Dim sf파일 As String
                    Dim mSIGN As String = "매출"
                    ' Because mixed types were rejected, a non-zero count here means every
                    ' checked row is "매출". The 매입 variable is then pointed at the 매출 form, so
                    ' all later writes use the 매출 column layout. bSIGN_OKAY is set to skip the
                    ' 세액 columns that layout lacks. The file name then ends in "_매입";
                    ' otherwise it ends in "_매출".
                    If iROW_전산세금계산서 > 0 Then
                        mPRINT_매입용 = mPRINT_매출용
                        bSIGN_OKAY = True
                        mSIGN = "매입"
                    End If
                    ' The file name is built as 사업장명 & "_" & 거래처 & "꺼_" & server-clock date &
                    ' "_" & mSIGN & ".xls". For example, names A and B with "매출" rows give
                    ' "A_B꺼_<date>_매입.xls".
                    Dim mName2 As String = STRT(sv공급자대체("사업장명", "", "", False, 0), "", "")
                    mName_매입 = STRT(sv공급자대체("거래처", "", "", False, 0), "", "")

                    sf파일 = mName2 & "_" & mName_매입 & "꺼_" & STRT(DTOC(x서버시계, False, 0), "", "") & "_" & mSIGN & ".xls"

                    Dim s엑셀파일저장폴더 As String = F엑셀파일저장폴더()
                    ' The path is a plain string concatenation, so the folder string must
                    ' already end with a path separator for the file to land inside that
                    ' folder.
                    Dim sPath As String = s엑셀파일저장폴더 & sf파일

                    ' All cells default to text. The title goes in the top-left cell, and row
                    ' 5 copies the column-header captions, so the saved file carries the field
                    ' names as an ordinary data row above the data.
                    With mPRINT_매입용.fp.Sheets(0)
                        .DefaultStyle.CellType = util_Farpoint.TxtCell
                        .Cells(0, 0, 4, mPRINT_매입용.fpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell
                        .Cells(0, 0).Text = "매입세금계산서"
                        For iik = 0 To mPRINT_매입용.fpS.ColumnCount - 1
                            .Cells(5, iik).CellType = util_Farpoint.TxtCell
                            .Cells(5, iik).Text = mPRINT_매입용.fpS.ColumnHeader.Cells(0, iik).Text
                        Next iik
                        .Columns(0, mPRINT_매입용.fpS.ColumnCount - 1).Width = 100
                        .FrozenColumnCount = 0
                    End With

                    ' The second pass reuses iCnt as a 1-based output counter, so the first
                    ' checked row lands in row 6 (5 + 1). Every checked row is known to still
                    ' exist in dt조회, because the first pass exited otherwise.
                    iCnt = 0
                    For iROW = 0 To fpS.RowCount - 1

                        If fpS.Cells(iROW, 0).Value = True Then
                            iCnt = iCnt + 1
                            With mPRINT_매입용.fp.Sheets(0)
                                ' 과세구분 체크

                                If fpS.Cells(iROW, pos("과세구분", True, True)).Text = "매출" Then
                                    mName = "매입"
                                ElseIf fpS.Cells(iROW, pos("과세구분", True, True)).Text = "매입" Then
                                    mName = "매출"

                                Else
                                    mName = "기타"

                                End If


                                .Cells(5 + iCnt, mPRINT_매입용.pos("*", True)).Text = mName

                                .Cells(5 + iCnt, mPRINT_매입용.pos("전표일자", True)).Text = STRT(fpS.Cells(iROW, pos("전표일자", True, True)).Text, "", "")
                                ' The first 12 characters of 거래처명코드 serve as the lookup key
                                ' for sv공급자대체 and as the numeric 문서번호.
                                Dim S거래번호 As String = drLEFT(fpS.Cells(iROW, pos("거래처명코드", True, True)).Text, 12)

                                ' The 문서번호 value written here is replaced further down by the
                                ' second space-separated token of 거래처명코드. The final cell
                                ' therefore holds that token as text.
                                .Cells(5 + iCnt, mPRINT_매입용.pos("문서번호", True)).Value = drVAL(STRT(S거래번호, "", ""), True)

                                .Cells(5 + iCnt, mPRINT_매입용.pos("계산서번호", True)).Text = ""

                                .Cells(5 + iCnt, mPRINT_매입용.pos("거래처", True)).Text = sv공급자대체("거래처", "", S거래번호, False, 0)
                                .Cells(5 + iCnt, mPRINT_매입용.pos("사업자번호", True)).Text = sv공급자대체("거래처", "", S거래번호, False, 0)
                                .Cells(5 + iCnt, mPRINT_매입용.pos("대표자", True)).Text = sv공급자대체("거래처", "", S거래번호, False, 0)
                                .Cells(5 + iCnt, mPRINT_매입용.pos("업태", True)).Text = sv공급자대체("거래처", "", S거래번호, False, 0)
                                .Cells(5 + iCnt, mPRINT_매입용.pos("종목", True)).Text = sv공급자대체("거래처", "", S거래번호, False, 0)

                                .Cells(5 + iCnt, mPRINT_매입용.pos("전표번호", True)).Text = fpS.Cells(iROW, pos("전표번호", True, True)).Text.Trim
                                .Cells(5 + iCnt, mPRINT_매입용.pos("품목", True)).Value = drVAL(STRT(fpS.Cells(iROW, pos("품목명", True, True)).Text, "", ""), True)
                                .Cells(5 + iCnt, mPRINT_매입용.pos("규격", True)).Text = ""
                                .Cells(5 + iCnt, mPRINT_매입용.pos("단위", True)).Text = fpS.Cells(iROW, pos("수량단위", True, True)).Text

                                .Cells(5 + iCnt, mPRINT_매입용.pos("단가", True)).Text = fpS.Cells(iROW, pos("단가", True, True)).Text

                                .Cells(5 + iCnt, mPRINT_매입용.pos("수량", True)).Text = fpS.Cells(iROW, pos("수량", True, True)).Text

                                .Cells(5 + iCnt, mPRINT_매입용.pos("공급가액(USD)", True)).Text = fpS.Cells(iROW, pos("공급가액(USD)", True, True)).Text
                                .Cells(5 + iCnt, mPRINT_매입용.pos("세액(USD)", True)).Text = fpS.Cells(iROW, pos("세액(USD)", True, True)).Text
                                ' Split with no delimiter breaks the code on spaces. ReDim
                                ' Preserve to upper bound 1 guarantees index 1 exists and
                                ' drops any further tokens. For example, "ABC 123 X" gives 문서명
                                ' "ABC" and 문서번호 "123", while a single token leaves index 1 as
                                ' Nothing, which is then replaced by "".
                                Dim sG As String = fpS.Cells(iROW, pos("거래처명코드", True, True)).Text.Trim
                                Dim s_temp() As String = Split(sG)
                                ReDim Preserve s_temp(1)

                                If s_temp(1) Is Nothing Then s_temp(1) = ""
                                .Cells(5 + iCnt, mPRINT_매입용.pos("문서명", True)).Text = s_temp(0).Trim
                                .Cells(5 + iCnt, mPRINT_매입용.pos("문서번호", True)).Text = s_temp(1).Trim

                                ' drVAL turns the grid text into a number, so 공급가액 is stored
                                ' as a numeric Value rather than as text.
                                Dim m공급가액 As Decimal = drVAL(fpS.Cells(iROW, pos("공급가액", True, True)).Text, True)
                                .Cells(5 + iCnt, mPRINT_매입용.pos("공급가액", True)).Value = m공급가액

                                ' 세액 is written only for the 매입 layout, the only one of the
                                ' two with a 세액 column.
                                If bSIGN_OKAY = False Then
                                    Dim m세액 As Decimal = drVAL(fpS.Cells(iROW, pos("세액", True, True)).Text, True)
                                    .Cells(5 + iCnt, mPRINT_매입용.pos("세액", True)).Value = m세액
                                End If

                                .Cells(5 + iCnt, mPRINT_매입용.pos("거래처명코드", True)).Text = fpS.Cells(iROW, pos("거래처명코드", True, True)).Text

                                ' These arrays have bounds 0 to 4. Index 0 is never used, so
                                ' the indexes match the field suffixes 1 to 4.
                                Dim m공급가액USD(4), m수량USD(4), m단가USD(4) As Decimal
                                Dim m세액USD(4) As Decimal

                                For iik = 1 To 4
                                    m공급가액USD(iik) = drVAL(fpS.Cells(iROW, pos("공급가액(USD)" & PSTR(iik), True, True)).Text, True)
                                    m수량USD(iik) = drVAL(fpS.Cells(iROW, pos("수량(USD)" & PSTR(iik), True, True)).Text, True)
                                    m단가USD(iik) = drVAL(fpS.Cells(iROW, pos("단가(USD)" & PSTR(iik), True, True)).Text, True)
                                    m세액USD(iik) = drVAL(fpS.Cells(iROW, pos("세액(USD)" & PSTR(iik), True, True)).Text, True)

                                    ' The unit is the last two characters of 단위n. When that is
                                    ' blank but the item has a unit price, the base 단위
                                    ' column's last two characters are used instead.
                                    Dim S단위 As String = drRIGHT(fpS.Cells(iROW, pos("단위" & PSTR(iik), True, True)).Text, 2)
                                    If S단위.Trim.Length = 0 AndAlso m단가USD(iik) <> 0 Then
                                        S단위 = drRIGHT(fpS.Cells(iROW, pos("단위", True, True)).Text, 2)
                                    End If

                                    ' Item n is written only if its unit price or its tax is
                                    ' non-zero; otherwise all of item n's cells stay empty.
                                    ' 단가USDn is first written as grid text and then
                                    ' overwritten with the number when it is non-zero.
                                    If m단가USD(iik) <> 0 Or m세액USD(iik) <> 0 Then
                                        .Cells(5 + iCnt, mPRINT_매입용.pos("단위" & PSTR(iik), True)).Text = S단위
                                        .Cells(5 + iCnt, mPRINT_매입용.pos("수량" & PSTR(iik), True)).Text = fpS.Cells(iROW, pos("수량" & PSTR(iik), True, True)).Text
                                        .Cells(5 + iCnt, mPRINT_매입용.pos("단가USD" & PSTR(iik), True)).Text = fpS.Cells(iROW, pos("단가(USD)" & PSTR(iik), True, True)).Text

                                        ' Zero amounts are left blank rather than written as
                                        ' 0.
                                        If m공급가액USD(iik) <> 0 Then
                                            .Cells(5 + iCnt, mPRINT_매입용.pos("공급가액USD" & PSTR(iik), True)).Value = m공급가액USD(iik)
                                        End If

                                        If m수량USD(iik) <> 0 Then
                                            .Cells(5 + iCnt, mPRINT_매입용.pos("수량USD" & PSTR(iik), True)).Value = m수량USD(iik)
                                        End If

                                        If m단가USD(iik) <> 0 Then
                                            .Cells(5 + iCnt, mPRINT_매입용.pos("단가USD" & PSTR(iik), True)).Value = m단가USD(iik)
                                        End If
                                        If (True Or m세액USD(iik) <> 0) AndAlso bSIGN_OKAY = False Then
                                            .Cells(5 + iCnt, mPRINT_매입용.pos("세액USD" & PSTR(iik), True)).Value = m세액USD(iik)
                                        End If

                                        ' 적요USDn is copied as text for every item that passes
                                        ' the unit-price/tax test.
                                        .Cells(5 + iCnt, mPRINT_매입용.pos("적요USD" & PSTR(iik), True)).Text = fpS.Cells(iROW, pos("적요USD" & PSTR(iik), True, True)).Text
                                    End If
                                Next iik

                                ' The SUD amounts and the exchange rate are written as numbers
                                ' on every row, so a zero appears as 0 rather than staying
                                ' blank.
                                .Cells(5 + iCnt, mPRINT_매입용.pos("SUD공급가액외화", True)).Value = drVAL(fpS.Cells(iROW, pos("SUD공급가액외화", True, True)).Text, True)
                                .Cells(5 + iCnt, mPRINT_매입용.pos("SUD단가외화", True)).Value = drVAL(fpS.Cells(iROW, pos("SUD단가외화", True, True)).Text, True)
                                .Cells(5 + iCnt, mPRINT_매입용.pos("SUD세액외화", True)).Value = drVAL(fpS.Cells(iROW, pos("SUD세액외화", True, True)).Text, True)

                                .Cells(5 + iCnt, mPRINT_매입용.pos("SUD환율", True)).Value = drVAL(fpS.Cells(iROW, pos("SUD환율", True, True)).Text, True)

                                ' Only an exact "Y" is kept. Lowercase, blank or any other
                                ' text is written as "N".
                                Dim SUD적용유무 As String = fpS.Cells(iROW, pos("SUD적용유무", True, True)).Text
                                If SUD적용유무 = "Y" Then
                                    .Cells(5 + iCnt, mPRINT_매입용.pos("SUD적용유무", True)).Text = "Y"

                                Else

                                    .Cells(5 + iCnt, mPRINT_매입용.pos("SUD적용유무", True)).Text = "N"

                                End If


                            End With

                        End If

                    Next iROW
                    ' A zero value from cfg숫자 for "SIGN확인" selects FarPoint's own SaveExcel.
                    ' Any other value builds the workbook through Excel Interop.
                    If cfg숫자("SIGN확인", "원", "") = 0 Then

                        Try

                            Dim alList As New FarPoint.Excel.ExcelWarningList

                            ' Success is judged by whether the path now holds an Excel file.
                            ' If it does not, the handler returns without a message.
                            Dim b저장됨 As Boolean = mPRINT_매입용.fp.SaveExcel(sPath)
                            If mPRINT_매입용.fp.IsExcelFile(sPath) = False Then
                                Exit Sub
                            Else
                                MsgBox( _
                                    "엑셀파일에서 추가되는 항목을 삭제한 후 저장하시고 HomeTax 자료생성에 업로드 하세요." & vbCrLf & vbCrLf & _
                                            s엑셀파일저장폴더 & " 폴더에 다음 파일로 저장했습니다." & vbCrLf & vbCrLf & _
                                            sf파일 _
                                            , MsgBoxStyle.Information, "저장완료")

                            End If

                        Catch ex As Exception
                            ' On the FarPoint path, exceptions only show their message;
                            ' nothing is reported or retried.
                            MsgBox(ex.Message)
                        End Try
                    Else
                        ' The Interop path copies every sheet cell into an object array,
                        ' including the title and field-name rows, and then writes the array
                        ' to a new worksheet in one call.
                        With mPRINT_매입용.fp.Sheets(0)

                            Dim N1 As Integer = .ColumnCount - 1


                            ' The array has as many extra rows as the column header has rows.
                            ' The loop below fills only RowCount rows, so those trailing rows
                            ' stay Nothing and are written as empty cells.
                            Dim objData(.RowCount + .ColumnHeader.RowCount - 1, N1) As Object

                            Dim ICtn As Integer = -1
                            For iik = 0 To .RowCount - 1
                                ICtn = ICtn + 1
                                For K As Integer = 0 To N1
                                    Dim S내용 As String = .Cells(iik, K).Text

                                    ' Right-aligned cells are treated as numbers and converted
                                    ' with drVAL; all other cells are copied as their display
                                    ' text.
                                    If .Cells(iik, K).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right Then
                                        objData(ICtn, K) = drVAL(S내용, True)
                                    Else
                                        objData(ICtn, K) = S내용
                                    End If
                                Next K
                            Next iik

                            Dim oXL As Excel.ApplicationClass = Nothing
                            Try
                                '------------------------------------------------------[ EXCEL OUTPUT ]
                                Dim SN As String
                                ' The column count is passed in, so SN becomes the letter of
                                ' the last output column.
                                SN = F엑셀컬럼문자(objData.GetUpperBound(1) + 1)

                                oXL = New Excel.ApplicationClass
                                Dim oWB As Excel.Workbook
                                Dim oSheet As Excel.Worksheet

                                Dim SC1, SC2 As String

                                oWB = oXL.Workbooks.Add

                                oSheet = oXL.Worksheets.Add

                                oSheet.Name = "매입세금계산서"

                                ' SC2 is the bottom-right corner address: the last column
                                ' letter followed by the array's row count. For example, an
                                ' array with 10 rows gives "<last letter>10".
                                SC2 = SN & CType(1 + objData.GetUpperBound(0), String)

                                Dim ik As Integer
                                ' Number formats are applied column by column in spFIELD
                                ' order, which assumes the sheet columns follow spFIELD.
                                ' Fields marked "U" or "U2" get F엑셀수치포맷; all others get "@",
                                ' which makes Excel keep the values as text instead of
                                ' converting them to numbers or dates.
                                For ik = 0 To mPRINT_매입용.spFIELD.GetUpperBound(0)
                                    SN = F엑셀컬럼문자(ik + 1)
                                    SC1 = SN & CType(1 + objData.GetUpperBound(0), String)

                                    If drLEFT(mPRINT_매입용.spFIELD(ik, 1), 1) = "U" Then
                                        oSheet.Range(SN & "1", SC1).NumberFormat = _
                                        F엑셀수치포맷(mPRINT_매입용.spFIELD(ik, 1))
                                    Else
                                        oSheet.Range(SN & "1", SC1).NumberFormat = "@"
                                    End If
                                Next ik

                                ' The whole array is assigned in one call. Its size matches
                                ' the range exactly, because SC2 was derived from the array's
                                ' own bounds.
                                oSheet.Range("A1", SC2).Value = objData
                                oSheet.Cells.EntireColumn.AutoFit()
                                ' Any existing file is deleted first. A failed delete is
                                ' swallowed, so SaveAs then meets the existing file.
                                If System.IO.File.Exists(sPath) Then
                                    Try
                                        System.IO.File.Delete(sPath)
                                    Catch ex As Exception
                                    End Try
                                End If
                                oSheet.SaveAs(sPath)

                                ' If no file appears, Excel is made visible so the user can
                                ' see the unsaved workbook. Otherwise Excel is quit and the
                                ' saved file is opened through F엑셀실행.
                                If System.IO.File.Exists(sPath) = False Then
                                    MsgBox("엑셀출력에 문제가 있습니다." & sPath)
                                    oXL.Visible = True
                                Else
                                    oXL.Quit()
                                    F엑셀실행(sPath)
                                End If

                            Catch ex As Exception
                                If oXL IsNot Nothing Then
                                    Try
                                        oXL.Quit()
                                    Catch
                                    End Try
                                End If
                                ' Interop errors are both reported through F에러리포트 with the
                                ' handler name and shown to the user together with the target
                                ' path.
                                F에러리포트("엑셀출력 오류 " & sPath & ex.Message, "ctm홈텍스업로드용엑셀저장_Click", False)
                                MsgBox("!!!!!!!!!!" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & sPath & vbCrLf & ex.Message)

                            End Try


                        End With
                    End If

                End If
            End If
        End If

    End Sub
End Class
