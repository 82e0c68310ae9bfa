' Event handlers for the schedule form. They switch it between browsing and editing, move the
' shown date, print, and save one entry to 일정관리. bt수정 sets bl_추가 to False and stores the row's ID
' in iRow_추가, and bt저장 later reads both to choose between UPDATE and INSERT. F_Tab6를제외하고 toggles
' which controls are enabled for each mode. F화면설정맨뒤 then redraws every grid and puts the buttons
' back into browsing mode. Double-clicks on the month, week and recurring grids set dt1 and jump
' to the day tab (index 3), and the navigation buttons step dt1 by the period of the current tab.
Imports System.Web.Mail

Imports System.Math
Imports System.Data.OleDb

Imports System.Net.Sockets
Imports System.Threading

Imports System.Drawing.Printing
Imports FarPoint.Win.Spread

Partial Public Class Schedule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read by FpMonth_CellDoubleClick using the row from Row_월 and the active column, so each
    ''' entry must be a date string that CTOD accepts.
    ''' </summary>
    Dim ar_직원 As String(,)
    ''' <summary>
    ''' While False, the checkbox, 오늘 combo and 컬러표시 handlers return before any refresh.
    ''' </summary>
    Dim bl_Tab6 As Boolean
    ''' <summary>
    ''' Chooses INSERT (True) or UPDATE of row iRow_추가 (False) in bt저장_Click.
    ''' </summary>
    Dim bl_추가 As Boolean

    Dim iCol_분류 As Integer
    Dim iCol_반복주기 As Integer
    Dim iCol_알람 As Integer
    Dim iCol_제목 As Integer
    Dim iCol_시간 As Integer
    Dim iCol_배경2 As Integer
    Dim iCol_ID As Integer
    ''' <summary>
    ''' Holds the record ID read from the iCol_ID cell, not a grid row index. It is used in the
    ''' UPDATE's WHERE clause and in the work log.
    ''' </summary>
    Dim iRow_추가 As Integer
    Dim iCol_반복날짜 As Integer
    Dim xService As CSchedule

    Private Sub bt폰트추가_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call 폰트_Click(sender, e)
        Call btn추가_Click(sender, e)
    End Sub

    Private Sub bt수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt수정.Click
        ' ActiveRowIndex is read before the empty-grid check, but it is only used after that check
        ' passes.
        Dim iRow As Integer = FpDayS.ActiveRowIndex
        If FpDayS.RowCount = 0 Then Exit Sub
        bl_추가 = False
        bt추가.Enabled = False
        bt수정.Enabled = False
        bt삭제.Enabled = False
        bt저장.Enabled = True
        bt폰트.Enabled = True
        bt종료.Text = "닫기"

        Call F_Tab6를제외하고(False)
        Call RowClick_Day()

        tb비고.Focus()

        ' CInt throws if the ID cell is not numeric.
        iRow_추가 = CInt(FpDayS.Cells(iRow, iCol_ID).Text)
    End Sub

    Private Sub FpDay_SelectionChanged(ByVal sender As Object, ByVal e As SelectionChangedEventArgs) Handles FpDay.SelectionChanged
        Call RowClick_Day()
    End Sub

    Private Sub RowClick_Day()
        Dim 시간 As String
        Dim iRow As Integer = FpDayS.ActiveRowIndex

        If FpDayS.RowCount = 0 Then Exit Sub

        tb비고.Text = FpDayS.Cells(iRow, iCol_제목).Text
        tb비고.Font = getFont(FpDayS.Cells(iRow, iCol_배경2).Text)

        시간 = SUBS(FpDayS.Cells(iRow, iCol_시간).Text, 1, 2)
        Dim 시작분 As Integer
        Dim 시작시 As Integer = CInt(drVAL(시간, True))
        시작분 = CInt(drVAL(SUBS(FpDayS.Cells(iRow, iCol_시간).Text, 4, 2), True))
        ' The last character of the 분류 text becomes the index into cb휴일넘김.
        Dim 반복주기 As Integer = CInt(drVAL(drRIGHT(FpDayS.Cells(iRow, iCol_분류).Text, 1), True))

        ' Index 0 of cb시작시 holds the all-day text, so an hour maps to its value plus one: hour 15
        ' selects index 16. A minute value is used directly as its own index.
        If FpDayS.Cells(iRow, iCol_시간).Text.Contains("오후 오전") Then
            cb시작시.SelectedIndex = 0
        Else
            cb시작시.SelectedIndex = 시작시 + 1
        End If

        cb시작분.SelectedIndex = 시작분
        cb반복주기.SelectedIndex = cb반복주기.Items.IndexOf(FpDayS.Cells(iRow, iCol_반복주기).Text)
        cb휴일넘김.SelectedIndex = 반복주기

        ' Only a non-blank alarm changes cb알람. A blank alarm leaves the previous selection in
        ' place.
        If FpDayS.Cells(iRow, iCol_알람).Text.Trim <> "" Then
            cb알람.SelectedIndex = 1
        End If
    End Sub

    Private Sub FpMonth_CellDoubleClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles FpMonth.CellDoubleClick
        Dim Temp As String
        Dim iCol As Integer
        ' The month grid uses two rows per week, so the grid row is halved before ar_직원 is
        ' indexed.
        Dim iRow As Integer = Row_월(FpMonthS.ActiveRowIndex)
        iCol = FpMonthS.ActiveColumnIndex

        If FpMonthS.RowCount = 0 Then Exit Sub
        Temp = ar_직원(iRow, iCol)

        dt1.Value = CTOD(Temp)

        TabControl1.SelectedIndex = 3
    End Sub

    Private Sub FpWeek_CellDoubleClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles FpWeek.CellDoubleClick
        ' A setting value of 1 disables double-click navigation from the week grid.
        If cfg숫자("일정.주주례회의별도", "", "") = 1 Then Exit Sub
        Dim 주례회의 As String
        Dim iRow As Integer = FpWeekS.ActiveRowIndex

        If FpWeekS.RowCount = 0 Then Exit Sub
        주례회의 = FpWeekS.Cells(iRow, 0).Text
        ' The first ten characters of column 0 are parsed as the date.
        dt1.Value = CTOD(drLEFT(주례회의, 10))
        TabControl1.SelectedIndex = 3
    End Sub

    Private Sub Fp반복_CellDoubleClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles Fp반복.CellDoubleClick
        Dim Temp As String
        Dim iRow As Integer = Fp반복S.ActiveRowIndex

        If Fp반복S.RowCount = 0 Then Exit Sub
        Temp = Fp반복S.Cells(iRow, iCol_반복날짜).Text

        dt1.Value = CTOD(Temp)
        TabControl1.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' Both branches give the floor of half the row: 4 and 5 each map to 2.
    ''' </summary>
    Private Function Row_월(ByVal iRow As Integer) As Integer
        Dim i_new As Integer = 0
        If drMOD(iRow, 2) = 0 Then
            i_new = iRow / 2
        Else
            i_new = (iRow - 1) / 2
        End If
        Return i_new
    End Function

    Private Sub ckID별_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckID별.CheckedChanged, ck완료포함.CheckedChanged, ck공개only.CheckedChanged, ck만기어음.CheckedChanged, ck주문관리.CheckedChanged
        ' Runs before the bl_Tab6 check, so the refresh button's visibility is updated on every
        ' change. The button shows only when ckID별 is unticked and the tab index is below 3.
        bt새로고침.Visible = ckID별.Checked = False And TabControl1.SelectedIndex < 3

        If bl_Tab6 = False Then Exit Sub
        Call F화면설정맨뒤(-1)
    End Sub

    Private Sub bt저장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장.Click
        Dim 알람 As String = Nothing
        If tb비고.Text.Trim = "" Then
            MsgBox("비고를 입력하세요", MsgBoxStyle.Critical, "에러")
            tb비고.Focus()
            Exit Sub
        End If

        Dim OleDbCommand1 As System.Data.OleDb.OleDbCommand
        Dim OleDbConnection1 As System.Data.OleDb.OleDbConnection

        Dim 일시 As String
        Dim 일주일단위 As String = "N"
        ' The cb휴일넘김 index is formatted as one character by drSTR and stored in 분류.
        Dim 만기시까지 As String = drSTR(cb휴일넘김.SelectedIndex, 1)

        ' All-day entries store ' 오후 오전' as their time and the same alarm literal as cb알람 index 0.
        If cb시작시.Text = "오후 오전" Then
            일시 = DTOC4(dtEdit.Value, False) + " 오후 오전"
            알람 = "1899-12-30 오후 오전"
        Else
            일시 = DTOC4(dtEdit.Value, False) + " " + cb시작시.Text + ":" + cb시작분.Text
            ' cb시작시 and cb시작분 text must be numeric here. Example: a 09:00 start with index 3 gives
            ' an alarm of 08:50. Index 8 keeps the start time and appends '_매주'. Case Else leaves
            ' 알람 as Nothing, which concatenates as an empty string.
            Dim dt_알람기준 As New DateTime(dtEdit.Value.Year, dtEdit.Value.Month, dtEdit.Value.Day, CType(cb시작시.Text, Integer), CType(cb시작분.Text, Integer), 0)
            Select Case cb알람.SelectedIndex
                Case 0 : 알람 = "1899-12-30 오후 오전"
                Case 1 : 알람 = Format(dt_알람기준.AddMinutes(0), "yyyy-MM-dd tt hh:mm")
                Case 2 : 알람 = Format(dt_알람기준.AddMinutes(-5), "yyyy-MM-dd tt hh:mm")
                Case 3 : 알람 = Format(dt_알람기준.AddMinutes(-10), "yyyy-MM-dd tt hh:mm")
                Case 4 : 알람 = Format(dt_알람기준.AddMinutes(-15), "yyyy-MM-dd tt hh:mm")
                Case 5 : 알람 = Format(dt_알람기준.AddMinutes(-30), "yyyy-MM-dd tt hh:mm")
                Case 6 : 알람 = Format(dt_알람기준.AddHours(-1), "yyyy-MM-dd tt hh:mm")
                Case 7 : 알람 = Format(dt_알람기준.AddHours(-2), "yyyy-MM-dd tt hh:mm")
                Case 8 : 알람 = Format(dt_알람기준.AddHours(0), "yyyy-MM-dd tt hh:mm") + "_매주"
                Case Else
            End Select
        End If

        ' The connection is opened before Try, and Finally closes it even if the command throws.
        OleDbConnection1 = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        OleDbConnection1.Open()
        Try
        OleDbCommand1 = OleDbConnection1.CreateCommand

        If bl_추가 Then
            ' Only the 제목 text has its single quotes doubled. The other values come from controls
            ' and helpers, and 링크ID and 반복주기 are inserted unquoted.
            OleDbCommand1.CommandText =
                "INSERT INTO 일정관리(" +
                "등록자ID" +
                ", 제목" +
                ", 시간" +
                ", 내용" +
                ", 링크ID" +
                ", 분류" +
                ", 날짜" +
                ", 공간" +
                ", 배경2" +
                ", 반복주기" +
                ", 알람" +
                ")" +
                " VALUES ('" +
                config.xID +
                "', '" + tb비고.Text.Replace("'", "''") +
                "', '" + 일시 +
                "', '" + util.SPACE(2) +
                "', " + F링크ID() +
                ", '" + 만기시까지 +
                "', '" + DTOC4(dtEdit.Value, False) +
                "', '" +
                "', '" + getFontStr() +
                "', " + CStr(cb반복주기.SelectedIndex) +
                ", '" + 알람 +
                "' )"
        Else
            OleDbCommand1.CommandText = "UPDATE 일정관리 SET" +
                " 시간 = '" + 일시 +
                "', 내용 = '시스템수정', 링크ID = " + F링크ID() +
                ", 분류 = '" + 만기시까지 +
                "', 제목 = '" + tb비고.Text.Replace("'", "''") +
                "', 알람 = '" + 알람 +
                "', 반복주기 = " + CStr(cb반복주기.SelectedIndex) +
                " WHERE ID = " + CStr(iRow_추가)
            ' For XDB '2000' the finished UPDATE text is rewritten by STRT before it runs.
            If config.XDB = "2000" Then
                OleDbCommand1.CommandText = STRT(OleDbCommand1.CommandText, "Dim SQL As String =", "XDB")
            End If
        End If
        OleDbCommand1.ExecuteNonQuery()

        ' Only updates are written to the work log, with the time, note and ID joined by
        ' underscores.
        If bl_추가 = False Then
            MainUt.F작업로그기록(OleDbConnection1, 일시 + "_" + tb비고.Text + "_ID_" + CStr(iRow_추가))
        End If
        Finally
            OleDbConnection1.Close()
        End Try

        ' The day tab is selected before the refresh, so F화면설정맨뒤 ends by focusing FpDay.
        TabControl1.SelectedIndex = 3

        Call F화면설정맨뒤(-1)
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' Only the label '취소' returns the form to browsing mode. Any other label closes the form.
        If bt종료.Text = "취소" Then
            bt추가.Enabled = True
            bt수정.Enabled = True
            bt삭제.Enabled = True

            bt저장.Enabled = False
            bt폰트.Enabled = False
            bt종료.Text = "종료"

            Call F_Tab6를제외하고(True)
            Exit Sub
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' True means browsing: grids and navigation are enabled and the entry fields are disabled.
    ''' False reverses both. ckID별 is changed only while it is visible.
    ''' </summary>
    Private Sub F_Tab6를제외하고(ByVal bl As Boolean)
        FpMonth.Enabled = bl
        FpWeek.Enabled = bl
        FpDay.Enabled = bl

        dt1.Enabled = bl

        bt전월.Enabled = bl
        bt다음달.Enabled = bl
        bt새로고침.Enabled = bl
        bt오늘.Enabled = bl
        If ckID별.Visible = True Then ckID별.Enabled = bl
        ck완료포함.Enabled = bl

        dtEdit.Enabled = Not bl
        cb시작시.Enabled = Not bl
        cb시작분.Enabled = Not bl
        cb반복주기.Enabled = Not bl
        cb알람.Enabled = Not bl
        cb휴일넘김.Enabled = Not bl
        tb비고.Enabled = Not bl
    End Sub

    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim frmHelp As New QNAhelp
        frmHelp.url = UtilWebService.url_Help(1420)
        frmHelp.Show()
    End Sub

    ''' <summary>
    ''' Tab 0 moves one month, tab 1 seven days and tab 3 one day. Tab 2 does nothing. Tab 4 moves
    ''' the browser forward and discards any exception.
    ''' </summary>
    Private Sub bt다음달_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다음달.Click
        Select Case TabControl1.SelectedIndex
            Case 0 : dt1.Value = dt1.Value.AddMonths(1) : Exit Sub
            Case 1 : dt1.Value = dt1.Value.AddDays(7) : Exit Sub
            Case 3 : dt1.Value = dt1.Value.AddDays(1) : Exit Sub
            Case 4
                Dim err_net As Exception
                Try
                    Web오늘.GoForward()
                Catch err_net
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors bt다음달_Click with negative steps and GoBack.
    ''' </summary>
    Private Sub bt전월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Select Case TabControl1.SelectedIndex
            Case 0 : dt1.Value = dt1.Value.AddMonths(-1) : Exit Sub
            Case 1 : dt1.Value = dt1.Value.AddDays(-7) : Exit Sub
            Case 3 : dt1.Value = dt1.Value.AddDays(-1) : Exit Sub
            Case 4
                Dim err_net As Exception
                Try
                    Web오늘.GoBack()
                Catch err_net
                End Try
        End Select
    End Sub

    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        ' F기념일(True) runs before the redraw, so the refresh uses whatever it updates.
        xService.F기념일(True)
        Call F화면설정맨뒤(-1)
    End Sub

    Private Sub bt오늘_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        ' Jumps to the configured virtual clock, not the system clock.
        dt1.Value = config.x가상시계
    End Sub

    Private Sub bt폰트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call 폰트_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The settings shared by every tab are set first, and each tab case then overrides
    ''' orientation, zoom and margins. Tab 4 prints nothing.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Dim 인쇄설정 As New PrintInfo
        인쇄설정.Preview = True
        인쇄설정.ShowRowHeaders = False
        인쇄설정.UseMax = False
        인쇄설정.PrintType = PrintType.All
        인쇄설정.Header = dt1.Text + "  /*/*"
        인쇄설정.Margin.Header = 10
        인쇄설정.Margin.Footer = 10
        인쇄설정.JobName = "JOB"

        Select Case TabControl1.SelectedIndex
            ' The month sheet is always landscape at zoom 0.8, whatever ck가로인쇄 says.
            Case 0  '--> 월
                인쇄설정.Orientation =
                    PrintOrientation.Landscape
                인쇄설정.ZoomFactor = 0.8
                인쇄설정.Margin.Top = 30
                인쇄설정.Margin.Left = 30
                FpMonthS.PrintInfo = 인쇄설정
                FpMonth.PrintSheet(FpMonthS)

            Case 1  '--> 주
                인쇄설정.Header = "  /"
                인쇄설정.Orientation =
                    PrintOrientation.Portrait
                If ck가로인쇄.Checked Then 인쇄설정.Orientation = PrintOrientation.Landscape
                인쇄설정.ZoomFactor = 0.7
                인쇄설정.Margin.Top = 30
                인쇄설정.Margin.Left = 30
                FpWeekS.PrintInfo =
                    인쇄설정
                FpWeek.PrintSheet(FpWeekS)

            Case 2  '--> 반복
                인쇄설정.Orientation =
                    PrintOrientation.Portrait
                If ck가로인쇄.Checked Then 인쇄설정.Orientation = PrintOrientation.Landscape
                인쇄설정.ZoomFactor = 0.7
                인쇄설정.Margin.Top = 30
                인쇄설정.Margin.Left = 30
                Fp반복S.PrintInfo =
                    인쇄설정
                Fp반복.PrintSheet(Fp반복S)

            Case 3 '--> 일
                인쇄설정.Orientation =
                    PrintOrientation.Portrait
                If ck가로인쇄.Checked Then 인쇄설정.Orientation = PrintOrientation.Landscape
                인쇄설정.ZoomFactor = 0.7
                인쇄설정.Margin.Top = 30
                인쇄설정.Margin.Left = 30
                FpDayS.PrintInfo =
                    인쇄설정
                FpDay.PrintSheet(FpDayS)
        End Select
    End Sub

    Private Sub bt계산기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt계산기.Click
        System.Diagnostics.Process.Start("KRClock.exe")
    End Sub

    Private Sub bt메모장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt메모장.Click
        System.Diagnostics.Process.Start("notepad.exe")
    End Sub

    Private Sub cb오늘_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb오늘.SelectedIndexChanged
        If bl_Tab6 = False Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Web오늘.ScriptErrorsSuppressed = True
        ' The same index is used into al사이트 and a사이트, so both lists must stay aligned. Text that
        ' is not found navigates nowhere but still switches to tab 4.
        Dim i As Integer = xService.al사이트.IndexOf(cb오늘.Text)
        If i > -1 Then Web오늘.Navigate(xService.a사이트(i, 1))
        Me.Cursor = Cursors.Arrow
        TabControl1.SelectedIndex = 4
        Web오늘.Focus()
        ' The tm_5sec tick refocuses the browser once and then disables itself.
        tm_5sec.Enabled = True   '마우스글자선택 방지
    End Sub

    Private Sub ck컬러표시_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck컬러표시.CheckedChanged
        ' The caption colour changes even while bl_Tab6 is False.
        If ck컬러표시.Checked Then
            ck컬러표시.ForeColor = Color.Black
        Else
            ck컬러표시.ForeColor = Color.Blue
        End If

        If bl_Tab6 = False Then Exit Sub
        Call F글자폰트변경()
        Call F화면설정맨뒤(-1)
    End Sub

    Private Sub tm_5sec_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm_5sec.Tick
        Web오늘.Focus()
        tm_5sec.Enabled = False
    End Sub

End Class
