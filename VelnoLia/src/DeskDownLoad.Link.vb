#Region "imports"
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports VelnoLia.DBHelper
Imports VelnoLia.ExportFromSpread
Imports VelnoLia.db
Imports VelnoLia.util
Imports System.ServiceProcess
Imports VelnoLia.autoSMS
Imports Microsoft.VisualBasic.Compatibility
Imports ed6Ijd6V48tSg9p6EG
#End Region
Partial Public Class DeskDownLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Links grid rows that share a qualifying twelve-character code, then tallies the rows
    ''' left unlinked into the form's counters and bar/sum lists, and writes a summary into the
    ''' form's Text. Work runs in ordered passes over FpS: index every code with its row number,
    ''' link rows through that index and mark the absorbed partners, count orange rows with an
    ''' empty cell, build week and month windows, and finally count each row not marked as
    ''' absorbed. Nothing runs unless e6EgGHlmH(2580) returns true. The vtBar and vtSum lists
    ''' are only appended to or incremented here, never cleared, so a caller wanting fresh
    ''' totals must empty them first.
    ''' </summary>
    Private Sub F코드연결집계()
        ' When this check fails the method does nothing at all: the counters keep their old
        ' values, the title is unchanged and ctm세부조회 stays as it was.
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(2580) Then
            ' Kept disabled while cells are rewritten and counters rebuilt; it is switched
            ' back on only after the title and panels are updated at the end.
            ctm세부조회.Enabled = False

            Dim tmp1, tmp2 As ArrayList
            Dim tmps1(), tmps2() As String, check As Int32, linked As Boolean
            Dim tmpint1, tmpintWaitJumin, ths As Int32
            Dim tmpdate1 As Date
            ' One slot per grid row, all starting at 0. A row's slot becomes -1 when an
            ' earlier row absorbs it through a shared code; -1 rows are skipped by the linking
            ' pass and left out of every total in the counting pass. With zero rows the array
            ' is empty and every loop below is skipped.
            Dim tmpvtSum2(FpS.RowCount - 1) As Int32

            ' Resets the counters built in the counting pass; foa and fob are not reset here
            ' although the title reads them.
            fnw = 0 : fnx = 0 : fny = 0 : fnz = 0 : foc = 0 : fod = 0 : foe = 0
            fof = 0 : fog = 0 : foh = 0 : foi = 0 : foj = 0 : fok = 0 : fol = 0

            Dim tmpstr1, tmpstr2, tmpstr3, tmpstr4, tmpstr5 As String
            ' Index table: one row per (grid row number, code) pair, searched later through
            ' DefaultView.RowFilter to find every grid row carrying a given code.
            Dim dtTemp1 As New DataTable
            dtTemp1.Columns.Add(New DataColumn(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656644), Type.GetType(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656650))))
            dtTemp1.Columns.Add(New DataColumn(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656678), Type.GetType(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656688))))

            ' Indexes every row, including rows that will later be marked -1, so the linking
            ' pass can find partners on either side of the current row.
            For row As Int32 = 0 To FpS.RowCount - 1
                tmpstr5 = FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656718))).Text
                ' A cell can hold several codes split on a delimiter; each piece is tested on
                ' its own, so one grid row can add several index rows, all with the same row
                ' number.
                tmps2 = Split(tmpstr5, enOkNhWuVuCNOPbMVj.eaFkVdCf4(656726))
                For j As Int32 = 0 To tmps2.Length - 1
                    ' Only pieces exactly 12 characters long whose last five characters differ
                    ' from a fixed constant are indexed; the linking pass applies the same
                    ' shape of test before searching.
                    If tmps2(j).Length = 12 AndAlso drRIGHT(tmps2(j), 5) <> enOkNhWuVuCNOPbMVj.eaFkVdCf4(656732) Then
                        Dim wRow As DataRow = dtTemp1.NewRow
                        wRow(0) = row
                        wRow(1) = tmps2(j)
                        dtTemp1.Rows.Add(wRow)
                    End If
                Next
            Next

            ' Linking pass. Example: rows 2, 5 and 9 share a code. Row 2 finds 5 and 9, writes
            ' cross-references into all three and marks 5 and 9 with -1, so when the loop
            ' reaches them they are skipped.
            For row As Int32 = 0 To FpS.RowCount - 1
                If tmpvtSum2(row) = 0 Then
                    ' tmpstr4 holds this row's value for the comparison with each partner
                    ' below; it is read once and is not refreshed when the row's cell is
                    ' overwritten.
                    tmpstr4 = FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656746))).Text
                    tmpstr5 = FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656754))).Text
                    tmps2 = Split(tmpstr5, enOkNhWuVuCNOPbMVj.eaFkVdCf4(656762))
                    ' Reset per row; once any code on the row yields a partner, the rest of
                    ' that row's codes are not searched.
                    linked = False
                    For j As Int32 = 0 To tmps2.Length - 1
                        tmpstr5 = tmps2(j)
                        If tmpstr5.Length = 12 AndAlso drRIGHT(tmpstr5, 5) <> enOkNhWuVuCNOPbMVj.eaFkVdCf4(656768) Then
                            ' The filter is the code wrapped in two constants. The view also
                            ' returns the current row itself, which the check below skips.
                            dtTemp1.DefaultView.RowFilter = enOkNhWuVuCNOPbMVj.eaFkVdCf4(656782) & tmpstr5 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(656796)
                            For i As Int32 = 0 To dtTemp1.DefaultView.Count - 1
                                ' Column 0 holds the grid row number stored in the first pass,
                                ' so it can address FpS directly.
                                tmpint1 = CInt(dtTemp1.DefaultView(i)(0))
                                tmpstr3 = FpS.Cells(tmpint1, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656802))).Text
                                If tmpint1 <> row Then
                                    ' The two values are compared as strings, and the lesser
                                    ' one is copied into the other row's cell: into this row
                                    ' when the partner's is smaller, into the partner when
                                    ' this row's is smaller. Equal values leave both rows
                                    ' unchanged.
                                    If tmpstr4 > tmpstr3 Then FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656810))).Text = tmpstr3
                                    If tmpstr4 < tmpstr3 Then FpS.Cells(tmpint1, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656818))).Text = tmpstr4
                                    ' Appends, never replaces, a note naming the partner by
                                    ' its 1-based row number (tmpint1 + 1) with parts of its
                                    ' cells. A row with several partners therefore collects
                                    ' one note per partner.
                                    FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656826))).Text &= (tmpint1 + 1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(656838) _
                                                  & FpS.Cells(tmpint1, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656844))).Text & enOkNhWuVuCNOPbMVj.eaFkVdCf4(656852) _
                                                  & ths _
                                                  & enOkNhWuVuCNOPbMVj.eaFkVdCf4(656858) & drLEFT(tmpstr3, 8) _
                                                  & enOkNhWuVuCNOPbMVj.eaFkVdCf4(656864) & drLEFT(FpS.Cells(tmpint1, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656870))).Text, 8) _
                                                  & enOkNhWuVuCNOPbMVj.eaFkVdCf4(656882)
                                    ' The partner gets the mirror note pointing back to this
                                    ' row's 1-based number, so each side of a link refers to
                                    ' the other.
                                    FpS.Cells(tmpint1, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656890))).Text &= (row + 1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(656902) _
                                                  & FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656908))).Text & enOkNhWuVuCNOPbMVj.eaFkVdCf4(656916) _
                                                  & ths _
                                                  & enOkNhWuVuCNOPbMVj.eaFkVdCf4(656922) & drLEFT(tmpstr4, 8) _
                                                  & enOkNhWuVuCNOPbMVj.eaFkVdCf4(656928) & drLEFT(FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656934))).Text, 8) _
                                                  & enOkNhWuVuCNOPbMVj.eaFkVdCf4(656946)
                                    ' Marking the partner -1 keeps a group of linked rows from
                                    ' being counted more than once: only the row that found
                                    ' the link reaches the totals.
                                    tmpvtSum2(tmpint1) = -1 : linked = True
                                End If
                            Next
                        End If
                        ' Stops at the first linking code. If a row carries codes A and B and
                        ' A finds a partner, rows that share only B with it are not marked and
                        ' are counted on their own.
                        If linked Then Exit For
                    Next
                End If
            Next

            ' Counts every row, linked or not, whose cell colour is Orange while another cell
            ' is empty. The colours are compared through ToString, so a colour built from the
            ' same ARGB values would print differently from the named Orange and would not
            ' count.
            For row As Int32 = 0 To FpS.RowCount - 1
                If FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656954))).ForeColor.ToString = Drawing.Color.Orange.ToString _
                           AndAlso FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656962))).Text = "" Then
                    tmpintWaitJumin += 1
                End If
            Next

            ' tmp1 will hold month windows and tmp2 week windows, each entry a {start, end}
            ' pair of date strings compared as text in the counting pass.
            fnw = 0 : tmp2 = New ArrayList : tmp1 = New ArrayList
            Dim dateStart As Date = CTOD(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656974)), dateEnd As String
            Dim dateMonth As Date = CTOD(enOkNhWuVuCNOPbMVj.eaFkVdCf4(656994))
            ' Adds one month per pass until the month start passes config.x서버시계, and pushes a
            ' label and a zero count for it, so vtBar월2 and vtSum월2 always line up index for
            ' index with tmp1.
            Do Until dateMonth > config.x서버시계
                dateEnd = ENDDAY(DTOC(dateMonth, False))
                ' The end string is ENDDAY's result passed through STRT. The window tests
                ' compare strings, so start, end and row dates must share one format and width
                ' for the range checks to hold.
                tmp1.Add(New String() {DTOC(dateMonth), STRT(dateEnd, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657014))})
                vtBar월2.Add(drLEFT(DTOC(dateMonth), 4)) : vtSum월2.Add(0) : dateMonth = dateMonth.AddMonths(1)
            Loop
            ' Builds back-to-back seven-day windows: start to start+6, with the next start at
            ' +7. A start on day 1 gives days 1–7, then 8–14. The loop stops once a start
            ' passes config.x서버시계, so the last window can reach past it.
            Do Until dateStart > config.x서버시계
                tmp2.Add(New String() {DTOC(dateStart), DTOC(dateStart.AddDays(6))})
                ' vtBar주, vtSum주, vtBar주MMDD and vtSum주일 each gain exactly one item per
                ' window, keeping them parallel to tmp2.
                vtBar주.Add(DTOC(dateStart) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(657020) & DTOC(dateStart.AddDays(6)))
                vtSum주.Add(0)
                ' Short label built from two SUBS slices of the window's start and end;
                ' vtSum주일 is counted against these same windows but from a different cell at
                ' the second window loop below.
                vtBar주MMDD.Add(SUBS(DTOC(dateStart, False), 4, 5) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(657026) & SUBS(DTOC(dateStart.AddDays(6), False), 4, 5))
                vtSum주일.Add(0)
                dateStart = dateStart.AddDays(7)
            Loop

            ' The reference day for the age tests comes from characters of VER_NO read through
            ' SUBS and CTOD.
            tmpstr2 = SUBS(VER_NO, 4, 10)
            Dim workDay As Date = CTOD(tmpstr2)
            For row As Int32 = 0 To FpS.RowCount - 1
                Dim tmpstr10 As String = FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657032))).Text
                ' Rows absorbed into another row's link (-1) are skipped, so everything below
                ' counts only unlinked rows.
                If tmpvtSum2(row) <> -1 Then
                    If drLEFT(FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657040))).Text, 13) = VER_NO Then fnx += 1
                    ' fny counts rows whose date text sorts before the day 7 days earlier than
                    ' workDay, and fnz those before 30 days earlier. Both are string
                    ' comparisons, so they depend on the text being in a sortable format.
                    If SUBS(FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657048))).Text, 6, 8) < DTOC(workDay.AddDays(-7), False) Then fny += 1
                    If SUBS(FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657056))).Text, 6, 8) < DTOC(workDay.AddDays(-30), False) Then fnz += 1
                    ' Classifies the row by the first character of tmpstr10. Rows matching
                    ' none of the cases add to no class counter and, notably, not to fnw,
                    ' which later serves as the denominator for percentages.
                    Select Case drLEFT(tmpstr10, 1)
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(657064)
                            foe += 1 : foi += 1 : fnw += 1
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(657070)
                            fof += 1 : foi += 1 : fnw += 1
                        ' Two constants share this branch. Within it foc adds only rows whose
                        ' other cell equals a set value, and the numeric tail of tmpstr10
                        ' splits the rows further.
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(657076), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657082)
                            fog += 1 : fnw += 1
                            If FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657088))).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(657096) Then foc += 1
                            ' foh is the value drVAL reads from tmpstr10 after its first
                            ' character. A tail of 2 adds to foj, 3 adds to fok, and any other
                            ' value falls to fol.
                            foh = drVAL(SUBS(tmpstr10, 2), True)
                            Select Case foh
                                Case 2 : foj += 1
                                Case 3 : fok += 1
                                Case Else : fol += 1
                            End Select
                    End Select
                    tmpstr1 = SUBS(FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657110))).Text, 4)
                    ' Pattern used for every tally below: IndexOf finds the key's slot in the
                    ' parallel bar list, and a new key is appended with a count of 1. Keys
                    ' stay in first-seen order, not sorted.
                    check = vtBar월.IndexOf(tmpstr1)
                    If check > -1 Then
                        vtSum월(check) += 1
                    Else
                        vtBar월.Add(tmpstr1) : vtSum월.Add(1)
                    End If
                    tmpstr4 = SUBS(FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657118))).Text, 1, 8)
                    ' When YOIL returns a certain constant for the date, the date is moved
                    ' back one day, so rows on that weekday are counted under the day before.
                    If YOIL(CTOD(tmpstr4)) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(657126) Then
                        tmpdate1 = CTOD(tmpstr4) : tmpstr4 = DTOC(tmpdate1.AddDays(-1), False)
                    End If
                    ' Day key is the (possibly shifted) date text followed by its weekday from
                    ' YOIL.
                    tmpstr1 = tmpstr4 & YOIL(CTOD(tmpstr4))
                    check = vtBar일.IndexOf(tmpstr1)
                    If check > -1 Then
                        vtSum일(check) += 1
                    Else
                        vtBar일.Add(tmpstr1) : vtSum일.Add(1)
                    End If
                    tmpstr1 = SUBS(FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657132))).Text, 1, 8)
                    ' The date is passed through STRT before being compared with the windows.
                    ' The first window containing it wins through Exit For. A date outside
                    ' every window adds nothing to vtSum주 or vtSum월2.
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657140))
                    For i As Int32 = 0 To tmp2.Count - 1
                        If tmpstr1 >= tmp2(i)(0) And tmpstr1 <= tmp2(i)(1) Then
                            vtSum주(i) += 1
                            Exit For
                        End If
                    Next
                    For i As Int32 = 0 To tmp1.Count - 1
                        If tmpstr1 >= tmp1(i)(0) And tmpstr1 <= tmp1(i)(1) Then
                            vtSum월2(i) += 1
                            Exit For
                        End If
                    Next
                    ' This date is not passed through STRT, so its text must already match the
                    ' window format to land in a vtSum주일 window.
                    tmpstr1 = SUBS(FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657146))).Text, 1, 8)
                    For i As Int32 = 0 To tmp2.Count - 1
                        If tmpstr1 >= tmp2(i)(0) And tmpstr1 <= tmp2(i)(1) Then
                            vtSum주일(i) += 1
                            Exit For
                        End If
                    Next
                    ' Weekday key taken from two characters starting at position 10 of the
                    ' cell.
                    tmpstr1 = SUBS(FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657158))).Text, 10, 2)
                    check = vtBar요일.IndexOf(tmpstr1)
                    If check > -1 Then
                        vtSum요일(check) += 1
                    Else
                        vtBar요일.Add(tmpstr1) : vtSum요일.Add(1)
                    End If
                    ' Region: the cell text is first rewritten by STRT calls, then the part
                    ' before a separator found by drAT is looked up in column 0 of tmpAreaArr.
                    tmpstr1 = FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657170))).Text

                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657178))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657184), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657190))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657196))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657202), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657208))
                    ' drAT returns a position greater than 0 when the separator is present,
                    ' and the text before it is kept. When it is absent, a fixed constant
                    ' becomes the region instead.
                    check = drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657214), tmpstr1)
                    If check > 0 Then
                        tmpstr1 = SUBS(tmpstr1, 1, check - 1)
                        check = -1
                        ' tmpAreaArr must have at least 16 rows, since both lookups read
                        ' indices 0 to 15. A hit yields the column 1 name; a miss yields a
                        ' fallback constant.
                        For i As Int32 = 0 To 15
                            If tmpAreaArr(i, 0) = tmpstr1 Then check = i : Exit For
                        Next
                        If check > -1 Then
                            tmpstr1 = tmpAreaArr(check, 1)
                        Else
                            tmpstr1 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(657220)
                        End If
                    Else
                        tmpstr1 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(657228)
                    End If
                    ' When the first lookup ends on this constant, the region is derived again
                    ' from another cell. That cell is trimmed and rewritten by STRT, and its
                    ' first two characters are rewritten again and matched against column 1 of
                    ' tmpAreaArr.
                    If tmpstr1 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(657236) Then
                        tmpstr1 = FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657244))).Text.Trim()
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657252), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657264))
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657272), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657284))
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657292), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657304))
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657312), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657324))
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657332), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657344))
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657352), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657358))
                        ' Substitutions above act on the whole trimmed text; those below act
                        ' only on its first two characters, so moving a substitution across
                        ' this line changes what it can match.
                        tmpstr1 = drLEFT(tmpstr1.Trim, 2)
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657364), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657372))
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657380), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657388))
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657396), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657404))
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657412), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657420))
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657428), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657436))
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657444), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657452))
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657460), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657468))
                        tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657476), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657484))
                        check = -1
                        For i As Int32 = 0 To 15
                            If tmpAreaArr(i, 1) = tmpstr1 Then check = i : Exit For
                        Next
                        If check > -1 Then
                            tmpstr1 = tmpAreaArr(check, 1)
                        Else
                            tmpstr1 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(657492)
                        End If
                    End If
                    check = vtBar지역.IndexOf(tmpstr1)
                    If check > -1 Then
                        vtSum지역(check) += 1
                    Else
                        vtBar지역.Add(tmpstr1) : vtSum지역.Add(1)
                    End If
                    ' Problem text: a long ordered chain of STRT rewrites. Each call sees the
                    ' output of the previous one, so reordering the lines can change the
                    ' resulting keys.
                    tmpstr1 = FpS.Cells(row, pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(657500))).Text
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657508), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657514))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657520), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657526))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657532), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657538))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657544), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657562))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657576), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657592))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657606), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657616))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657630), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657642))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657656), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657670))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657684), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657696))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657710), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657728))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657742), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657756))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657770), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657782))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657800), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657812))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657830), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657838))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657856), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657864))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657882), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657894))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657908), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657922))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657936), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657944))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657958), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657968))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(657982), enOkNhWuVuCNOPbMVj.eaFkVdCf4(657996))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658006), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658014))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658024), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658036))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658050), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658066))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658080), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658094))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658108), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658120))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658138), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658150))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658168), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658176))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658194), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658206))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658224), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658236))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658254), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658266))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658284), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658296))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658314), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658326))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658344), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658356))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658374), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658382))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658400), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658408))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658426), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658434))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658452), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658460))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658478), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658490))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658508), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658516))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658534), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658542))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658560), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658574))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658590), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658596))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658612), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658622))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658638), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658648))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658664), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658674))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658690), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658698))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658714), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658724))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658740), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658746))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658762), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658774))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658784), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658796))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658806), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658814))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658824), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658834))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658844), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658852))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658862), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658870))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658880), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658890))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658900), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658908))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658918), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658928))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658938), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658954))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658972), enOkNhWuVuCNOPbMVj.eaFkVdCf4(658980))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(658998), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659010))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659028), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659038))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659056), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659064))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659082), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659090))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659108), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659116))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659134), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659144))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659162), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659172))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659190), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659198))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659216), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659228))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659246), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659254))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659272), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659280))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659298), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659308))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659326), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659338))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659356), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659366))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659380), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659394))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659408), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659422))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659436), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659448))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659466), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659474))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659492), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659502))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659520), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659530))
                    tmpstr1 = STRT(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659540), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659548))
                    tmpstr1 = tmpstr1.Trim
                    ' At most one trailing character is removed, and only when it equals one
                    ' of two constants.
                    If drRIGHT(tmpstr1, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(659558) Or drRIGHT(tmpstr1, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(659564) Then tmpstr1 = drLEFT(tmpstr1, tmpstr1.Length - 1)
                    ' Each piece is trimmed and counted as its own key, so one row can add to
                    ' several vtSum증상 entries and their total can exceed the row count. An
                    ' empty text still splits into a single empty piece, which is counted
                    ' under an empty key.
                    tmps1 = Split(tmpstr1, enOkNhWuVuCNOPbMVj.eaFkVdCf4(659570))
                    For j As Int32 = 0 To tmps1.Length - 1
                        check = vtBar증상.IndexOf(tmps1(j).Trim)
                        If check > -1 Then
                            vtSum증상(check) += 1
                        Else
                            vtBar증상.Add(tmps1(j).Trim) : vtSum증상.Add(1)
                        End If
                    Next
                End If
            Next

            ' Builds the title from FpS.RowCount, which includes linked rows, and from the
            ' counters, which exclude them. Each percentage is guarded to 0 when its
            ' denominator is 0 and formatted through TRA, then trimmed. Example: fny = 3 and
            ' fnw = 12 give 3 / 12 * 100 = 25; foc = 1 and fog = 4 also give 25.
            Text = CStr(FpS.RowCount) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659576) & foa & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659590) _
                & fnw & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659604) _
                & fnw - tmpintWaitJumin & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659620) _
                & fnx & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659632) _
                & fnw - fnx & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659644) _
                & fny & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659658) _
                & TRA(If(fnw = 0, 0, fny / fnw * 100), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659664), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659676)).Trim & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659682) _
                & fnz & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659700) _
                & TRA(If(fnw = 0, 0, fnz / fnw * 100), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659706), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659718)).Trim & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659724) _
                & fob & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659740) & foe & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659756) & fof & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659774) _
                & fog & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659790) _
                & (fog - foc) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659806) _
                & foc & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659822) _
                & TRA(If(fog = 0, 0, foc / fog * 100), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659828), enOkNhWuVuCNOPbMVj.eaFkVdCf4(659840)).Trim & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659846) _
                & foi & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659862) _
                & foj & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659876) _
                & fok & enOkNhWuVuCNOPbMVj.eaFkVdCf4(659890) _
                & fol

            ' Shows the Fp panel and hides pb시디 once the totals are ready.
            Fp.Visible = True : pb시디.Visible = False

            ' Re-enables the control disabled at the start, now that the cell rewrites are
            ' finished.
            ctm세부조회.Enabled = True

        End If
    End Sub

End Class
