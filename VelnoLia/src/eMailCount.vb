''' <summary>
''' Lists MAIL records dated between the two pickers in a spreadsheet grid, either one row per
''' record or grouped by the 도착국 value with a record count and summed weight, depending on cb양식.
''' Load sets the date limits and the grid layout, restores window size, position and column widths
''' from a saved fixed-width settings string, then runs F조회 once. Closing rebuilds that string and
''' saves it only when it changed. Editing either date turns the reload button red until F조회
''' succeeds again. The print button sends a copy of the grid to a frmPRINT window, and the monthly
''' button counts records per month of dt1's year over a separate OleDb connection.
''' </summary>
Public Class eMailCount
    ''' <summary>
    ''' Row indexes held here belong to the current grid contents, so F조회 empties the array after
    ''' every successful load.
    ''' </summary>
    Dim foundrows() As Integer = New Integer() {}
    Dim Is로딩 As Boolean = False
    Dim fp유틸 As fp유틸
    Dim s환경 As String = ""
    ''' <summary>
    ''' sys폼 and sys폼환경 together are the key for reading and writing the saved layout string.
    ''' </summary>
    Dim sys폼 As String = LI.발신인
    Dim sys폼환경 As String = UNITEXT.발신환경
    ''' <summary>
    ''' Holds only the column-width part of the saved string, three characters per column.
    ''' </summary>
    Dim s폼환경 As String
    Dim dt동네우편 As New DataTable
    Dim dt통계 As New DataTable

    Dim 출력폼 As frmPRINT
    Private Sub eMailCount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both pickers share the same floor and a ceiling taken from the server clock, so neither
        ' can go past the server's current date.
        dt1.MinDate = CTOD("20000101")
        dt2.MinDate = CTOD("20000101")
        dt1.MaxDate = x서버시계
        dt2.MaxDate = x서버시계
        ' Takes the first six characters of the formatted server date and appends "01". When DTOC
        ' gives the same eight-digit form that CTOD reads, this is the first day of the server's
        ' current month.
        dt1.Value = CTOD(drLEFT(DTOC(x서버시계, False, 0), 6) + "01")
        dt2.Value = x서버시계
        cb양식.DataSource = New String() {"분류", "우편아님", "우편만"}
        ' Index 2 is "우편만". Is로딩 is still False here, so the combo's change handler does not run a
        ' query.
        cb양식.SelectedIndex = 2
        ' The delete button stays visible only when xJIGWON equals one of these two values.
        If xJIGWON <> "강서구" AndAlso xJIGWON <> "동래구" Then
            bt삭제.Visible = False
        End If
        fp유틸 = New fp유틸(fp)
        ' Each row names one grid column, in order. Later code finds cells by these names through
        ' fp유틸.pos instead of by fixed indexes.
        fp유틸.spFIELD = {{"체크", "", ""},
                         {"번호", "", ""},
                         {"받는인", "NAME", ""},
                         {"우편번호", "", ""},
                         {"주소", "", ""},
                         {"건수", "", ""},
                         {"비고", "", ""},
                         {"납부번호", "", ""},
                         {"독촉", "", ""},
                         {"전체포커스", "", ""}}
        fp유틸.spEXTEND = New String(,) {}
        fp유틸.fp정의(False, True)
        Dim cb As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        cb.ThreeState = False
        cb.TextTrue = "O"
        cb.TextFalse = ""
        fpS.Columns(fp유틸.pos("체크", True, True)).CellType = cb
        fpS.Columns(fp유틸.pos("체크", True, True)).Locked = False
        fpS.Columns(fp유틸.pos("전체포커스", True, True)).Visible = 0
        ' Hides the column span bounded by 독촉 and 비고.
        fpS.Columns(fp유틸.pos("독촉", True, True), fp유틸.pos("비고", True, True)).Visible = 0
        ' Starts at 1, so the hidden column 0 gets no auto-sort.
        For i As Integer = 1 To fpS.Columns.Count - 1
            fpS.Columns(i).AllowAutoSort = True
        Next
        fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        fpS.Rows.Default.Resizable = False
        ' A cfgFCOLOR of 0 selects the black skin and the system control colour. Any other value
        ' selects the yellow skin and the configured background.
        If cfgFCOLOR = 0 Then
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = Drawing.SystemColors.Control
        Else
            fpS.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색
        End If
        ' Protection together with the locked default style leaves the checkbox column as the only
        ' editable cells.
        fpS.Protect = True
        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        fpS.DefaultStyle.Locked = True
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        fpS.Columns(0).Visible = 0
        s환경 = cfgRead(sys폼환경, sys폼, "")
        ' The saved layout is fixed width: characters 1–4 hold height, 5–8 width, 9–13 top and
        ' 14–18 left, the same order Form_Closing writes. For example, "06000800001000020" gives
        ' height 600, width 800, top 10 and left 20.
        F폼조정_독립(Me, drVAL(SUBS(s환경, 9, 5), True), drVAL(SUBS(s환경, 14, 5), True), drVAL(SUBS(s환경, 5, 4), True), drVAL(SUBS(s환경, 1, 4), True), False)
        ' Everything from character 19 onward is the per-column width list.
        s폼환경 = SUBS(s환경, 19, 10000000)
        F조회환경_COLUMN()
        F조회()
        Is로딩 = True
    End Sub


    Sub F조회환경()
    End Sub

    Private Sub F조회환경_COLUMN()
        Dim i, v As Integer
        For i = 0 To fpS.Columns.Count - 1
            ' Column i reads characters i*3+1 to i*3+3, so column 2 reads characters 7–9. A value
            ' of 0 falls back to a width of 50.
            v = drVAL(SUBS(s폼환경, i * 3 + 1, 3), True)
            fpS.Columns(i).Width = IIf(v = 0, 50, v)
        Next
    End Sub

    Private Sub bt불러오기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt불러오기.Click
        F조회()
    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim s폼 As String, i As Integer
        s폼 = ""
        ' Builds the same fixed-width layout Load parses: widths of 4, 4, 5 and 5 characters, then
        ' 3 characters for each column.
        s폼 = s폼 + drSTR(Me.Height, 4)
        s폼 = s폼 + drSTR(Me.Width, 4)
        s폼 = s폼 + drSTR(Me.Top, 5)
        s폼 = s폼 + drSTR(Me.Left, 5)
        For i = 0 To fpS.Columns.Count - 1
            s폼 = s폼 + drSTR(fpS.Columns(i).Width, 3)
        Next
        ' Compares against the full string read at Load, so an unchanged layout is not written
        ' back.
        If s환경 <> s폼 Then
            cfg(sys폼환경, s폼)
        End If
    End Sub

    Private Sub F조회()
        Cursor = Cursors.WaitCursor

        Dim i As Integer
        Dim sql As String
        ' Both ends of BETWEEN are included, so records on dt1's date and on dt2's date are both
        ' returned.
        sql = "DECLARE @DT1 DATETIME, @DT2 DATETIME" & vbCrLf
        sql &= "SET @DT1 = '" & DTOC4(dt1.Value, False) & "'" & vbCrLf
        sql &= "SET @DT2 = '" & DTOC4(dt2.Value, False) & "'" & vbCrLf
        sql &= "SELECT Table_Number, T.날짜, T.도착국, T.접수번호, CAST(T.중량 AS DEC(9,2)) AS 중량" & vbCrLf
        sql &= "FROM MAIL T" & vbCrLf
        sql &= "WHERE T.날짜 BETWEEN @DT1 AND @DT2" & vbCrLf
        sql &= "ORDER BY T.날짜"
        Try
            ' If the read fails, the method exits before clearing the grid, so the previous rows
            ' stay on screen.
            dt통계 = UtilWebService.QryHome(sql, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "자료 읽기 오류")
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End Try
        fpS.RowCount = 0

        ' Index 0 shows one row per record. Indexes 1 and 2 group the records by the 도착국 value.
        Select Case cb양식.SelectedIndex
            Case 0
                ' Record fields are placed into grid columns by position: 날짜 under 받는인, 도착국 under
                ' 우편번호, 접수번호 under 주소 and 중량 under 건수.
                fpS.RowCount = dt통계.Rows.Count
                Dim dr As DataRow
                For i = 0 To dt통계.Rows.Count - 1
                    dr = dt통계.Rows(i)
                    fpS.Cells(i, 0).Value = False
                    fpS.Cells(i, fp유틸.pos("번호", True, True)).Text = NullToStr(dr.Item("Table_Number"))
                    fpS.Cells(i, fp유틸.pos("받는인", True, True)).Text = NullToStr(dr.Item("날짜"))
                    fpS.Cells(i, fp유틸.pos("우편번호", True, True)).Text = NullToStr(dr.Item("도착국"))
                    fpS.Cells(i, fp유틸.pos("주소", True, True)).Text = NullToStr(dr.Item("접수번호"))
                    fpS.Cells(i, fp유틸.pos("건수", True, True)).Text = NullToStr(dr.Item("중량"))
                    fpS.Cells(i, fp유틸.pos("전체포커스", True, True)).Text = NullToStr(dr.Item(""))
                    fpS.Cells(i, fp유틸.pos("비고", True, True)).Text = NullToNum(dr.Item(""))
                    fpS.Cells(i, fp유틸.pos("납부번호", True, True)).Text = ""
                    fpS.Cells(i, fp유틸.pos("독촉", True, True)).Text = dr("")
                    dr = Nothing
                Next
                ' The caption shows how many rows are currently in the grid.
                Me.Text = "우편원부 목록자료-" + fpS.RowCount.ToString + "건"
                '--------------------------------
                '"우편아님"
                '--------------------------------
            Case 1
                ' These three lists run in parallel. A key's index in v도착국 is also the index of
                ' its count in v건수 and its weight total in v중량.
                Dim v도착국 As New ArrayList
                Dim v건수 As New ArrayList
                Dim v중량 As New ArrayList
                Dim dr As DataRow
                Dim idx As Integer, 중량 As Decimal
                Dim s받는인 As String
                For i = 0 To dt통계.Rows.Count - 1
                    dr = dt통계.Rows(i)
                    s받는인 = NullToStr(dr("도착국"))
                    중량 = NullToNum(dr("중량"))
                    ' A linear search keeps groups in first-seen order. For example, keys A, B, A
                    ' with weights 1.5, 2 and 0.5 give A with 2 records and 2.0, and B with 1
                    ' record and 2.
                    idx = v도착국.IndexOf(s받는인)
                    If idx = -1 Then
                        v도착국.Add(s받는인)
                        v건수.Add(1)
                        v중량.Add(중량)
                    Else
                        v건수(idx) += 1
                        v중량(idx) += 중량
                    End If
                    dr = Nothing
                Next
                fpS.RowCount = v도착국.Count
                For i = 0 To v도착국.Count - 1
                    fpS.Cells(i, 0).Value = False
                    fpS.Cells(i, fp유틸.pos("받는인", True, True)).Text = v도착국(i)
                    ' Counts and weights are formatted by TRA into cell text, so grid sorting
                    ' works on that text.
                    fpS.Cells(i, fp유틸.pos("건수", True, True)).Text = TRA(v건수(i), "3[,]", , -1, -1)
                    fpS.Cells(i, fp유틸.pos("비고", True, True)).Text = TRA(v중량(i), "3[,]", , -1, -1)
                Next
                Dim si(0) As FarPoint.Win.Spread.SortInfo
                ' Sorts every row on the key column, passing False as the ascending flag and using
                ' the default comparer.
                si(0) = New FarPoint.Win.Spread.SortInfo(fp유틸.pos("받는인", True, True), False, System.Collections.Comparer.Default)
                fpS.SortRows(0, fpS.RowCount, si)
                Me.Text = "우편원부 목록자료-" + fpS.RowCount.ToString + "건"
            Case 2
                '--------------------------------
                '"우편만"
                '--------------------------------
                Dim v도착국 As New ArrayList
                Dim v도착국코드 As New ArrayList
                Dim v건수 As New ArrayList
                Dim v중량 As New ArrayList
                Dim dr As DataRow
                Dim idx As Integer, 중량 As Decimal
                Dim s받는인 As String
                For i = 0 To dt통계.Rows.Count - 1
                    dr = dt통계.Rows(i)
                    s받는인 = NullToStr(dr("도착국"))
                    중량 = NullToNum(dr("중량"))
                    ' Groups on the 도착국 value stored in v도착국코드. v도착국 receives a single value only
                    ' when a new group starts.
                    idx = v도착국코드.IndexOf(s받는인)
                    If idx = -1 Then
                        v도착국.Add(NullToStr(dr("")))
                        v도착국코드.Add(s받는인)
                        v건수.Add(1)
                        v중량.Add(중량)
                    Else
                        v건수(idx) += 1
                        v중량(idx) += 중량
                    End If
                    dr = Nothing
                Next
                fpS.RowCount = v도착국.Count
                For i = 0 To v도착국.Count - 1
                    fpS.Cells(i, 0).Value = False
                    fpS.Cells(i, fp유틸.pos("도착국", True, True)).Text = v도착국(i)
                    fpS.Cells(i, fp유틸.pos("도착국코드", True, True)).Text = v도착국코드(i)
                    fpS.Cells(i, fp유틸.pos("건수", True, True)).Text = TRA(v건수(i), "3[,]", , -1, -1)
                    fpS.Cells(i, fp유틸.pos("비고", True, True)).Text = TRA(v중량(i), "3[,]", , -1, -1)
                Next
                Dim si(0) As FarPoint.Win.Spread.SortInfo
                si(0) = New FarPoint.Win.Spread.SortInfo(fp유틸.pos("도착국", True, True), False, System.Collections.Comparer.Default)
                fpS.SortRows(0, fpS.RowCount, si)
                Me.Text = "우편원부 목록자료-" + fpS.RowCount.ToString + "건"
        End Select
        ' Undoes the red "reload needed" colours set by the date handlers. This line is reached
        ' only when the query succeeded.
        bt불러오기.BackColor = Color.Transparent
        bt불러오기.ForeColor = Color.Black
        ' Old row indexes no longer match the reloaded rows.
        foundrows = New Integer() {}

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub BT접수번호_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        ' Shows a SIGN prompt only; it does not change the grid or the data.
        SIGN("우편통합번호를 누르세요...", 2, "우편부호변환기", True, False, True)
    End Sub

    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
        MyBase.Close()
    End Sub

    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        ' Clicking the header of column 0 sets every row to the opposite of row 0's tick. For
        ' example, if row 0 is ticked, all rows become unticked.
        If fpS.RowCount > 0 And e.ColumnHeader = True And e.Column = 0 Then
            Dim 체크 As Boolean = Not fpS.Cells(0, 0).Value
            Dim i As Integer
            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, 0).Value = 체크
            Next
        End If
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        출력폼 = New frmPRINT
        ' Registers the print window in al독립폼 before it is shown.
        al독립폼.Add(New Object() {출력폼, ""})
        출력폼.Text = "조회"
        출력폼.Title = 출력폼.Text
        출력폼.c환경폭디폴트 = "10,60,60,40,50,40,40,"
        출력폼.fp.Sheets.Remove(출력폼.fpS)
        출력폼.fp.Sheets.Add(fpUTIL.fpClone(fpS))
        ' The sheet is a clone, so hiding columns for printing leaves the form's own grid
        ' unchanged.
        With 출력폼.fp.Sheets(0)
            .Columns(fp유틸.pos("번호", True, True)).Visible = False
            ' Hides the span from 납부번호 to 전체포커스 on the printed copy only.
            .Columns(fp유틸.pos("납부번호", True, True), fp유틸.pos("전체포커스", True, True)).Visible = False
        End With
        출력폼.ShowDialog()
    End Sub


    ''' <summary>
    ''' Makes one COUNT query per month for dt1's year and fills a single row of month columns. dt2
    ''' is not used.
    ''' </summary>
    Private Sub bt월별통계_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt월별통계.Click
        Dim 출력폼 As New frmPRINT
        al독립폼.Add(New Object() {출력폼, ""})
        출력폼.c환경폭디폴트 = "10,6,60,9,60,60,50,50,50,12,12,12,12,12,12,12,12,12,12,80,80,80,14,40,"
        출력폼.c환경폰트디폴트 = "18,굴림,10,"
        출력폼.Text = "우편월별통계"
        출력폼.Title = 출력폼.Text
        출력폼.spFIELD = New String(,) {{"체크", "", ""},
                                    {"1월", xxPICGUM, ""},
                                    {"2월", xxPICGUM, ""},
                                    {"3월", xxPICGUM, ""},
                                    {"4월", xxPICGUM, ""},
                                    {"5월", xxPICGUM, ""},
                                    {"6월", xxPICGUM, ""},
                                    {"7월", xxPICGUM, ""},
                                    {"8월", xxPICGUM, ""},
                                    {"9월", xxPICGUM, ""},
                                    {"10월", xxPICGUM, ""},
                                    {"11월", xxPICGUM, ""},
                                    {"12월", xxPICGUM, ""}
                                    }
        출력폼.spEXTEND = New String(,) {}
        출력폼.fp정의(False, True)
        출력폼.SubTitle = New String() {dt1.Value.Year}
        ' Uses a direct OleDb connection instead of the web service F조회 uses.
        Dim constr As String = config.HostConnStr
        Dim con As New OleDb.OleDbConnection(constr)
        출력폼.fpS.RowCount = 1
        Try
            con.Open()
            Dim ds As OleDb.OleDbDataAdapter
            Dim dt As New DataTable
            Dim idx As Integer
            For idx = 1 To 12
                ' Builds year plus a two-digit month, so idx 3 gives the year followed by "03".
                Dim s월 As String = dt1.Value.Year & "" & STRZERO(idx, 2)
                ' Style 112 formats the date as yyyymmdd and CHAR(6) cuts it to yyyymm. OleDb
                ' binds ? by position, so the parameter name has no effect.
                Dim sql As String = "SELECT COUNT(*) FROM MAIL WHERE CONVERT(CHAR(6),접수년월일,112)=?"
                Dim s수신명부 As Integer
                ds = New OleDb.OleDbDataAdapter(sql, con)
                ds.SelectCommand.Parameters.AddWithValue("@월", s월)
                dt = New DataTable
                ds.Fill(dt)
                ' COUNT(*) always returns exactly one row, so row 0 column 0 always exists.
                s수신명부 = dt.Rows(0)(0)
                출력폼.fpS.Cells(0, 출력폼.pos(idx & "월", True)).Text = s수신명부
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "우편월별통계")
            Me.Cursor = Cursors.Arrow
            Exit Sub
        Finally
            ' Runs on both the success and the error path, so the connection is closed either way.
            con.Close()
        End Try
        Me.Cursor = Cursors.Arrow

        ' The window becomes an MDI child of n메인폼 only when the MdiParent setting reads 0.
        If cfg숫자("MdiParent", , "") = 0 Then
            출력폼.MdiParent = n메인폼
        End If
        출력폼.Show()
    End Sub

    Private Sub cb양식_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb양식.SelectedIndexChanged
        ' Changing the view mode runs the query again at once. During Load this is skipped because
        ' Is로딩 is still False, so setting the combo box there does not start an extra query.
        If Is로딩 = False Then Return
        F조회()
    End Sub

    Private Sub dt1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged

        ' Red on white marks that the shown rows no longer match the chosen dates. F조회 resets
        ' these colours.
        bt불러오기.BackColor = Color.Red
        bt불러오기.ForeColor = Color.White
    End Sub

    Private Sub dt2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt2.ValueChanged
        ' Same pending-reload marking as for dt1.
        bt불러오기.BackColor = Color.Red
        bt불러오기.ForeColor = Color.White
    End Sub

End Class
