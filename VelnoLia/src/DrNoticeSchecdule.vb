''' <summary>
''' Form logic for two views: a six-week calendar grid (Fp/FpS) and a record list (fp1) loaded from
''' the Schedule or Notice table, chosen by the radio buttons. Doc_Init is the shared refresh path:
''' it resets the combos, optionally reloads records, and optionally redraws the calendar and paints
''' records onto it.
''' </summary>
Public Class DrNoticeSchecdule
    ''' <summary>
    ''' Connection string passed to every SqlConnection the form creates; each database method opens
    ''' its own connection from it.
    ''' </summary>
    Dim dbstr As String
    ''' <summary>
    ''' Last error text. Insert, delete and the overlap check clear it on entry and set it on
    ''' failure, and the save and delete handlers either show it or refresh when it is empty.
    ''' </summary>
    Dim ErrStr As String
    Dim selectmain As Font
    ''' <summary>
    ''' Fonts for day numbers: selectcal for days of the shown month, defaultcal for the sheet
    ''' default and for days spilling over from neighbouring months.
    ''' </summary>
    Dim selectcal As Font
    Dim defaultcal As Font
    Dim shortcut As String
    ''' <summary>
    ''' Colours used by Default_shortcut and F달력표시: selectbackcolor for the selected cell,
    ''' calheadercolor for the Sunday and Saturday headers, saturday as the background of
    ''' neighbouring-month days, cellcolor for current-month days.
    ''' </summary>
    Dim selectbackcolor As Color
    Dim todayyyischecdule As Color
    Dim todaynoschecdule As Color
    Dim saturday As Color
    Dim sunday As Color
    Dim calheadercolor As Color
    Dim defaultbackcolor As Color
    Dim cellcolor As Color
    Dim todaycolor As Color
    ''' <summary>
    ''' Day keys from DTOC4, indexed (week, weekday) over six weeks and seven days. F달력표시 fills it,
    ''' Init_FP1 matches record dates against it, and Fp_EnterCell turns a clicked cell back into a
    ''' date through it.
    ''' </summary>
    Dim ArrayUpdate(,) As String
    Dim ListClick() As String
    Dim detailkey As String

    ''' <summary>
    ''' Parallel lists with one entry per record that loaded every field. Init_CalList fills them
    ''' from list columns C_column4 and C_column6, and Init_FP1 reads them at the same index as the
    ''' list row.
    ''' </summary>
    Dim startdate As ArrayList
    Dim enddate As ArrayList

    ''' <summary>
    ''' False until Default_shortcut finishes. The radio, tab and dt0 handlers return early while it
    ''' is False, so values set during setup do not start reloads.
    ''' </summary>
    Dim LockInitialize As Boolean

    ''' <summary>
    ''' Column indexes of the record list, assigned 0 to 7 by Init_combo on reset. Cell reads and
    ''' writes, the format check and the update mapping all refer to columns through these.
    ''' </summary>
    Dim C_column1 As Integer
    Dim C_column2 As Integer
    Dim C_column3 As Integer
    Dim C_column4 As Integer
    Dim C_column5 As Integer
    Dim C_column6 As Integer
    Dim C_column7 As Integer
    Dim C_column8 As Integer
    Dim C_columncount As Integer

    ''' <summary>
    ''' Redraw flag. dt0_ValueChanged redraws the calendar only while it is True and then clears it;
    ''' Fp_EnterCell sets it only when the clicked day lies in another month.
    ''' </summary>
    Dim C증가 As Boolean
    ''' <summary>
    ''' Edit-session state for the record list. EditModeOn stores the cell text and sets S_text;
    ''' EditModeOff compares against the stored text and always clears S_text.
    ''' </summary>
    Dim S_text As Boolean
    Dim S_beforevalue As String



    ''' <summary>
    ''' Sets up the calendar sheet once. Its 14 columns form seven two-column weekdays, and its 12
    ''' rows form six weeks, each a date row followed by an entry row. It then dates the pickers,
    ''' loads records and draws the calendar. LockInitialize is set only at the very end, so
    ''' handlers stay quiet while setup changes control values.
    ''' </summary>
    Private Sub Default_shortcut(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Each weekday header spans its pair of columns, e.g. columns 0 and 1 for Sunday.
        FpS.ColumnHeader.Cells(0, 0).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 2).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 4).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 6).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 8).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 10).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 12).ColumnSpan = 2

        ' Floating tips with a minimal delay show a cell's Note; Init_FP1 fills that note with the
        ' record period of each entry cell.
        Fp.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating

        Fp.TextTipDelay = 1

        FpS.DefaultStyle.Locked = True

        FpS.RowHeaderVisible = False



        FpS.DefaultStyle.Font = defaultcal

        FpS.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

        FpS.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

        FpS.ColumnHeader.Cells(0, 0).ForeColor = calheadercolor

        FpS.SelectionBackColor = selectbackcolor

        FpS.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors

        FpS.ColumnHeader.Cells(0, 12).ForeColor = calheadercolor

        Dim txt As New FarPoint.Win.Spread.CellType.TextCellType

        txt.Multiline = True


        ' This centre alignment overrides the Left set above. Date rows are set back to Left
        ' below, so only entry rows end up centred.
        FpS.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        FpS.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

        ' Multiline text cells let entry rows show the two-line messages that Init_FP1 builds with
        ' vbNewLine.
        FpS.DefaultStyle.CellType = txt

        ' Even rows hold the day numbers.
        FpS.Rows(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

        ' Both entry pickers start on the calendar date, so a new record defaults to a single day.
        dt0.Value = Now
        dt1.Value = dt0.Value
        dt2.Value = dt0.Value

        Init_CalList()

        ' tab=True selects the calendar tab, draws the days and paints the records onto them;
        ' reset=True rebuilds the combos, the list columns and the record data.
        Doc_Init(True, True)

        LockInitialize = True

    End Sub
    ''' <summary>
    ''' Central refresh used by setup and by every handler. Init_combo always runs, and it clears
    ''' all entry cells. reset then reloads records, and tab redraws the day numbers and repaints
    ''' the entries. So Doc_Init(False) refreshes the list without redrawing the calendar, while
    ''' Doc_Init(True, False) redraws the calendar from records already loaded.
    ''' </summary>
    Private Sub Doc_Init(Optional ByVal tab As Boolean = False, Optional ByVal reset As Boolean = True)
        Cursor = Cursors.WaitCursor
        Try
            Init_combo(reset)
            If reset Then
                Init_CalList()
            End If

            If tab Then
                TabControl1.SelectedIndex = 0
                F달력표시()
                Init_FP1()
            End If

        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox(ex.Message)
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Refills the code, hour and minute combos and clears every entry cell of the calendar. With
    ''' reset it also rebuilds the record list's columns. Init_Default runs right after the code
    ''' selection so the preview matches code 1.
    ''' </summary>
    Private Sub Init_combo(Optional ByVal reset As Boolean = True)
        Dim listcommand(9) As String
        For i As Integer = 0 To 9
            ' Codes 1 to 10; each Integer sum is stored in its string form.
            listcommand(i) = i + 1
        Next

        cb선택코드.Items.Clear()
        cb선택코드.Items.AddRange(listcommand)
        cb선택코드.SelectedIndex = 0
        Init_Default()

        ' M분 receives the 24 hour texts 00 to 23 for the hour combos; h시 receives the minute texts
        ' 00 to 55 in steps of 5 for the minute combos.
        Dim M분 As String() = New String(23) {}
        Dim h시 As String() = New String(12) {}

        For i As Integer = 0 To 23
            M분(i) = Format(i, "00")
        Next

        For i As Integer = 0 To 11
            h시(i) = Format(i * 5, "00")
        Next
        h시(12) = "00"

        cb시작시.Items.Clear()
        cb종료시.Items.Clear()
        cb시작분.Items.Clear()
        cb종료분.Items.Clear()

        cb시작시.Items.AddRange(M분)
        cb종료시.Items.AddRange(M분)
        cb시작분.Items.AddRange(h시)
        cb종료분.Items.AddRange(h시)

        ' All four combos default to their first item, so a new entry defaults to 00:00.
        cb시작시.SelectedIndex = 0
        cb종료시.SelectedIndex = 0
        cb시작분.SelectedIndex = 0
        cb종료분.SelectedIndex = 0

        ' Entry rows are the odd grid rows. Each day's left cell is reset to span both columns,
        ' and both halves lose their text, tip note and colour before Init_FP1 repaints them.
        For i As Integer = 0 To 5
            For j As Integer = 0 To 6
                FpS.Cells(i * 2 + 1, j * 2).Note = ""
                FpS.Cells(i * 2 + 1, j * 2).Text = ""
                FpS.Cells(i * 2 + 1, j * 2).ColumnSpan = 2
                FpS.Cells(i * 2 + 1, j * 2).BackColor = Color.White

                FpS.Cells(i * 2 + 1, j * 2 + 1).Note = ""
                FpS.Cells(i * 2 + 1, j * 2 + 1).Text = ""
                FpS.Cells(i * 2 + 1, j * 2 + 1).BackColor = Color.White
            Next
        Next
        ' Only a reset rebuilds the list header; C_column1 to C_column8 are fixed here to columns
        ' 0 to 7.
        If reset Then

            C_column1 = 0
            C_column2 = 1
            C_column3 = 2
            C_column4 = 3
            C_column5 = 4
            C_column6 = 5
            C_column7 = 6
            C_column8 = 7
            C_columncount = 8

            Try

                ' The list is emptied first, and Init_CalList sets the real row count later.
                ' Errors while writing header texts are ignored.
                fp1_Sheet1.RowCount = 0
                fp1_Sheet1.ColumnCount = C_columncount

                fp1_Sheet1.ColumnHeader.Cells(0, C_column1).Text = "전체"
                fp1_Sheet1.ColumnHeader.Cells(0, C_column2).Text = "순번"
                fp1_Sheet1.ColumnHeader.Cells(0, C_column3).Text = "선택번호"
                fp1_Sheet1.ColumnHeader.Cells(0, C_column4).Text = "시작일자"
                fp1_Sheet1.ColumnHeader.Cells(0, C_column5).Text = "시작시간"
                fp1_Sheet1.ColumnHeader.Cells(0, C_column6).Text = "종료일자"
                fp1_Sheet1.ColumnHeader.Cells(0, C_column7).Text = "종료시간"
                fp1_Sheet1.ColumnHeader.Cells(0, C_column8).Text = "비고"

            Catch ex As Exception

            End Try

            ' Widths by column: 50 for the checkbox column, 40 for the selection number, 110 for
            ' the last column, 60 for all others. Filtering is off everywhere. The key column
            ' C_column2 is hidden but still read for updates and deletes.
            For i As Integer = 0 To fp1_Sheet1.ColumnCount - 1
                If i = C_column1 Then
                    fp1.ActiveSheet.SetColumnWidth(i, 50)
                ElseIf i = C_column3 Then
                    fp1.ActiveSheet.SetColumnWidth(i, 40)
                ElseIf i = C_column8 Then
                    fp1.ActiveSheet.SetColumnWidth(i, 110)
                Else
                    fp1.ActiveSheet.SetColumnWidth(i, 60)
                End If
                If i = C_column1 Then
                    fp1.ActiveSheet.SetColumnAllowAutoSort(i, False)
                Else
                    fp1.ActiveSheet.SetColumnAllowAutoSort(i, True)
                End If
                fp1.ActiveSheet.SetColumnAllowFilter(i, False)
                If i = C_column2 Then
                    fp1.ActiveSheet.SetColumnVisible(i, False)
                Else
                    fp1.ActiveSheet.SetColumnVisible(i, True)
                End If
            Next
        End If

    End Sub


    ''' <summary>
    ''' Both radios share a group, so switching either one changes rd메인.Checked and lands here.
    ''' Doc_Init(False) reloads the list from the other table and updates the preview without
    ''' redrawing the calendar.
    ''' </summary>
    Private Sub rd메인_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd메인.CheckedChanged
        If LockInitialize = False Then
            Exit Sub
        End If

        Doc_Init(False)
    End Sub

    ''' <summary>
    ''' Returning to the calendar tab redraws it from records already loaded; the management tab
    ''' reloads the list instead.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        If LockInitialize = False Then
            Exit Sub
        End If

        If TabControl1.SelectedIndex = 0 Then
            Doc_Init(True, False)
        Else
            Doc_Init(False)
        End If
    End Sub

    ''' <summary>
    ''' The navigation buttons move dt0 by a month, or to today, and set C증가, the flag that
    ''' dt0_ValueChanged reads before redrawing.
    ''' </summary>
    Private Sub bt다음달_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다음달.Click

        C증가 = True
        dt0.Value = dt0.Value.AddMonths(1)
    End Sub

    Private Sub bt전월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click

        C증가 = True
        dt0.Value = dt0.Value.AddMonths(-1)
    End Sub

    Private Sub bt오늘_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click

        C증가 = True
        dt0.Value = Today()
    End Sub


    ''' <summary>
    ''' Reloads records. C증가 is left set, so the next dt0 change redraws the calendar.
    ''' </summary>
    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click

        Doc_Init(False)
        C증가 = True
    End Sub


    ''' <summary>
    ''' Redraws only when a handler has set C증가, then clears it. A change made while the flag is
    ''' False, such as clicking a day of the same month, leaves the grid as it is.
    ''' </summary>
    Private Sub dt0_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt0.ValueChanged
        If LockInitialize = False Then
            Exit Sub
        End If

        If C증가 = True Then
            Doc_Init(True, False)
            C증가 = False
        End If
    End Sub

    ''' <summary>
    ''' Writes day numbers into the even rows and the matching DTOC4 keys into ArrayUpdate for six
    ''' weeks. If the month starts on Sunday, the whole first week shows the previous month and the
    ''' current month begins in week 2. Otherwise it begins in week 1, after the previous month's
    ''' last days.
    ''' </summary>
    Public Function F달력표시() As Boolean

        Dim Nvar이번달일수의 As Integer
        Dim NVar이번달날짜 As Integer
        Dim Nvar다음달날짜 As Integer
        Dim Nvar전달날짜 As Integer
        Dim Nvar작은의 As Integer
        Dim Dte기준일 As Date
        Dim Dte전달 As Date
        Dim Dte다음달 As Date
        Dim Nvar요일 As Integer
        Dim Nvar전달의총 As Integer
        Dim I As Integer
        Dim Nvar첫째줄시작 As Integer
        Dim J As Integer



        ' First day of the shown month; e.g. on the 17th, 16 days are subtracted.
        Dte기준일 = dt0.Value.AddDays(-(dt0.Value.Day - 1))

        Dte전달 = dt0.Value.AddMonths(-1)
        Dte다음달 = dt0.Value.AddMonths(1)
        ' 0 for Sunday up to 6 for Saturday; this is the column where day 1 goes.
        Nvar요일 = Dte기준일.DayOfWeek

        Nvar이번달일수의 = Date.DaysInMonth(dt0.Value.Year, dt0.Value.Month)


        Nvar전달의총 = Date.DaysInMonth(Dte전달.Year, Dte전달.Month)


        ' Example: a Sunday start after a 31-day previous month fills week 1 right to left, 31 at
        ' Saturday down to 25 at Sunday. Nvar첫째줄시작 = 2 then makes the loop below start writing in
        ' the second week. The counters start at 0 as locals.
        If Nvar요일 = 0 Then
            Nvar첫째줄시작 = 2


            For Nvar작은의 = 6 To 0 Step -1
                FpS.Cells(0, Nvar작은의 * 2).ColumnSpan = 2
                FpS.Cells(0, Nvar작은의 * 2).Text = Nvar전달의총 - Nvar전달날짜
                FpS.Cells(0, Nvar작은의 * 2).Font = defaultcal
                FpS.Cells(0, Nvar작은의 * 2).BackColor = saturday
                ' Neighbouring-month keys are built from Dte전달's own year and month, so a January
                ' grid gets December of the year before.
                ArrayUpdate(0, Nvar작은의) = DTOC4(New Date(Dte전달.Year, Dte전달.Month, FpS.Cells(0, Nvar작은의 * 2).Text), False)
                Nvar전달날짜 = Nvar전달날짜 + 1
            Next
        Else

            ' Example: a Wednesday start (3) after a 30-day previous month writes 30, 29 and 28
            ' into Tuesday, Monday and Sunday of week 1.
            Nvar첫째줄시작 = 1
            For Nvar작은의 = Nvar요일 - 1 To 0 Step -1
                FpS.Cells(0, Nvar작은의 * 2).ColumnSpan = 2
                FpS.Cells(0, Nvar작은의 * 2).Text = Nvar전달의총 - Nvar전달날짜
                FpS.Cells(0, Nvar작은의 * 2).Font = defaultcal
                FpS.Cells(0, Nvar작은의 * 2).BackColor = saturday
                ArrayUpdate(0, Nvar작은의) = DTOC4(New Date(Dte전달.Year, Dte전달.Month, FpS.Cells(0, Nvar작은의 * 2).Text), False)
                Nvar전달날짜 = Nvar전달날짜 + 1
            Next


        End If
        For I = Nvar첫째줄시작 To 6
            If I = Nvar첫째줄시작 Then
                Nvar작은의 = Nvar요일
            Else
                Nvar작은의 = 0
            End If


            For J = Nvar작은의 To 6
                NVar이번달날짜 = NVar이번달날짜 + 1
                ' Past the month's last day, counting continues as 1, 2, ... of the next month, in
                ' the neighbouring-month look.
                If NVar이번달날짜 > Nvar이번달일수의 Then
                    Nvar다음달날짜 = Nvar다음달날짜 + 1
                    FpS.Cells((I - 1) * 2, J * 2).ColumnSpan = 2
                    FpS.Cells((I - 1) * 2, J * 2).Text = Nvar다음달날짜
                    FpS.Cells((I - 1) * 2, J * 2).Font = defaultcal
                    FpS.Cells((I - 1) * 2, J * 2).BackColor = saturday
                    ArrayUpdate((I - 1), J) = DTOC4(New Date(Dte다음달.Year, Dte다음달.Month, Nvar다음달날짜), False)
                Else
                    FpS.Cells((I - 1) * 2, J * 2).ColumnSpan = 2
                    FpS.Cells((I - 1) * 2, J * 2).Text = NVar이번달날짜
                    FpS.Cells((I - 1) * 2, J * 2).Font = selectcal
                    FpS.Cells((I - 1) * 2, J * 2).BackColor = cellcolor
                    ArrayUpdate((I - 1), J) = DTOC4(New Date(dt0.Value.Year, dt0.Value.Month, NVar이번달날짜), False)
                End If
            Next
        Next

    End Function
    ''' <summary>
    ''' Paints loaded records onto the calendar's entry rows. The first pass marks days that match
    ''' each record's end value. The second walks each record's day range and writes into a free
    ''' half of each day, so up to two records can share a day side by side. The last pass colours
    ''' cells by period. With an empty list the cleared grid is left alone.
    ''' </summary>
    Private Sub Init_FP1()
        If fp1_Sheet1.RowCount <= 0 Then
            Exit Sub
        End If

        Dim i As Integer
        Dim idate As String
        Dim j As Integer
        Dim n As Integer
        Dim MsgStr As String
        Dim NoteStr As String
        Dim S조회기간 As String
        Dim DocArray As ArrayList
        Dim Dte기준일 As Date

        Dim k As Integer
        Dim m As Integer
        Dim bol As Boolean

        ' First pass: a day gets the record's message when its ArrayUpdate key is found within the
        ' stored end value. The left cell then spans one column so another record can use the
        ' right half.
        For i = 0 To enddate.Count - 1
            idate = "시작 : " & fp1.ActiveSheet.Cells(i, C_column3).Value & "  "
            MsgStr = idate & vbNewLine & "조회기간 : " & "  " & fp1.ActiveSheet.Cells(i, C_column7).Value
            NoteStr = idate & " - " & fp1.ActiveSheet.Cells(i, C_column8).Value
            For j = 0 To 5
                For k = 0 To 6
                    n = enddate(i).IndexOf(ArrayUpdate(j, k))
                    If n > -1 Then
                        FpS.Cells(j * 2 + 1, k * 2).Text = MsgStr
                        FpS.Cells(j * 2 + 1, k * 2).Note = NoteStr
                        FpS.Cells(j * 2 + 1, k * 2).ColumnSpan = 1
                    End If
                Next
            Next
        Next

        ' Second pass: DocArray lists day keys from the start date onward. The Do loop adds the
        ' start day before testing, so a record always covers at least its start day. It stops
        ' before the first day whose key is not below the end value in text order.
        For i = 0 To startdate.Count - 1
            DocArray = New ArrayList
            Dte기준일 = CTOD(startdate(i))
            Do
                DocArray.Add(DTOC4(Dte기준일, False))
                Dte기준일 = Dte기준일.AddDays(1)
            Loop Until DTOC4(Dte기준일, False) >= enddate(i)

            idate = "종료 : " & fp1.ActiveSheet.Cells(i, C_column3).Value & "  "
            MsgStr = idate & vbNewLine & "조회기간 : " & "  " & fp1.ActiveSheet.Cells(i, C_column5).Value
            NoteStr = idate & " - " & fp1.ActiveSheet.Cells(i, C_column8).Value

            For j = 0 To 5
                For k = 0 To 6
                    n = DocArray.IndexOf(ArrayUpdate(j, k))
                    If n > -1 Then
                        ' A free day takes the message on the range's first day (n = 0) and the
                        ' period note on later days, spanning both halves. An occupied day gets
                        ' this record in its right half, and its left cell shrinks to one column.
                        If FpS.Cells(j * 2 + 1, k * 2).Text = "" Then
                            If n = 0 Then
                                FpS.Cells(j * 2 + 1, k * 2).Text = MsgStr
                            Else
                                FpS.Cells(j * 2 + 1, k * 2).Text = NoteStr
                            End If

                            FpS.Cells(j * 2 + 1, k * 2).Note = NoteStr
                            FpS.Cells(j * 2 + 1, k * 2 + 1).Note = NoteStr
                            FpS.Cells(j * 2 + 1, k * 2).ColumnSpan = 2
                        Else
                            FpS.Cells(j * 2 + 1, k * 2 + 1).Text = MsgStr
                            FpS.Cells(j * 2 + 1, k * 2 + 1).Note = NoteStr
                            FpS.Cells(j * 2 + 1, k * 2).ColumnSpan = 1
                        End If
                    End If
                Next
            Next
        Next

        ' Colour pass: cells are walked in reading order, and bol flips whenever the note changes,
        ' so consecutive periods alternate colours. Example: if the first entry cell holds A and
        ' the noted cells read A, A, B, C, they come out goldenrod, goldenrod, turquoise,
        ' goldenrod.
        S조회기간 = FpS.Cells(1, 0).Note
        If S조회기간 <> "" Then
            If bol Then
                FpS.Cells(1, 0).BackColor = Color.PaleTurquoise
            Else
                FpS.Cells(1, 0).BackColor = Color.PaleGoldenrod
            End If
        End If

        For j = 0 To 5
            For k = 0 To 6
                For m = 0 To 1
                    If FpS.Cells(j * 2 + 1, k * 2 + m).Note <> "" Then
                        If S조회기간 <> FpS.Cells(j * 2 + 1, k * 2 + m).Note Then
                            bol = Not bol
                            S조회기간 = FpS.Cells(j * 2 + 1, k * 2 + m).Note
                        End If
                        If bol Then
                            FpS.Cells(j * 2 + 1, k * 2 + m).BackColor = Color.PaleTurquoise
                        Else
                            FpS.Cells(j * 2 + 1, k * 2 + m).BackColor = Color.PaleGoldenrod
                        End If
                    End If
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Turns a clicked calendar cell into a date. Odd rows are entry rows of week (row - 1) \ 2,
    ''' even rows are date rows of week row \ 2, and column \ 2 is the weekday. Example: row 5,
    ''' column 9 reads ArrayUpdate(2, 4). The date is also copied to dt1 and dt2 as the default
    ''' period for a new entry.
    ''' </summary>
    Private Sub Fp_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell

        Dim WS As FarPoint.Win.Spread.SheetView
        Dim num As String

        num = ""
        WS = Fp.ActiveSheet

        If WS.ActiveRowIndex Mod 2 = 1 Then
            num = ArrayUpdate((WS.ActiveRowIndex - 1) \ 2, WS.ActiveColumnIndex \ 2).ToString()
        Else
            num = ArrayUpdate(WS.ActiveRowIndex \ 2, WS.ActiveColumnIndex \ 2).ToString()
        End If
        ' The first seven characters are compared with dt0's year-month. Only a day from another
        ' month sets C증가, which makes the dt0 assignment below redraw the grid for that month.
        If num.Substring(0, 7) = dt0.Value.ToString("yyyy-MM") Then
            C증가 = False
        Else
            C증가 = True
        End If
        dt0.Value = num
        dt1.Value = dt0.Value
        dt2.Value = dt0.Value

        WS = Nothing

    End Sub
    ''' <summary>
    ''' Loads the current mode's records into the list and refills startdate and enddate. The radio
    ''' choice picks the query and also sets the save button caption and which radio is highlighted.
    ''' </summary>
    Private Sub Init_CalList()
        Dim sql As String
        sql = "SELECT autokey,nocode,startdate,starttime,finishdate,finishtime,etc5 FROM Schedule"
        If rd메인.Checked Then
            sql = "SELECT autokey,nocode,startdate,starttime,finishdate,finishtime,etc5 FROM Schedule"
            bt저장.Text = "저장"
            rd메인.ForeColor = Color.Blue
            rd공지.ForeColor = Color.Black
        Else
            sql = "SELECT autokey,nocode,startdate,starttime,finishdate,finishtime,etc5,rollingtext FROM Notice"
            bt저장.Text = "별도관리"
            rd메인.ForeColor = Color.Black
            rd공지.ForeColor = Color.Blue
        End If

        Dim SqlConnection1 As SqlClient.SqlConnection
        SqlConnection1 = New SqlClient.SqlConnection(dbstr)

        Dim DT As New DataTable
        ' Query errors are shown in a message box; DT then stays empty and is handled like a
        ' result with no rows.
        Using Command As New SqlClient.SqlCommand(sql, SqlConnection1)
            Try
                If SqlConnection1.State = ConnectionState.Closed Then
                    SqlConnection1.Open()
                End If
                Using DataReader As SqlClient.SqlDataReader = Command.ExecuteReader()
                    DT.Load(DataReader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                SqlConnection1.Close()
            End Try
        End Using

        ' The date lists are always recreated, so an empty result leaves Init_FP1 nothing to
        ' paint.
        startdate = New ArrayList
        enddate = New ArrayList


        If DT.DefaultView.Count = 0 Then

            fp1_Sheet1.RowCount = 0
            fp1_Sheet1.ColumnCount = C_columncount

            Exit Sub

        End If

        Try
            fp1_Sheet1.RowCount = DT.DefaultView.Count
            ' The list gets its C_columncount columns, the checkbox and one per field read below.
            fp1_Sheet1.ColumnCount = C_columncount

        Catch ex As Exception
            Exit Sub
        End Try

        If DT.DefaultView.Count > 0 Then
            Dim DR1 As DataRowView
            Dim i As Integer

            For i = 0 To fp1_Sheet1.RowCount - 1
                DR1 = DT.DefaultView.Item(i)
                ' Every row first gets an unchecked checkbox. If reading any field fails, the
                ' catch locks that checkbox, so select-all skips the row, and its dates are not
                ' added to startdate and enddate.
                sUtil.fpCellType(fp1.ActiveSheet.Cells(i, C_column1), False, "CHECKBOX", False)
                Try
                    ' C_column2 holds the autokey, the key used by delete, update and the overlap
                    ' exclusion.
                    sUtil.fpCellType(fp1.ActiveSheet.Cells(i, C_column2), DR1("autokey"), , False)
                    sUtil.fpCellType(fp1.ActiveSheet.Cells(i, C_column3), DR1("nocode"), , True)
                    sUtil.fpCellType(fp1.ActiveSheet.Cells(i, C_column4), DR1("startdate"), , True)
                    sUtil.fpCellType(fp1.ActiveSheet.Cells(i, C_column5), DR1("starttime"), , True)
                    sUtil.fpCellType(fp1.ActiveSheet.Cells(i, C_column6), DR1("finishdate"), , True)
                    sUtil.fpCellType(fp1.ActiveSheet.Cells(i, C_column7), DR1("finishtime"), , True)
                    sUtil.fpCellType(fp1.ActiveSheet.Cells(i, C_column8), DR1("etc5"), , False)


                    startdate.Add(fp1.ActiveSheet.Cells(i, C_column4).Value)
                    enddate.Add(fp1.ActiveSheet.Cells(i, C_column6).Value)
                Catch ex As Exception
                    fp1.ActiveSheet.Cells(i, C_column1).Locked = True
                End Try

                DR1 = Nothing
            Next
        End If

    End Sub
    ''' <summary>
    ''' Saves the period from dt1/dt2 and the time combos in the current mode. On success only the
    ''' list is reloaded; on failure ErrStr is shown.
    ''' </summary>
    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click


        If rd메인.Checked Then
            Proc_insertScheduleNotice("schedule")
        Else
            Proc_insertScheduleNotice("notice")
        End If
        If (ErrStr.Length > 0) Then
            MsgBox(ErrStr)
        Else
            Doc_Init(False)
        End If
    End Sub
    Private Sub DeleteScheduleNotice(ByVal Gbn As String)
        ErrStr = ""
        Dim Keys As String
        Dim KeyValues As New List(Of Object)
        Dim i As Integer = 0
        Keys = ""
        Dim co As New SqlClient.SqlConnection(dbstr)
        Dim Mstr As String

        For i = 0 To fp1_Sheet1.RowCount - 1
            If fp1_Sheet1.Cells(i, C_column1).Value = True Then
                If Keys.Length > 0 Then
                    Keys += ","
                End If
                Keys = Keys & "@autokey" & KeyValues.Count
                KeyValues.Add(fp1_Sheet1.Cells(i, C_column2).Value)
            End If
        Next

        ' With nothing checked, the IN list is empty; the statement then fails on the server, and
        ' that message reaches ErrStr.
        Mstr = String.Empty
        Mstr += "DELETE FROM " & Gbn
        Mstr = Mstr & " WHERE autokey IN (" & Keys & ")"
        Try
            Using cmd As New SqlClient.SqlCommand(Mstr, co)
                For j As Integer = 0 To KeyValues.Count - 1
                    cmd.Parameters.AddWithValue("@autokey" & j, If(KeyValues(j), DBNull.Value))
                Next
                ' Errors land in ErrStr for bt삭제_Click to show, and the connection is closed
                ' whether or not the command ran.
                Try
                    If co.State = ConnectionState.Closed Then
                        co.Open()
                    End If
                    cmd.ExecuteNonQuery()
                Catch ex As SqlClient.SqlException
                    ErrStr = ex.Message
                Catch ex As Exception
                    ErrStr = ex.Message
                Finally
                    co.Close()
                End Try
            End Using
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Validates and inserts one period, in this order: date and time order checks on the pickers,
    ''' then the overlap query in F체크입력, and only then the INSERT. Any failing step leaves its text
    ''' in ErrStr and returns.
    ''' </summary>
    Private Sub Proc_insertScheduleNotice(ByVal Gbn As String)
        ErrStr = ""
        Dim Mstr As String
        Dim Dte기준일 As Date
        Dim Dte다음달 As Date

        ' Both dates are parsed from the pickers' displayed text.
        Dte기준일 = CDate(dt1.Text)

        Dte다음달 = CDate(dt2.Text)

        Dim nostartstr As String
        Dim nostarttime As String
        Dim nofinishstr As String
        Dim nofinishtime As String

        nostartstr = Dte기준일.ToString("yyyy-MM-dd")
        ' Times become HH:mm from two-digit, zero-padded combo texts, so values such as 09:05 and
        ' 10:00 also order correctly as text.
        nostarttime = cb시작시.Text.ToString() + ":" + cb시작분.Text.ToString()

        nofinishstr = Dte다음달.ToString("yyyy-MM-dd")
        nofinishtime = cb종료시.Text.ToString() + ":" + cb종료분.Text.ToString()

        ' On a single day the start must be strictly earlier, compared by hour combo index first
        ' and then by minute text. Example: 09:30 to 09:30 fails, 09:30 to 10:00 passes. Across different
        ' days the times are not compared.
        If Dte기준일 > Dte다음달 Then
            ErrStr = "생성하는 날자가 종료날짜보다 크면 안됩니다.."
        ElseIf Dte기준일 = Dte다음달 Then
            If cb시작시.SelectedIndex > cb종료시.SelectedIndex Then
                ErrStr = "시작시간이 종료시간 보다 크면 안됩니다.."
            ElseIf cb시작시.SelectedIndex = cb종료시.SelectedIndex AndAlso String.CompareOrdinal(cb시작분.Text, cb종료분.Text) >= 0 Then
                ErrStr = "시작시간이 종료시간 보다 크면 안됩니다.."
            End If
        End If


        If ErrStr.Length > 0 Then
            Exit Sub
        End If

        ' autokey 0 excludes no record, since a new record has no key yet.
        If F체크입력(Gbn, nostartstr, nostarttime, nofinishstr, nofinishtime, 0) = False Then
            Exit Sub
        End If

        Mstr = String.Empty

        ' The VALUES list is positional: Subject receives @nocode (the mode text) and nocode
        ' receives @no (the selected code).
        Mstr = Mstr & "INSERT INTO " & Gbn & " ( Subject, nocode, startdate, starttime, finishdate, finishtime, etc5 )" & vbNewLine
        Mstr = Mstr & "    values(@nocode, @no, @startdate, @starttime, @finishdate, @finishtime, @etc5)" & vbNewLine
        Dim co As New SqlClient.SqlConnection(dbstr)
        Try
            Using cmd As New SqlClient.SqlCommand
                If co.State = ConnectionState.Closed Then
                    co.Open()
                End If
                With cmd
                    .Connection = co
                    .CommandType = CommandType.Text
                    .CommandText = Mstr
                    .Parameters.AddWithValue("@nocode", Gbn)
                    .Parameters.AddWithValue("@no", cb선택코드.Text.ToString())
                    .Parameters.AddWithValue("@startdate", nostartstr)
                    .Parameters.AddWithValue("@starttime", nostarttime)
                    .Parameters.AddWithValue("@finishdate", nofinishstr)
                    .Parameters.AddWithValue("@finishtime", nofinishtime)
                    .Parameters.AddWithValue("@etc5", tb비고.Text.ToString().Trim())
                End With
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As SqlClient.SqlException
                    ErrStr = ex.Message
                Catch ex As Exception
                    ErrStr = ex.Message
                Finally
                    co.Close()
                End Try
            End Using
        Catch ex As Exception
            ErrStr = ex.Message
        End Try
        If ErrStr.Length > 0 Then
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Points the preview browser at the page for the current mode and code; e.g. code 3 in notice
    ''' mode navigates to NOTICE3. It runs from Init_combo and on every code change.
    ''' </summary>
    Private Sub Init_Default()
        Dim MsgStr As String = ""
        If rd메인.Checked Then
            MsgStr = "DEFAULT" & cb선택코드.Text
        Else
            MsgStr = "NOTICE" & cb선택코드.Text
        End If
        wb공지.Navigate(MsgStr)
    End Sub


    ''' <summary>
    ''' Same flow as saving: delete the checked rows, then either show ErrStr or reload the list.
    ''' </summary>
    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        If rd메인.Checked Then
            DeleteScheduleNotice("schedule")
        Else
            DeleteScheduleNotice("notice")
        End If
        If (ErrStr.Length > 0) Then
            MsgBox(ErrStr)
        Else
            Doc_Init(False)
        End If
    End Sub
    Private Sub cb선택코드_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb선택코드.SelectedIndexChanged
        Init_Default()
    End Sub
    ''' <summary>
    ''' Shape check for an edited list cell, chosen by column; True accepts the text. C_column4 and
    ''' C_column6 (dates) need 10 characters, '-' at positions 4 and 7, and 8 characters from
    ''' sUtil.ExtractNumber. C_column5 and C_column7 (times) need 5 characters, ':' at 2, and 4 extracted.
    ''' C_column3 needs 1 or 2 characters worth 1 to 10, the range of cb선택코드. C_column8 accepts
    ''' anything; other columns are refused.
    ''' </summary>
    Public Function F형식오류체크(ByVal ColumnIndex As Integer, ByVal getStr As String) As Boolean
        Dim i1 As Integer = 0
        Dim i2 As Integer = 0
        Dim i3 As Integer = 0
        Dim S입력값 As String = ""
        Dim I입력값 As Integer
        S입력값 = sUtil.ExtractNumber(getStr)

        Select Case ColumnIndex
            Case C_column4, C_column6
                i1 = getStr.IndexOf("-")
                ' Searching from index 5 finds the second '-', so text shaped dddd-dd-dd gives 4
                ' and 7.
                i2 = If(getStr.Length >= 5, getStr.IndexOf("-", 5), -1)
                If getStr.Length = 10 AndAlso S입력값.Length = 8 AndAlso i1 = 4 AndAlso i2 = 7 Then Return True
            Case C_column5, C_column7
                i3 = getStr.IndexOf(":")
                If getStr.Length = 5 AndAlso S입력값.Length = 4 AndAlso i3 = 2 Then Return True
            Case C_column3
                I입력값 = CInt(drVAL(S입력값, True))
                If (getStr.Length = 1 Or getStr.Length = 2) AndAlso I입력값 > 0 AndAlso I입력값 < 11 Then Return True
            Case C_column8
                Return True
        End Select

        Return False
    End Function

    ''' <summary>
    ''' Writes one edited list value back by key. The column index maps to a fixed column name, so
    ''' only names from this list reach the SQL text, while the value and key are sent as
    ''' parameters. An unmapped column returns without a query, and errors appear in a message box
    ''' rather than in ErrStr.
    ''' </summary>
    Public Sub F수정(ByVal ColumnIndex As Integer, ByVal autokey As Integer, ByVal val As String)
        Dim ColumnName As String = ""

        Select Case ColumnIndex
            Case C_column3
                ColumnName = "nocode"
            Case C_column4
                ColumnName = "startdate"
            Case C_column5
                ColumnName = "starttime"
            Case C_column6
                ColumnName = "finishdate"
            Case C_column7
                ColumnName = "finishtime"

            Case C_column8
                ColumnName = "etc5"
        End Select

        If ColumnName.Length = 0 Then
            Exit Sub
        End If

        Dim str As String = String.Empty
        str = "UPDATE " & If(rd메인.Checked, "schedule", "notice") & " SET " & ColumnName & " = @Val WHERE autokey  = @autokey " & vbNewLine

        Dim co As New SqlClient.SqlConnection(dbstr)
        Using cmd As New SqlClient.SqlCommand
            If co.State = ConnectionState.Closed Then
                co.Open()
            End If
            With cmd
                .Connection = co
                .CommandType = CommandType.Text
                .CommandText = str
                .Parameters.AddWithValue("@autokey", autokey)
                .Parameters.AddWithValue("@Val", val)
            End With
            Try
                cmd.ExecuteNonQuery()
            Catch ex As SqlClient.SqlException
                MessageBox.Show(ex.Message.ToString, "SQL ERROR")
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString, "Exception")
            Finally
                co.Close()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Returns False and sets ErrStr when the query fails or a record in table Gbn overlaps the
    ''' period. Overlap means one of three things: a record starting on the new start day that
    ''' finishes after the new start time; a record starting on the new end day before the new end
    ''' time; or, for multi-day periods, a record starting on any later day up to the end day.
    ''' </summary>
    Private Function F체크입력(ByVal Gbn As String, ByVal startdate As String, ByVal starttime As String, ByVal finishdate As String, ByVal finishtime As String, Optional ByVal autokey As Integer = 0) As Boolean
        ErrStr = ""
        Dim sql As String = String.Empty
        sql += "SELECT top 1 *"
        ' Gbn is placed directly into the SQL as the table name; the callers shown pass schedule
        ' or notice.
        sql = sql & " FROM " & Gbn & " WHERE ("
        Dim Nend As Integer
        Dim j As Integer
        Dim Nstart As Integer
        Dim Sdate As String
        sql = sql & "([startdate] = @startdate AND [finishtime] > @starttime)"
        ' Dates become eight-digit integers by dropping hyphens, and each integer from one above
        ' the start up to the end adds one literal startdate term. Example: an end two above the
        ' start adds two terms, the next day and the end day.
        If startdate <> finishdate Then
            j = 0
            Nstart = CInt(drVAL(Replace(startdate, "-", ""), True))
            Nend = CInt(drVAL(Replace(finishdate, "-", ""), True))
            For j = Nstart + 1 To Nend
                Sdate = j.ToString()
                sql = sql & " OR [startdate] = '" & SUBS(Sdate, 0, 4) & "-" & SUBS(Sdate, 5, 2) & "-" & SUBS(Sdate, 7, 2) & "'"
            Next
        End If
        sql = sql & " OR ([startdate] = @finishdate AND [starttime] < @finishtime))"
        ' When editing, the record's own autokey is excluded so it is not counted as overlapping
        ' itself.
        If autokey > 0 Then
            sql = sql & " AND NOT ([autokey] = " & CStr(autokey) & ")"
        End If

        Dim sqlcon As New SqlClient.SqlConnection(dbstr)
        Try
            Using cmd As New SqlClient.SqlCommand(sql, sqlcon)
                cmd.Parameters.AddWithValue("@startdate", startdate)
                cmd.Parameters.AddWithValue("@starttime", starttime)
                cmd.Parameters.AddWithValue("@finishdate", finishdate)
                cmd.Parameters.AddWithValue("@finishtime", finishtime)
                Try
                    If sqlcon.State = ConnectionState.Closed Then
                        sqlcon.Open()
                    End If
                    Using DS As SqlClient.SqlDataReader = cmd.ExecuteReader
                        ' Any returned row means an overlap; TOP 1 limits the check to a single
                        ' row.
                        If DS.HasRows Then
                            ErrStr = "근무나 연차의 추가는 중복되면 안됩니다.."
                        End If
                        DS.Close()
                    End Using
                Catch ex As Exception
                    ErrStr = ex.Message
                Finally
                    sqlcon.Close()
                End Try
            End Using
        Catch ex As Exception
            ErrStr = ex.Message
        End Try
        If ErrStr.Length > 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Handlers with empty bodies are attached by Handles but do nothing. The list events that act
    ''' are CellClick, EditModeOn and EditModeOff.
    ''' </summary>
    Private Sub fp1_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp1.CellDoubleClick

    End Sub
    Private Sub fp1_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fp1.LeaveCell

    End Sub
    ''' <summary>
    ''' Clicking the checkbox column header sets every unlocked row to one state, the opposite of
    ''' the first unlocked row's value. Example: if the first unlocked row is unchecked, all
    ''' unlocked rows become checked, whatever states follow. Locked rows, those that failed to
    ''' load, keep their value.
    ''' </summary>
    Private Sub fp1_ColumnHeaderCellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp1.CellClick

        Dim i As Integer
        Dim bol체크 As Boolean
        Try
            If fp1_Sheet1.RowCount > 0 AndAlso e.ColumnHeader AndAlso e.Column = 0 Then
                For i = 0 To fp1_Sheet1.RowCount - 1
                    If Not fp1_Sheet1.Cells(i, 0).Locked Then
                        bol체크 = Not fp1_Sheet1.Cells(i, 0).Value
                        Exit For
                    End If
                Next
                For i = 0 To fp1_Sheet1.RowCount - 1
                    If Not fp1_Sheet1.Cells(i, 0).Locked Then
                        fp1_Sheet1.Cells(i, 0).Value = bol체크
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub fp1_ChangeEvent(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp1.Change

    End Sub
    Private Sub fp1_ChangeUICues(ByVal sender As Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles fp1.ChangeUICues

    End Sub
    Private Sub fp1_ChildViewCreated(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChildViewCreatedEventArgs) Handles fp1.ChildViewCreated

    End Sub
    Private Sub fp1_ChildWorkbookCreated(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChildWorkbookCreatedEventArgs) Handles fp1.ChildWorkbookCreated

    End Sub
    Private Sub fp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.Click

    End Sub
    Private Sub fp1_ActiveSheetChanging(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ActiveSheetChangingEventArgs) Handles fp1.ActiveSheetChanging

    End Sub
    Private Sub fp1_ActiveSheetChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.ActiveSheetChanged

    End Sub
    Private Sub fp1_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.ClientSizeChanged

    End Sub
    Private Sub fp1_ClipboardPasting(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ClipboardPastingEventArgs) Handles fp1.ClipboardPasting

    End Sub
    Private Sub fp1_ColumnDragMove(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragMoveEventArgs) Handles fp1.ColumnDragMove

    End Sub
    Private Sub fp1_ColumnDragMoveCompleted(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragMoveCompletedEventArgs) Handles fp1.ColumnDragMoveCompleted

    End Sub
    Private Sub fp1_ColumnViewportWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnViewportWidthChangedEventArgs) Handles fp1.ColumnViewportWidthChanged

    End Sub
    Private Sub fp1_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles fp1.ColumnWidthChanged

    End Sub
    Private Sub fp1_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp1.ComboCloseUp

    End Sub
    Private Sub fp1_ComboDropDown(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp1.ComboDropDown

    End Sub
    Private Sub fp1_ComboSelChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp1.ComboSelChange

    End Sub
    Private Sub fp1_ContextMenuStripChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.ContextMenuStripChanged

    End Sub
    Private Sub fp1_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles fp1.ControlAdded

    End Sub
    Private Sub fp1_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles fp1.ControlRemoved

    End Sub
    Private Sub fp1_CursorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.CursorChanged

    End Sub
    Private Sub fp1_DataColumnConfigure(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DataColumnConfigureEventArgs) Handles fp1.DataColumnConfigure

    End Sub
    Private Sub fp1_DockChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.DockChanged

    End Sub
    Private Sub fp1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.DoubleClick

    End Sub
    Private Sub fp1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles fp1.DragDrop

    End Sub
    Private Sub fp1_DragDropBlockCompleted(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragDropBlockCompletedEventArgs) Handles fp1.DragDropBlockCompleted

    End Sub
    Private Sub fp1_DragDropBlock(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragDropBlockEventArgs) Handles fp1.DragDropBlock

    End Sub
    Private Sub fp1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles fp1.DragEnter

    End Sub
    Private Sub fp1_DragFillBlock(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragFillBlockEventArgs) Handles fp1.DragFillBlock

    End Sub
    Private Sub fp1_DragFillBlockCompleted(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragFillBlockCompletedEventArgs) Handles fp1.DragFillBlockCompleted

    End Sub
    Private Sub fp1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.DragLeave

    End Sub
    Private Sub fp1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles fp1.DragOver

    End Sub
    Private Sub fp1_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp1.EditChange

    End Sub
    Private Sub fp1_EditError(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditErrorEventArgs) Handles fp1.EditError

    End Sub
    ''' <summary>
    ''' Commits an in-place edit. It acts only when an edit session is armed, the column is not the
    ''' checkbox column, and the text has changed. The cell already holds the new text at this
    ''' point, so the overlap check below reads the edited row as it would be saved.
    ''' </summary>
    Private Sub fp1_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.EditModeOff

        Dim obj As FarPoint.Win.Spread.SheetView = fp1.ActiveSheet
        Dim Mstr As String = obj.GetText(obj.ActiveRowIndex, obj.ActiveColumnIndex).ToString().Trim()

        If obj.ActiveColumnIndex > 0 AndAlso S_text = True AndAlso S_beforevalue <> Mstr Then
            If F형식오류체크(obj.ActiveColumnIndex, Mstr) = False Then
                MsgBox("형식이 잘못되었습니다.")
                S_text = False
                ' Invalid text is replaced by the value saved in EditModeOn.
                obj.Cells(obj.ActiveRowIndex, obj.ActiveColumnIndex).Value = S_beforevalue
                Exit Sub
            Else
                Dim Mtable As String = ""

                If rd메인.Checked Then
                    Mtable = "schedule"
                Else
                    Mtable = "notice"
                End If
                ' The row's C_column4 to C_column7 are passed in order as start date, start time,
                ' end date and end time, with hidden C_column2 as the key to exclude.
                If F체크입력(Mtable, CStr(obj.Cells(obj.ActiveRowIndex, C_column4).Value), CStr(obj.Cells(obj.ActiveRowIndex, C_column5).Value), CStr(obj.Cells(obj.ActiveRowIndex, C_column6).Value), CStr(obj.Cells(obj.ActiveRowIndex, C_column7).Value), CInt(obj.Cells(obj.ActiveRowIndex, C_column2).Value)) = False Then
                    MsgBox("이전의 날자가 중복되었습니다.")
                    S_text = False
                    obj.Cells(obj.ActiveRowIndex, obj.ActiveColumnIndex).Value = S_beforevalue
                    Exit Sub
                Else
                    F수정(obj.ActiveColumnIndex, CInt(obj.Cells(obj.ActiveRowIndex, C_column2).Value), Mstr)
                    ' After the update the list is reloaded from the database, so the grid shows
                    ' what was stored.
                    Doc_Init(False)
                End If
            End If
        End If
        ' The edit session ends on every path that reaches here.
        S_text = False
        obj = Nothing
    End Sub
    ''' <summary>
    ''' Arms the edit session, saving the trimmed text from before editing for the comparison and
    ''' restore in EditModeOff.
    ''' </summary>
    Private Sub fp1_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.EditModeOn

        Try

            If fp1_Sheet1.RowCount <= 0 Then Exit Sub

            Dim obj As FarPoint.Win.Spread.SheetView = fp1.ActiveSheet

            S_beforevalue = obj.GetText(obj.ActiveRowIndex, obj.ActiveColumnIndex).ToString().Trim()
            S_text = True

            obj = Nothing

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub fp1_EditModeStarting(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditModeStartingEventArgs) Handles fp1.EditModeStarting

    End Sub
    Private Sub fp1_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.EnabledChanged

    End Sub
    Private Sub fp1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.Enter

    End Sub
    ''' <summary>
    ''' Entering a list cell does nothing; only the calendar's Fp_EnterCell changes the selected
    ''' date.
    ''' </summary>
    Private Sub fp1_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp1.EnterCell

    End Sub
    Private Sub fp1_Expand(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ExpandEventArgs) Handles fp1.Expand

    End Sub
    Private Sub fp1_FontChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.FontChanged

    End Sub
    Private Sub fp1_ForeColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.ForeColorChanged

    End Sub
    Private Sub fp1_GiveFeedback(ByVal sender As System.Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles fp1.GiveFeedback

    End Sub
    Private Sub fp1_HelpRequested(ByVal sender As System.Object, ByVal e As System.Windows.Forms.HelpEventArgs) Handles fp1.HelpRequested

    End Sub
    Private Sub fp1_ImeModeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.ImeModeChanged

    End Sub
    Private Sub fp1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp1.KeyDown

    End Sub
    Private Sub fp1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fp1.KeyPress

    End Sub
    Private Sub fp1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp1.KeyUp

    End Sub
    Private Sub fp1_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles fp1.Layout

    End Sub
    Private Sub fp1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.Leave

    End Sub
    Private Sub fp1_LeftChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeftChangeEventArgs) Handles fp1.LeftChange

    End Sub
    Private Sub fp1_LocationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.LocationChanged

    End Sub
    Private Sub fp1_MarginChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.MarginChanged

    End Sub
    Private Sub fp1_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.Move

    End Sub
    Private Sub fp1_PaddingChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.PaddingChanged

    End Sub
    Private Sub fp1_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.ParentChanged

    End Sub
    Private Sub fp1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles fp1.Paint

    End Sub
    Private Sub fp1_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles fp1.PreviewKeyDown

    End Sub
    Private Sub fp1_PrintAbort(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.PrintAbortEventArgs) Handles fp1.PrintAbort

    End Sub
    Private Sub fp1_PrintBackground(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.PrintBackgroundEventArgs) Handles fp1.PrintBackground

    End Sub
    Private Sub fp1_PrintCancelled(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.PrintCancelledEventArgs) Handles fp1.PrintCancelled

    End Sub
    Private Sub fp1_PrintMessageBox(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.PrintMessageBoxEventArgs) Handles fp1.PrintMessageBox

    End Sub
    Private Sub fp1_QueryAccessibilityHelp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.QueryAccessibilityHelpEventArgs) Handles fp1.QueryAccessibilityHelp

    End Sub
    Private Sub fp1_QueryContinueDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles fp1.QueryContinueDrag

    End Sub
    Private Sub fp1_RegionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.RegionChanged

    End Sub
    Private Sub fp1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.Resize

    End Sub
    Private Sub fp1_RightToLeftChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.RightToLeftChanged

    End Sub
    Private Sub fp1_RowDragMoveCompleted(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragMoveCompletedEventArgs) Handles fp1.RowDragMoveCompleted

    End Sub
    Private Sub fp1_RowDragMove(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.DragMoveEventArgs) Handles fp1.RowDragMove

    End Sub
    Private Sub fp1_RowHeightChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles fp1.RowHeightChanged

    End Sub
    Private Sub fp1_RowViewportHeightChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.RowViewportHeightChangedEventArgs) Handles fp1.RowViewportHeightChanged

    End Sub
    Private Sub fp1_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fp1.SelectionChanged

    End Sub
    Private Sub fp1_SelectionChanging(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangingEventArgs) Handles fp1.SelectionChanging

    End Sub
    Private Sub fp1_SheetTabClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetTabClickEventArgs) Handles fp1.SheetTabClick

    End Sub
    Private Sub fp1_SheetTabDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetTabDoubleClickEventArgs) Handles fp1.SheetTabDoubleClick

    End Sub
    Private Sub fp1_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.SizeChanged

    End Sub
    Private Sub fp1_StyleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.StyleChanged

    End Sub
    Private Sub fp1_SubEditorClosed(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorClosedEventArgs) Handles fp1.SubEditorClosed

    End Sub
    Private Sub fp1_SubEditorOpening(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles fp1.SubEditorOpening

    End Sub
    Private Sub fp1_SystemColorsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.SystemColorsChanged

    End Sub
    Private Sub fp1_TabIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.TabIndexChanged

    End Sub
    Private Sub fp1_TabStopChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.TabStopChanged

    End Sub
    Private Sub fp1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.TextChanged

    End Sub
    Private Sub fp1_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles fp1.TextTipFetch

    End Sub
    Private Sub fp1_TopChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TopChangeEventArgs) Handles fp1.TopChange

    End Sub
    Private Sub fp1_UserFormulaEntered(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.UserFormulaEnteredEventArgs) Handles fp1.UserFormulaEntered

    End Sub
    Private Sub fp1_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.Validated

    End Sub
    Private Sub fp1_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fp1.Validating

    End Sub
    Private Sub fp1_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.VisibleChanged

    End Sub
    Private Sub fp1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp1.ButtonClicked

    End Sub
    Private Sub fp1_CausesValidationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.CausesValidationChanged

    End Sub
    Private Sub fp1_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.BackColorChanged

    End Sub
    Private Sub fp1_BackgroundImageChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.BackgroundImageChanged

    End Sub
    Private Sub fp1_BackgroundImageLayoutChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.BackgroundImageLayoutChanged

    End Sub
    Private Sub fp1_BindingContextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp1.BindingContextChanged

    End Sub
    Private Sub fp1_AutoSortingColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoSortingColumnEventArgs) Handles fp1.AutoSortingColumn

    End Sub
    Private Sub fp1_AutoSortedColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoSortedColumnEventArgs) Handles fp1.AutoSortedColumn

    End Sub
    Private Sub fp1_AutoFilteringColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoFilteringColumnEventArgs) Handles fp1.AutoFilteringColumn

    End Sub
    Private Sub fp1_AutoFilteredColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles fp1.AutoFilteredColumn

    End Sub
    Private Sub fp1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles fp1.Advance

    End Sub
End Class
