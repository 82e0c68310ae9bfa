Imports System.Data.OleDb

''' <summary>
''' Shows a grid of members against games and splits the checked members into teams. On load it sets
''' the date range and loads the member list into parallel lists. F읽기 then queries scores year by
''' year, builds one column per distinct game, fills in the scores, puts each member's average of up
''' to ten games in the last column and sorts the rows by it. Checking rows or clicking the header
''' runs F개조체크, which recalculates the total and which team counts are allowed. Choosing a team
''' count re-sorts the rows by the editable average and runs F개조 on the checked rows in that order.
''' </summary>
Public Class Deskbowling

	Public Sub New()
		MyBase.New()

		'이 호출은 Windows Form 디자이너에 필요합니다.
		InitializeComponent()

		'InitializeComponent()를 호출한 다음 초기화 코드를 추가하십시오.

	End Sub

    ''' <summary>
    ''' Stays False until Deskbowling_Load finishes, so the radio handler ignores CheckedChanged
    ''' events raised while the screen is first being built.
    ''' </summary>
    Dim b초기화 As Boolean
    Private Sub Deskbowling_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub Deskbowling_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' First year queried by F읽기's yearly loop, and the year the default date range starts in.
        svSTARTYEAR = 2008

        If cfgFCOLOR = 0 Then '5.파란색계열
            Me.fpS.ActiveSkin = util_Farpoint.BlackSkin
            With Me
                .BackColor = System.Drawing.SystemColors.Control
            End With
        Else '6.노란색계열
            Me.fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = cfg가변창바탕색
        End If
        ' The range runs from 1 January of svSTARTYEAR to x가상시계.
        dt1.Value = CTOD(svSTARTYEAR & "-01-01")


        dt2.Value = x가상시계

        ' F사원정보 must run first, because F읽기 sizes the grid from arr사원명 and matches score rows
        ' through arr사원개조.
        Call F사원정보()
        Call F읽기()
        b초기화 = True

    End Sub
    ''' <summary>
    ''' Parallel lists: index i holds one member's name, key and average in all three, and row i of
    ''' a freshly built grid is the same member until the grid is sorted.
    ''' </summary>
    Dim arr사원명, arr사원개조 As ArrayList
    Dim arr사원속도 As ArrayList

    ''' <summary>
    ''' Rebuilds the three lists from one query, one entry per returned row; the average slot starts
    ''' at 0 and F읽기 adds into it.
    ''' </summary>
    Sub F사원정보()
        arr사원명 = New ArrayList
        arr사원개조 = New ArrayList
        arr사원속도 = New ArrayList
        Dim da As OleDbDataAdapter
        Dim cn As New OleDbConnection(ConnStr)
        Dim dt As DataTable
        Dim i As Integer
        Dim strSQL As String = ""
        da = New OleDbDataAdapter(strSQL, cn)
        dt = New DataTable
        da.Fill(dt)
        For i = 0 To dt.Rows.Count - 1
            With dt.Rows(i)
                arr사원명.Add(NullToStr(.Item("")))
                arr사원개조.Add(.Item(""))
                arr사원속도.Add(0)
            End With
        Next
    End Sub
    Private Sub bt읽기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt읽기.Click
        F읽기()
    End Sub
    ''' <summary>
    ''' Recreated on every read, since spFIELD is resized to the current number of game columns.
    ''' </summary>
    Dim fp유틸 As fp유틸
    Sub F읽기()
        Me.Cursor = Cursors.WaitCursor
        Dim arr속도 As ArrayList
        Dim da As OleDbDataAdapter
        Dim ckType As FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim cn As New OleDbConnection(ConnStr)
        da = New OleDbDataAdapter("", cn)
        Dim str속도 As String
        Dim dt As New DataTable
        da.Fill(dt)
        ' If the lookup returns no row, the read stops with a message and leaves the grid as it
        ' was, restoring the cursor first.
        If dt.Rows.Count = 0 Then
            MsgBox("", MsgBoxStyle.Critical, "")
            Me.Cursor = Cursors.Arrow
            Return
        End If
        Dim i, j, n As Integer
        Dim numType As FarPoint.Win.Spread.CellType.NumberCellType
        Dim n속도, n사원 As Integer
        Dim nVal As Decimal
        ' The first value of the first row becomes n기준, which goes into every yearly query.
        Dim n기준 As Integer = CInt(dt.Rows(0)(0))
        dt = New DataTable
        Dim n개수 As Decimal
        Dim sortInfo() As FarPoint.Win.Spread.SortInfo
        Dim strSQL As String
        Dim txtType As FarPoint.Win.Spread.CellType.TextCellType
        ' Runs one query per year from svSTARTYEAR to the current year of x가상시계; Fill appends into
        ' the same DataTable, so dt ends up with all years' rows together.
        For i = svSTARTYEAR To x가상시계.Year
            strSQL = "" & cYY(i) & "" & n기준 & "" & DTOC(dt1.Value, False, 0) & "" & DTOC(dt2.Value, False, 0) & ""
            da = New OleDbDataAdapter(strSQL, cn)
            da.Fill(dt)
        Next
        ' Builds the distinct game keys from two columns, in order of first appearance; the key at
        ' position k becomes grid column k + 2.
        arr속도 = New ArrayList
        For i = 0 To dt.Rows.Count - 1
            With dt.Rows(i)
                str속도 = .Item("") & "" & PSTR(CDec(.Item("")))
                If arr속도.IndexOf(str속도) = -1 Then
                    arr속도.Add(.Item("") & "" & PSTR(CDec(.Item(""))))
                End If
            End With
        Next
        fp유틸 = New fp유틸(fp)
        ' Field layout: row 0 is the checkbox column, row 1 the name, rows 2 to count+1 the games
        ' and the last row the average; for example, 5 distinct games give 8 columns, 0 through 7.
        ReDim fp유틸.spFIELD(arr속도.Count + 2, 3)
        fp유틸.spFIELD(0, 0) = ""
        fp유틸.spFIELD(0, 2) = ""
        fp유틸.spFIELD(0, 3) = ""
        fp유틸.spFIELD(1, 0) = ""
        fp유틸.spFIELD(1, 2) = ""
        fp유틸.spFIELD(1, 3) = ""
        fp유틸.spFIELD(arr속도.Count + 2, 0) = ""
        fp유틸.spFIELD(arr속도.Count + 2, 2) = ""
        fp유틸.spFIELD(arr속도.Count + 2, 3) = ""
        For i = 1 To arr속도.Count
            fp유틸.spFIELD(i + 1, 0) = STRT(CStr(arr속도(i - 1)), "", "")
            fp유틸.spFIELD(i + 1, 2) = ""
            fp유틸.spFIELD(i + 1, 3) = ""
        Next
        ReDim fp유틸.spEXTEND(-1, -1)
        ' Clearing to zero before sizing drops the previous read's cells, so rows come back in
        ' member order and row i matches list index i again.
        fpS.ColumnCount = 0
        fpS.RowCount = 0
        fpS.RowCount = arr사원명.Count
        fp유틸.fp정의(False, True)
        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        fpS.DefaultStyle.Locked = True
        fpS.RowHeaderVisible = False
        fpS.FrozenColumnCount = 2
        fpS.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ckType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        ckType.ThreeState = False
        ckType.TextTrue = ""
        ckType.TextFalse = ""
        txtType = New FarPoint.Win.Spread.CellType.TextCellType
        txtType.WordWrap = False
        numType = New FarPoint.Win.Spread.CellType.NumberCellType
        numType.DecimalPlaces = 0
        fpS.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.DefaultStyle.CellType = txtType
        fpS.ColumnHeader.DefaultStyle.CellType = txtType
        fpS.ColumnHeader.Columns(1).BackColor = Color.Blue
        fpS.ColumnHeader.Columns(1).ForeColor = Color.White
        fpS.ColumnHeader.Columns(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.ColumnHeader.Columns(fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        ' Only column 0, the selection checkbox, and the last column, the average, are unlocked;
        ' the average can be typed over and is re-read as a number when a team count is chosen.
        fpS.Columns(0).CellType = ckType
        fpS.Columns(0).Locked = False
        fpS.Columns(1).BackColor = Color.LightSkyBlue
        fpS.Columns(2, fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Columns(2, fpS.ColumnCount - 1).CellType = numType
        fpS.ColumnHeader.Columns(fpS.ColumnCount - 1).BackColor = Color.Blue
        fpS.ColumnHeader.Columns(fpS.ColumnCount - 1).ForeColor = Color.White
        fpS.Columns(fpS.ColumnCount - 1).BackColor = Color.LightSkyBlue
        fpS.Columns(fpS.ColumnCount - 1).Locked = False
        fpS.Columns(0, fpS.ColumnCount - 1).AllowAutoSort = True
        fpS.Columns(0).Width = 46
        fpS.Columns(1).Width = 46
        For i = 2 To fpS.ColumnCount - 1
            fpS.Columns(i).Width = 41
        Next
        For i = 0 To arr사원명.Count - 1
            fpS.Cells(i, 1).Text = CStr(arr사원명(i))
            fpS.Cells(i, 0).Value = True
        Next
        ' Places each score at the member's row and the game's column; a row whose member or game
        ' key is not found is skipped.
        For i = 0 To dt.Rows.Count - 1
            With dt.Rows(i)
                n사원 = arr사원개조.IndexOf(.Item(""))
                n속도 = arr속도.IndexOf(.Item("") & "" & PSTR(CDec(.Item(""))))
                If n사원 > -1 And n속도 > -1 Then
                    fpS.Cells(n사원, n속도 + 2).Value = drVAL(CStr(.Item("")), True)
                End If
            End With
        Next
        ' For each member, filters the rows to that member, sums at most ten of them in the view's
        ' sort order and rounds the mean; for example, 12 games whose first ten total 1,500 give
        ' 150. A member with no rows is left at 0.
        For i = 0 To arr사원개조.Count - 1
            dt.DefaultView.RowFilter = "" & arr사원개조(i)
            dt.DefaultView.Sort = ""
            n = 0
            arr사원속도(i) = 0
            For j = 0 To dt.DefaultView.Count - 1
                n += 1
                arr사원속도(i) += drVAL(CStr(dt.DefaultView(j)("")), True)
                If n >= 10 Then Exit For
            Next
            If n > 0 Then
                arr사원속도(i) = ROUND(CDec(arr사원속도(i) / n), 0)
            End If
        Next
        ' Walks the game columns right to left and colors the first ten nonzero scores pink; an
        ' eleventh nonzero score ends the scan. Rows are still in member order here, so arr사원속도(i)
        ' lines up with row i.
        For i = 0 To fpS.RowCount - 1
            n개수 = 0
            For j = fpS.ColumnCount - 2 To 2 Step -1
                nVal = CDec(fpS.Cells(i, j).Value)
                If nVal > 0 Then
                    n개수 += 1
                    If n개수 > 10 Then Exit For
                    fpS.Cells(i, j).BackColor = Color.LightPink
                End If
            Next
            If n개수 > 0 Then
                fpS.Cells(i, fpS.ColumnCount - 1).Value = arr사원속도(i)
            Else
                fpS.Cells(i, fpS.ColumnCount - 1).Value = 100
            End If
        Next
        ReDim sortInfo(1)
        fpS.ColumnHeader.Columns(fpS.ColumnCount - 2).BackColor = Color.Green
        fpS.ColumnHeader.Columns(fpS.ColumnCount - 2).ForeColor = Color.White
        fpS.Columns(fpS.ColumnCount - 2).BackColor = Color.LightGreen
        fp.ShowColumn(0, fpS.ColumnCount - 1, CType(1, FarPoint.Win.Spread.HorizontalPosition))
        ' SortInfo's second argument False sorts descending, so the highest average comes first
        ' and ties are broken by the rightmost game column, which is colored green.
        sortInfo(0) = New FarPoint.Win.Spread.SortInfo(fpS.ColumnCount - 1, False, System.Collections.Comparer.Default)
        sortInfo(1) = New FarPoint.Win.Spread.SortInfo(fpS.ColumnCount - 2, False, System.Collections.Comparer.Default)
        fpS.SortRows(0, fpS.RowCount, sortInfo)
        F버튼경고(bt읽기, False)
        F개조체크()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shared by all three radio buttons. Converts the average column's text back to numbers so
    ''' typed edits sort numerically, re-sorts rows by average descending, then groups for whichever
    ''' button is checked; if none is checked, as after F개조체크 clears them, only the sort happens.
    ''' </summary>
    Private Sub rd2개조_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd2개조.CheckedChanged, rd3개조.CheckedChanged, rd4개조.CheckedChanged
        If Not b초기화 Then Exit Sub
        Dim i As Integer
        Dim sortInfo() As FarPoint.Win.Spread.SortInfo
        For i = 0 To fpS.RowCount - 1
            fpS.Cells(i, fpS.ColumnCount - 1).Value = drVAL(fpS.Cells(i, fpS.ColumnCount - 1).Text, True)
        Next
        ReDim sortInfo(1)
        sortInfo(0) = New FarPoint.Win.Spread.SortInfo(fpS.ColumnCount - 1, False, System.Collections.Comparer.Default)
        fpS.SortRows(0, fpS.RowCount, sortInfo)
        If rd2개조.Checked Then
            F개조(2)
        ElseIf rd3개조.Checked Then
            F개조(3)
        ElseIf rd4개조.Checked Then
            F개조(4)
        End If
    End Sub

    ''' <summary>
    ''' Takes the checked rows in grid order as name and average pairs, strongest first because the
    ''' caller sorted them, and splits them into n개조 teams. The first team's size is drINT of
    ''' count/teams, middle teams get ROUND of it, and the last gets the remainder, so the sizes
    ''' always add up to the count. A first pass gives each team the strongest and then the weakest
    ''' remaining member; the loop then deals out the rest from the top in turn.
    ''' </summary>
    Sub F개조(ByVal n개조 As Integer)
        Dim i, k As Integer
        Dim arr편성 As ArrayList
        Dim str조() As String
        Dim n조원() As Integer
        Dim n조인원(n개조 - 1) As Integer
        ReDim str조(n개조 - 1)
        ReDim n조원(n개조 - 1)
        Dim n조속도(n개조 - 1) As Integer
        arr편성 = New ArrayList
        Dim f, g, h, j, l As Integer
        For g = 0 To fpS.RowCount - 1
            If fpS.Cells(g, 0).Value = True Then
                arr편성.Add(New Object() {fpS.Cells(g, 1).Text, drVAL(fpS.Cells(g, fpS.ColumnCount - 1).Text, True)})
                k += drVAL(fpS.Cells(g, fpS.ColumnCount - 1).Text, True)
            End If
        Next
        l = k / n개조
        ' For example, with 10 members and 3 teams the middle team gets ROUND(3.33) = 3, and the
        ' last takes whatever the first two leave.
        For f = 0 To n개조 - 2
            If f = 0 Then
                n조인원(f) = drINT(CDec(arr편성.Count / n개조))
            Else
                n조인원(f) = ROUND(CDec(arr편성.Count / n개조), 0)
            End If
            i += n조인원(f)
        Next
        n조인원(n개조 - 1) = arr편성.Count - i
        For f = 0 To n조인원.Length - 1
            str조(f) = ""
            n조속도(f) = 0
            n조원(f) = 0
        Next
        ' j points at the strongest unassigned member and h at the weakest; both passes stop as
        ' soon as they cross.
        j = 0
        h = arr편성.Count - 1
        ' Example: averages 190, 180, 170, 160, 150 and 140 into 2 teams of 3. Team 0 gets 190 and
        ' 140 and team 1 gets 180 and 150; the loop then adds 170 to team 0 and 160 to team 1, for
        ' totals of 500 and 490.
        For f = 0 To n조인원.Length - 1
            If n조원(f) < n조인원(f) Then
                str조(f) += arr편성(j)(0) & ""
                n조원(f) += 1
                n조속도(f) += arr편성(j)(1)
                j += 1
            End If
            If j > h Then Exit For
            If n조원(f) < n조인원(f) Then
                str조(f) += arr편성(h)(0) & ""
                n조원(f) += 1
                n조속도(f) += drVAL(CStr(arr편성(h)(1)), True)
                h -= 1
            End If
            If j > h Then Exit For
        Next
        ' Ends only when j passes h; since the team sizes sum to the member count, some team still
        ' has room while members remain.
        Do
            For f = 0 To n조인원.Length - 1
                If n조원(f) < n조인원(f) Then
                    str조(f) += arr편성(j)(0) & ""
                    n조원(f) += 1
                    n조속도(f) += drVAL(CStr(arr편성(j)(1)), True)
                    j += 1
                End If
                If j > h Then Exit Do
            Next
        Loop
        ' Each label shows a team's members and total; teams after the first also show how far
        ' team 0's total is above theirs, 10 in the example above.
        lb1.Text = "" & str조(0) & "" & n조속도(0)
        lb2.Text = "" & str조(1) & "" & n조속도(1) & "" & (n조속도(0) - n조속도(1))
        lb3.Text = ""
        lb4.Text = ""
        If rd3개조.Checked Then
            lb3.Text = "" & str조(2) & "" & n조속도(2) & "" & (n조속도(0) - n조속도(2))
        ElseIf rd4개조.Checked Then
            lb3.Text = "" & str조(2) & "" & n조속도(2) & "" & (n조속도(0) - n조속도(2))
            lb4.Text = "" & str조(3) & "" & n조속도(3) & "" & (n조속도(0) - n조속도(3))
        End If
    End Sub
    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '버튼 경보설정
        F버튼경고(bt읽기, True)
    End Sub
    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        ' A click on column 0's header sets every checkbox to the opposite of row 0's current
        ' state, then recalculates.
        If fpS.RowCount > 0 And e.ColumnHeader And e.Column = 0 Then
            Dim i As Integer
            Dim bCheck As Boolean = Not fpS.Cells(0, 0).Value
            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, 0).Value = bCheck
            Next
            F개조체크()
        End If
    End Sub
    ''' <summary>
    ''' Fires when a checkbox cell is clicked, keeping the total and the team options in step with
    ''' the selection.
    ''' </summary>
    Private Sub fp_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ButtonClicked
        F개조체크()
    End Sub
    ''' <summary>
    ''' Adds the averages of the checked rows into bt편성합계 and counts them, clears the team labels
    ''' and radios, and enables only the team counts the selection can fill: 2 members allow 2
    ''' teams, 3 allow 2 or 3, and 4 or more allow all; fewer than 2 leave none enabled.
    ''' </summary>
    Sub F개조체크()
        Dim nCnt As Integer
        bt편성합계.Text = 0
        Dim i As Integer
        For i = 0 To fpS.RowCount - 1
            If fpS.Cells(i, 0).Value = True Then
                bt편성합계.Text += drVAL(fpS.Cells(i, fpS.ColumnCount - 1).Text, True)
                nCnt += 1
            End If
        Next
        lb1.Text = ""
        lb2.Text = ""
        lb3.Text = ""
        lb4.Text = ""
        ' Unchecking raises CheckedChanged, which after load only re-sorts, because no button is
        ' left checked.
        rd2개조.Checked = False
        rd3개조.Checked = False
        rd4개조.Checked = False
        rd2개조.Enabled = False
        rd3개조.Enabled = False
        rd4개조.Enabled = False
        Select Case nCnt
            Case 2
                rd2개조.Enabled = True
            Case 3
                rd2개조.Enabled = True
                rd3개조.Enabled = True
            Case Is >= 4
                rd2개조.Enabled = True
                rd3개조.Enabled = True
                rd4개조.Enabled = True
        End Select
    End Sub
End Class
