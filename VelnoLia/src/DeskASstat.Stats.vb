Partial Public Class DeskASstat
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' 일별날짜 holds the eight daily dates, index 0 being the server clock's today and index 7 seven
    ''' days earlier; it must already have at least eight elements before F통계 runs.
    ''' </summary>
    Dim 일별날짜() As Date
    ''' <summary>
    ''' Month reference dates: elv, elx, ely, elz, ema, emb and emc label the month columns and
    ''' filter the month queries, and elw's year ends the yearly table loop.
    ''' </summary>
    Dim elv, elw, elx, ely, elz, ema, emb, emc As Date
    ''' <summary>
    ''' [end] decides whether the past-month SMS totals are queried; is로드완료 must be True for either
    ''' button to run 전송상태체크.
    ''' </summary>
    Dim [end] As Boolean


    ''' <summary>
    ''' Fills the statistics sheet: it sets the date headers, runs one query per row group against
    ''' several connections, then makes a final pass per row that adds the projection, peak
    ''' highlights, averages and day-over-day percentages.
    ''' </summary>
    Private Sub F통계()
        Dim xID() As String = {"드림", "행정", "박준", "수습", "사용자5", "사용자6", "사용자7", "사용자8"}
        ' Array.IndexOf returns -1 when config.xID is not in the list, so for any other ID the
        ' sheet is left untouched and the cursor never changes.
        If Array.IndexOf(xID, config.xID) = -1 Then Exit Sub

        Cursor = Cursors.WaitCursor

        Dim ii, jj, kk, yCol, yTot, yDec, yDate, yNext, ySum As Integer, yDayCnt As Integer = 0, yDayJndCnt As Integer = 0
        Dim yDiff, yAmort As Decimal
        ' jj tracks the current sheet row and is passed to every F기간통계 and Fax_Email통계 call; the
        ' SMS block advances it by one before writing its own row.
        jj = -1
        For ii = 0 To 7
            일별날짜(ii) = x서버시계.AddDays(ii * -1)
            ' Header for column D00 to D07 is the SUBS slice of the DTOC text plus util.YOIL for
            ' that date, so the columns run from today back to seven days ago.
            Fp통계S.ColumnHeader.Cells(0, fp통계유틸.pos("D" & STRZERO(ii, 2), True, True)).Text = SUBS(DTOC(일별날짜(ii), False, 0), 4, 5) & util.YOIL(일별날짜(ii), False)
        Next

        Fp통계S.ColumnHeader.Cells(0, fp통계유틸.pos("B00", True, True)).Text = drLEFT(DTOC4(elv, False), 7)    '이달
        Fp통계S.ColumnHeader.Cells(0, fp통계유틸.pos("H00", True, True)).Text = drLEFT(DTOC4(elx, False), 7)    '지난달
        Fp통계S.ColumnHeader.Cells(0, fp통계유틸.pos("I00", True, True)).Text = drLEFT(DTOC4(ely, False), 7)    '저번달
        Fp통계S.ColumnHeader.Cells(0, fp통계유틸.pos("J00", True, True)).Text = drLEFT(DTOC4(elz, False), 7)    '-3달
        Fp통계S.ColumnHeader.Cells(0, fp통계유틸.pos("K00", True, True)).Text = drLEFT(DTOC4(ema, False), 7)    '-4달
        Fp통계S.ColumnHeader.Cells(0, fp통계유틸.pos("R00", True, True)).Text = drLEFT(DTOC4(emb, False), 7)    '-5달
        Fp통계S.ColumnHeader.Cells(0, fp통계유틸.pos("S00", True, True)).Text = drLEFT(DTOC4(emc, False), 7)    '-6달

        Dim ysql, yItem, MonthWD, ysqlDay, ysqlNow As String
        Dim conn, connDB, connTax As OleDb.OleDbConnection
        Dim da As OleDb.OleDbDataAdapter
        Dim dt, dt1 As DataTable
        conn = New OleDb.OleDbConnection(HostConnStr)
        Try
        conn.Open()

        ' Matches ReceiptDate by prefix against the first five characters of emc's DTOC text; rows
        ' with bunho '9999' or Status 'D9' are excluded. Zero columns keep the result shape the
        ' same as the other period queries.
        ysql = "SELECT Count(*) 전체내원, 0 초진, 0 재진, 0 외국, 0 초음파, 0 방사선,0 lxt, 0 치주, 0 발치, 0 수술, 0 신경NRI, 0 임프란트IBT FROM [to] Where bunho<>'9999' AND Status <> 'D9' AND ReceiptDate LIKE '" & drLEFT(DTOC(emc, False, 0), 5) & "%' "
        dt = F기간통계("기간통계", conn, jj, ysql, Nothing, "")

        ' Passes the table returned just above back in, instead of Nothing, together with the same
        ' SQL.
        F기간통계("기간통계", conn, jj, ysql, dt, "")

        ' The 'GH' queries run only when xJIGWON equals "기흥"; the same check guards a second group
        ' after the tax sync row.
        If xJIGWON = "기흥" Then
            ysql = "SELECT Count(*) 전체내원, 0 초진, 0 재진, 0 외국, 0 초음파, 0 방사선,0 lxt, 0 치주, 0 발치, 0 수술, 0 신경NRI, 0 임프란트IBT FROM [to] Where bunho<>'9999' AND Status <> 'D9' AND ReceiptDate LIKE '" & drLEFT(DTOC(emc, False, 0), 5) & "%' "
            dt = F기간통계("GH기간통계", conn, jj, ysql, Nothing, "")
        End If

        ' Every count is wrapped in IsNull(…,0), so a month with no rows yields zeros rather than
        ' NULLs. A row with bunho '9999' counts only in 외국 and never in 전체내원.
        ysql = "SELECT IsNull(sum(CASE WHEN status <> 'D9' AND  bunho<>'9999' AND Type IN ('2','3') THEN 1 ELSE 0 END),0) 전체내원 ,IsNull(sum(case when  status = 'D1' or status = 'D2' or type='1' then 1 else 0 end),0) 초진 , IsNull(sum(case when status = 'D8' or status='D3' then 1 else 0 end),0)  재진 , IsNull(Sum(case when bunho='9999' then 1 else 0 end),0) 외국 FROM [to] Where Left(ReceiptDate, 7) = '" & drLEFT(DTOC4(emc, False), 7) & "'"
        F기간통계("기간통계", conn, jj, ysql, Nothing, "")
        Fp통계S.Rows(jj).ForeColor = Color.Green

        ' Joins the items with commas, then drops the trailing comma. The items go into the IN
        ' list unquoted, so each one must already be valid SQL literal text.
        yItem = ""
        For ii = 0 To al행정품목.Count - 1
            yItem += al행정품목(ii) & ","
        Next
        yItem = drLEFT(yItem, yItem.Length - 1)

        connDB = New OleDb.OleDbConnection(ConnStr)
        dt1 = New DataTable
        ' The yearly tables are named with cYY(year), so one query runs per year from emc.Year to
        ' elw.Year. All results append to dt1 (one row per year), and a year whose query fails is
        ' skipped silently.
        For ii = emc.Year To elw.Year
            ysql = "SELECT Count(*) 행정 FROM 행정" & cYY(ii) & " WHERE 품목 IN (" & yItem & ") AND Left(일자, 5) = '" & drLEFT(DTOC(emc, False, 0), 5) & "'"
            da = New OleDb.OleDbDataAdapter(ysql, connDB)
            Try
                da.Fill(dt1)
            Catch ex As Exception

            End Try
        Next
        ' dt1 carries the rows of every year, while ysql holds only the last year's statement.
        F기간통계("기간통계", conn, jj, ysql, dt1, "")
        Fp통계S.Rows(jj).ForeColor = Color.Green

        ysql = "SELECT Sum(case when CheckUp = '1' or cash_sano IN ('000-00-00001','000-00-00002')  then 1 else 0 end) 초음파 , Sum(case when CheckUp = '2' then 1 else 0 end) 방사선 FROM [to] Where Left(ReceiptDate, 7) = '" & drLEFT(DTOC4(emc, False), 7) & "'"
        F기간통계("기간통계", conn, jj, ysql, Nothing, "")

        ysql = "SELECT Sum(case when CheckUp = '3' then 1 else 0 end) lxt FROM [to] Where Left(ReceiptDate, 7) = '" & drLEFT(DTOC4(emc, False), 7) & "'"
        F기간통계("기간통계", conn, jj, ysql, Nothing, "")

        ' XRay_Serial buckets: 1–8 count as 소형, 9–29 minus 11 and 15 as 카메라, 11 or 15 as CDR, and
        ' 30 as 파노라마. For example, serial 15 lands in CDR, not 카메라.
        ysql = "SELECT Sum(case when XRay_Serial>=1 AND Xray_Serial<=8 then 1 else 0 end) 소형 , Sum(case when XRay_Serial>=9 AND XRay_Serial<30 AND (XRay_Serial<>11 AND XRay_Serial<>15) then 1 else 0 end) 카메라 , Sum(case when XRay_Serial=11 OR XRay_Serial=15 then 1 else 0 end) CDR , Sum(case when XRay_Serial=30 then 1 else 0 end) 파노라마 FROM [to] Where ReceiptDate LIKE '" & drLEFT(DTOC(emc, False, 0), 5) & "%'"
        F기간통계("기간통계", conn, jj, ysql, Nothing, "")

        ysql = "SELECT Sum(case when xray_text<>'' then 1 else 0 end) 방사선, Sum(case when xray_rz09_code<>'' then 1 else 0 end) CBCT, Sum(case when pim_xray_serial <> '' then 1 else 0 end) PIM_X, Sum(case when pim_panorama_serial <> '' then 1 else 0 end) PIM_P FROM [to] Where Left(ReceiptDate, 7) = '" & drLEFT(DTOC4(emc, False), 7) & "'"
        F기간통계("기간통계", conn, jj, ysql, Nothing, "")

        ' Any failure inside the SMS block abandons the rest of the SMS row silently; jj has
        ' already been advanced, so the row stays reserved either way.
        Try
            jj = jj + 1
            Fp통계S.Rows(jj).ForeColor = Color.Blue
            Fp통계S.Cells(jj, fp통계유틸.pos("매출액:", True, True)).Text = "문자발송"

            Dim connSND1 As New OleDb.OleDbConnection(SMSConnStr)

            If [end] Then
                ' Style 112 renders send_date as yyyymmdd, and char(6) keeps yyyymm; this is
                ' compared with the year plus STRZERO's two-digit month, so March gives "03".
                ysql = "SELECT ISNULL(Sum(send_cnt),0) FROM rfsms.sc_tran WHERE Convert(char(6), send_date, 112)='" & elx.Year & STRZERO(elx.Month, 2) & "' "
                da = New OleDb.OleDbDataAdapter(ysql, connSND1)
                dt = New DataTable
                da.Fill(dt)
                Fp통계S.Cells(jj, fp통계유틸.pos("T00", True, True)).Text = dt.Rows(0)(0)

                ysql = "SELECT ISNULL(Sum(send_cnt),0) FROM rfsms.sc_tran WHERE Convert(char(6), send_date, 112)='" & ely.Year & STRZERO(ely.Month, 2) & "' "
                da = New OleDb.OleDbDataAdapter(ysql, connSND1)
                dt = New DataTable
                da.Fill(dt)
                Fp통계S.Cells(jj, fp통계유틸.pos("I00", True, True)).Text = dt.Rows(0)(0)

                ysql = "SELECT ISNULL(Sum(send_cnt),0) FROM rfsms.sc_tran WHERE Convert(char(6), send_date, 112)='" & elz.Year & STRZERO(elz.Month, 2) & "' "
                da = New OleDb.OleDbDataAdapter(ysql, connSND1)
                dt = New DataTable
                da.Fill(dt)
                Fp통계S.Cells(jj, fp통계유틸.pos("J00", True, True)).Text = dt.Rows(0)(0)

                ysql = "SELECT ISNULL(Sum(send_cnt),0) FROM rfsms.sc_tran WHERE Convert(char(6), send_date, 112)='" & ema.Year & STRZERO(ema.Month, 2) & "' "
                da = New OleDb.OleDbDataAdapter(ysql, connSND1)
                dt = New DataTable
                da.Fill(dt)
                Fp통계S.Cells(jj, fp통계유틸.pos("K00", True, True)).Text = dt.Rows(0)(0)

                ysql = "SELECT ISNULL(Sum(send_cnt),0) FROM rfsms.sc_tran WHERE Convert(char(6), send_date, 112)='" & emb.Year & STRZERO(emb.Month, 2) & "' "
                da = New OleDb.OleDbDataAdapter(ysql, connSND1)
                dt = New DataTable
                da.Fill(dt)
                Fp통계S.Cells(jj, fp통계유틸.pos("R00", True, True)).Text = dt.Rows(0)(0)

                ysql = "SELECT ISNULL(Sum(send_cnt),0) FROM rfsms.sc_tran WHERE Convert(char(6), send_date, 112)='" & emc.Year & STRZERO(emc.Month, 2) & "' "
                da = New OleDb.OleDbDataAdapter(ysql, connSND1)
                dt = New DataTable
                da.Fill(dt)
                Fp통계S.Cells(jj, fp통계유틸.pos("S00", True, True)).Text = dt.Rows(0)(0)
            End If

            ' Fetches the current month's rows once: the row count is the monthly total, and the
            ' same table is then filtered in memory for the eight daily counts instead of running
            ' eight more queries.
            ysql = "SELECT date_client_req FROM rfsms.sc_tran WHERE Convert(char(6), send_date, 112)='" & elv.Year & STRZERO(elv.Month, 2) & "' "
            da = New OleDb.OleDbDataAdapter(ysql, connSND1)
            dt = New DataTable
            da.Fill(dt)
            Fp통계S.Cells(jj, fp통계유틸.pos("B00", True, True)).Text = dt.Rows.Count

            For ii = 0 To 7
                ' Compares as text: date_client_req is converted to a string and must contain the
                ' SUBS slice of that day's DTOC text.
                dt.DefaultView.RowFilter = "Convert(date_client_req,System.String) LIKE '%" & SUBS(DTOC(일별날짜(ii), False, 0), 4, 5) & "%'"
                Fp통계S.Cells(jj, fp통계유틸.pos("D" & STRZERO(ii, 2), True, True)).Text = dt.DefaultView.Count
            Next

        Catch ex As Exception

        End Try

        ' ysqlDay counts sends from emc's date onward; ysqlNow counts only sends whose send_date
        ' starts with x가상시계's yyyy-MM-dd.
        ysqlDay = "SELECT Count(*) 건수 FROM fax_send WHERE send_date >= '" & Format(emc, "yyyy-MM-dd") & "' "
        ysqlNow = "SELECT Count(*) 건수 FROM fax_send WHERE send_date LIKE '" & Format(config.x가상시계, "yyyy-MM-dd") & "%' "
        Fax_Email통계("팩스통계", conn, jj, ysqlDay, ysqlNow)

        ysqlDay = "SELECT Count(*) 건수 FROM email_send WHERE send_date >= '" & Format(emc, "yyyy-MM-dd") & "' "
        ysqlNow = "SELECT Count(*) 건수 FROM email_send WHERE send_date LIKE '" & Format(config.x가상시계, "yyyy-MM-dd") & "%' "
        Fax_Email통계("메일통계", conn, jj, ysqlDay, ysqlNow)

        connTax = New OleDb.OleDbConnection(HostTax싱크ConnStr)
        ' Dashes are removed from DTOC4's text so that its first six characters can be compared
        ' with the first six of write_date, using >= for the period and = for the current month.
        ysqlDay = "SELECT Count(*) 건수 FROM tax_sync WHERE Left(write_date, 6) >= '" & drLEFT(STRT(DTOC4(emc, False), "-", ""), 6) & "' "
        ysqlNow = "SELECT Count(*) 건수 FROM tax_sync WHERE Left(write_date, 6) = '" & drLEFT(STRT(DTOC4(config.x가상시계, False), "-", ""), 6) & "' "
        Fax_Email통계("세금계산서통계", connTax, jj, ysqlDay, ysqlNow)

        If xJIGWON = "기흥" Then
            ysql = "SELECT Count(*) 전체내원 FROM [to] Where bunho<>'9999' AND Status <> 'D9' AND ReceiptDate LIKE '" & drLEFT(DTOC(emc, False, 0), 5) & "%' "
            dt = F기간통계("GH기간통계", conn, jj, ysql, Nothing, "")

            ' The leading % lets emc's five-character prefix match anywhere in created_at. As with
            ' the period rows above, the returned table is fed back in a second call.
            ysql = "SELECT * FROM XRaydata.dbo.xstill_list WHERE created_at like '%" & drLEFT(DTOC(emc, False, 0), 5) & "%'"
            dt = F기간통계("GH기간통계", conn, jj, ysql, Nothing, "")          '기흥 방사선건수
            F기간통계("GH기간통계", conn, jj, ysql, dt, "")

            ysql = "SELECT * FROM GHPAN24.dbo.z_patient WHERE insert_time like '%" & drLEFT(DTOC(emc, False, 0), 5) & "%'"
            dt = F기간통계("GH기간통계", conn, jj, ysql, Nothing, "")          '기흥 PAN건수
            F기간통계("GH기간통계", conn, jj, ysql, dt, "")
        End If

        conn.Close()


        ' Counts the weekdays of the server clock's month (yDayJndCnt) and those on or before
        ' today (yDayCnt). DayOfWeek runs from Sunday = 0 to Saturday = 6, so the test keeps
        ' Monday to Friday.
        For ii = 1 To util.LASTDAY(x서버시계)
            MonthWD = drLEFT(DTOC4(x서버시계, False), 8) & STRZERO(ii, 2)
            If CTOD(MonthWD).DayOfWeek > DayOfWeek.Sunday And CTOD(MonthWD).DayOfWeek < DayOfWeek.Saturday Then
                yDayJndCnt = yDayJndCnt + 1

                If ii <= x서버시계.Day Then yDayCnt = yDayCnt + 1   '평일이면서 지금 날짜보다 작으면 
            End If
        Next

        For ii = 0 To Fp통계S.RowCount - 1
            yTot = CInt(drVAL(Fp통계S.Cells(ii, fp통계유틸.pos("A00", True, True)).Text, True))

            ' Month-end projection from the A00 total: for example, 120 / 12 weekdays so far × 22
            ' weekdays in the month = 220. It replaces whatever B00 held, and is skipped when no
            ' weekday has passed yet.
            If yDayCnt > 0 Then Fp통계S.Cells(ii, fp통계유틸.pos("B00", True, True)).Text = CStr(ROUND(CDec(yTot / yDayCnt * yDayJndCnt), 0))

            yCol = 0
            ' Finds the largest daily value among D00 to D07. The strict < keeps the earliest
            ' column on ties, so values 5, 9, 9 mark D01.
            For kk = 1 To 7
                If drVAL(Fp통계S.Cells(ii, fp통계유틸.pos("D" & STRZERO(yCol, 2), True, True)).Text, True) < drVAL(Fp통계S.Cells(ii, fp통계유틸.pos("D" & STRZERO(kk, 2), True, True)).Text, True) Then
                    yCol = kk
                End If
            Next

            Fp통계S.Cells(ii, fp통계유틸.pos("D" & STRZERO(yCol, 2), True, True)).ForeColor = Color.Red
            ' Same peak search over the columns positioned from B01 to B07, again keeping the
            ' first on ties.
            yDec = fp통계유틸.pos("B01", True, True)
            For kk = fp통계유틸.pos("B02", True, True) To fp통계유틸.pos("B07", True, True)
                yDate = CInt(drVAL(Fp통계S.Cells(ii, kk).Text, True))
                If drVAL(Fp통계S.Cells(ii, yDec).Text, True) < yDate Then
                    yDec = kk
                End If
            Next
            ySum = 0

            ' Sums every column positioned from T00 to S00 inclusive and divides by 6 no matter
            ' how many columns that span.
            For kk = fp통계유틸.pos("T00", True, True) To fp통계유틸.pos("S00", True, True)
                yDate = CInt(drVAL(Fp통계S.Cells(ii, kk).Text, True))
                ySum = ySum + yDate
            Next
            Fp통계S.Cells(ii, fp통계유틸.pos("U00", True, True)).Text = TRA(CDec(ySum / 6), "'", "", -1, -1)
            Fp통계S.Cells(ii, yDec).ForeColor = Color.Red

            ' Column 0 is skipped; any other cell showing "#VALUE!" is blanked.
            For kk = 1 To Fp통계S.Columns.Count - 1
                If Fp통계S.Cells(ii, kk).Text = "#VALUE!" Then
                    Fp통계S.Cells(ii, kk).Text = ""
                End If
            Next

            ' Each column is compared with the one to its right: 110 against 100 gives (10 / 100)
            ' × 100 = 10, appended through TRA with "(" and "%)". Going left to right means each
            ' cell's number is read before its suffix is added. A zero neighbour is skipped so
            ' there is no division by zero.
            For kk = fp통계유틸.pos("A01", True, True) To fp통계유틸.pos("A07", True, True) - 1
                yDate = CInt(drVAL(Fp통계S.Cells(ii, kk).Text, True))
                yNext = CInt(drVAL(Fp통계S.Cells(ii, kk + 1).Text, True))
                yDiff = yDate - yNext
                If yNext <> 0 Then
                    yAmort = (yDiff / yNext) * 100
                    Fp통계S.Cells(ii, kk).Text = Fp통계S.Cells(ii, kk).Text & TRA(yAmort, "(", "%)", -1, -1)
                End If
            Next
        Next


        Finally
            conn.Close()
            Cursor = Cursors.Arrow
        End Try
    End Sub



    Private Sub bteTAX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bteTAX상태.Click
        ' Both buttons do nothing while is로드완료 is False; they differ only in the flag passed to
        ' 전송상태체크.
        If is로드완료 = False Then Exit Sub
        전송상태체크(True)
    End Sub

    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        If is로드완료 = False Then Exit Sub
        전송상태체크(False)
    End Sub


    Private Sub tm_30sec_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_30sec.Tick

    End Sub
End Class
