Partial Public Class Desk용지택배승인
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region
#Region "   Fields   "
#End Region


    ''' <summary>
    ''' Opens the tracking page for the waybill in the grid's active row. An empty grid or a blank
    ''' waybill cell returns without starting any process.
    ''' </summary>
    Private Sub bt송장조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt송장조회.Click
        Dim nRow As Integer
        nRow = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub

        Dim vBarcode As String
        ' m_열위치.pos turns the column label into the column index passed to FpS.Cells. Every grid
        ' lookup on this form goes through it, so a renamed column label changes which cell is
        ' read.
        vBarcode = FpS.Cells(nRow, m_열위치.pos("송장번호", True, True)).Text
        If vBarcode = "" Then
            Exit Sub
        End If
        ' The waybill text is appended to the query string as typed, with no encoding.
        Dim url As String = "http://www.epost.go.kr/misnet/search/bar_print_hitel.jsp?barcode=" & vBarcode
        System.Diagnostics.Process.Start("iexplore.exe", url)
    End Sub
    ''' <summary>
    ''' Writes the waybill of every ticked row back to its 택배주문 record after the user confirms.
    ''' Column 0 holds the tick that marks a row for sending.
    ''' </summary>
    Private Sub bt송장전송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt송장전송.Click
        If MsgBox("수정된 송장번호를 전송하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub


        Dim AdoCmd As System.Data.OleDb.OleDbDataAdapter
        Dim AdoCmdB As System.Data.OleDb.OleDbCommandBuilder
        Dim mDay As String
        Dim asdt As System.Data.DataTable
        Dim ACONN As New System.Data.OleDb.OleDbConnection(config.HostShopConnStr)


        ' The first pass checks every ticked row before any database write. One blank waybill
        ' aborts the whole send and names the row, counted from 1, so nothing is half-saved by
        ' this check.
        For i As Integer = 0 To FpS.RowCount - 1
            If FpS.Cells(i, 0).Value = True And FpS.Cells(i, m_열위치.pos("송장번호", True, True)).Text.Trim = "" Then
                MsgBox((i + 1) & " 줄에 신규번호에 공백이 있습니다.")
                Exit Sub
            End If
        Next
        For i As Integer = 0 To FpS.RowCount - 1
            If FpS.Cells(i, 0).Value = True Then
                ' A new adapter and command builder are made per row. The builder derives the
                ' UPDATE statement from this single-table SELECT. Fill and Update open and close
                ' the connection themselves, so it is never opened explicitly.
                AdoCmd = New System.Data.OleDb.OleDbDataAdapter("Select * From 택배주문 WHERE IDX=?", ACONN) '테이블 명과 주문번호
                AdoCmd.SelectCommand.Parameters.AddWithValue("@IDX", FpS.Cells(i, m_열위치.pos("IDX", True, True)).Text)
                AdoCmdB = New System.Data.OleDb.OleDbCommandBuilder(AdoCmd)
                asdt = New System.Data.DataTable
                AdoCmd.Fill(asdt)
                ' When no record has this IDX, the row is skipped without any message.
                If asdt.Rows.Count > 0 Then
                    Dim dr As System.Data.DataRow
                    dr = asdt.Rows(0)
                    dr("배송그룹") = 5
                    dr("배송타입") = "일반주문"
                    dr("송장번호") = FpS.Cells(i, m_열위치.pos("송장번호", True, True)).Text
                    mDay = FpS.Cells(i, m_열위치.pos("주문일시", True, True)).Text
                    ' 송장일자 is built from the grid's 주문일시 text through util helpers.
                    dr("송장일자") = util.STRT(util.YEAR4(mDay), "-", "01 00:00:01")
                    ' 송장입력시간 is stamped from config.x서버시계, not from the local clock.
                    dr("송장입력시간") = config.x서버시계
                    ' Update sends only the changes made to this one fetched row.
                    AdoCmd.Update(asdt)
                    dr = Nothing
                End If
            End If
        Next
    End Sub



    ''' <summary>
    ''' While iii is False the pickers keep their designer settings. Otherwise both pickers get a
    ''' year-month-day display and a lower bound from config.svSTARTYEAR, and the range is set from
    ''' x가상시계 in the same way bt금월 sets it.
    ''' </summary>
    Private Sub Desk용지택배승인_Load기간(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If iii = False Then Exit Sub
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy-MM-dd"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy-MM-dd"
        dt1.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) & "-08-01")
        dt2.MinDate = dt1.MinDate
        dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 8) & "01")
        dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))
    End Sub

    Private Sub bt오늘_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today()
        dt2.Value = Today()
    End Sub

    Private Sub bt금월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금월.Click
        Try
            ' These Try blocks swallow any failure. The pickers then keep whatever was assigned
            ' before the exception.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 8) & "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt전월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try
            ' dt1 is set first, and dt2 is then derived from the new dt1. Swapping the two lines
            ' would base the end date on the old month.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddMonths(-1), False, 0), 8) & "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(dt1.Value, False, 0)))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt전주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전주.Click
        Dim nDayofWeek As Integer
        ' DayOfWeek counts Sunday as 0. For a Wednesday (3), AddDays(-3 - 7) lands on the previous
        ' week's Sunday, and dt2 becomes that week's Saturday, six days later.
        nDayofWeek = dt1.Value.DayOfWeek
        Try
            dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-1 * nDayofWeek - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            ' Both ends become the day before the current start, so the range is one day long.
            dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금주.Click
        Dim nDayofWeek As Integer
        ' Based on x가상시계 rather than on the pickers. For a Wednesday (3), dt1 is 3 days back
        ' (Sunday) and dt2 is 6 - 3 = 3 days ahead (Saturday).
        nDayofWeek = config.x가상시계.DayOfWeek
        Try
            dt1.Value = util.CTOD(util.DTOC(config.x가상시계.AddDays(-1 * nDayofWeek), False, 0))
            dt2.Value = util.CTOD(util.DTOC(config.x가상시계.AddDays(6 - nDayofWeek), False, 0))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계.AddYears(0), False, 0), 4) & "-01-01")
            dt2.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계.AddYears(0), False, 0), 4) & "-12-31")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Try
            ' As in bt전월, dt2 reads the dt1 just assigned, so both ends fall in the same earlier
            ' year.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddYears(-1), False, 0), 4) & "-01-01")
            dt2.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value, False, 0), 4) & "-12-31")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ck주문발송_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck주문발송.CheckedChanged
        ' Each tick change reloads the grid through search with an empty argument.
        search("")
    End Sub

    ''' <summary>
    ''' Sends a message for the active row only. The row must have a 발전타임 value.
    ''' </summary>
    Private Sub bt문자발송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt문자발송.Click
        Dim nRow As Integer
        nRow = FpS.ActiveRowIndex
        Dim ARRY As New System.Collections.ArrayList
        If FpS.RowCount = 0 Then Exit Sub

        Dim strSongjangNum As String = FpS.Cells(nRow, m_열위치.pos("송장번호", True, True)).Text
        Dim strTel As String = FpS.Cells(nRow, m_열위치.pos("핸드폰", True, True)).Text
        Dim strMsg As String = FpS.Cells(nRow, m_열위치.pos("내용", True, True)).Text
        Dim strBaljunTaimen As String = FpS.Cells(nRow, m_열위치.pos("발전타임", True, True)).Text
        If strBaljunTaimen = "" Then
            MsgBox("내용이 없습니다.")
            Exit Sub
        End If

        If MsgBox("문자 메세지를 전송하시겠습니까?", MsgBoxStyle.YesNo, strSongjangNum & " " & strTel) = MsgBoxResult.No Then Exit Sub
        ' SendSms takes a list of string arrays. This single entry holds waybill, message, phone
        ' and 발전타임, in that order.
        ARRY.Add(New String() {strSongjangNum, strMsg, strTel, strBaljunTaimen})
        SendSms(ARRY)
    End Sub

End Class
