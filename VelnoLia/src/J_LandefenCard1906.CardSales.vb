Imports System.Data.OleDb

Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 제휴사 decides which of three query shapes is built. In the general shape its value is embedded
    ''' twice in the SQL, with single quotes doubled so the literal stays closed.
    ''' </summary>
    Dim 제휴사 As String
    ''' <summary>
    ''' Only the first entry is used here. It goes through CInt for every row, so it must be numeric
    ''' text, or the conversion throws inside the loop.
    ''' </summary>
    Dim 제휴사목록() As String
    Dim pos_format As fp유틸
    ''' <summary>
    ''' This value is pasted into the outer query and also passed to STRZERO with width 5 for the
    ''' end of each row's key text.
    ''' </summary>
    Dim 최대병렬수 As Integer
    ''' <summary>
    ''' Both loops that use this run from 0 To this value inclusive, so it is the last column index
    ''' painted, not a count. A value of 10 paints columns 0 through 10, which is 11 columns.
    ''' </summary>
    Dim 출력컬럼수 As Integer
    ''' <summary>
    ''' This background marks rows that are greyed out or flagged by a positive field. The post-loop
    ''' repaint still overrides it in the leading columns.
    ''' </summary>
    Dim 홀수색깔 As System.Drawing.Color
    ''' <summary>
    ''' Holds the current row's fee text between reading it from the row and writing it to the grid
    ''' after 가격행개조 runs. It is cleared before each read, so no value carries over from the previous
    ''' row.
    ''' </summary>
    Dim 수수료 As String

    ''' <summary>
    ''' Builds and runs the query, then fills one grid row per result while adding up the totals.
    ''' Afterwards it repaints the leading columns, writes the summary labels and hands the grid to
    ''' the layout routines.
    ''' </summary>
    Private Sub 카드매출내역불러오기()
        ' All totals are locals that start at zero on each call. Example: amounts 5000, -2000 and
        ' 0 give 총금액 3000, 총매입금액 5000 over 2 rows, and 총취소금액 2000 over 1 row.
        Dim 총가수금, 총가수금_건수, 출력건수, 총금액, 총매입_건수, 총매입금액, 총취소_건수, 총취소금액 As Decimal

        ' Everything below runs only when this call returns True. Otherwise the grid and labels
        ' are left untouched.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(11772) Then
            Dim 일자기준, 시작일자, 종료일자 As String

            시작일자 = J_config.J_DTOC(dt1.Value, False, 0)
            종료일자 = J_config.J_DTOC(dt2.Value, False, 0)

            ' This single text comparison chooses the date column name. That name is then reused
            ' in the inner query and the outer query.
            If cb일자기준.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151582) Then
                일자기준 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151594)

            Else

                일자기준 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151614)

            End If

            ' This first adapter is replaced once the final query text is known.
            Dim da As OleDbDataAdapter = New OleDbDataAdapter()
            ' Fill opens a closed connection and closes it again on its own. The explicit Close at
            ' the end of the method only matters if the connection was left open.
            Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)
            Dim sql As String

            Dim 셀텍스트 As String
            Dim 셀 As Integer
            Dim I As Integer
            Dim iRow As Integer

            ' The first case uses the date column twice and the end date twice. The second uses
            ' only the start and end dates. Every other partner value also gets the partner
            ' inserted twice.
            Select Case 제휴사
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151632)

                    sql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151638) & 일자기준 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151644) & 시작일자 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151668) & 종료일자 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151686) & 일자기준 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151702) & 종료일자 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151716)

                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151806)

                    sql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151814) & 일자기준 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151820) & 시작일자 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151844) & 종료일자 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151862)

                Case Else

                    sql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151870) & 일자기준 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151878) & 시작일자 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151902) & 종료일자 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151920) & 일자기준 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151972) & Replace(제휴사, "'", "''") &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2151996) & 종료일자 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152014) & 일자기준 &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152110) & Replace(제휴사, "'", "''") &
                          ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152124)

            End Select

            Dim sql2 As String

            ' The chosen inner query is wrapped in an outer statement that also takes 최대병렬수 and
            ' the date column name again.
            sql2 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152134) & sql &
                   ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152200) & 최대병렬수 &
                   ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152234) & 일자기준 &
                   ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152258)

            da = New OleDbDataAdapter(sql2, conn)
            Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(da)

            ' Although it is named ds, this is a single DataTable. Rows are read through
            ' DefaultView, and since no sort or filter is set, they come back in table order.
            Dim ds As DataTable = New DataTable()
            da.Fill(ds)

            ' Setting RowCount to zero first drops the rows and cell settings left by an earlier
            ' load before the grid is resized.
            fpS.RowCount = 0
            fpS.RowCount = ds.Rows.Count()

            With JProgressBar
                .Maximum = ds.Rows.Count()
            End With

            ' With zero rows the grid stays empty and the guidance label and message box are
            ' shown. The totals below are still written, as zeros.
            If ds.DefaultView.Count > 0 Then

                lb카드내역안내.Visible = False
                Dim 백분율 As Integer

                백분율 = JProgressBar.Value / JProgressBar.Maximum * 100
                Dim row자료 As DataRowView

                For iRow = 0 To ds.DefaultView.Count - 1
                    ' The percentage is stored in an Integer, so it is rounded. Starting from
                    ' Value 0 with 8 rows, the third step gives 3/8*100 = 37.5, which is stored as
                    ' 38.
                    JProgressBar.PerformStep()
                    백분율 = JProgressBar.Value / JProgressBar.Maximum * 100
                    lbPer.Text = 백분율.ToString + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152272)

                    row자료 = ds.DefaultView.Item(iRow)

                    ' The row height is set before any cell is filled.
                    Call 행높이지정(iRow)

                    셀텍스트 = NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152278)))

                    셀텍스트 = 셀텍스트 & STRZERO(drVAL(NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152298))), True), 12)
                    셀텍스트 = 셀텍스트 & STRZERO(drVAL(NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152314))), True), 12)

                    셀텍스트 = 셀텍스트 & STRZERO(최대병렬수, 5)

                    ' The key text is one field followed by STRZERO results of widths 12, 12 and
                    ' 5. The last part comes from 최대병렬수 rather than from the row.
                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152330), True, True)).Text = 셀텍스트

                    Dim combo셀 As FarPoint.Win.Spread.CellType.ComboBoxCellType
                    Dim ItemData() As String = New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152340), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152348)}

                    ' A fresh two-item combo cell type is created for every row and assigned to
                    ' one column.
                    combo셀 = New FarPoint.Win.Spread.CellType.ComboBoxCellType
                    combo셀.Items = ItemData
                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152360), True, True)).CellType = combo셀

                    ' This call receives the first partner entry converted to Integer, together
                    ' with the current row index.
                    Call 셀선택변경(CInt(제휴사목록(0)), iRow)

                    ' Both date fields go through Date.Parse, which throws on text it cannot read
                    ' as a date. Nothing here catches that, so a single bad row ends the load at
                    ' that point.
                    Dim 고승인일자, 시간String As String
                    Dim 신거래자료 As DateTime
                    Dim 구거래자료 As DateTime
                    고승인일자 = NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152372)))

                    신거래자료 = Date.Parse(고승인일자)

                    시간String = NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152392)))
                    구거래자료 = Date.Parse(시간String)
                    ' Each date cell shows the original text, followed by YOIL of the parsed date
                    ' between two fixed strings. The parsed value is used only to get the weekday.
                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152410), True, True)).Value = 고승인일자 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152422) + YOIL(신거래자료, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152428)
                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152434), True, True)).Value = 시간String + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152446) + YOIL(구거래자료, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152452)

                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152458), True, True)).Value = NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152468)))

                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152484), True, True)).Value = NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152496)))

                    ' Three numeric fields are each formatted by TRA with their own pair of format
                    ' strings and the arguments 0 and -1.
                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152512), True, True)).Value = TRA(drVAL(NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152524))), True), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152540), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152574), 0, -1)

                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152580), True, True)).Value = TRA(drVAL(NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152590))), True), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152600), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152634), 0, -1)

                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152640), True, True)).Value = TRA(drVAL(NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152652))), True), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152668), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152702), 0, -1)

                    ' Two cells are reset to black before the conditional coloring below. Without
                    ' this, a color set on a row by an earlier load could remain.
                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152708), True, True)).ForeColor = System.Drawing.Color.Black
                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152716), True, True)).ForeColor = System.Drawing.Color.Black

                    Dim 고매입일자 As String
                    Dim 신거래자 As DateTime

                    고매입일자 = NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152728)))

                    신거래자 = Date.Parse(고매입일자)
                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152752), True, True)).Value = 고매입일자 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152766) + YOIL(신거래자, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152772)
                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152778), True, True)).Value = NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152790)))

                    ' These tests read back two cells already filled in this row. The row is
                    ' treated as nonzero when the first is positive or the second is negative.
                    If drVAL(CStr(fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152806), True, True)).Value), True) > 0 Or
                        drVAL(CStr(fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152818), True, True)).Value), True) < 0 Then

                        ' A field of zero or less together with a flag of 0 shows a fixed text in
                        ' OrangeRed. The same field with a flag of 1 shows a different fixed text.
                        ' Any other combination shows the field's numeric value.
                        If NullToNum(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152830))) <= 0 And NullToNum(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152850))) = 0 Then
                            fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152870), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152878)
                            fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152888), True, True)).ForeColor = System.Drawing.Color.OrangeRed
                            fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152896), True, True)).ForeColor = System.Drawing.Color.OrangeRed

                        ElseIf NullToNum(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152908))) <= 0 And NullToNum(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152928))) = 1 Then
                            fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152948), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152956)

                        Else
                            fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152966), True, True)).Text = NullToNum(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152974)))
                        End If

                    Else
                        ' When neither cell test passes, the status cell is blanked, which also
                        ' triggers the grey-out test further down.
                        fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2152994), True, True)).Text = ""
                    End If

                    ' This amount feeds the grand total. Its sign decides whether it counts as a
                    ' cancellation or a purchase.
                    Dim 거래금checkTotal As Decimal = NullToNum(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153002)))
                    총금액 = 총금액 + 거래금checkTotal

                    출력건수 = 출력건수 + 1

                    ' This uses the same pair test as the status text, but without the nonzero
                    ' check. A row therefore counts toward 총가수금 even when its status cell was left
                    ' blank.
                    If NullToNum(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153018))) <= 0 And NullToNum(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153038))) = 0 Then
                        총가수금 = 총가수금 + 거래금checkTotal
                        총가수금_건수 = 총가수금_건수 + 1
                    End If

                    ' Only negative amounts count as cancellations and are added as positive
                    ' values. An amount of zero counts as a purchase.
                    If 거래금checkTotal < 0 Then
                        fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153058), True, True)).ForeColor = System.Drawing.Color.FromArgb(255, 0, 6)
                        총취소금액 = 총취소금액 + (거래금checkTotal * -1)
                        총취소_건수 = 총취소_건수 + 1
                    Else
                        총매입금액 = 총매입금액 + 거래금checkTotal
                        총매입_건수 = 총매입_건수 + 1

                        fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153070), True, True)).ForeColor = System.Drawing.Color.Black
                    End If

                    수수료 = ""

                    수수료 = NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153082)))

                    ' 가격행개조 runs with the fee text before that text is written to its cell.
                    Call 가격행개조(fpS, iRow, 수수료)

                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153096), True, True)).Text = 수수료

                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153110), True, True)).Value = NullToNum(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153130)))
                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153150), True, True)).Text = NullToNum(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153168)))
                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153186), True, True)).Text = NullToNum(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153200)))

                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153220), True, True)).Text = NullToStr(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153228)))

                    ' This white background is set before the row shading, so shading can still
                    ' cover it. The later white assignment is the one that stays.
                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153242), True, True)).BackColor = System.Drawing.Color.White

                    ' A row is greyed out and one of its cells locked when a field equals 1 or the
                    ' status cell is empty.
                    If NullToNum(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153250))) = 1 Or fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153270), True, True)).Text = "" Then

                        For 셀 = 0 To fpS.ColumnCount - 1
                            fpS.Cells(iRow, 셀).ForeColor = System.Drawing.Color.Gray
                            fpS.Cells(iRow, 셀).BackColor = 홀수색깔
                        Next
                        fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153278), True, True)).Locked = True
                    End If

                    Dim same열 As Integer
                    ' Any positive value in this field shades the whole row, whether or not the
                    ' row was greyed out above.
                    If NullToNum(row자료(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153290))) > 0 Then
                        For same열 = 0 To fpS.ColumnCount - 1
                            fpS.Cells(iRow, same열).BackColor = 홀수색깔
                        Next

                    End If

                    ' This runs after both shading passes, so this cell stays white and the next
                    ' cell stays black on every row.
                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153310), True, True)).BackColor = System.Drawing.Color.White

                    fpS.Cells(iRow, pos_format.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153318), True, True)).ForeColor = System.Drawing.Color.Black

                Next

            Else

                lb카드내역안내.Visible = True
                lb카드내역안내.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153326)

                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153386))

            End If

            ' After all rows are filled, every row is repainted with one fixed color in columns 0
            ' through 출력컬럼수. This overrides the white and 홀수색깔 backgrounds there, so those colors
            ' only survive in later columns.
            For 셀 = 0 To 출력컬럼수
                For I = 0 To fpS.RowCount - 1
                    fpS.Cells(I, 셀).BackColor = ColorTranslator.FromHtml(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153412))
                Next
            Next

            '총금액
            lb총금액.Text = TRA(총금액, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153430), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153464), -1, -1).Trim
            '총건수
            lb총_건수.Text = TRA(출력건수, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153470), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153504), -1, -1).Trim
            '총매입금액
            lb총매입금액.Text = TRA(총매입금액, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153510), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153544), -1, -1).Trim
            '총매입건수
            lb총매입_건수.Text = TRA(총매입_건수, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153550), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153584), -1, -1).Trim
            '총취소금액
            lb총취소금액.Text = TRA(총취소금액, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153590), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153624), -1, -1).Trim
            '총취소건수
            lb총취소_건수.Text = TRA(총취소_건수, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153630), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153664), -1, -1).Trim
            '총가수금
            lb총가수금.Text = TRA(총가수금, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153670), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153704), -1, -1).Trim
            '총가수금_건수
            lb총가수금_건수.Text = TRA(총가수금_건수, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153710), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153744), -1, -1).Trim
            '총건수
            lb총건수.Text = TRA(출력건수, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153750), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2153784), -1, -1).Trim

            conn.Close()

            행열추가시작과정()
            ' This runs last, after the connection is closed and 행열추가시작과정 has finished, so it
            ' works on a fully filled grid.
            Call 정렬및서식지정_일단(False)

        End If
    End Sub

End Class
