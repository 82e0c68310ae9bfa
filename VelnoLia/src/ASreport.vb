Imports System.Data.OleDb
Imports FarPoint.Excel
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop

''' <summary>
''' Loads member, 상담, yearly consultation and 날리지 rows for the chosen dates, then fills the Fp sheet
''' with one row per 상담 record plus red catch-all and summary rows. 조회 does every database read into
''' the shared tables dt, dt3, dt4 and dt5 and rebuilds fpU; 조회보이기 only reads those tables, so it
''' must run after 조회 and can be rerun alone when a sort or grouping option changes. inIT, set at
''' the end of Load, makes the event handlers return early while the form is still being set up.
''' Day, week or month grouping fills parallel lists of period bounds and counts. Timer1 re-queries
''' only while both pickers hold the same value and auto refresh is checked.
''' </summary>
Public Class ASreport
    Dim bun1, bun2, bun3, bun4, bun5, bun6 As String
    Dim ck1 As Integer
    Dim ck2 As Integer
    Dim ck3 As Integer
    Dim ck4 As Integer
    Dim ck5 As Integer
    Dim ck6 As Integer
    Dim ck7 As Integer
    Dim txamt, mtxamt, gtxamt, capamt, cardamt As Decimal
    Dim next_date As Integer
    Dim ps미수 As Integer
    Dim rx, cx As Integer
    '* 출력 기간
    Dim RegDate1, Regdate2 As String
    '* 데모용 건수 반영
    Dim DemoBun As Integer
    Dim Tcount As Integer
    Dim fpU As fp유틸

    Private dbConn As New OleDbConnection(ConnStr)
    Dim da As OleDbDataAdapter
    ''' <summary>
    ''' dt holds the member table; dt5 gives one sheet row per record; dt3 gathers consultation rows
    ''' from every yearly table; dt4 holds 날리지 rows in range.
    ''' </summary>
    Dim dt As DataTable
    Dim dt5 As DataTable
    Dim dt3 As DataTable
    Dim dt4 As DataTable
    ''' <summary>
    ''' Tx1 to Tx4 are column totals built in 조회보이기 and printed in the red 계 row.
    ''' </summary>
    Dim Tx1, Tx2, Tx3, Tx4, rr1, rr2, sum1, ssr, sum2 As Decimal

    Dim inIT As Boolean = False
    Dim 조회중단 As Boolean = False


    Private Sub 화면_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + "0101")
        dt1.Value = CTOD(drLEFT(DTOC(x서버시계, False, 0), 6) + "01")
        dt2.MinDate = dt1.MinDate
        dt2.Value = CTOD(ENDDAY(DTOC(x서버시계, False, 0)))

        ' Both pickers end on the server date, so the screen opens on a one-day range, the only
        ' case Timer1_Tick refreshes.
        dt1.Value = x서버시계
        dt2.Value = x서버시계

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy/MM/dd"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy/MM/dd"

        Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded

        rd전체.Checked = True
        rd파이.Checked = True
        조회()
        조회보이기()
        Me.Text = "업무통계   " & DTOC4(x서버시계, False) & "   (" & YOIL(x서버시계, False) & ")"
        ' Set last, so the CheckedChanged handlers fired by the assignments above return early
        ' instead of drawing before 조회 has filled the tables.
        inIT = True
    End Sub


    Private Sub 조회()
        Me.Cursor = Cursors.WaitCursor

        RegDate1 = DTOC(dt1.Value, False, 0)
        Regdate2 = DTOC(dt2.Value, False, 0)

        ' When DemoCheck returns False nothing is reloaded and the tables keep their previous
        ' rows; DemoBun and Tcount bound the loop over cYY tables below.
        If DemoCheck(RegDate1, Regdate2, DemoBun, Tcount, True) = False Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' A new fp유틸 is built on every query, and every column index below is looked up by name
        ' through fpU.pos rather than fixed.
        fpU = New fp유틸(Fp)
        fpU.spFIELD = New String(,) {{"회원본사", "", ""}, _
                                    {"8:58", xxPICEA, "(8:58~)"}, _
                                    {"9시이후", xxPICEA, "(9:00~)"}, _
                                    {"10시이후", xxPICEA, "(10:00~)"}, _
                                    {"11시이후", xxPICEA, "(11:00~)"}, _
                                    {"12시이후", xxPICEA, "(12:00~)"}}
        fpU.spEXTEND = New String(,) {{"50분내 감소%", "50분내 건수"}, _
                                     {"60분내 감소%", "60분내 건수"}, _
                                     {"70분내 감소%", "70분내 건수"}, _
                                     {"80분내 감소%", "80분내 건수"}, _
                                     {"90분내 감소%", "90분내 건수"}}
        fpU.fp정의(False, True)
        FpS.ColumnHeader.Cells(0, fpU.pos("회원본사", True, True)).ForeColor = Color.Red

        Dim ii As Integer

        Dim strsql As String = ""

        ' Fresh tables are needed because Fill appends to rows already in a DataTable.
        dt = New DataTable
        dt3 = New DataTable
        dt4 = New DataTable
        dt5 = New DataTable

        '고객 데이터..
        da = New OleDbDataAdapter("SELECT * FROM 회원 ", dbConn)
        ' The connection is still closed here, so Fill opens and closes it itself.
        da.Fill(dt)
        ' The sort on 고객코드 is what lets DefaultView.Find look up buyid_code in 조회보이기.
        dt.DefaultView.Sort = "고객코드"
        '데이터 가져오기(옮겨진)
        dbConn.Open()
        Try
            da = New OleDbDataAdapter("select *   from 상담", dbConn)
            da.Fill(dt5)

            ' Each Fill appends to dt3, so rows from every table from DemoBun to Tcount inclusive end
            ' up together, filtered by the inclusive 입력일 range.
            For ii = DemoBun To Tcount
                strsql = "select * From " & cYY(ii) & _
                        " where 입력일>=" & RegDate1 & " AND 입력일<=" & Regdate2 & ""

                da = New OleDbDataAdapter(strsql, dbConn)
                Try
                    da.Fill(dt3)
                Catch Ex As Exception
                    Me.Cursor = Cursors.Arrow
                    MsgBox(Ex.Message, MsgBoxStyle.Critical, "DB Error")
                    조회중단 = True
                    Me.Close()
                    Exit Sub
                End Try
            Next
        Finally
            dbConn.Close()
        End Try
        ' The left joins keep 날리지 rows whose cm_no has no company with gubun '1'; such rows carry
        ' a null cm_name.
        strsql = "select b.cm_name, c.name, a.* From 날리지 a left join company b on b.cm_no=a.cm_no and b.gubun='1' left join users c on c.s_id = a.req_s_id " + _
                "where reg_date>='" & DTOC4(dt1.Value, False) & "' AND reg_date<='" & DTOC4(dt2.Value, False) & "'"


        Try
            dt4 = QryHome(strsql, True)
        Catch Ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(Ex.Message)
            조회중단 = True
            Me.Close()
            Exit Sub
        End Try

        Me.Cursor = Cursors.Arrow


    End Sub


    ''' <summary>
    ''' Builds the sheet purely from the tables 조회 loaded, so option changes redraw without a
    ''' database trip.
    ''' </summary>
    Private Sub 조회보이기()
        If fpU Is Nothing OrElse 조회중단 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        ' Dropping to zero rows first clears the previous values before the sheet is resized.
        FpS.RowCount = 0
        FpS.RowCount = dt5.Rows.Count
        Dim ii As Integer
        Dim i As Integer
        Dim bun As Integer
        Dim deal_no As Integer
        Dim dd, dd_temp As String

        For ii = 0 To dt5.Rows.Count - 1
            FpS.Cells(ii, fpU.pos("cm_no", True, True)).Value = dt5.Rows(ii)(0)
            FpS.Cells(ii, fpU.pos("회원본사", True, True)).Text = dt5.Rows(ii)("cm_name")
        Next

        ' Catch-all red row: its cm_no of -1 keeps it out of the removal pass below and at the
        ' bottom of the descending cm_no sort.
        FpS.RowCount += 1
        FpS.Rows(FpS.RowCount - 1).ForeColor = Color.Red
        FpS.Cells(FpS.RowCount - 1, fpU.pos("cm_no", True, True)).Value = -1
        FpS.Cells(FpS.RowCount - 1, fpU.pos("회원본사", True, True)).Text = "합계"

        ' FnumSCAN finds the sheet row whose cm_no equals company_code; a buyer found in the
        ' member table is counted in one column, an unknown buyer in 신규가입, and an unmatched
        ' company goes to the catch-all row.
        For i = 0 To dt3.Rows.Count - 1
            bun = dt3.Rows(i)("company_code")
            deal_no = dt3.Rows(i)("buyid_code")

            ii = FnumSCAN(Fp, bun, fpU.pos("cm_no", True, True))
            If ii > -1 Then
                If dt.DefaultView.Find(deal_no) > -1 Then
                    FpS.Cells(ii, fpU.pos("언니배우기", True, True)).Value += 1
                Else
                    '신규고객
                    FpS.Cells(ii, fpU.pos("신규가입", True, True)).Value += 1
                End If
            Else
                FpS.Cells(FpS.RowCount - 1, fpU.pos("방문건수", True, True)).Value += 1
            End If
        Next
        ' 날리지 rows are matched by company name in column 0, with 관리회원 counted under 실계좌; a row
        ' whose cm_no text is 방문 adds two to 방문건수.
        For i = 0 To dt4.Rows.Count - 1
            dd = NullToStr(dt4.Rows(i)("cm_name"))
            dd_temp = NullToStr(dt4.Rows(i)("cm_no"))
            If dd = "관리회원" Then dd = "실계좌"

            ii = FSCAN(Fp, dd, 0, False, 0)

            If ii > -1 Then
                FpS.Cells(ii, fpU.pos("방문건수", True, True)).Value += 1
                If dd_temp = "방문" Then FpS.Cells(ii, fpU.pos("방문건수", True, True)).Value += 1
            Else
                FpS.Cells(FpS.RowCount - 1, fpU.pos("인사말", True, True)).Value += 1
            End If
        Next i

        ' The totals are fields, so they must be zeroed before every redraw.
        Tx1 = 0
        Tx2 = 0
        Tx3 = 0
        Tx4 = 0
        ' The catch-all row is included, so its counts join the totals; for example cells 3, 1, 0
        ' and 2 give a row 합계 of 6.
        For i = 0 To FpS.RowCount - 1
            rr1 = FpS.Cells(i, fpU.pos("50분내 건수", True, True)).Value
            rr2 = FpS.Cells(i, fpU.pos("50분내 감소%", True, True)).Value
            sum1 = FpS.Cells(i, fpU.pos("60분내 건수", True, True)).Value
            sum2 = FpS.Cells(i, fpU.pos("60분내 감소%", True, True)).Value
            ssr = rr1 + rr2 + sum1 + sum2
            FpS.Cells(i, fpU.pos("합계", True, True)).Value = ssr

            Tx1 += rr1
            Tx2 += rr2
            Tx3 += sum1
            Tx4 += sum2

            FpS.Cells(i, fpU.pos("50분내 감소%", True, True)).Text = _
            TRA(rr1, "0", "%", -1, -1)

            FpS.Cells(i, fpU.pos("60분내 감소%", True, True)).Text = _
            TRA(rr2, "0", "%", -1, -1)

            FpS.Cells(i, fpU.pos("70분내 감소%", True, True)).Text = _
            TRA(sum1, "0", "%", -1, -1)

            FpS.Cells(i, fpU.pos("80분내 감소%", True, True)).Text = _
            TRA(sum2, "0", "%", -1, -1)

            FpS.Cells(i, fpU.pos("합계", True, True)).Text = _
            TRA(ssr, "0", "%", -1, -1)
        Next i


        ' Walking bottom up keeps removal from shifting unvisited rows; an empty cm_no cell also
        ' compares equal to 0 in VB, so blank rows go too.
        For i = FpS.RowCount - 1 To 0 Step -1
            If FpS.Cells(i, fpU.pos("cm_no", True, True)).Value = 0 Then
                FpS.RemoveRows(i, 1)
            End If
        Next

        ' A single descending sort key chosen by the radio buttons: cm_no, 관리회원 or 합계.
        Dim multiSI(0) As FarPoint.Win.Spread.SortInfo

        If rd전체.Checked = True Then
            multiSI(0) = New FarPoint.Win.Spread.SortInfo(fpU.pos("cm_no", True, True), False, System.Collections.Comparer.Default)
        ElseIf rd전화상담.Checked = True Then
            multiSI(0) = New FarPoint.Win.Spread.SortInfo(fpU.pos("관리회원", True, True), False, System.Collections.Comparer.Default)
        ElseIf rd메신저.Checked = True Then
            multiSI(0) = New FarPoint.Win.Spread.SortInfo(fpU.pos("합계", True, True), False, System.Collections.Comparer.Default)
        End If

        ' Sorting happens before the 계 row is appended at L_, so that row always stays last.
        FpS.SortRows(0, FpS.RowCount, multiSI)

        Dim dd1 As Date
        dd1 = dt1.Value
        Dim Days As New System.Collections.ArrayList
        Dim 회원수 As New System.Collections.ArrayList
        Dim 상담수 As New System.Collections.ArrayList

        ' Pie mode skips period grouping entirely, leaving the three lists empty.
        If rd파이.Checked = True Then GoTo L_
        Do While dd1 <= dt2.Value
            If rd일별.Checked = True Then
                ' A Saturday entry spans Saturday to Sunday and the next start is Monday; with
                ' exclusion on, the whole weekend gets no entry.
                If YOIL(dd1, False) = "토요일" Then
                    If Not ck토요일제외.Checked Then
                        Days.Add(New String() {DTOC4(dd1, False), DTOC4(dd1.AddDays(1), False)})
                        회원수.Add(0)
                        상담수.Add(0)
                    End If
                    dd1 = dd1.AddDays(2)
                Else
                    Days.Add(New String() {DTOC4(dd1, False), DTOC4(dd1.AddDays(0), False)})
                    회원수.Add(0)
                    상담수.Add(0)
                    dd1 = dd1.AddDays(1)
                End If
            ElseIf rd주별.Checked = True Then
                ' Weeks run from dt1 in seven-day steps, not calendar weeks, so the last window
                ' can extend past dt2.
                Days.Add(New String() {DTOC4(dd1, False), DTOC4(dd1.AddDays(6), False)})
                회원수.Add(0)
                상담수.Add(0)
                dd1 = dd1.AddDays(7)
            ElseIf rd월별.Checked = True Then
                ' Both bounds are the same seven-character prefix, so a date falls in a month only
                ' when its prefix equals it exactly.
                Days.Add(New String() {drLEFT(DTOC4(dd1, False), 7), drLEFT(DTOC4(dd1, False), 7)})
                회원수.Add(0)
                상담수.Add(0)
                dd1 = dd1.AddDays(1 - dd1.Day).AddMonths(1)
            End If
        Loop
        ' Each row is counted once, in the first period whose string range contains its date;
        ' dates outside every period are not counted.
        For ii = 0 To dt3.Rows.Count - 1
            If rd월별.Checked = True Then
                dd = drLEFT(YEAR4(dt3.Rows(ii)("입력일")), 7)
            Else
                dd = YEAR4(dt3.Rows(ii)("입력일"))
            End If

            For i = 0 To Days.Count - 1
                If dd >= Days(i)(0) And dd <= Days(i)(1) Then
                    상담수(i) += 1
                    Exit For
                End If
            Next i
        Next ii

        ' 회원수 starts as a copy of 상담수 for 전체 and 전화상담, then 전체 and 메신저 add 날리지 rows, so 전체 holds
        ' both sources and 메신저 only 날리지.
        If rd전체.Checked = True Or rd전화상담.Checked = True Then
            For i = 0 To Days.Count - 1
                회원수(i) = 상담수(i)
            Next
        End If

        If rd전체.Checked = True Or rd메신저.Checked = True Then
            For ii = 0 To dt4.Rows.Count - 1
                If rd월별.Checked = True Then
                    dd = drLEFT(dt4.Rows(ii)("reg_date"), 7)
                Else
                    dd = drLEFT(dt4.Rows(ii)("reg_date"), 10)
                End If
                For i = 0 To Days.Count - 1
                    If dd >= Days(i)(0) And dd <= Days(i)(1) Then
                        회원수(i) += 1
                        Exit For
                    End If
                Next
            Next
        End If

        ' With exclusion on, periods with no consultations are dropped from all three lists
        ' together to keep them parallel.
        If ck토요일제외.Checked = True Then
            For i = Days.Count - 1 To 0 Step -1
                If 상담수(i) = 0 Then
                    Days.RemoveAt(i)
                    회원수.RemoveAt(i)
                    상담수.RemoveAt(i)
                End If
            Next
        End If

L_:
        FpS.RowCount += 1
        FpS.Rows(FpS.RowCount - 1).ForeColor = Color.Red
        FpS.Cells(FpS.RowCount - 1, 0).Text = "계"

        ' Tx4 is left out of the base; with Tx1 30, Tx2 10 and Tx3 10, Sum_All is 50 and Tx1 shows
        ' 60.
        Dim Sum_All As Integer = (Tx1 + Tx2 + Tx3)

        ' The guard avoids dividing by zero; with no counts the percentage cells stay empty.
        If Sum_All > 0 Then
            FpS.Cells(FpS.RowCount - 1, fpU.pos("50분내 감소%", True, True)).Text = TRA(Tx1, "###,#00", "건", -1, -1) + "(" + TRA(Tx1 / Sum_All * 100, "#00.", "", -1, -1).Trim
            FpS.Cells(FpS.RowCount - 1, fpU.pos("60분내 감소%", True, True)).Text = TRA(Tx2, "#,#00", "건", -1, -1) + "(" + TRA(Tx2 / Sum_All * 100, "#00.", "", -1, -1).Trim
            FpS.Cells(FpS.RowCount - 1, fpU.pos("70분내 감소%", True, True)).Text = TRA(Tx3, "#,#00", "건", -1, -1) + "(" + TRA(Tx3 / Sum_All * 100, "#00.", "", -1, -1).Trim
            FpS.Cells(FpS.RowCount - 1, fpU.pos("80분내 감소%", True, True)).Text = TRA(Tx4, "#,#00", "건", -1, -1)
        End If

        FpS.Cells(FpS.RowCount - 1, fpU.pos("cm_no", True, True)).Text = TRA(Sum_All, "###,#00", "건", -1, -1)
        FpS.Columns(fpU.pos("신규가입", True, True), fpU.pos("기존고객", True, True)).Visible = False

        ' Black marks the results as current; the date pickers turn the button red until the next
        ' redraw.
        bt새로고침.ForeColor = Color.Black

        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        If inIT = False Then Exit Sub
        조회()
        조회보이기()
    End Sub

    ''' <summary>
    ''' A sort choice only redraws; it never re-queries.
    ''' </summary>
    Private Sub rd전체_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd메신저.CheckedChanged, rd전화상담.CheckedChanged, rd전체.CheckedChanged
        If inIT = False Then Exit Sub
        조회보이기()
    End Sub

    Private Sub dt1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        bt새로고침.ForeColor = Color.Red
    End Sub

    Private Sub dt2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt2.ValueChanged
        bt새로고침.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Re-queries only for a single-day range while auto refresh is checked, every Timer1 interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If inIT = False Then Exit Sub
        If ck자동갱신.Checked Then
            If dt1.Value = dt2.Value Then
                조회()
                조회보이기()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Grouping and Saturday options only redraw from the loaded tables.
    ''' </summary>
    Private Sub rd일별_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd월별.CheckedChanged, rd파이.CheckedChanged, rd주별.CheckedChanged, rd일별.CheckedChanged, ck토요일제외.CheckedChanged
        If inIT = False Then Exit Sub
        조회보이기()
    End Sub

    ''' <summary>
    ''' Button1 is hidden in the designer; when clicked it opens DateCount modally.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim f As New DateCount
        f.ShowDialog()
    End Sub


End Class
