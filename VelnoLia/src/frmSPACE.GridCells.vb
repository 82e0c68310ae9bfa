Partial Public Class frmSPACE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed in pairs to fpUTIL.F폭줄디자인 by F거래그리드설정: c디폴트거래_상호 with cField거래_상호 for Fp거래_상호, c디폴트거래_품목 with cField거래_품목 for Fp거래_품목,
    ''' and c디폴트거래_품목48 with cField거래_품목48 for Fp거래_품목48.
    ''' </summary>
    Dim cField거래_상호, cField거래_품목, cField거래_품목48, c디폴트거래_상호, c디폴트거래_품목, c디폴트거래_품목48 As String
    ''' <summary>
    ''' Filled by F거래그리드설정 with {row, column} Integer pairs that mark label cells: al거래_상호 for the 상호 grid,
    ''' al거래_품목 for the 16-line 품목 grid and al거래_품목48 for the 48-line 품목 grid.
    ''' </summary>
    Dim al거래_품목48 As ArrayList
    ''' <summary>
    ''' Cell types that F거래그리드설정 assigns to whole sheets or single cells of the 거래 grids.
    ''' </summary>
    Dim ct기본, ct세로쓰기, ct줄바꿈 As FarPoint.Win.Spread.CellType.TextCellType
    ''' <summary>
    ''' Is True only while F거래그리드설정 sets ck48라인 and styles the 상호 and 품목 grids, then is reset to False.
    ''' Any code reading it can tell those changes come from this setup.
    ''' </summary>
    Dim is그리드설정중 As Boolean


    ''' <summary>
    ''' Shades every cell named in the five coordinate lists, then writes fixed captions at fixed
    ''' positions. Every pair must fall inside its sheet's row and column counts, because Cells.Get
    ''' takes them directly.
    ''' </summary>
    Private Sub F세금라벨셀표시()

        Dim i As Integer
        Dim row, col As Integer

        For i = 0 To al세금_책번호.Count - 1
            ' The item is indexed late-bound through Object. Any item that can be indexed with (0)
            ' and (1) works, such as the Integer pairs F거래그리드설정 builds.
            row = CType(al세금_책번호.Item(i), Object)(0)
            col = CType(al세금_책번호.Item(i), Object)(1)
            Me.Fp세금_책번호S.Cells.Get(row, col).BackColor = Color.SeaShell
        Next
        For i = 0 To al세금_상호.Count - 1
            row = CType(al세금_상호.Item(i), Object)(0)
            col = CType(al세금_상호.Item(i), Object)(1)
            Me.Fp세금_상호S.Cells.Get(row, col).BackColor = Color.SeaShell
        Next
        For i = 0 To al세금_작성일.Count - 1
            row = CType(al세금_작성일.Item(i), Object)(0)
            col = CType(al세금_작성일.Item(i), Object)(1)
            Me.Fp세금_작성일S.Cells.Get(row, col).BackColor = Color.SeaShell
        Next

        For i = 0 To al세금_품목.Count - 1
            row = CType(al세금_품목.Item(i), Object)(0)
            col = CType(al세금_품목.Item(i), Object)(1)
            Me.Fp세금_품목S.Cells.Get(row, col).BackColor = Color.SeaShell
        Next
        For i = 0 To al세금_합계금액.Count - 1
            row = CType(al세금_합계금액.Item(i), Object)(0)
            col = CType(al세금_합계금액.Item(i), Object)(1)
            Me.Fp세금_합계금액S.Cells.Get(row, col).BackColor = Color.SeaShell
        Next

        ' Captions go on after the shading, so a caption cell keeps the SeaShell colour only if
        ' its coordinate was also listed.
        Me.Fp세금_책번호S.Cells.Get(0, 0).ForeColor = Color.Red
        Me.Fp세금_책번호S.Cells.Get(0, 0).Value = "세금계산서"
        Me.Fp세금_책번호S.Cells.Get(1, 1).Value = "**** "
        Me.Fp세금_책번호S.Cells.Get(1, 2).Value = "[ 1 ]"
        Me.Fp세금_책번호S.Cells.Get(1, 5).Value = "[ 2 ]"
        Me.Fp세금_책번호S.Cells.Get(1, 8).Value = "[ 3 ]"
        Me.Fp세금_책번호S.Cells.Get(2, 2).Value = "공급자 보관용"

        Me.Fp세금_상호S.Cells.Get(1, 1).Value = "책번호"
        Me.Fp세금_상호S.Cells.Get(1, 2).Value = "일련번호"
        Me.Fp세금_상호S.Cells.Get(1, 6).Value = "공란수"
        Me.Fp세금_상호S.Cells.Get(1, 7).Value = "공급자용"
        Me.Fp세금_상호S.Cells.Get(2, 2).Value = "공급가액총액"
        Me.Fp세금_상호S.Cells.Get(2, 6).Value = "세 액 총 액"
        Me.Fp세금_상호S.Cells.Get(2, 9).Value = "총     액"
        Me.Fp세금_상호S.Cells.Get(2, 13).Value = "(영수)"
        Me.Fp세금_상호S.Cells.Get(3, 2).Value = "소 재 지"
        Me.Fp세금_상호S.Cells.Get(3, 9).Value = "(청구)"
        Me.Fp세금_상호S.Cells.Get(4, 2).Value = "사업자번호"
        Me.Fp세금_상호S.Cells.Get(4, 4).Value = "상호/성명(대표)"
        Me.Fp세금_상호S.Cells.Get(4, 9).Value = "공급받는자"
        Me.Fp세금_상호S.Cells.Get(4, 11).Value = "성명(대표)"

        Me.Fp세금_작성일S.Cells.Get(0, 1).Value = "일"
        Me.Fp세금_작성일S.Cells.Get(0, 4).Value = "월"
        Me.Fp세금_작성일S.Cells.Get(0, 17).Value = "-"
        Me.Fp세금_작성일S.Cells.Get(0, 27).Value = "번"

        ' Row 1 spreads some headings one syllable per column. For example, columns 5 to 8 each
        ' hold one character of a four-character heading, so each character sits over its own
        ' amount column.
        Me.Fp세금_작성일S.Cells.Get(1, 1).Value = "년"
        Me.Fp세금_작성일S.Cells.Get(1, 2).Value = "월"
        Me.Fp세금_작성일S.Cells.Get(1, 3).Value = "일"
        Me.Fp세금_작성일S.Cells.Get(1, 4).Value = "공란수"
        Me.Fp세금_작성일S.Cells.Get(1, 5).Value = "공"
        Me.Fp세금_작성일S.Cells.Get(1, 6).Value = "급"
        Me.Fp세금_작성일S.Cells.Get(1, 7).Value = "가"
        Me.Fp세금_작성일S.Cells.Get(1, 8).Value = "액"
        Me.Fp세금_작성일S.Cells.Get(1, 9).Value = "세"
        Me.Fp세금_작성일S.Cells.Get(1, 10).Value = "액"
        Me.Fp세금_작성일S.Cells.Get(1, 11).Value = "공"
        Me.Fp세금_작성일S.Cells.Get(1, 12).Value = "급"
        Me.Fp세금_작성일S.Cells.Get(1, 13).Value = "가"
        Me.Fp세금_작성일S.Cells.Get(1, 14).Value = "액"
        Me.Fp세금_작성일S.Cells.Get(1, 15).Value = "세"
        Me.Fp세금_작성일S.Cells.Get(1, 17).Value = "공"
        Me.Fp세금_작성일S.Cells.Get(1, 18).Value = "급"
        Me.Fp세금_작성일S.Cells.Get(1, 19).Value = "가"
        Me.Fp세금_작성일S.Cells.Get(1, 20).Value = "액"
        Me.Fp세금_작성일S.Cells.Get(1, 21).Value = "세"
        Me.Fp세금_작성일S.Cells.Get(1, 22).Value = "금"
        Me.Fp세금_작성일S.Cells.Get(1, 23).Value = "액"
        Me.Fp세금_작성일S.Cells.Get(1, 24).Value = "비"
        Me.Fp세금_작성일S.Cells.Get(1, 25).Value = "고"
        Me.Fp세금_작성일S.Cells.Get(1, 26).Value = "액"

        Me.Fp세금_품목S.Cells.Get(0, 1).Value = "월"
        Me.Fp세금_품목S.Cells.Get(0, 2).Value = "일"
        Me.Fp세금_품목S.Cells.Get(0, 3).Value = "품목"
        Me.Fp세금_품목S.Cells.Get(0, 4).Value = "규격"
        Me.Fp세금_품목S.Cells.Get(0, 5).Value = "수량"
        Me.Fp세금_품목S.Cells.Get(0, 6).Value = "단가"
        Me.Fp세금_품목S.Cells.Get(0, 7).Value = "공급가액"
        Me.Fp세금_품목S.Cells.Get(0, 8).Value = "세액"
        Me.Fp세금_품목S.Cells.Get(0, 9).Value = "비고"

        Me.Fp세금_합계금액S.Cells.Get(0, 1).Value = "합계금액"
        Me.Fp세금_합계금액S.Cells.Get(0, 2).Value = "현  금"
        Me.Fp세금_합계금액S.Cells.Get(0, 3).Value = "수  표"
        Me.Fp세금_합계금액S.Cells.Get(0, 4).Value = "어음"
        Me.Fp세금_합계금액S.Cells.Get(0, 5).Value = "외상미수금"
        Me.Fp세금_합계금액S.Cells.Get(0, 6).Value = "이 금액을"
        Me.Fp세금_합계금액S.Cells.Get(0, 8).Value = "영수"
        ' The red marker sits at row 2, column 0, below the caption row written just above.
        Me.Fp세금_합계금액S.Cells.Get(2, 0).ForeColor = Color.Red
        Me.Fp세금_합계금액S.Cells.Get(2, 0).Value = "▶"

    End Sub
    Private Sub qru()

    End Sub

    ''' <summary>
    ''' Builds the label-cell lists for the three 거래 grids. It then sets their default cell types
    ''' and alignment, applies per-cell overrides and line styling from the print settings, and
    ''' finally passes each spread to F스프레드콘트롤키무력화.
    ''' </summary>
    Private Sub F거래그리드설정()
        Dim rid() As Integer
        Dim i As Integer


        ' 21 pairs covering rows 1 to 7, mostly in columns 3, 6 or 7, 10, 13 or 14, and 16.
        al거래_상호 = New ArrayList

        rid = New Integer() {1, 1}
        al거래_상호.Add(rid)

        rid = New Integer() {2, 3}
        al거래_상호.Add(rid)
        rid = New Integer() {2, 10}
        al거래_상호.Add(rid)
        rid = New Integer() {2, 16}
        al거래_상호.Add(rid)

        rid = New Integer() {3, 16}
        al거래_상호.Add(rid)

        rid = New Integer() {4, 3}
        al거래_상호.Add(rid)
        rid = New Integer() {4, 7}
        al거래_상호.Add(rid)
        rid = New Integer() {4, 10}
        al거래_상호.Add(rid)
        rid = New Integer() {4, 14}
        al거래_상호.Add(rid)
        rid = New Integer() {4, 16}
        al거래_상호.Add(rid)

        rid = New Integer() {5, 16}
        al거래_상호.Add(rid)

        rid = New Integer() {6, 3}
        al거래_상호.Add(rid)
        rid = New Integer() {6, 7}
        al거래_상호.Add(rid)
        rid = New Integer() {6, 10}
        al거래_상호.Add(rid)
        rid = New Integer() {6, 14}
        al거래_상호.Add(rid)
        rid = New Integer() {6, 15}
        al거래_상호.Add(rid)

        rid = New Integer() {7, 3}
        al거래_상호.Add(rid)
        rid = New Integer() {7, 6}
        al거래_상호.Add(rid)
        rid = New Integer() {7, 10}
        al거래_상호.Add(rid)
        rid = New Integer() {7, 13}
        al거래_상호.Add(rid)
        rid = New Integer() {7, 16}
        al거래_상호.Add(rid)

        ' Columns 1 and 3 to 6 for rows 1 to 15 give 15 × 5 = 75 pairs. Row 16 then adds four
        ' (columns 1, 3, 5, 6) and row 17 adds one, for 80 in all.
        al거래_품목 = New ArrayList

        For i = 1 To 15
            rid = New Integer() {i, 1}
            al거래_품목.Add(rid)
            rid = New Integer() {i, 3}
            al거래_품목.Add(rid)
            rid = New Integer() {i, 4}
            al거래_품목.Add(rid)
            rid = New Integer() {i, 5}
            al거래_품목.Add(rid)
            rid = New Integer() {i, 6}
            al거래_품목.Add(rid)
        Next
        rid = New Integer() {16, 1}
        al거래_품목.Add(rid)
        rid = New Integer() {16, 3}
        al거래_품목.Add(rid)

        rid = New Integer() {16, 5}
        al거래_품목.Add(rid)
        rid = New Integer() {16, 6}
        al거래_품목.Add(rid)


        rid = New Integer() {17, 1}
        al거래_품목.Add(rid)

        ' Same pattern for 48 rows: 48 × 5 = 240 pairs, plus row 49 with columns 1 and 3 to 5, for
        ' 244. Row 49 has no column 6 entry.
        al거래_품목48 = New ArrayList
        For i = 1 To 48
            rid = New Integer() {i, 1}
            al거래_품목48.Add(rid)
            rid = New Integer() {i, 3}
            al거래_품목48.Add(rid)
            rid = New Integer() {i, 4}
            al거래_품목48.Add(rid)
            rid = New Integer() {i, 5}
            al거래_품목48.Add(rid)
            rid = New Integer() {i, 6}
            al거래_품목48.Add(rid)
        Next
        rid = New Integer() {49, 1}
        al거래_품목48.Add(rid)
        rid = New Integer() {49, 3}
        al거래_품목48.Add(rid)
        rid = New Integer() {49, 4}
        al거래_품목48.Add(rid)
        rid = New Integer() {49, 5}
        al거래_품목48.Add(rid)
        'DataSection
        Me.Fp거래_상호.Sheets(0).DefaultStyle.CellType = ct줄바꿈
        Me.Fp거래_상호.Sheets(0).DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp거래_상호.Sheets(0).DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp거래_품목.Sheets(0).DefaultStyle.CellType = ct기본
        Me.Fp거래_품목.Sheets(0).DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp거래_품목.Sheets(0).DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp거래_품목48.Sheets(0).DefaultStyle.CellType = ct기본
        Me.Fp거래_품목48.Sheets(0).DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp거래_품목48.Sheets(0).DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

        Me.Fp거래_상호.Sheets(0).Cells(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

        ' Rows 2 to 7 of column 16 become right-aligned ct기본 cells. Cell (6, 16) is set after the
        ' loop, so it ends up as ct줄바꿈.
        For i = 2 To 7
            Me.Fp거래_상호.Sheets(0).Cells(i, 16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            Me.Fp거래_상호.Sheets(0).Cells(i, 16).CellType = ct기본
        Next
        Me.Fp거래_상호.Sheets(0).Cells(6, 16).CellType = ct줄바꿈


        ' This runs after the ct기본 assignment above, so the 품목 sheet's default cell type ends up as
        ' util_Farpoint.TxtCell. The centring from that earlier step stays.
        Me.Fp거래_품목.Sheets(0).DefaultStyle.CellType = util_Farpoint.TxtCell
        Me.Fp거래_품목.Sheets(0).Columns(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ' Columns(3, 6) selects columns 3 through 6 as one range, so all four become right-aligned
        ' while column 1 is left-aligned.
        Me.Fp거래_품목.Sheets(0).Columns(3, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.Fp거래_품목.Sheets(0).Cells(16, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right


        Me.Fp거래_품목48.Sheets(0).DefaultStyle.CellType = util_Farpoint.TxtCell
        Me.Fp거래_품목48.Sheets(0).Columns(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.Fp거래_품목48.Sheets(0).Columns(3, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        ' The row is taken from RowCount rather than fixed. With 50 rows, for example, this is row
        ' 49, the same row the tail of al거래_품목48 marks.
        Me.Fp거래_품목48.Sheets(0).Cells(Me.Fp거래_품목48S.RowCount - 1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

        If util.cfg숫자("보관용", "인쇄", "") >= 1 Then
            Me.Fp거래_품목.Sheets(0).Columns(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            Me.Fp거래_품목48.Sheets(0).Columns(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        End If

        ' Only cell (2, 8) of the 상호 sheet gets ct세로쓰기.
        Me.Fp거래_상호.Sheets(0).Cells(2, 8).CellType = ct세로쓰기
        Me.Fp거래_상호.Sheets(0).Cells(2, 8).CellType = ct세로쓰기
        is그리드설정중 = True
        ' When the 폭줄 setting under 보관용 reads 1, the 상호 sheet is not styled here; ck48라인 is
        ' checked instead. Any other value styles it with c디폴트거래_상호 and cField거래_상호. Either way, this happens
        ' while is그리드설정중 is True.
        If util.cfg숫자("보관용", "폭줄", "") = 1 Then Me.ck48라인.Checked = True Else fpUTIL.F폭줄디자인(Me.Fp거래_상호.Sheets(0), c디폴트거래_상호, cField거래_상호)
        fpUTIL.F폭줄디자인(Me.Fp거래_품목.Sheets(0), c디폴트거래_품목, cField거래_품목)
        is그리드설정중 = False

        ' The 48-line grid is styled only after is그리드설정중 is back to False. Code reading the flag
        ' therefore sees this call differently from the two above.
        fpUTIL.F폭줄디자인(Me.Fp거래_품목48.Sheets(0), c디폴트거래_품목48, cField거래_품목48)


        ' Called once for each of the three 거래 spreads, after all cell types and line styling are
        ' in place.
        F스프레드콘트롤키무력화(Me.Fp거래_상호)
        F스프레드콘트롤키무력화(Me.Fp거래_품목)

        F스프레드콘트롤키무력화(Me.Fp거래_품목48)


    End Sub

End Class
