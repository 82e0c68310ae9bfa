Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Management
Imports ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class XORDER
    Inherits System.Windows.Forms.Form

    Dim s조회시작일 As String
    Dim s조회종료일 As String
    Dim auto As String = eaFkVdCf4("XORDER.auto")
    Dim autr As String = eaFkVdCf4("XORDER.autr")
    Dim i재선택행 As Integer
    Dim i재선택코드 As Integer
    Dim dt주문내역 As DataTable
    Dim dt주문목록 As DataTable

    ''' <summary>
    ''' Restores the form from two saved strings made of fixed-width fields. It reads the first with
    ''' util.cfgRead(autp, auto, ""), using auto as the fallback, and the second with
    ''' util.cfgRead(auts, autr, ""), using autr as the fallback. Nothing happens unless
    ''' e6EgGHlmH(20816) returns True.
    ''' </summary>
    Private Sub F화면설정읽기()
        If e6EgGHlmH(20816) Then
            s화면설정 = util.cfgRead(autp, auto, "")
            ' Characters 1 to 18 hold form geometry and column widths start at character 19. A
            ' blank string, or one with nothing past character 18, is replaced wholesale by the
            ' default in auto.
            If s화면설정.Trim = "" Or util.SUBS(s화면설정, 19, 10000000) = "" Then s화면설정 = auto
            ' The four geometry fields are taken in the order chars 9–13, 14–18, 5–8, 1–4, and
            ' util.drVAL turns a blank field into a number before CInt.
            Call MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(s화면설정, 9, 5), True)), CInt(util.drVAL(util.SUBS(s화면설정, 14, 5), True)), CInt(util.drVAL(util.SUBS(s화면설정, 5, 4), True)), CInt(util.drVAL(util.SUBS(s화면설정, 1, 4), True)), False)

            Dim a As String = util.SUBS(s화면설정, 19, 10000000)
            ' If the width section is blank, only that section falls back to the default, so saved
            ' geometry is still kept.
            If a.Trim.Length = 0 Then a = util.SUBS(auto, 19, 10000000)
            For i As Integer = 0 To fpS.Columns.Count - 1
                ' Each column owns three characters, and column i starts at i*3+1. For example,
                ' column 2 reads chars 7–9, so "085" gives width 85. A blank, zero or negative
                ' field becomes width 30.
                Dim f As Integer = CInt(util.drVAL(util.SUBS(a, i * 3 + 1, 3), True))
                fpS.Columns(i).Width = IIf(f <= 0, 30, f)
            Next
            ' The option flags begin right after the last width, so their position depends on the
            ' current column count. Adding or removing a grid column shifts every flag a saved
            ' string holds.
            a = util.SUBS(a, fpS.Columns.Count * 3 + 1, 10000000)

            ctm완료된내역숨기기.Checked = util.BooIF(util.SUBS(a, 1, 1) = eaFkVdCf4(3835692), True, False)

            '【온라인수주】
            s온라인수주폭설정 = util.cfgRead(auts, autr, "")
            ' The order-grid string has no geometry prefix: FpGTITS widths start at character 1
            ' and a blank string falls back to autr.
            If s온라인수주폭설정.Trim = "" Then s온라인수주폭설정 = autr
            a = s온라인수주폭설정
            For i As Integer = 0 To FpGTITS.Columns.Count - 1
                Dim f As Integer = CInt(util.drVAL(util.SUBS(a, i * 3 + 1, 3), True))
                FpGTITS.Columns(i).Width = IIf(f <= 0, 30, f)
            Next
            a = util.SUBS(a, FpGTITS.Columns.Count * 3 + 1, 10000000)

            ck건별조회.Checked = util.BooIF(util.SUBS(a, 1, 1) = eaFkVdCf4(3835698), True, False)
            ' After the FpGTITS widths, char 1 holds the single-order flag and chars 2–4 hold
            ' Panel1's height, for example "240".
            Panel1.Height = CInt(util.drVAL(util.SUBS(a, 2, 3), True))

            ' Char 5 picks which of three notification menu items is checked, and any unrecognised
            ' value checks item 0.
            Select Case util.SUBS(a, 5, 1)
                Case eaFkVdCf4(3835704) : ctm온라인주문신청알림1.Checked = True
                Case eaFkVdCf4(3835710) : ctm온라인주문신청알림2.Checked = True
                Case Else : ctm온라인주문신청알림0.Checked = True
            End Select

            ' The combo index is a single character, so only indexes 0–9 can be stored.
            cb온라인수주.SelectedIndex = CInt(util.drVAL(util.SUBS(a, 6, 1), True))
            is단가환산 = util.BooIF(util.SUBS(a, 7, 1) = eaFkVdCf4(3835716), True, False)
            ctm검색기간기억.Checked = util.BooIF(util.SUBS(a, 8, 1) = eaFkVdCf4(3835722), True, False)
            ' Dates and sort order are applied only when the remember-range flag in char 8 is set.
            ' Chars 9–16 and 17–24 are each 8-character dates for util.CTOD, and chars 25–26 hold
            ' the sort index.
            If ctm검색기간기억.Checked Then
                dt1.Value = util.CTOD(util.SUBS(a, 9, 8))
                dt2.Value = util.CTOD(util.SUBS(a, 17, 8))
                cb정렬.SelectedIndex = CInt(util.drVAL(util.SUBS(a, 25, 2), True))
            End If
            is검수량기록 = util.BooIF(util.SUBS(a, 27, 1) = eaFkVdCf4(3835728), True, False)
        End If
    End Sub
    ''' <summary>
    ''' Fills FpGTITS with one row per online order in the dt1–dt2 range that has at least one
    ''' matching work-order row. The orders go into dt주문목록 and the work orders into WorkDT. The
    ''' work-order quantities are totalled per order, and the order's status is coloured by F주문상태표시.
    ''' </summary>
    Private Sub F주문목록읽기()
        If e6EgGHlmH(20820) Then
            '【온라인수주】
            Dim da As OleDb.OleDbDataAdapter
            ' One connection serves both queries and is closed after the second fill, before any
            ' grid work starts.
            Dim objConn As New OleDb.OleDbConnection(config.ConnStr)
            objConn.Open()
            Dim KEY, ISSUED, KEY2, 지시코드 As String
            Dim WorkDT As DataTable
            Dim SUM1, SUM2 As Decimal
            Dim r, r1, r2, r3 As Integer
            Dim SUM3 As Decimal
            ' The setting is stored in seconds plus one less, and the result is in milliseconds.
            ' For example, a setting of 4 gives 5000.
            Dim Interval As Integer = CInt((util.cfg숫자(eaFkVdCf4(3835734), eaFkVdCf4(3835756), "") + 1) * 1000)
            Dim sql, sql3 As String
            ' DGTT is 13 when WORK is 1 and 21 otherwise, and its value is spliced into the first
            ' query text.
            Dim DGTT As Integer = util.IntIF(WORK = 1, 13, 21)


            ' Both dates are kept in fields as text, so the queries and F주문내역읽기 share the same range
            ' format.
            s조회시작일 = util.DTOC(dt1.Value, False, 0)
            s조회종료일 = util.DTOC(dt2.Value, False, 0)

            sql = eaFkVdCf4(3835762) & DGTT & eaFkVdCf4(3836250) & util.YEAR4(s조회시작일) & eaFkVdCf4(3836286) & util.YEAR4(s조회종료일) & eaFkVdCf4(3836324)
            da = New OleDb.OleDbDataAdapter(sql, objConn) : dt주문목록 = New DataTable : da.Fill(dt주문목록)

            ' The hide-completed option narrows only the work-order query. Orders still load, but
            ' an order whose work rows are all excluded gets no grid row.
            sql3 = "" : If ctm완료된내역숨기기.Checked Then sql3 = eaFkVdCf4(3836466)
            sql = eaFkVdCf4(3836498) & s주문테이블 & eaFkVdCf4(3836642) & s조회시작일 & eaFkVdCf4(3836784) & s조회종료일 & eaFkVdCf4(3836822) & sql3 & eaFkVdCf4(3836828)
            da = New OleDb.OleDbDataAdapter(sql, objConn) : WorkDT = New DataTable : da.Fill(WorkDT)
            objConn.Close()

            With FpGTITS
                .RowCount = 0
                ' Status filtering by cb온라인수주 applies only when WORK is 2. dt주문목록 is a new table on
                ' every call, so otherwise its view is unfiltered.
                If WORK = 2 Then
                    Select Case cb온라인수주.SelectedIndex
                        Case 0 : dt주문목록.DefaultView.RowFilter = Nothing
                        Case 1 : dt주문목록.DefaultView.RowFilter = eaFkVdCf4(3836872)
                        Case 2 : dt주문목록.DefaultView.RowFilter = eaFkVdCf4(3836996)
                    End Select
                End If
                ' DefaultView.Find searches on this sort key. The sort also places rows with the
                ' same key together, which lets the loop below read one order's work rows as a
                ' block.
                WorkDT.DefaultView.Sort = eaFkVdCf4(3837126)

                For r = 0 To dt주문목록.DefaultView.Count - 1
                    With dt주문목록.DefaultView(r)
                        KEY = util.NullToStr(.Item(eaFkVdCf4(3837144))) : ISSUED = util.NullToStr(.Item(eaFkVdCf4(3837162)))
                        ' KEY2 starts as the first 8 characters of ISSUED and is replaced by the
                        ' first matched work row's value when one exists.
                        KEY2 = util.SUBS(ISSUED, 1, 8) : 지시코드 = "" : SUM1 = 0 : SUM2 = 0 : SUM3 = 0
                        r3 = WorkDT.DefaultView.Find(KEY)
                        ' Find returns -1 when no work row has this KEY, and such orders are
                        ' skipped entirely.
                        If r3 > -1 Then
                            ' The scan stops at the first row whose key differs, so only the
                            ' contiguous block that starts at r3 is totalled.
                            For r2 = r3 To WorkDT.DefaultView.Count - 1
                                With WorkDT.DefaultView(r2)
                                    If KEY <> util.NullToStr(.Item(eaFkVdCf4(3837172))) Then Exit For
                                    ' The code and date come from the first row of the block only,
                                    ' and a fixed suffix is appended to the code.
                                    If r2 = r3 Then : 지시코드 = util.NullToStr(.Item(eaFkVdCf4(3837190))) & eaFkVdCf4(3837202) : KEY2 = util.NullToStr(.Item(eaFkVdCf4(3837210))) : End If
                                    ' The three totals add every row in the block. For example,
                                    ' two work rows with quantities 3 and 5 give SUM1 = 8.
                                    SUM1 += .Item(eaFkVdCf4(3837228)) : SUM2 += .Item(eaFkVdCf4(3837236)) : SUM3 += .Item(eaFkVdCf4(3837246))
                                End With
                            Next
                            With FpGTITS
                                .RowCount += 1 : r1 = .RowCount - 1
                                ' Every cell is located by column name through fpu온라인수주.pos, so the
                                ' column order in the grid does not matter here.
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837260), True, True)).Text = KEY
                                Call F주문상태표시(r1, util.NullToStr(dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837272))))
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837284), True, True)).Text = util.NullToStr(dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837294)))
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837310), True, True)).Text = util.NullToStr(dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837322)))
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837340), True, True)).Text = 지시코드
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837348), True, True)).Text = dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837360))
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837374), True, True)).Text = util.YEAR4(KEY2)
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837386), True, True)).Text = util.NullToStr(dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837398)))
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837422), True, True)).Text = util.NullToStr(dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837434)))
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837450), True, True)).Text = dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837458))
                                ' The totals are formatted by util.TRG using config.xxPICEA.
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837468), True, True)).Text = util.TRG(SUM1, config.xxPICEA, eaFkVdCf4(3837480))
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837486), True, True)).Text = util.TRG(SUM2, config.xxPICEA, eaFkVdCf4(3837498))
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837504), True, True)).Text = util.TRG(SUM3, config.xxPICEA, eaFkVdCf4(3837516))
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837522), True, True)).Text = MainUt.KSTR2(CInt(dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837530))), 0)
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837542), True, True)).Text = util.NullToStr(dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837552)))
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837562), True, True)).Text = util.NullToStr(dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837572)))
                                ' The header name for this column is built through config.SaName,
                                ' not written as a fixed name.
                                .Cells(r1, fpu온라인수주.pos(config.SaName(eaFkVdCf4(3837582)), True, True)).Text = util.NullToStr(dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837590)))
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837606), True, True)).Text = dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837624))
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837646), True, True)).Text = util.NullToNum(dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837658)))
                                .Cells(r1, fpu온라인수주.pos(eaFkVdCf4(3837674), True, True)).Text = util.NullToNum(dt주문목록.DefaultView(r).Item(eaFkVdCf4(3837682)))
                            End With
                        End If
                    End With
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Writes the display text for status code b into row a of FpGTITS and colours that cell. Five
    ''' known codes each get a fixed text and colour, and two of them share PaleTurquoise. Any other
    ''' code is shown as-is and its background is left untouched.
    ''' </summary>
    Private Sub F주문상태표시(a As Integer, b As String)
        If e6EgGHlmH(20824) Then
            Select Case b
                Case eaFkVdCf4(3837694)
                    FpGTITS.Cells(a, fpu온라인수주.pos(eaFkVdCf4(3837700), True, True)).Text = eaFkVdCf4(3837712)
                    FpGTITS.Cells(a, fpu온라인수주.pos(eaFkVdCf4(3837728), True, True)).BackColor = Drawing.Color.LightGreen
                Case eaFkVdCf4(3837740)
                    FpGTITS.Cells(a, fpu온라인수주.pos(eaFkVdCf4(3837746), True, True)).Text = eaFkVdCf4(3837758)
                    FpGTITS.Cells(a, fpu온라인수주.pos(eaFkVdCf4(3837774), True, True)).BackColor = Drawing.Color.Green
                Case eaFkVdCf4(3837786)
                    FpGTITS.Cells(a, fpu온라인수주.pos(eaFkVdCf4(3837792), True, True)).Text = eaFkVdCf4(3837804)
                    FpGTITS.Cells(a, fpu온라인수주.pos(eaFkVdCf4(3837820), True, True)).BackColor = Drawing.Color.PaleTurquoise
                Case eaFkVdCf4(3837832)
                    FpGTITS.Cells(a, fpu온라인수주.pos(eaFkVdCf4(3837838), True, True)).Text = eaFkVdCf4(3837850)
                    FpGTITS.Cells(a, fpu온라인수주.pos(eaFkVdCf4(3837866), True, True)).BackColor = Drawing.Color.PaleTurquoise
                Case eaFkVdCf4(3837878)
                    FpGTITS.Cells(a, fpu온라인수주.pos(eaFkVdCf4(3837884), True, True)).Text = eaFkVdCf4(3837896)
                    FpGTITS.Cells(a, fpu온라인수주.pos(eaFkVdCf4(3837912), True, True)).BackColor = Drawing.Color.Blue
                Case Else
                    FpGTITS.Cells(a, fpu온라인수주.pos(eaFkVdCf4(3837924), True, True)).Text = b
            End Select
        End If
    End Sub

    '【온라인수주】
    Private Sub F주문내역읽기(a As String)
        ' Loads order lines for the dt1–dt2 range into dt주문내역 and lists them in fpS, then reselects
        ' a row. Argument a is the order key used in single-order mode. When a is empty, the key
        ' comes from the first row of FpGTITS.
        If e6EgGHlmH(20828) Then
            Cursor = Cursors.WaitCursor
            s조회시작일 = util.DTOC(dt1.Value, False, 0) : s조회종료일 = util.DTOC(dt2.Value, False, 0)
            Dim i As Integer
            Dim 검색사건 As String
            Dim sql As String
            Dim da As OleDb.OleDbDataAdapter
            Dim objConn As New OleDb.OleDbConnection(config.ConnStr)
            검색사건 = "" : If ctm완료된내역숨기기.Checked Then 검색사건 = eaFkVdCf4(3837936)
            ' The item condition is added after the hide-completed condition, and the title also
            ' shows pITEMCODE.
            If pITEMCODE > 0 Then 검색사건 += eaFkVdCf4(3837968) & pITEMCODE
            ' Single-order narrowing needs both the checkbox and at least one FpGTITS row. Single
            ' quotes in the key are doubled, so O'Neil is sent as O''Neil inside the literal.
            If FpGTITS.RowCount > 0 And ck건별조회.Checked Then
                If a.Length = 0 Then a = FpGTITS.Cells(0, fpu온라인수주.pos(eaFkVdCf4(3838002), True, True)).Text
                검색사건 += eaFkVdCf4(3838014) & a.Replace("'", "''") & eaFkVdCf4(3838052)
            End If
            Dim DGTT As Integer = util.IntIF(WORK = 1, 13, 21)

            ' Uses the same date text and s주문테이블 as the order query in F주문목록읽기, so both grids cover the
            ' same range.
            sql = eaFkVdCf4(3838058) & s주문테이블 & eaFkVdCf4(3838454) & s조회시작일 & eaFkVdCf4(3838954) & s조회종료일 & eaFkVdCf4(3838992) & 검색사건 & eaFkVdCf4(3838998)
            da = New OleDb.OleDbDataAdapter(sql, objConn) : dt주문내역 = New DataTable : da.Fill(dt주문내역)

            ' The title shows autm followed by the unfiltered row count of dt주문내역.
            Me.Text = autm & eaFkVdCf4(3839120) & dt주문내역.Rows.Count & eaFkVdCf4(3839142)
            If pITEMCODE > 0 Then Me.Text += eaFkVdCf4(3839150) & pITEMCODE
            ' Status filtering is skipped in single-order mode, so the chosen order's lines always
            ' show regardless of cb온라인수주.
            If WORK = 2 AndAlso Not ck건별조회.Checked Then
                Select Case cb온라인수주.SelectedIndex
                    Case 0 : dt주문내역.DefaultView.RowFilter = Nothing
                    Case 1 : dt주문내역.DefaultView.RowFilter = eaFkVdCf4(3839164)
                    Case 2 : dt주문내역.DefaultView.RowFilter = eaFkVdCf4(3839288)
                End Select
            End If

            'spread...
            fpS.RowCount = 0
            ' The grid is sized to the filtered view, not the table, so rows hidden by RowFilter
            ' never appear.
            fpS.RowCount = dt주문내역.DefaultView.Count

            With Me
                For i = 0 To dt주문내역.DefaultView.Count - 1
                    ' Grid row i is filled from view row i, so grid order follows the view order.
                    F행쓰기(dt주문내역.DefaultView(i), i)
                Next
                ' Runs after every row is filled, called with placeholder sender and arguments.
                cb정렬_SelectedIndexChanged(New Object, New System.EventArgs)

                If fpS.RowCount > 0 Then
                    ' When i재선택행 is -1 and i재선택코드 is set, the code searches for the row whose column
                    ' value equals i재선택코드. For example, with i재선택코드 = 57 and a match at row 12, row 12
                    ' is selected and centred, then i재선택행 becomes 12 and i재선택코드 0. If nothing
                    ' matches, no row is selected and both fields keep their values.
                    If i재선택행 = -1 And i재선택코드 > 0 Then
                        For i = 0 To fpS.RowCount - 1
                            If i재선택코드 = fpS.Cells(i, fpu주문.pos(eaFkVdCf4(3839418), True, True)).Value Then
                                fpS.SetActiveCell(i, 0) : fpS.AddSelection(i, 0, 1, 1)
                                fp.ShowRow(0, i, FarPoint.Win.Spread.VerticalPosition.Center)
                                i재선택행 = i : i재선택코드 = 0
                                Exit For
                            End If
                        Next
                    ElseIf i재선택행 < fpS.RowCount Then
                        fpS.SetActiveCell(i재선택행, 0) : fpS.AddSelection(i재선택행, 0, 1, 1)
                        fp.ShowRow(0, i재선택행, FarPoint.Win.Spread.VerticalPosition.Center)
                    Else
                        fpS.SetActiveCell(0, 0) : fpS.AddSelection(0, 0, 1, 1)
                        fp.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Center)
                    End If
                End If
                ' In single-order mode focus returns to the order grid FpGTIT. Otherwise it goes
                ' to the line grid fp.
                If ck건별조회.Checked Then FpGTIT.Focus() Else fp.Focus()
            End With
            Cursor = Cursors.Arrow
        End If
    End Sub
End Class
