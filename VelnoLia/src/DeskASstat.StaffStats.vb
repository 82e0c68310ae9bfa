Imports System.Net.Json
Imports Microsoft.VisualBasic.Compatibility
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports ADODB
Imports ADOX
Imports dzNet
Imports DrNet, DrNet.Util
Imports DrCenter '<-- 출력
Imports DrNet.Initial
Imports System.Data.OleDb


Partial Public Class DeskASstat
    Inherits System.Windows.Forms.Form

    Private 과거조회일자 As String
    Private 상담조회일자 As String

    ''' <summary>
    ''' Fills the per-staff grid for the day chosen in dt1. When a is True it first shows record
    ''' counts from the source and sync servers. It then seeds one row per staff member plus a
    ''' catch-all row and adds past totals and consultation records. Finally it derives totals and
    ''' times, drops empty rows, sorts, colours leading cells and appends a subtotal row. An
    ''' exception in any data stage restores the arrow cursor and closes the form.
    ''' </summary>
    Private Sub 통계조회(ByVal a As Boolean)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The two servers are queried only when a is True; otherwise both server labels keep the
        ' text from an earlier call.
        If (a) Then
            Dim cn As OleDbConnection
            Dim x1, x2 As Integer
            Try '원본
                cn = New OleDbConnection(HostTaxNewConnStr)
                cn.Open()
                Dim sqlText As String = "SELECT COUNT(*) FROM TA_024MST WHERE HASYEAR <> '1'"
                da = New OleDbDataAdapter(sqlText, cn)
                Dim dt As New DataTable
                da.Fill(dt)
                ' COUNT(*) always returns exactly one row, so Rows(0)(0) exists and is narrowed to
                ' Integer.
                x1 = dt.Rows(0)(0)
                sqlText = "SELECT COUNT(*) FROM TA_001VIS WHERE STRT_YEN = '" & STRT(DTOC4(dt1.Value, False), M, "") & "'"
                da = New OleDbDataAdapter(sqlText, cn)
                dt = New DataTable
                da.Fill(dt)
                x2 = dt.Rows(0)(0)
            Catch ex As Exception
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                ' A failure on either server ends the screen instead of showing partial counts.
                Me.Close()
                Exit Sub
            Finally
                ' Finally still runs after the Exit Sub in Catch, so the connection is closed on
                ' both paths.
                cn.Close()
            End Try

            ' Shows the day count x2 first, then the overall TA_024MST count x1, each formatted by
            ' TRA and trimmed.
            lbeTax원본서버값.Text = TRA(x2, B, M).Trim & " " & TRA(x1, T).Trim

            Dim x3, x4 As Integer
            Try '싱크
                ' Repeats the same two counts against the sync connection string, filling x3 and
                ' x4 for the second label.
                cn = New OleDbConnection(HostTax싱크ConnStr)
                cn.Open()
                Dim sqlText As String = "SELECT COUNT(*) FROM TA_024MST WHERE HASYEAR <> '1'"
                da = New OleDbDataAdapter(sqlText, cn)
                Dim dt As New DataTable
                da.Fill(dt)
                x3 = dt.Rows(0)(0)
                sqlText = "SELECT COUNT(*) FROM TA_001VIS WHERE STRT_YEN = '" & STRT(DTOC4(dt1.Value, False), M, "") & "'"
                da = New OleDbDataAdapter(sqlText, cn)
                dt = New DataTable
                da.Fill(dt)
                x4 = dt.Rows(0)(0)
            Catch ex As Exception
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                Me.Close()
                Exit Sub
            Finally
                cn.Close()
            End Try

            lbeTax싱크서버값.Text = TRA(x4, B, M).Trim & " " & TRA(x3, T).Trim
        End If

        Me.Text = "객관실적 - 신규접수통계 - " & DTOC4(dt1.Value, False) & "  " & YOIL(dt1.Value, False)

        ' Setting RowCount to 0 first discards rows left from an earlier call before sizing the
        ' grid to one row per dt행정사원 row.
        Fp직원별S.RowCount = 0
        Fp직원별S.RowCount = dt행정사원.Rows.Count
        Dim i As Integer
        Dim j As Integer
        For i = 0 To dt행정사원.Rows.Count - 1
            ' Column 0 of each dt행정사원 row becomes the key in _직원ㅇ, which the later key lookups
            ' match against.
            Fp직원별S.Cells(i, 컬럼.pos("_직원ㅇ", True, True)).Value = dt행정사원.Rows(i).Item(0)
            Fp직원별S.Cells(i, 컬럼.pos("_직원", True, True)).Text = dt행정사원.Rows(i).Item("직원")
        Next
        ' The extra row keyed -1 and labelled 전체 collects every record whose key is not found. It
        ' stays last until the clean-up loop, so RowCount - 1 addresses it.
        Fp직원별S.RowCount += 1
        Fp직원별S.Rows(Fp직원별S.RowCount - 1).ForeColor = Color.Green
        Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_직원ㅇ", True, True)).Value = -1
        Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_직원", True, True)).Text = "전체"

        기준일자 = DTOC(dt1.Value, False, 0)
        Try
            cnLocal.Open()
            bt전담직원.Text = svRead(cnLocal, "SELECT VISG000_상담 FROM TA_000JGM", False)


            ' Takes the largest two-character slice starting at the fourth-from-last character of
            ' VISG002_날짜. Only TA_002LST rows whose first four characters equal drLEFT(기준일자, 2)
            ' and that are not later than the chosen date are considered.
            Dim sqlText As String = _
            "SELECT MAX(SUBSTRING(RIGHT(VISG002_날짜,4),1,2)) " & _
            "FROM TA_002LST WHERE LEFT(VISG002_날짜,4) = '" & drLEFT(기준일자, 2) & _
            "' AND VISG002_날짜 <= '" & DTOC(dt1.Value, False, 0) & "'"
            Dim dt As DataTable
            da = New OleDbDataAdapter(sqlText, cnLocal)
            dt = New DataTable
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                ' 최종월 holds the value from the last rerun. The grouped query and 과거데이터 rerun
                ' when a larger value appears or the chosen date changes; otherwise the loop below
                ' replays dt과거 from the earlier call.
                If dt.Rows(0).Item(0) > 최종월 OrElse 기준일자 <> 과거조회일자 Then '최신년월 변경점..
                    최종월 = dt.Rows(0).Item(0)
                    과거조회일자 = 기준일자
                    과거테이블 = "TA_" + drLEFT(기준일자, 2) + "LST"
                    ' Groups the table named from drLEFT(기준일자, 2) by VISG002_주체, summing each
                    ' measure up to the chosen date.
                    sqlText = "SELECT VISG002_주체 AS 성명, " + _
                           "SUM(VISG002_진행) AS 진행, " + _
                           "SUM(VISG002_성공) AS 성공, " & _
                           "SUM(VISG002_실패) AS 실패, " & _
                           "SUM(VISG002_설계) AS 설계, " & _
                           "SUM(VISG002_계약) AS 계약, " & _
                           "SUM(VISG002_금액) AS 금액, " & _
                           "SUM(VISG002_건수) AS 건수 " + _
                           "FROM " + 과거테이블 + " WHERE VISG002_날짜 <= '" & 기준일자 & "'" + _
                           " GROUP BY VISG002_주체"
                    dt과거 = New DataTable
                    da = New OleDbDataAdapter(sqlText, cnLocal)
                    da.Fill(dt과거)
                    과거데이터()
                End If
                Dim _row As Integer
                Dim _cmd As Integer
                For i = 0 To dt과거.Rows.Count - 1
                    ' _row is the 성명 value used as the key; _nm is the 진행 sum, and it decides
                    ' which column the row counts into.
                    _row = dt과거.Rows(i)("성명")
                    _nm = dt과거.Rows(i)("진행")
                    _cmd = dt과거.Rows(i)("성공")
                    j = FnumSCAN(Fp직원별, _row, 컬럼.pos("_직원ㅇ", True, True)) '<-- _row as double 일시 유효하지 않은 인수 오류..
                    ' Each grouped row adds exactly one to a single column: 진행 32 goes to _전체계, 24
                    ' to _전체분상, and anything else to _전체실시. A row with 진행 24 and 실패 3 adds 1 to
                    ' _전체분상 and 3 to _전체서수.
                    If _nm = 32 Then '계약자
                        ' j is -1 when the key is absent, and the count then lands in the 전체 row.
                        If j > -1 Then
                            Fp직원별S.Cells(j, 컬럼.pos("_전체계", True, True)).Value += 1
                        Else
                            Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_전체계", True, True)).Value += 1
                        End If
                    ElseIf _nm = 24 Then '고객
                        If j > -1 Then
                            Fp직원별S.Cells(j, 컬럼.pos("_전체분상", True, True)).Value += 1
                            Fp직원별S.Cells(j, 컬럼.pos("_전체서수", True, True)).Value += dt과거.Rows(i)("실패")
                        Else
                            Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_전체서수", True, True)).Value += dt과거.Rows(i)("실패")
                            Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_전체분상", True, True)).Value += 1
                        End If
                    Else
                        If j > -1 Then
                            Fp직원별S.Cells(j, 컬럼.pos("_전체실시", True, True)).Value += 1
                        Else
                            Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_전체실시", True, True)).Value += 1
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.Close()
            Exit Sub
        Finally
            cnLocal.Close()
        End Try

        Try
            ' Gets the negated sum of VISG000_계약 for the chosen date. Like 최종월, 최종계약 holds the
            ' value from the last rerun, and the three follow-up queries rerun when it grows or the
            ' chosen date changes.
            Dim sqlText As String = _
            "SELECT " & _
            "SUM(VISG000_계약) * -1 FROM TA_000JGM WHERE VISG000_날짜 ='" & DTOC4(dt1.Value, False) & "'"

            Dim dt As DataTable
            dt = QryHome(sqlText, True)
            If dt.Rows.Count > 0 Then
                If dt.Rows(0)(0) > 최종계약 OrElse DTOC4(dt1.Value, False) <> 상담조회일자 Then '최신년월 변경점..
                    최종계약 = dt.Rows(0)(0)
                    상담조회일자 = DTOC4(dt1.Value, False)
                    sqlText = "SELECT VISG000_건수 FROM TA_000JGM"
                    dt = QryHome(sqlText, True)
                    ' The first VISG000_건수 value is shown as the average processing time text.
                    lb평균처리시간.Text = dt.Rows(0)(0)
                    sqlText = "SELECT VISG000_날짜, VISG000_내용 FROM TA_000JGM2 WHERE VISG000_날짜 = '" & DTOC4(dt1.Value, False) & "' ORDER BY VISG000_순번"
                    ' dt상담내역 survives between calls and is replayed by the loop below even when
                    ' not refreshed.
                    dt상담내역 = QryHome(sqlText, True)
                End If
                Dim _yoil, _rst As String
                For i = 0 To dt상담내역.Rows.Count - 1
                    _yoil = dt상담내역.Rows(i)("VISG000_날짜")
                    _rst = NullToStr(dt상담내역.Rows(i)("VISG000_내용"))
                    ' Two 날짜 values are renamed before the lookup, 상담자 to 주체 and 신규상담자 to 계약주체, so
                    ' they match those column 0 labels.
                    If _yoil = "상담자" Then
                        _yoil = "주체"
                    ElseIf _yoil = "신규상담자" Then
                        _yoil = "계약주체"
                    End If

                    ' FSCAN matches the text in column 0. Unmatched records add only to the 전체
                    ' row's _전체실시, with no 계약함 check.
                    j = FSCAN(Fp직원별, _yoil, 0, False, 0)
                    If j > -1 Then
                        Fp직원별S.Cells(j, 컬럼.pos("_전체실시", True, True)).Value += 1
                        If _rst = "계약함" Then
                            Fp직원별S.Cells(j, 컬럼.pos("_전체계", True, True)).Value += 1
                        End If
                    Else
                        Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_전체실시", True, True)).Value += 1
                    End If
                Next
            End If
        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.Close()
            Exit Sub
        End Try

        ' 소, 방, 설, 계 and 합 collect column totals for the subtotal row, and 처리합 adds each row's
        ' processed count for the total time.
        Dim 소, 방, 설, 계, 합 As Decimal
        Dim 접수 As Decimal
        Dim 처리, 처리합 As Integer
        Dim sm As Integer
        Dim ㅅ1, ㅅ2, ㅅ3, 지3, 지4 As Decimal
        Dim 순서 As Integer
        Dim 문자 As String
        소 = 0
        방 = 0
        계 = 0
        For i = 0 To Fp직원별S.RowCount - 1
            ㅅ1 = Fp직원별S.Cells(i, 컬럼.pos("_전체실시", True, True)).Value
            ㅅ2 = Fp직원별S.Cells(i, 컬럼.pos("_전체방문", True, True)).Value
            ㅅ3 = Fp직원별S.Cells(i, 컬럼.pos("_전체설계", True, True)).Value
            지3 = Fp직원별S.Cells(i, 컬럼.pos("_전체계약", True, True)).Value
            지4 = Fp직원별S.Cells(i, 컬럼.pos("_전체금액", True, True)).Value
            접수 = ㅅ1 + ㅅ2 + ㅅ3 + 지3
            ' 접수 sums 실시, 방문, 설계 and 계약; for example, 4 + 2 + 1 + 1 gives 8.
            Fp직원별S.Cells(i, 컬럼.pos("_전체접수", True, True)).Value = 접수
            소 += ㅅ1
            방 += ㅅ2
            설 += ㅅ3
            계 += 지3
            합 += 지4
            ' Each cell is rewritten as TRA text after its number was read, so the ranking passes
            ' below read values back through drVAL.
            Fp직원별S.Cells(i, 컬럼.pos("_전체실시", True, True)).Text = TRA(ㅅ1)
            Fp직원별S.Cells(i, 컬럼.pos("_전체방문", True, True)).Text = TRA(ㅅ2)
            Fp직원별S.Cells(i, 컬럼.pos("_전체설계", True, True)).Text = TRA(ㅅ3)
            Fp직원별S.Cells(i, 컬럼.pos("_전체계약", True, True)).Text = TRA(지3)
            ' A ratio is added only when there are contracts, which avoids dividing by zero. With
            ' 지4 = 300 and 지3 = 2, (300 / 2) * 100 gives 15000 before TRA formatting.
            If 지3 > 0 Then
                Fp직원별S.Cells(i, 컬럼.pos("_전체금액", True, True)).Text = TRA(지4) + " " + TRA((지4 / 지3) * 100) + "%"
            End If
            Fp직원별S.Cells(i, 컬럼.pos("_전체처리", True, True)).Text = TRA(접수)
            처리 = Fp직원별S.Cells(i, 컬럼.pos("_전체처리", True, True)).Value
            처리합 += 처리
            ' Time is shown only for rows with work, as the first five characters of ToTIME's
            ' result.
            If 처리 > 0 Then
                Fp직원별S.Cells(i, 컬럼.pos("_전체시간", True, True)).Text = drLEFT(ToTIME(처리, False), 5)
            End If
        Next
        ' Walking backwards keeps the indexes of rows not yet checked from shifting as rows are
        ' removed. The 전체 row is dropped too when nothing landed there.
        For i = Fp직원별S.RowCount - 1 To 0 Step -1
            If Fp직원별S.Cells(i, 컬럼.pos("_전체처리", True, True)).Value = 0 Then Fp직원별S.RemoveRows(i, 1)
        Next
        Dim sortInfo(0) As FarPoint.Win.Spread.SortInfo
        ' SortInfo's False makes the sort descending on _전체처리, using the default comparer.
        sortInfo(0) = New FarPoint.Win.Spread.SortInfo(컬럼.pos("_전체처리", True, True), False, System.Collections.Comparer.Default)
        Fp직원별S.SortRows(0, Fp직원별S.RowCount, sortInfo)

        Dim 대빵, 값, 기준 As Integer
        기준 = 0 : 대빵 = 0
        ' Reads three characters from position 6 of each time text and keeps the first row holding
        ' the largest value. Row 0 is the default when no value exceeds zero.
        For i = 0 To Fp직원별S.RowCount - 1
            문자 = SUBS(Fp직원별S.Cells(i, 컬럼.pos("_전체시간", True, True)).Text, 6, 3)
            If drVAL(문자, True) > 대빵 Then
                대빵 = drVAL(문자, True)
                기준 = i
            End If
        Next
        Fp직원별S.Cells(기준, 컬럼.pos("_전체원시간", True, True)).ForeColor = Color.Orange

        ' For every column from _전체실시 through _전체접수, the largest value turns red. Except in _전체설계,
        ' the largest among the remaining rows then turns orange. Ties keep the earliest row.
        For 순서 = 컬럼.pos("_전체실시", True, True) To 컬럼.pos("_전체접수", True, True)
            기준 = 0 : 대빵 = 0
            For i = 0 To Fp직원별S.RowCount - 1
                If drVAL(Fp직원별S.Cells(i, 순서).Text, True) > 대빵 Then
                    대빵 = drVAL(Fp직원별S.Cells(i, 순서).Text, True)
                    기준 = i
                End If
            Next
            Fp직원별S.Cells(기준, 순서).ForeColor = Color.Red
            If 순서 <> 컬럼.pos("_전체설계", True, True) Then
                값 = 기준
                기준 = 0 : 대빵 = 0
                For i = 0 To Fp직원별S.RowCount - 1
                    If (i <> 값) AndAlso (drVAL(Fp직원별S.Cells(i, 순서).Text, True) > 대빵) Then
                        대빵 = drVAL(Fp직원별S.Cells(i, 순서).Text, True)
                        기준 = i
                    End If
                Next
                Fp직원별S.Cells(기준, 순서).ForeColor = Color.Orange
            End If
        Next
        ' Each column from _전체계약 to _전체금액 finds its leading row, but that row's _전체원건수 cell is
        ' what turns red. The last column checked leaves its leader in 기준.
        For 순서 = 컬럼.pos("_전체계약", True, True) To 컬럼.pos("_전체금액", True, True)
            기준 = 0 : 대빵 = 0
            For i = 0 To Fp직원별S.RowCount - 1
                If drVAL(Fp직원별S.Cells(i, 순서).Text, True) > 대빵 Then
                    대빵 = drVAL(Fp직원별S.Cells(i, 순서).Text, True)
                    기준 = i
                End If
            Next
            Fp직원별S.Cells(기준, 컬럼.pos("_전체원건수", True, True)).ForeColor = Color.Red
        Next
        값 = 기준

        ' 값 holds that last leader, and its row is skipped when choosing the orange _전체원처리 cell
        ' for each column from _전체처리 to _전체시간.
        For 순서 = 컬럼.pos("_전체처리", True, True) To 컬럼.pos("_전체시간", True, True)
            기준 = 0 : 대빵 = 0
            For i = 0 To Fp직원별S.RowCount - 1
                If (i <> 값) AndAlso (drVAL(Fp직원별S.Cells(i, 순서).Text, True) > 대빵) Then
                    대빵 = drVAL(Fp직원별S.Cells(i, 순서).Text, True)
                    기준 = i
                End If
            Next
            Fp직원별S.Cells(기준, 컬럼.pos("_전체원처리", True, True)).ForeColor = Color.Orange
        Next

        ' The subtotal row is appended after sorting and colouring, so it is never ranked with the
        ' staff rows.
        Fp직원별S.RowCount += 1
        Fp직원별S.Rows(Fp직원별S.RowCount - 1).ForeColor = Color.Blue
        Fp직원별S.Cells(Fp직원별S.RowCount - 1, 0).Text = "소계"

        ' sm is the grand total of the four counts, and each percentage is a share of it; for
        ' example, 방 = 5 with sm = 20 gives 25.
        sm = CInt(소 + 방 + 설 + 계)
        If sm > 0 Then
            Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_전체방문", True, True)).Text =
            TRA(방) + " " + TRA((방 / sm) * 100).Trim
            Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_전체실시", True, True)).Text =
            TRA(소) + " " + TRA((소 / sm) * 100).Trim
            Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_전체설계", True, True)).Text =
            TRA(설) + " " + TRA((설 / sm) * 100).Trim
            Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_전체계약", True, True)).Text =
            TRA(계) + " " + TRA((계 / sm) * 100).Trim
            ' The amount ratio divides by the contract total, so it is written only when 계 is
            ' above zero.
            If 계 > 0 Then
                Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_전체금액", True, True)).Text =
                TRA(합) + " " + TRA((합 / 계) * 100) + "%"
            End If
        End If
        Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_전체처리", True, True)).Text = TRA(sm)
        Fp직원별S.Cells(Fp직원별S.RowCount - 1, 컬럼.pos("_전체시간", True, True)).Text = drLEFT(ToTIME(처리합, False), 5)
        ' The _전체분상 to _전체서수 columns keep their counts but are hidden from view.
        Fp직원별S.Columns(컬럼.pos("_전체분상", True, True), 컬럼.pos("_전체서수", True, True)).Visible = False
        bt새로고침.ForeColor = Color.Black

        ' Looks up the _전체직원 text from the last row of fps. A match is made the active cell,
        ' selected and centred in view; with no rows or no match, the selection is left unchanged.
        Dim H As Integer = FSCAN(Fp직원별, fps.Cells(fps.RowCount - 1, 컬럼.pos("_전체직원", True, True)).Text, 컬럼.pos("_전체직원", True, True), False, 0)
        If Fp직원별S.RowCount = 0 Or H = -1 Then
        Else
            Fp직원별S.SetActiveCell(H, 0)
            Fp직원별S.AddSelection(H, 0, 1, 1)
            Fp직원별.ShowRow(0, H, VerticalPosition.Center)
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

End Class
