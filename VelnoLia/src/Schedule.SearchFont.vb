Imports FarPoint.Win.Spread
Imports System.Data.OleDb


Partial Public Class Schedule
    Inherits System.Windows.Forms.Form

    Private a기간날짜() As String
    Private txtCellType As FarPoint.Win.Spread.CellType.TextCellType
    Private rtfCellType As FarPoint.Win.Spread.CellType.RichTextCellType
    Private isRtf As Boolean

    ''' <summary>
    ''' Handles the search button by running two queries, grouping the hits by date and writing one
    ''' sheet row per date. The first query fills DT3 and only the second fills DT1, which is grouped. The first
    ''' query matches only the ID condition and the 원장 text. The second query also applies the date
    ''' range and the completion and visibility filters.
    ''' </summary>
    Private Sub 검색_해지_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt검색.Click
        tb검색.Text = util.STRT(tb검색.Text, "관리번호끝까지", "").Trim
        Dim a기간 As ArrayList, a내용 As ArrayList, a비고 As ArrayList, a완료 As ArrayList
        Dim oleAdapter As OleDb.OleDbDataAdapter
        Dim Dbcon As New OleDb.OleDbConnection(config.ConnStr)

        Dim QQ As String, 날짜 As String, s시간 As String, F별Week As String, 내용 As String, s표시 As String
        Dim DT As New DataTable, DT2 As DataTable, DT1 As New DataTable, DT3 As New DataTable
        DT2 = New DataTable
        Dim IX As Integer
        Dim s조건 As String
        Dim I As Integer, H As Integer, 번호 As Integer, 반복번호 As Integer

        Dim SQL As String = ""
        s조건 = ""

        ' Single quotes are doubled so that the search text and the user ID can sit inside SQL
        ' string literals.
        Dim s검색어 As String = Replace(tb검색.Text, "'", "''"), sID As String = Replace(config.xID, "'", "''")

        ' When checked, only the current user's entries match. Otherwise the query takes rows
        ' whose ID does not contain the current user's ID.
        If ckID별.Checked Then
            s조건 = " ID='" + sID + "' "
        Else
            s조건 = "ID Not Like '%" + sID + "%' "
        End If

        SQL = " Select * From 원장일정 where " + s조건 + " AND (원장 like '%" + s검색어 + "%' ) "

        ' For the FIRE database the statement is passed through util.STRT with a Nvl-based 완료
        ' condition before it runs.
        If config.XDB = "FIRE" Then
            SQL = util.STRT(SQL, "관리번호끝까지", " WHERE Nvl(완료,0)<>1 ")
        End If

        oleAdapter = New OleDb.OleDbDataAdapter(SQL, Dbcon)
        oleAdapter.Fill(DT3)

        QQ = s조건

        ' Unless 완료포함 is checked, rows with any non-null 완료 are left out. 공개only drops rows whose
        ' 공개 is 2.
        If ck완료포함.Checked = False Then QQ += " AND 완료 is null "

        If ck공개only.Checked Then QQ += " AND 공개<>2 "

        ' Both date bounds are formatted by util.DTOC4, and the comparison includes both ends.
        SQL = " Select * From 원장일정 where 일자>='" + util.DTOC4(dt기간1.Value, False) + "' AND 일자<='" +
            util.DTOC4(dt기간2.Value, False) + "' AND (원장 like '%" + s검색어 + "%' ) AND " + QQ + " "

        If config.XDB = "FIRE" Then
            SQL = util.STRT(SQL, "관리번호끝까지", " WHERE Nvl(완료,0)<>1 ")
        End If

        oleAdapter = New OleDb.OleDbDataAdapter(SQL, Dbcon)
        oleAdapter.Fill(DT1)

        ' Sorting by 일자 first makes a기간 collect the distinct dates in ascending order, so entries
        ' on the same day share one sheet row.
        DT1.DefaultView.Sort = "일자"

        a기간 = New ArrayList
        For IX = 0 To DT1.DefaultView.Count - 1
            With DT1.DefaultView.Item(IX)
                날짜 = util.SUBS(.Item("일자"), 1, 10)
                If a기간.IndexOf(날짜) = -1 Then a기간.Add(날짜)
            End With
        Next

        F별Week = "" : s표시 = "" : 내용 = ""
        a내용 = New ArrayList
        a비고 = New ArrayList
        a완료 = New ArrayList

        ' With no matching date, the sheet is left untouched and only a message showing the search
        ' text appears.
        If a기간.Count = 0 Then

            MsgBox(tb검색.Text, MsgBoxStyle.Critical, "해당 검색조건 없음이콘")
            Exit Sub
        End If

        ' Setting the row count to zero first drops the previous results before one row per date
        ' is created.
        FpWeekS.RowCount = 0
        FpWeekS.RowCount = a기간.Count
        For IX = 0 To a기간.Count - 1
            ' Each date filters a fresh copy, so the RowFilter and Sort set here never touch DT1's
            ' view.
            DT = DT1.Copy

            날짜 = a기간.Item(IX)
            FpWeekS.Cells(IX, 0).Text = 날짜 + "  " + util.YOIL(util.CTOD(날짜), False) + "요일"


            DT.DefaultView.RowFilter = "PLAN_DATE='" + 날짜 + "'"
            DT.DefaultView.Sort = "BEFOR_NO"

            F별Week = ""
            내용 = ""
            번호 = DT.DefaultView.Count

            a내용 = New ArrayList
            a비고 = New ArrayList
            a완료 = New ArrayList
            ' Three parallel lists are built with the same index for each entry: the display line,
            ' a one-character mark and part of ST_TIME. util.TextToRtf and getheight read them
            ' index by index.
            For I = 0 To DT.DefaultView.Count - 1
                With DT.DefaultView.Item(I)
                    반복번호 = .Item("BEFOR_NO")
                    내용 = 내용 & .Item("CONTS") & (Chr(10) & Chr(13))

                    s표시 = util.StrIF(.Item("PN_GUBUN") = 0, "", "")

                    ' Repeating entries (BEFOR_NO > 0) get the text of the cb반복주기 item at index
                    ' PN_WEEK appended.
                    If 반복번호 > 0 Then
                        s표시 &= "   " & cb반복주기.Items(.Item("PN_WEEK")) & ""
                    End If

                    If util.SUBS(.Item("ST_TIME"), 1, 1) = "▲" Then
                        s표시 += " "
                    End If

                    ' The time is ED_TIME from the 12th character on. A bare " : " is dropped
                    ' unless MainUt.F특수업종(38) is true.
                    s시간 = util.SUBS(.Item("ED_TIME"), 12, 10000000)

                    If s시간 = " : " And MainUt.F특수업종(38) = False Then
                        s시간 = ""
                    End If

                    ' In per-user mode every row belongs to the current user, so the [ID] prefix
                    ' is added only when other users' rows are shown.
                    If ckID별.Checked Then
                        F별Week = (s시간 + s표시) & .Item("CONTS")
                    Else
                        F별Week = (s시간 + s표시) & "[" & .Item("ID") & "]" & .Item("CONTS")
                    End If

                    a내용.Add(F별Week)
                    ' PN_DIFF = 1 marks the entry with ★. Otherwise the mark is the second
                    ' character of GUBUN.
                    If .Item("PN_DIFF") = 1 Then
                        a비고.Add("★")
                    Else
                        a비고.Add(util.SUBS(.Item("GUBUN"), 2, 1))
                    End If

                    a완료.Add(util.SUBS(.Item("ST_TIME"), 3, 30))
                    번호 += util.F엔터갯수(.Item("CONTS"), "")
                End With
            Next

            FpWeekS.Cells(IX, 1).Value = util.TextToRtf(a내용, a비고, a완료, ck컬러표시.Checked, isRtf)

            If isRtf Then
                FpWeekS.Cells(IX, 1).CellType = rtfCellType
            Else

                FpWeekS.Cells(IX, 1).CellType = txtCellType
            End If
            H = getheight(a내용, a완료)
            ' Rows never get shorter than 30, even for one short entry.
            FpWeekS.Rows(IX).Height = util.IntIF(H < 30, 30, H)
        Next

        ' Selects the first content cell so the result list starts with a focused entry.
        FpWeekS.SetActiveCell(0, 1)
        FpWeekS.AddSelection(0, 1, 1, 1)
    End Sub

    Private Sub 검색필드_KeyUp(ByVal a As System.Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        If b.KeyCode = Keys.Enter Then 검색_해지_Click(a, b)
    End Sub

    ''' <summary>
    ''' Fills a기간날짜 with one formatted date per day, starting at dt기간1. For example, a day
    ''' difference of 3 gives start, start+1 and start+2. When the difference is zero or negative,
    ''' the array keeps its earlier contents. F화면설정맨뒤(-1) runs in either case.
    ''' </summary>
    Private Sub 달력생성(ByVal a As Object, ByVal b As System.EventArgs)
        Dim IX As Integer, N기간 As Integer, 시작일 As Date


        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        N기간 = util.F날짜차이(util.DTOC(dt기간1.Value, False, 0), util.DTOC(dt기간2.Value, False, 0))


        If N기간 > 0 Then

            ReDim a기간날짜(N기간 - 1)

            시작일 = dt기간1.Value
            For IX = 0 To a기간날짜.Length - 1
                a기간날짜(IX) = util.DTOC4(시작일.AddDays(IX), False)
            Next
        End If

        F화면설정맨뒤(-1)

        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub 폰트_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt폰트.Click

        FontDlg.Font = tb비고.Font
        If FontDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            tb비고.Font = FontDlg.Font
        End If
    End Sub

    ''' <summary>
    ''' Builds a fixed-width string: the font name padded to 20, the size in 3 characters, then the
    ''' style words, with the whole string padded to 30. getFont reads back this layout: characters
    ''' 1–20 for the name, 21–23 for the size and 7 characters from 24 for the styles.
    ''' </summary>
    Private Function getFontStr() As String
        Dim M As String = "", a이동 As System.Drawing.Font
        a이동 = tb비고.Font
        M += util.ASPACE(a이동.Name, 20)
        M += util.drSTR(a이동.Size, 3)
        M += util.StrIF(a이동.Underline, "Underline", "")


        M += util.StrIF(a이동.Italic, "Italic", "")
        M += util.StrIF(a이동.Bold, "Bold", "")
        M += util.StrIF(a이동.Strikeout, "Strikeout", "")

        a이동 = Nothing
        getFontStr = util.ASPACE(M, 30)
    End Function

    Private Function getFont(ByVal a As String) As System.Drawing.Font
        Dim N As String = "", Nw As Integer, M As String, G1 As Integer, S1 As String

        M = util.SUBS(a, 1, 20).Trim
        Nw = util.drVAL(util.SUBS(a, 21, 3), True)
        S1 = util.SUBS(a, 24, 7).ToLower()

        ' A blank name field yields a default 9-point regular font instead of parsing the rest.
        If M = "" Then
            Return New System.Drawing.Font("맑은 고딕", 9, FontStyle.Regular, GraphicsUnit.Point)
        End If

        ' The style words found in S1 are summed into G1, which is passed as the FontStyle
        ' argument.
        If util.drAT("Italic", S1, False) > 0 Then G1 += 2
        If util.drAT("Underline", S1, False) > 0 Then G1 += 4
        If util.drAT("Strikeout", S1, False) > 0 Then G1 += 8
        If util.drAT("Bold", S1, False) > 0 Then G1 += 1

        getFont = New System.Drawing.Font(M.Trim, Nw, G1, GraphicsUnit.Point)
    End Function

    ''' <summary>
    ''' Estimates a row height by summing over entries. Each entry has line breaks + 1 lines. A
    ''' blank a완료 string adds 16 per line. Otherwise the number in characters 21–23 of that string,
    ''' times 2, is added per line. For example, two lines with a blank string give 32, and two
    ''' lines with 12 in that field give 48.
    ''' </summary>
    Private Function getheight(ByVal a내용 As ArrayList, ByVal a완료 As ArrayList) As Integer
        Dim j As Integer, 라인 As Integer, IX As Integer
        For IX = 0 To a완료.Count - 1
            Dim A As String = a완료.Item(IX)
            라인 = util.F엔터갯수(a내용.Item(IX), "") + 1
            If A.Trim = "" Then
                j += 16 * 라인
            Else
                j += util.drVAL(util.SUBS(A, 21, 3), True) * 2 * 라인
            End If
        Next

        getheight = j
    End Function

    Private Sub cb반복주기_SelectedIndexChanged(
ByVal a As Object, ByVal b As System.EventArgs) Handles cb반복주기.SelectedIndexChanged

        ' The holiday carry-over choice only appears when a repeat period other than the first
        ' item is selected.
        cb휴일넘김.Visible = (cb반복주기.SelectedIndex > 0)
    End Sub

    Private Sub 연수원등록_Click(ByVal B보관 As [Object], ByVal e As System.EventArgs) Handles bt연수원.Click

        util.F독립폼관리(New 연수원, "", False, False)
    End Sub

    ''' <summary>
    ''' Picks up text that the staff record left in config.x직원기록창_일정관리연동, once the add button is
    ''' enabled. The handler stops the timer, opens tab 3 and runs 추가_Click before filling tb비고. It
    ''' clears the shared value so the text is taken only once, then restarts the timer.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal a As System.Object, ByVal b As System.EventArgs) Handles tm_500ms.Tick
        If config.x직원기록창_일정관리연동 <> "" AndAlso bt추가.Enabled Then
            tm_500ms.Stop()

            TabControl1.SelectedIndex = 3
            btn추가_Click(a, b)

            tb비고.Text = config.x직원기록창_일정관리연동

            config.x직원기록창_일정관리연동 = ""
            tm_500ms.Start()
        End If
    End Sub

End Class
