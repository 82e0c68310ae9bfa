Imports System.Data.OleDb

''' <summary>
''' Fills a 19-by-7 grid with weekday contact counts per hourly slot for the dt1 to dt2 range, then
''' marks each column's busiest and quietest slot. bt인쇄 clears the grid and loads messenger orders,
''' but only when ck메신저 is on. It also loads SysChart records, drops each weekday record into the
''' first slot whose label bounds hold its time, and then builds totals and formats the cells. The
''' date buttons only set dt1 and dt2; nothing is counted until bt인쇄 runs, and bt차트 exports whatever
''' the grid holds at that moment. The four category flags are loaded in Load and saved on closing
''' under Msg_Root.
''' </summary>
Public Class DeskCallTraffic

    ''' <summary>
    ''' Gates ck오늘_CheckedChanged; while this is False the handler returns before touching the
    ''' pickers.
    ''' </summary>
    Dim fs_Init As Boolean = False
    Dim Adp As OleDbDataAdapter
    Dim rs_hos As DataTable
    Dim rs_vip As DataTable
    Dim sql As String = ""
    Dim Msg_F항목 As String
    ''' <summary>
    ''' Holds the flag string as read in Load; FormClosing writes only when the current flags differ
    ''' from it, so an unchanged set causes no write.
    ''' </summary>
    Dim Msg_Idx As String = ""
    Dim Msg_Root As String = "(unreadable)"
    Dim Msg_default As String = "(unreadable)"

    ''' <summary>
    ''' Packs the four checkboxes into one string in the order 메신저, 상담, 통화, 행정; for example, only
    ''' 메신저 and 통화 on gives "1010". Load reads positions 1 to 4 in the same order, so both must
    ''' change together.
    ''' </summary>
    Private Sub DeskCallTraffic_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim F항목 As String = ""
        F항목 += StrIF(ck메신저.Checked, "1", "0")
        F항목 += StrIF(ck상담.Checked, "1", "0")
        F항목 += StrIF(ck통화.Checked, "1", "0")
        F항목 += StrIF(ck행정.Checked, "1", "0")
        If Msg_Idx <> F항목 Then cfg(Msg_Root, F항목)
    End Sub

    Private Sub DeskCallTraffic_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Msg_Idx = cfgRead(Msg_Root, Msg_default, "")
        ' A blank stored value falls back to Msg_default, so the flags below are never read from a
        ' blank string.
        If Msg_Idx.Trim = "" Then Msg_Idx = Msg_default
        Msg_F항목 = SUBS(Msg_Idx, 1, 10000000)
        ck메신저.Checked = BooIF(SUBS(Msg_F항목, 1, 1) = "1", True, False)
        ck상담.Checked = BooIF(SUBS(Msg_F항목, 2, 1) = "1", True, False)
        ck통화.Checked = BooIF(SUBS(Msg_F항목, 3, 1) = "1", True, False)
        ck행정.Checked = BooIF(SUBS(Msg_F항목, 4, 1) = "1", True, False)

        fps.Columns(0).Width = 80

        fps.DefaultStyle.CellType = util_Farpoint.TxtCellNoWordwrap

        ' Rows 0 to 17 hold slot labels whose first and last five characters bt인쇄 compares against
        ' record times. Row 18 is the total row, and the counting loops never reach it because
        ' they stop at lastRow - 1.
        fps.Cells(0, 0).Text = "07~08시"
        fps.Cells(1, 0).Text = "08~09시"
        fps.Cells(2, 0).Text = "09~10시"
        fps.Cells(3, 0).Text = "10~11시"
        fps.Cells(4, 0).Text = "11~12시"
        fps.Cells(5, 0).Text = "12~13시"
        fps.Cells(6, 0).Text = "13~14시"
        fps.Cells(7, 0).Text = "14~15시"
        fps.Cells(8, 0).Text = "15~16시"
        fps.Cells(9, 0).Text = "16~17시"
        fps.Cells(10, 0).Text = "17~18시"
        fps.Cells(11, 0).Text = "18~19시"
        fps.Cells(12, 0).Text = "19~20시"
        fps.Cells(13, 0).Text = "20~21시"
        fps.Cells(14, 0).Text = "21~22시"
        fps.Cells(15, 0).Text = "22~23시"
        fps.Cells(16, 0).Text = "23~24시"
        fps.Cells(17, 0).Text = "00~01시"
        fps.Cells(18, 0).Text = "합계"

        fps.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fps.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

    End Sub

    Private Sub bt인쇄_Click(sender As System.Object, e As System.EventArgs) Handles bt인쇄.Click
        Me.Cursor = Cursors.WaitCursor

        '[1]화면초기화
        Dim c As Integer, c1 As Integer, c2 As Integer
        Dim r As Integer, r1 As Integer

        Dim lastRow As Integer = fps.RowCount - 1
        Dim lastCol As Integer = fps.ColumnCount - 1

        c1 = 1 : c2 = lastCol

        ' Clearing before counting matters: counts and totals are added onto the existing cell
        ' text, so leftover values from an earlier run would be summed again.
        fps.Cells(0, c1, lastRow, c2).Text = ""
        fps.Cells(0, c1, lastRow, c2).ForeColor = Color.Black
        fps.Cells(0, c1, lastRow, c2).BackColor = Color.White
        ' The white reset above also covers the total row and total column, so their designer
        ' colours are put back here.
        fps.Cells(lastRow, 1, lastRow, lastCol).BackColor = Color.Turquoise
        fps.Cells(0, lastCol, lastRow, lastCol).BackColor = Color.Beige

        Dim cn_h As New OleDbConnection(HostConnStr)


        '[2]콜중간건수
        rs_hos = New DataTable
        ' When ck메신저 is off, rs_hos stays an empty table and section [4] adds nothing.
        If ck메신저.Checked = True Then
            sql = "오더찾기1 " & "'" & DTOC4(dt1.Value, False) & "', '" & DTOC4(dt2.Value, False) & "', 1"
            Adp = New OleDbDataAdapter(sql, cn_h)
            Adp.Fill(rs_hos)
        End If

        '[3]DR건수
        Dim cn_vip As New OleDbConnection(VipConnStr)
        rs_vip = New DataTable
        ' SysChart is read for the whole range regardless of the checkboxes; the category filter
        ' is applied per row in section [5].
        sql = "Select * From SysChart " & _
              "Where F일자 >= " & "'" & DTOC(dt1.Value, False, 0) & "' and F일자 <= " & "'" & DTOC(dt2.Value, False, 0) & "'"
        Adp = New OleDbDataAdapter(sql, cn_vip)
        Adp.Fill(rs_vip)

        Dim newIDX As String
        Dim newIDX2 As String
        Dim newSTR As String
        Dim newDATE As String
        Dim i_dow As Integer

        '[4]콜중간가산
        For r = 0 To rs_hos.Rows.Count - 1
            newIDX = SUBS(rs_hos.Rows(r)!이력IDX, 12, 5)
            newDATE = SUBS(rs_hos.Rows(r)!일자, 1, 10)
            ' DayOfWeek runs from Sunday = 0 to Saturday = 6, so only Monday to Friday pass. The
            ' day number is also the column: Monday lands in column 1 and Friday in column 5.
            i_dow = CTOD(newDATE).DayOfWeek
            If i_dow >= 1 And i_dow <= 5 Then
                For r1 = 0 To lastRow - 1
                    ' c has not been assigned yet, so it is 0 and the bounds come from the slot
                    ' labels in column 0. The comparison is ordinal on strings, and Exit For means
                    ' a time is counted only in the first matching slot.
                    newIDX2 = drLEFT(fps.Cells(r1, c).Text, 5)
                    newSTR = drRIGHT(fps.Cells(r1, c).Text, 5)
                    If newIDX >= newIDX2 AndAlso newIDX <= newSTR Then
                        fps.Cells(r1, i_dow).Text = drVAL(fps.Cells(r1, i_dow).Text, True) + 1
                        Exit For
                    End If
                Next
            End If
        Next

        '[5]DR건수가산
        Dim n3 As String
        Dim f항목통과 As Boolean
        Dim tt As Integer
        For r = 0 To rs_vip.Rows.Count - 1
            f항목통과 = False
            tt = rs_vip.Rows(r)!항목
            n3 = rs_vip.Rows(r)!일자
            ' The time piece is the five characters from position 10 of 일자, and the date is its
            ' first eight characters.
            newIDX = SUBS(n3, 10, 5)
            i_dow = CTOD(drLEFT(n3, 8)).DayOfWeek
            ' 항목 32 is gated by ck상담, 24 by ck통화, and every other value by ck행정.
            Select Case tt
                Case 32
                    If ck상담.Checked = True Then f항목통과 = True
                Case 24
                    If ck통화.Checked = True Then f항목통과 = True
                Case Else
                    If ck행정.Checked = True Then f항목통과 = True
            End Select
            If f항목통과 = True And i_dow >= 1 And i_dow <= 5 Then
                For r1 = 0 To lastRow - 1
                    newIDX2 = drLEFT(fps.Cells(r1, c).Text, 5)
                    newSTR = drRIGHT(fps.Cells(r1, c).Text, 5)
                    If newIDX >= newIDX2 AndAlso newIDX <= newSTR Then
                        fps.Cells(r1, i_dow).Text = drVAL(fps.Cells(r1, i_dow).Text, True) + 1
                        Exit For
                    End If
                Next
            End If
        Next

        '[6]가로합계,세로합계 및 강조
        Dim r_max As Integer = 0, r_min As Integer = 0
        Dim c_max As Integer = 0, c_min As Integer = 999999999
        '가로합계
        For r = 0 To lastRow - 1
            For c = c1 To lastCol - 1
                fps.Cells(r, lastCol).Text = drVAL(fps.Cells(r, lastCol).Text, True) + drVAL(fps.Cells(r, c).Text, True)
            Next
        Next

        ' For each column, including total column 6, the scan covers rows 0 to 16 only, so the
        ' 00~01 slot and the total row are never compared. Despite their names, r_min
        ' keeps the row of the largest value and c_max the row of the smallest. Strict comparisons
        ' keep the earliest row on ties.
        For c = c1 To lastCol
            r_max = 0 : r_min = 0 : c_max = 0 : c_min = 999999999

            '강조시에 시각에 null/합계 제외
            For r = 0 To lastRow - 2
                If drVAL(fps.Cells(r, c).Text, True) > r_max Then
                    r_max = drVAL(fps.Cells(r, c).Text, True)
                    r_min = r
                End If
                If drVAL(fps.Cells(r, c).Text, True) < c_min Then
                    c_min = drVAL(fps.Cells(r, c).Text, True)
                    c_max = r
                End If
            Next
            ' If every scanned value is 0, r_max is never exceeded and r_min stays 0, so row 0 is
            ' painted red. The blue row is always a scanned row, because any value below 999999999
            ' replaces the start value.
            fps.Cells(r_min, c).ForeColor = Color.White
            fps.Cells(r_min, c).BackColor = Color.Red

            fps.Cells(c_max, c).ForeColor = Color.White
            fps.Cells(c_max, c).BackColor = Color.Blue
        Next


        '세로합계
        r_max = 0 : r_min = 0 : c_max = 0 : c_min = 999999999
        ' Column totals are built for days 1 to 5 only. The same variables now hold columns: r_min
        ' is the day with the most contacts and c_max the day with the fewest, marked red and blue
        ' on the total row.
        For c = c1 To lastCol - 1
            For r = 0 To lastRow - 1
                fps.Cells(lastRow, c).Text = drVAL(fps.Cells(lastRow, c).Text, True) + drVAL(fps.Cells(r, c).Text, True)
            Next
            If drVAL(fps.Cells(lastRow, c).Text, True) > r_max Then
                r_max = drVAL(fps.Cells(lastRow, c).Text, True)
                r_min = c
            End If
            If drVAL(fps.Cells(lastRow, c).Text, True) < c_min Then
                c_min = drVAL(fps.Cells(lastRow, c).Text, True)
                c_max = c
            End If
        Next
        fps.Cells(lastRow, r_min).ForeColor = Color.White
        fps.Cells(lastRow, r_min).BackColor = Color.Red

        fps.Cells(lastRow, c_max).ForeColor = Color.White
        fps.Cells(lastRow, c_max).BackColor = Color.Blue

        ' Formatting runs last because the totals above read cells through drVAL. The grand-total
        ' cell at row 18, column 6 is then blanked, since no column total is computed for it.
        For r = 0 To lastRow
            For c = c1 To lastCol
                fps.Cells(r, c).Text = TRA(drVAL(fps.Cells(r, c).Text, True), "###,###,###,###", "", -1, -1)
            Next
        Next
        fps.Cells(lastRow, lastCol).Text = ""

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ck오늘_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ck오늘.CheckedChanged

        If fs_Init = False Then Exit Sub

        dt1.Format = DateTimePickerFormat.Custom : dt1.CustomFormat = "[yyyy-MM-dd (ddd)]"
        dt2.Format = DateTimePickerFormat.Custom : dt2.CustomFormat = "[yyyy-MM-dd (ddd)]"

        ' MinDate is moved to January 1 of svSTARTYEAR before any Value is set; a DateTimePicker
        ' rejects a Value below its MinDate.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01" & "-01")
        dt2.MinDate = dt1.MinDate


        ' Checked sets both pickers to today. Unchecked spans the month of x가상시계, from day 1 to
        ' ENDDAY of that date.
        If ck오늘.Checked = True Then
            dt1.Value = Today
            dt2.Value = Today
        Else
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 7) & "-01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        End If

    End Sub

    Private Sub bt오늘_Click(sender As System.Object, e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    Private Sub bt금월_Click(sender As System.Object, e As System.EventArgs) Handles bt금월.Click
        Try
            ' Uses the month of x가상시계, not of dt1: the first day is the first seven characters of
            ' DTOC plus "-01", and the last day comes from ENDDAY.
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 7) & "-01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전월_Click(sender As System.Object, e As System.EventArgs) Handles bt전월.Click
        ' The Catch is empty, so if any step throws, the pickers stay as far as they got and
        ' nothing is shown to the user.
        Try
            ' dt2 is derived from the already moved dt1, so the order of these two assignments
            ' matters.
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddMonths(-1), False, 0), 7) & "-01")
            dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value, False, 0)))
        Catch ex As Exception
        End Try
    End Sub

  
    Private Sub bt전주_Click(sender As System.Object, e As System.EventArgs) Handles bt전주.Click
        Dim w As Integer

        w = CDate(dt1.Value).DayOfWeek
        Try
            ' Subtracting w + 7 days lands on the Sunday of the previous week. For example, a
            ' Wednesday (w = 3) goes back 10 days, and dt2 becomes the Saturday six days later.
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays((-1 * w) - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전일_Click(sender As System.Object, e As System.EventArgs) Handles bt전일.Click
        Dim n1 As String
        Try
            n1 = DTOC(dt1.Value.AddDays(-1), False, 0)
            dt1.Value = CTOD(n1)
            dt2.Value = dt1.Value
        Catch ex As Exception
        End Try
    End Sub


    Private Sub bt금주_Click(sender As System.Object, e As System.EventArgs) Handles bt금주.Click
        Dim w As Integer = CDate(config.x가상시계).DayOfWeek
        Try
            ' Sets Sunday to Saturday of the week containing x가상시계, with w as its DayOfWeek.
            dt1.Value = CTOD(DTOC(config.x가상시계.AddDays((-1 * w)), False, 0))
            dt2.Value = CTOD(DTOC(config.x가상시계.AddDays(6 - w), False, 0))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금년_Click(sender As System.Object, e As System.EventArgs) Handles bt금년.Click
        Try
            ' Year bounds are made by appending "-01-01" and "-12-31" to the first four characters
            ' of DTOC's output.
            dt1.Value = CTOD(drLEFT(DTOC(config.x가상시계.AddYears(0), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(config.x가상시계.AddYears(0), False, 0), 4) & "-12-31")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전년_Click(sender As System.Object, e As System.EventArgs) Handles bt전년.Click
        Try
            ' dt2 is built from the moved dt1, so both bounds fall in the same earlier year.
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 4) & "-12-31")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt차트_Click(sender As System.Object, e As System.EventArgs) Handles bt차트.Click
        Dim i As Integer
        Dim r As Integer
        Dim cfgFilename As Dr_ini
        Dim cfgRecord As String
        Dim xres() As String
        Dim Rxx As String = Me.Text

        '컬럼 align 값 반환
        cfgRecord = ""
        For i = 0 To fps.Columns.Count - 2
            With fps.Columns(i)
                Select Case .HorizontalAlignment.ToString
                    Case "Center", "RightWithPadding"
                        cfgRecord += "C"
                    Case ("General")
                        If fps.DefaultStyle.HorizontalAlignment.ToString = "RightWithPadding" Then
                            cfgRecord += "L"
                        Else
                            cfgRecord += "R"
                        End If
                    Case Else
                        cfgRecord += "L"
                End Select
            End With
        Next

        cfgFilename = New Dr_ini(Application.StartupPath & "\cfg.ini")
        ' The ini receives this fixed run of L characters as CFG_FpAlignString.
        cfgRecord = "LLLLLLLLLLLLLLLLLLLLLLLLLLLLL"
        cfgFilename.Write("CFG", "CFG_FpAlignString", cfgRecord)

        cfgFilename.Write("CFG", "현재화면Title", Rxx)
        cfgEXT_CHART = 1
        ' Only the first chart variable carries data, the date range joined by an underscore; the
        ' other four are written empty.
        xres = {DTOC(dt1.Value, False, 0) & "_" & DTOC(dt2.Value, False, 0), "", "", "", ""}
        If cfgEXT_CHART = 1 Then
            ' If F외부차트다운로드 returns False, the handler leaves before writing the chart variables or
            ' the XML.
            If MainUt.F외부차트다운로드() = False Then Exit Sub
            For i = 0 To 4
                If xres.Length - 1 >= i Then
                    cfgFilename.Write("CFG", "외부차트변수" & PSTR(i), xres(i))
                Else
                    cfgFilename.Write("CFG", "외부차트변수" & PSTR(i), "")
                End If

            Next
            cfgFilename = Nothing

            Dim FP1 As New FarPoint.Win.Spread.FpSpread
            Dim FPs1 As FarPoint.Win.Spread.SheetView

            FPs1 = New FarPoint.Win.Spread.SheetView
            FPs1.ColumnHeader.DefaultStyle.CellType = util_Farpoint.TxtCell

            ' The copy has one row fewer than the grid, dropping total row 18. It keeps every
            ' column, including the column 0 labels and the column 6 totals, along with their
            ' header captions.
            FPs1.RowCount = fps.RowCount - 1
            FPs1.ColumnCount = fps.ColumnCount
            For i = 0 To fps.ColumnCount - 1
                FPs1.ColumnHeader.Cells(0, i).Value = fps.ColumnHeader.Cells(0, i).Value
            Next
            For r = 0 To fps.RowCount - 2
                For i = 0 To fps.ColumnCount - 1
                    FPs1.Cells(r, i).Value = fps.Cells(r, i).Value
                Next
            Next

            FP1.Sheets.Add(FPs1)
            ' The sheet is serialized to cfg.xml in config.XDIR, and jexcel.exe is started from
            ' that same folder only after every setting is on disk.
            FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(FP1, config.XDIR & "cfg.xml", True)

            System.Diagnostics.Process.Start(config.XDIR & "jexcel.exe")
        End If

    End Sub
End Class
