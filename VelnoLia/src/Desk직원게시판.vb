''' <summary>
''' Runs the staff message board window. fp읽기 loads current notices and posts from TBA부품공지, plus a
''' settings table, over OleDb. fp데이터조립 then splits the rows between the main grid and the lower
''' notice grid, colours unread entries, raises one tray balloon per refresh for ids not yet in
''' 회원정보, and rebuilds the team list from bracketed title prefixes. The add, edit, delete and detail
''' buttons act on whichever grid last had focus (x쪽지SECTION), then reload and reselect a row by
''' title. tm1000ms컨트롤 reloads once 60 seconds pass without a refresh or a mouse move over the
''' grids. Window bounds and column widths are packed into one fixed-width string: 화면조정 reads it at
''' load and FormClosing writes it back when it changed.
''' </summary>
Public Class Desk직원게시판
    ''' <summary>
    ''' Id of the post last acted on by the detail, edit or delete buttons; bt닫기_Click sets it back
    ''' to 0.
    ''' </summary>
    Public cid As Integer
    Public c제목 As String
    ''' <summary>
    ''' Passed unchanged to each Desk직원게시판작성 dialog opened for adding or editing.
    ''' </summary>
    Public a메뉴모음() As String

    Dim m_isShapeChanged As Boolean
    ''' <summary>
    ''' True when the lower notice grid (FP공지사항) last got focus, False for the main grid. The
    ''' detail, edit and delete buttons read it to pick the sheet, and each completed fp읽기 sets it
    ''' back to False.
    ''' </summary>
    Dim x쪽지SECTION As Boolean
    Dim interval As System.TimeSpan
    ''' <summary>
    ''' Time of the last reload or the last mouse move over a grid; tm1000ms컨트롤 measures the
    ''' 60-second automatic reload from it.
    ''' </summary>
    Dim lastRunDate As Date

    Dim imsi_Load_CFG As String = ""
    ''' <summary>
    ''' Holds the layout string as read at load, so FormClosing can skip the write when nothing
    ''' changed.
    ''' </summary>
    Dim CUR_CONFIG_FILE As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("Desk직원게시판.CUR_CONFIG_FILE")
    Dim CUR_COLUMN_WIDTH As String
    Dim x화면사이즈 As String
    Dim x화살표속 As String
    ''' <summary>
    ''' x화살표속 and x새로고침초 are read from the settings rows in fp읽기 and are only shown in the window
    ''' title.
    ''' </summary>
    Dim x새로고침초 As Integer
    ''' <summary>
    ''' Ids already recorded for a balloon alert. The list is kept across refreshes, so an id that
    ''' is already in it does not raise an alert again.
    ''' </summary>
    Dim 회원정보 As New ArrayList

    Private ds게시판 As fp유틸
    ''' <summary>
    ''' Each helper wraps one grid. ds공지사항 shares ds게시판's field table, which is why cell positions
    ''' in both grids are looked up through ds게시판.pos.
    ''' </summary>
    Private ds공지사항 As fp유틸

    Private da As System.Data.OleDb.OleDbDataAdapter
    Private dv As System.Data.DataView
    Private cb As System.Data.OleDb.OleDbCommandBuilder

    Dim xDR As System.Data.DataRow

    Dim xTextMode As Boolean

    ''' <summary>
    ''' x공지 holds the rows from the last posts query; both grids are filled from DefaultView filters
    ''' over it.
    ''' </summary>
    Dim x공지 As DataTable
    Dim x쪽지 As DataTable

    Dim imsi_font As Font

    ''' <summary>
    ''' Page number used in fp읽기's paging arithmetic; bt다시읽기 sets it to 1 and bt더보기 advances it.
    ''' </summary>
    Dim x읽을쪽 As Integer
    ''' <summary>
    ''' Rows per read, taken from tb읽는량 with 200 as the fallback.
    ''' </summary>
    Dim xROW_COUNT As Integer
    Dim x예비 As Integer

    Private Sub Desk직원게시판_FormClosed(ByVal a As Object, ByVal b As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    ''' <summary>
    ''' The layout string is height (4 characters), width (4), top (5) and left (5), then 3
    ''' characters per column: the same slots 화면조정 reads back. With 8 columns that is 4+4+5+5+24 =
    ''' 42 characters.
    ''' </summary>
    Private Sub Desk직원게시판_FormClosing(ByVal a As Object, ByVal b As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restoring the normal state first means the saved size and position are those of the
        ' restored window, not of a maximized or minimized one.
        Me.WindowState = FormWindowState.Normal
        Dim imsi_중간시점 As String

        imsi_중간시점 = ""
        imsi_중간시점 = imsi_중간시점 & drSTR(Me.Height, 4)
        imsi_중간시점 = imsi_중간시점 & drSTR(Me.Width, 4)
        imsi_중간시점 = imsi_중간시점 & drSTR(Me.Top, 5)
        imsi_중간시점 = imsi_중간시점 & drSTR(Me.Left, 5)
        For i As Integer = 0 To Me.fpS.Columns.Count - 1
            imsi_중간시점 = imsi_중간시점 & drSTR(Me.fpS.Columns(i).Width, 3)
        Next

        ' Writes only when the layout differs from the string read at load, so an unchanged window
        ' leaves the config file as it was.
        If CUR_COLUMN_WIDTH <> imsi_중간시점 Then
            cfg(CUR_CONFIG_FILE, imsi_중간시점)
        End If
    End Sub

    ''' <summary>
    ''' Setup order matters. fp정의 defines the grids' columns before 화면조정 applies saved widths to
    ''' them, and 화면조정 runs before the first fp읽기 fills them.
    ''' </summary>
    Private Sub Desk직원게시판_Load(ByVal a As Object, ByVal b As System.EventArgs) Handles MyBase.Load

        ' KeyPreview lets the form see keys before the focused control does, which the Space,
        ' Enter, F2 and Escape shortcuts rely on.
        Me.KeyPreview = True

        XNotifyIcon.Add(Me.NotifyIcon1)

        lstPart.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        lstPart.Rows.Default.Resizable = False
        lstPart.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        lstPart.DefaultStyle.CellType = util_Farpoint.TxtCell

        FpPart.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        ds게시판 = New fp유틸(fp)
        ds게시판.spFIELD = {{"구분", "", ""}, _
                         {"활기", "", ""}, _
                         {"시작", "", ""}, _
                         {"끝", "", ""}, _
                         {"제목", "Title의 최대폭(*0.9)", ""}}
        ds게시판.spEXTEND = New String(-1, -1) {}
        ds게시판.fp정의(False, True)

        fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        fpS.Rows.Default.Resizable = False

        ds공지사항 = New fp유틸(FP공지사항)
        ' The notice grid reuses the same field array, so both sheets get the same column layout
        ' and one pos lookup serves both.
        ds공지사항.spFIELD = ds게시판.spFIELD
        ds공지사항.spEXTEND = New String(-1, -1) {}
        ds공지사항.fp정의(False, True)
        FP공지사항.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        FP공지사항S.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        FP공지사항S.Rows.Default.Resizable = False
        ' The notice grid hides its column header and horizontal scroll bar; it sits directly
        ' under the main grid, and 화면조정 gives it the same column widths.
        FP공지사항S.ColumnHeader.Visible = False

        lstPart.RowHeaderVisible = False

        ' Clicking a column header sorts the main grid by that column.
        For i As Integer = 0 To fpS.ColumnCount - 1
            fpS.Columns(i).AllowAutoSort = True
        Next i

        화면조정()
        fp읽기("", "", True)

        ' The countdown timer is enabled only at this point, and lastRunDate is reset after the
        ' first load, so the first automatic reload comes 60 seconds after the form opens.
        tm1000ms컨트롤.Enabled = True
        lastRunDate = Now
    End Sub

    ''' <summary>
    ''' Reads the saved layout by fixed offsets: characters 1-4 are height, 5-8 width, 9-13 top and
    ''' 14-18 left, and column widths follow in 3-character slots from character 19. An empty saved
    ''' string falls back to imsi_Load_CFG as a whole, and an empty width part falls back to
    ''' imsi_Load_CFG's width part alone.
    ''' </summary>
    Private Sub 화면조정()

        CUR_COLUMN_WIDTH = cfgRead(CUR_CONFIG_FILE, imsi_Load_CFG, "")

        If CUR_COLUMN_WIDTH.Trim = "" Then CUR_COLUMN_WIDTH = imsi_Load_CFG
        ' The values go to F폼조정_독립 as top, left, width and height, matching the slots that
        ' FormClosing writes.
        F폼조정_독립(Me, CInt(drVAL(SUBS(CUR_COLUMN_WIDTH, 9, 5), True)), CInt(drVAL(SUBS(CUR_COLUMN_WIDTH, 14, 5), True)), CInt(drVAL(SUBS(CUR_COLUMN_WIDTH, 5, 4), True)), CInt(drVAL(SUBS(CUR_COLUMN_WIDTH, 1, 4), True)), False)
        x화면사이즈 = SUBS(CUR_COLUMN_WIDTH, 19, 10000000)
        If x화면사이즈.Trim.Length = 0 Then
            x화면사이즈 = SUBS(imsi_Load_CFG, 19, 10000000)
        End If

        For i As Integer = 0 To fpS.Columns.Count - 1
            Dim imsi_폭 As Integer

            ' Column i reads characters 3i+1 to 3i+3 of x화면사이즈. For i = 2 that is characters 7 to
            ' 9, which are characters 25 to 27 of the full string.
            imsi_폭 = CInt(drVAL(SUBS(x화면사이즈, (i * 3) + 1, 3), True))
            ' A slot that yields zero or less, such as a missing one, gives a 30-pixel column
            ' instead of a hidden one. The notice grid copies each width so the two grids line up.
            fpS.Columns(i).Width = IIf(imsi_폭 <= 0, 30, imsi_폭)
            FP공지사항S.Columns(i).Width = fpS.Columns(i).Width
        Next

        Dim xTMP As String = SUBS(x화면사이즈, (fpS.Columns.Count * 3) + 1, 10000000)
    End Sub


    ''' <summary>
    ''' Loads posts and settings, then hands over to fp데이터조립. On a database error, or when either
    ''' result is empty, it returns early: the grids, the team list and the refresh caption are left
    ''' as they were.
    ''' </summary>
    Private Sub fp읽기(Optional ByVal 찾을제목 As String = "", Optional ByVal 추가조건 As String = "", Optional ByVal 번들링 As Boolean = True)
        lastRunDate = Now

        Cursor = Cursors.WaitCursor
        ' A value that does not read as a positive number falls back to 200 rows.
        If drVAL(tb읽는량.Text, True) > 0 Then
            xROW_COUNT = CInt(drVAL(tb읽는량.Text, True))
        Else
            xROW_COUNT = 200
        End If

        ' Bounds of the requested page. With 200 rows per page, page 2 spans rows 201 to 400.
        Dim Xperc As Integer = (x읽을쪽 - 1) * xROW_COUNT + 1
        Dim Xperc_max As Integer = (x읽을쪽 * xROW_COUNT)
        Dim Query게시판 As String
        Dim 조건값 As New System.Collections.Generic.List(Of Integer)

        ' 추가조건 is a comma-separated list of post ids, and tokens that are not integers are
        ' dropped. For example, "12, 15,abc" yields 12 and 15 and the placeholders "?,?".
        If 추가조건.Length > 0 Then
            For Each xTok As String In 추가조건.Split(","c)
                Dim xVal As Integer
                If Integer.TryParse(xTok.Trim, xVal) Then 조건값.Add(xVal)
            Next

            ' When no token parses, the list is Null, so the IN clause matches nothing and only
            ' current notices come back.
            Dim 자리표시 As String = "Null"
            If 조건값.Count > 0 Then
                Dim xMarks(조건값.Count - 1) As String
                For i As Integer = 0 To 조건값.Count - 1
                    xMarks(i) = "?"
                Next
                자리표시 = String.Join(",", xMarks)
            End If

            ' With ids, the query has no TOP limit. It returns every notice whose 끝 is today or
            ' later plus the listed ids, sorted by 활기 and then 시작, newest first.
            Query게시판 = "SELECT * FROM TBA부품공지 WHERE (구분='공지' AND 끝>=Format(NOW, 'YYYYMMDD'))" & _
                "OR (id In (" & 자리표시 & ")) Order By 활기 DESC, 시작 DESC, 1 DESC"
        Else
            ' Without ids, only notices are read, capped at xROW_COUNT rows.
            Query게시판 = "SELECT TOP " & CStr(xROW_COUNT) & " * FROM TBA부품공지 WHERE 구분 IN ('공지') AND 끝>=Format(NOW, 'YYYYMMDD') Order By 활기 Desc, 시작 Desc, 1 DESC"
        End If

        Try
            Dim cnDatabase As New OleDb.OleDbConnection(HostConnStr)
            Dim da As OleDb.OleDbDataAdapter

            cnDatabase.Open()
            Dim tb As New DataTable

            Try
                x공지 = New DataTable
                da = New OleDb.OleDbDataAdapter(Query게시판, cnDatabase)
                ' OleDb parameters bind by position, so they are added in the same order and
                ' number as the ? marks; any mismatch breaks the query.
                For Each xVal As Integer In 조건값
                    da.SelectCommand.Parameters.Add("?", OleDb.OleDbType.Integer).Value = xVal
                Next
                da.Fill(x공지)
                tb = New DataTable

                ' The second query fills tb with setting rows, which are looked up below by 품명;
                ' x쪽지 is reset to an empty table.
                da = New OleDb.OleDbDataAdapter(Query부품, cnDatabase)
                da.Fill(tb)
                x쪽지 = New DataTable

            Catch ex As Exception
                ' Shows the error and returns. The inner Finally still closes the connection, and
                ' the outer Finally restores the cursor.
                MsgBox("DB 오류 : " & ex.Message)
                Return

            Finally
                cnDatabase.Close()
            End Try

            ' An empty settings table stops the load before the grids are touched, and so does an
            ' empty posts table below.
            If tb.Rows.Count = 0 Then
                Return
            Else
                Dim x화살표 As System.Data.DataView = tb.DefaultView

                ' Both settings are found by re-filtering the same view on 품명; when a row is
                ' absent, the previous value stays.
                x화살표.RowFilter = "품명='부품속도개선화살표'"
                If x화살표.Count > 0 Then x화살표속 = x화살표(0)("비고")
                x화살표.RowFilter = "품명='새로고침버튼'"
                If x화살표.Count > 0 Then x새로고침초 = x화살표(0)("수량")

                x화살표 = Nothing

                If x공지.Rows.Count = 0 Then
                    Return
                End If

            End If
        Catch ex As Exception
            If x공지 IsNot Nothing Then fpS.RowCount = x공지.Rows.Count

            MsgBox(ex.Message)
            Return
        Finally
            Cursor = Cursors.Arrow
        End Try

        fp데이터조립(찾을제목)
        ' The refresh button caption shows the server time of this load.
        bt다시읽기.Text = Format(x서버시계, "yyyy-MM-dd hh:mm:ss")
        x쪽지SECTION = False
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills the grids from x공지 using two row filters, the second the negation of the first. Rows
    ''' that are not notices, or whose 시작 is today or earlier, go to fpS; notices whose 시작 is after
    ''' today go to FP공지사항S. It then restores the selection, sets the title and tray icon from the
    ''' unread count, and rebuilds the team list.
    ''' </summary>
    Private Sub fp데이터조립(Optional ByVal 찾을제목 As String = "")
        Dim c As New System.Collections.ArrayList
        Dim 구분번호 As Integer

        Dim ix, xCount As Integer
        Dim is새로운글 As Boolean = False
        Dim is내글존재 As Boolean = False
        Dim i표시줄 As Integer = 0


        x공지.DefaultView.RowFilter = "구분<>'공지' Or 시작<='" & Format(Now, "yyyyMMdd") & "'"

        ' Drops every old row first, so each load starts from freshly created rows.
        fpS.RowCount = 0
        fpS.RowCount = x공지.DefaultView.Count

        For ix = 0 To x공지.DefaultView.Count - 1
            Dim xDV As DataRowView = x공지.DefaultView(ix)
            구분번호 = xDV("id")
            ' Titles with the [직게] or [공지] prefix are shown in light grey whatever their 활기.
            If drLEFT(xDV("제목"), 4) = "[직게]" Or drLEFT(xDV("제목"), 4) = "[공지]" Then
                fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).ForeColor = Color.LightGray
            ElseIf NullToNum(xDV("활기")) = 0 Then
                If drLEFT(xDV("제목"), 3) = "[승]" Then
                    fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).ForeColor = Color.Green
                    fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).Font = imsi_font
                ElseIf drLEFT(xDV("제목"), 5) <> "[직게]" AndAlso drLEFT(xDV("제목"), 4) <> "[공지]" Then
                    fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).ForeColor = Color.Blue
                    fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).Font = imsi_font
                    xCount += 1
                    ' An id not yet in 회원정보 is recorded. Only the first such id in one pass raises
                    ' a balloon, and a title containing [에러] never does.
                    If 회원정보.IndexOf(구분번호) = -1 Then
                        회원정보.Add(구분번호)

                        If Not is새로운글 Then
                            If drLEFT(xDV("제목"), 5) <> "[직게]" AndAlso drLEFT(xDV("제목"), 3) <> "[승]" AndAlso drLEFT(xDV("제목"), 4) <> "[공지]" Then
                                If drAT("[에러]", xDV("제목"), False) = 0 Then
                                    Notify풍선알림(n메인폼.NotifyIcon1, "쪽지배달", "새로운 쪽지가 도착했습니다!!", xDV("제목"), 5000, True, ToolTipIcon.Info)
                                    is새로운글 = True
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' For entries with a non-zero 활기, titles starting with [직게]~ that do not contain
                ' "[직게]~를 완료" get imsi_font. They raise a balloon once, when their 구분번호 equals
                ' xID.
                If drLEFT(xDV("제목"), 5) = "[직게]~" And drAT("[직게]~를 완료", xDV("제목"), False) = 0 Then
                    fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).Font = imsi_font
                    fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).Font = imsi_font
                    If 회원정보.IndexOf(구분번호) = -1 Then
                        회원정보.Add(구분번호)

                        If Not is새로운글 Then
                            If xDV("구분번호") = xID Then
                                Notify풍선알림(n메인폼.NotifyIcon1, "쪽지배달", "관심공유이슈에 대한 새로운 쪽지가 도착했습니다!!", xDV("제목"), 5000, True, ToolTipIcon.Info)
                                is새로운글 = True
                            End If
                        End If
                    End If
                End If
            End If
            fpS.Cells(i표시줄, ds게시판.pos("구분번호", True, True)).Text = xDV("id")
            fpS.Cells(i표시줄, ds게시판.pos("구분", True, True)).Text = xDV("구분")
            fpS.Cells(i표시줄, ds게시판.pos("시작", True, True)).Text = xDV("활기")
            fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).Text = xDV("제목")
            ' A formatted 종료일시 that begins with "?" is coloured orange.
            fpS.Cells(i표시줄, ds게시판.pos("끝조회시간", True, True)).Text = TRA(xDV("종료일시"), "YYYY-MM-DD HH:mm:ss", "", -1, -1)
            If drLEFT(fpS.Cells(i표시줄, ds게시판.pos("끝조회시간", True, True)).Text, 1) = "?" Then
                fpS.Cells(i표시줄, ds게시판.pos("끝조회시간", True, True)).ForeColor = Color.Orange
            End If
            i표시줄 += 1
        Next
        i표시줄 = 0

        ' This filter is the negation of the first, so notices that have not started yet appear
        ' here rather than in the main grid.
        x공지.DefaultView.RowFilter = "구분='공지' and 시작>'" & Format(Now, "yyyyMMdd") & "'"
        FP공지사항S.RowCount = 0
        FP공지사항S.RowCount = x공지.DefaultView.Count

        For ix = 0 To x공지.DefaultView.Count - 1
            Dim xDV As DataRowView = x공지.DefaultView(ix)
            FP공지사항S.Cells(i표시줄, ds게시판.pos("제목", True, True)).Text = xDV("제목")
            FP공지사항S.Cells(i표시줄, ds게시판.pos("끝", True, True)).Text = xDV("끝")
            FP공지사항S.Cells(i표시줄, ds게시판.pos("구분", True, True)).Text = xDV("시작")
            FP공지사항S.Cells(i표시줄, ds게시판.pos("시작", True, True)).Text = xDV("활기")
            FP공지사항S.Cells(i표시줄, ds게시판.pos("끝조회시간", True, True)).Text = TRA(xDV("종료일시"), "YYYY-MM-DD HH:mm:ss", "", -1, -1)
            ' Unread notices get a brown 구분번호 cell in imsi_font.
            If NullToNum(xDV("활기")) = 0 Then
                FP공지사항S.Cells(i표시줄, ds게시판.pos("구분번호", True, True)).ForeColor = Color.Brown
                FP공지사항S.Cells(i표시줄, ds게시판.pos("구분번호", True, True)).Font = imsi_font
            End If
            i표시줄 += 1
        Next

        ' The title shows the unread count followed by the two setting values, and the tray
        ' tooltip copies it.
        Text = xCount & "건 " & x새로고침초 & "/" & x화살표속 & " " & x새로고침초
        NotifyIcon1.Text = Me.Text

        ' The icon is orange while any unread post exists, otherwise the icon from the designer
        ' resources; the form icon always follows the tray icon.
        If xCount > 0 Then
            NotifyIcon1.Icon = My.Resources.DrERP_JigGe_orange
            Me.Icon = NotifyIcon1.Icon
        Else
            Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(Desk직원게시판))
            NotifyIcon1.Icon = CType(resources.GetObject("tsmi툴꼬리표.Icon"), System.Drawing.Icon)
            Me.Icon = NotifyIcon1.Icon
        End If


        Dim iRow As Integer
        If fpS.RowCount > 0 Then
            ' With no title given, the first row is selected. Otherwise the first row whose title
            ' matches exactly is selected and scrolled to the middle, with row 0 as the fallback
            ' when none matches.
            If 찾을제목 = "" Then
                fpS.SetActiveCell(0, 0)
                fpS.AddSelection(0, 0, 1, 1)
            Else
                iRow = 0
                For ix = 0 To fpS.RowCount - 1
                    If fpS.Cells(ix, ds게시판.pos("제목", True, True)).Text = 찾을제목 Then
                        iRow = ix
                        Exit For
                    End If
                Next
                fpS.SetActiveCell(iRow, 0)
                fpS.AddSelection(iRow, 0, 1, 1)
                fp.ShowRow(0, iRow, FarPoint.Win.Spread.VerticalPosition.Center)
            End If
        End If

        Dim imsi_NAME, imsi_TEAM As String
        Dim xSec As Integer

        '/********** lstPart 채우기깉이 **********/
        For ix = 0 To fpS.RowCount - 1
            imsi_NAME = fpS.Cells(ix, ds게시판.pos("제목", True, True)).Text

            ' A team is the text between a leading "[" and the first "]". For "[AB]memo" the "]"
            ' is at position 4, and SUBS(name, 2, 2) gives "AB". xSec >= 3 requires at least one
            ' character inside the brackets, so "[]x" is skipped.
            xSec = drAT("]", imsi_NAME, False)
            If drLEFT(imsi_NAME, 1) = "[" AndAlso xSec >= 3 Then
                imsi_TEAM = SUBS(imsi_NAME, 2, xSec - 2)

                If c.IndexOf(imsi_TEAM) = -1 Then
                    c.Add(imsi_TEAM)
                End If
            End If
        Next

        ' Row 0 is always "전체" in red. Teams follow in the order they first appear, without
        ' duplicates, and the selection returns to row 0.
        lstPart.RowCount = 0
        lstPart.RowCount = c.Count + 1
        lstPart.Cells(0, 1).Text = "전체"
        lstPart.Cells(0, 1).ForeColor = Color.Red

        For ix = 0 To c.Count - 1
            lstPart.Cells(ix + 1, 1).Text = c(ix)
        Next

        lstPart.SetActiveCell(0, 0)
        lstPart.AddSelection(0, 0, 1, 1)

    End Sub

    ''' <summary>
    ''' An alternative assembly that classifies rows by the 구분 column instead of 제목. It writes fpS
    ''' in three passes over x공지.Rows: unread and open [직게]~ entries first, then unread [직게]/[공지]
    ''' rows, then the rest with a non-zero 구분번호. The lower grid is filled from x쪽지, and selection,
    ''' icon and team list are handled as in fp데이터조립.
    ''' </summary>
    Private Sub fp데이터조립X(Optional ByVal 찾을제목 As String = "")
        Dim c As New System.Collections.ArrayList
        Dim 구분번호 As Integer

        Dim ix, xCount As Integer
        Dim is새로운글 As Boolean = False
        Dim is내글 As Boolean = False
        Dim iRow, i표시줄 As Integer

        fpS.RowCount = 0
        fpS.RowCount = x공지.Rows.Count


        For ix = 0 To x공지.Rows.Count - 1
            Dim xDR As DataRow = x공지.Rows(ix)
            구분번호 = xDR("id")

            ' is내글 marks rows kept in the first pass. Only those rows are written, so i표시줄
            ' advances separately from ix.
            is내글 = False


            If NullToNum(xDR("활기")) = 0 AndAlso drLEFT(xDR("구분"), 3) = "[승]" Then
                fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).ForeColor = Color.Green
                fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).Font = imsi_font
                is내글 = True
            ElseIf NullToNum(xDR("활기")) = 0 AndAlso drLEFT(xDR("구분"), 5) <> "[직게]" AndAlso drLEFT(xDR("구분"), 4) <> "[공지]" Then
                fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).ForeColor = Color.Blue
                fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).Font = imsi_font
                is내글 = True
                xCount += 1

                If 회원정보.IndexOf(구분번호) = -1 Then
                    회원정보.Add(구분번호)

                    If Not is새로운글 Then
                        If drLEFT(xDR("구분"), 5) <> "[직게]" AndAlso drLEFT(xDR("구분"), 3) <> "[승]" AndAlso drLEFT(xDR("구분"), 4) <> "[공지]" Then
                            If drAT("[에러]", xDR("구분"), False) = 0 Then
                                Notify풍선알림(n메인폼.NotifyIcon1, "쪽지배달", "새로운 쪽지가 도착했습니다!!", xDR("구분"), 5000, True, ToolTipIcon.Info)
                                is새로운글 = True
                            End If
                        End If

                    End If
                End If

            ElseIf drLEFT(xDR("구분"), 6) = "[직게]~" And drAT("[직게]~를 완료", xDR("구분"), False) = 0 Then
                fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).Font = imsi_font
                fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).Font = imsi_font
                is내글 = True

                If 회원정보.IndexOf(구분번호) = -1 Then
                    회원정보.Add(구분번호)

                    If Not is새로운글 Then
                        If xDR("구분번호") = xID Then
                            Notify풍선알림(n메인폼.NotifyIcon1, "쪽지배달", "관심공유이슈에 대한 새로운 쪽지가 도착했습니다!!", xDR("구분"), 5000, True, ToolTipIcon.Info)
                            is새로운글 = True
                        End If

                    End If
                End If

            End If
            If is내글 Then
                fpS.Cells(i표시줄, ds게시판.pos("구분번호", True, True)).Text = xDR("id")
                fpS.Cells(i표시줄, ds게시판.pos("구분", True, True)).Text = xDR("구분")
                fpS.Cells(i표시줄, ds게시판.pos("시작", True, True)).Text = xDR("활기")
                fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).Text = xDR("제목")
                fpS.Cells(i표시줄, ds게시판.pos("끝조회시간", True, True)).Text = TRA(xDR("종료일시"), "YYYY-MM-DD HH:mm:ss", "", -1, -1)
                If drLEFT(fpS.Cells(i표시줄, ds게시판.pos("끝조회시간", True, True)).Text, 1) = "?" Then
                    fpS.Cells(i표시줄, ds게시판.pos("끝조회시간", True, True)).ForeColor = Color.Orange
                End If
                i표시줄 += 1
            End If

        Next

        For ix = 0 To x공지.Rows.Count - 1
            Dim xDR As DataRow = x공지.Rows(ix)
            ' The second pass appends unread [직게] and [공지] rows, with a light grey 구분번호 cell.
            If NullToNum(xDR("활기")) = 0 AndAlso (drLEFT(xDR("구분"), 5) = "[직게]" Or drLEFT(xDR("구분"), 4) = "[공지]") Then
                fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).Text = xDR("제목")
                fpS.Cells(i표시줄, ds게시판.pos("끝", True, True)).Text = xDR("끝")
                fpS.Cells(i표시줄, ds게시판.pos("시작", True, True)).Text = xDR("구분")
                fpS.Cells(i표시줄, ds게시판.pos("구분", True, True)).Text = xDR("활기")
                fpS.Cells(i표시줄, ds게시판.pos("끝조회시간", True, True)).Text = TRA(xDR("종료일시"), "YYYY-MM-DD HH:mm:ss", "", -1, -1)
                fpS.Cells(i표시줄, ds게시판.pos("구분번호", True, True)).ForeColor = Color.LightGray
                i표시줄 += 1
            End If
        Next

        For ix = 0 To x공지.Rows.Count - 1
            Dim xDR As DataRow = x공지.Rows(ix)
            구분번호 = xDR("id")
            ' The third pass skips rows whose 구분번호 is zero, and open [직게]~ rows matching the first
            ' pass's rule.
            If NullToNum(xDR("구분번호")) = 0 Then Continue For
            If drLEFT(xDR("구분"), 6) = "[직게]~" And drAT("[직게]~를 완료", xDR("구분"), False) = 0 Then Continue For
            fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).Text = xDR("제목")
            fpS.Cells(i표시줄, ds게시판.pos("끝", True, True)).Text = xDR("끝")
            fpS.Cells(i표시줄, ds게시판.pos("시작", True, True)).Text = xDR("구분")
            fpS.Cells(i표시줄, ds게시판.pos("구분", True, True)).Text = xDR("활기")
            fpS.Cells(i표시줄, ds게시판.pos("끝조회시간", True, True)).Text = TRA(xDR("종료일시"), "YYYY-MM-DD HH:mm:ss", "", -1, -1)
            If drLEFT(fpS.Cells(i표시줄, ds게시판.pos("끝조회시간", True, True)).Text, 1) = "?" Then
                fpS.Cells(i표시줄, ds게시판.pos("끝조회시간", True, True)).ForeColor = Color.Orange
            End If
            If drLEFT(fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).Text, 3) = "[승]" Then
                fpS.Cells(i표시줄, ds게시판.pos("제목", True, True)).ForeColor = Color.Green
            End If
            i표시줄 += 1
        Next

        If xCount = 0 Then
            Text = xCount & "건 " & x새로고침초 & "/" & x화살표속 & " " & x새로고침초
        Else
            Text = xCount & "건 " & x새로고침초 & "/" & x화살표속 & " " & x새로고침초
        End If

        ' The lower grid takes x쪽지 rows with 활기 zero first, then the remaining rows.
        i표시줄 = 0
        FP공지사항S.RowCount = 0
        FP공지사항S.RowCount = x쪽지.Rows.Count

        For ix = 0 To x쪽지.Rows.Count - 1
            Dim xDR As DataRow = x쪽지.Rows(ix)
            FP공지사항S.Cells(i표시줄, ds게시판.pos("제목", True, True)).Text = xDR("제목")
            FP공지사항S.Cells(i표시줄, ds게시판.pos("끝", True, True)).Text = xDR("끝")
            FP공지사항S.Cells(i표시줄, ds게시판.pos("구분", True, True)).Text = xDR("시작")
            FP공지사항S.Cells(i표시줄, ds게시판.pos("시작", True, True)).Text = xDR("활기")
            FP공지사항S.Cells(i표시줄, ds게시판.pos("끝조회시간", True, True)).Text = TRA(xDR("종료일시"), "YYYY-MM-DD HH:mm:ss", "", -1, -1)
            If NullToNum(xDR("활기")) = 0 Then
                FP공지사항S.Cells(i표시줄, ds게시판.pos("구분번호", True, True)).ForeColor = Color.Brown
                FP공지사항S.Cells(i표시줄, ds게시판.pos("구분번호", True, True)).Font = imsi_font
                i표시줄 += 1
            End If
        Next

        For ix = 0 To x쪽지.Rows.Count - 1
            Dim xDR As DataRow = x쪽지.Rows(ix)
            If NullToNum(xDR("활기")) = 0 Then Continue For
            FP공지사항S.Cells(i표시줄, ds게시판.pos("제목", True, True)).Text = xDR("제목")
            FP공지사항S.Cells(i표시줄, ds게시판.pos("끝", True, True)).Text = xDR("끝")
            FP공지사항S.Cells(i표시줄, ds게시판.pos("구분", True, True)).Text = xDR("시작")
            FP공지사항S.Cells(i표시줄, ds게시판.pos("시작", True, True)).Text = xDR("활기")
            FP공지사항S.Cells(i표시줄, ds게시판.pos("끝조회시간", True, True)).Text = TRA(xDR("종료일시"), "YYYY-MM-DD HH:mm:ss", "", -1, -1)
            i표시줄 += 1
        Next

        NotifyIcon1.Text = Me.Text

        If xCount > 0 Then
            NotifyIcon1.Icon = My.Resources.DrERP_JigGe_orange
            Me.Icon = NotifyIcon1.Icon
        Else
            Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(Desk직원게시판))
            NotifyIcon1.Icon = CType(resources.GetObject("tsmi툴꼬리표.Icon"), System.Drawing.Icon)
            Me.Icon = NotifyIcon1.Icon
        End If


        If fpS.RowCount > 0 Then
            If 찾을제목 = "" Then
                fpS.SetActiveCell(0, 0)
                fpS.AddSelection(0, 0, 1, 1)
            Else
                iRow = 0
                For ix = 0 To fpS.RowCount - 1
                    If fpS.Cells(ix, ds게시판.pos("제목", True, True)).Text = 찾을제목 Then
                        iRow = ix
                        Exit For
                    End If
                Next
                fpS.SetActiveCell(iRow, 0)
                fpS.AddSelection(iRow, 0, 1, 1)
                fp.ShowRow(0, iRow, FarPoint.Win.Spread.VerticalPosition.Center)
            End If
        End If

        Dim imsi_NAME, imsi_TEAM As String
        Dim xSec As Integer

        '/********** lstPart 채우기깉이 **********/
        For ix = 0 To fpS.RowCount - 1
            imsi_NAME = fpS.Cells(ix, ds게시판.pos("제목", True, True)).Text

            xSec = drAT("]", imsi_NAME, False)
            If drLEFT(imsi_NAME, 1) = "[" AndAlso xSec >= 3 Then
                imsi_TEAM = SUBS(imsi_NAME, 2, xSec - 2)

                If c.IndexOf(imsi_TEAM) = -1 Then
                    c.Add(imsi_TEAM)
                End If
            End If
        Next

        lstPart.RowCount = 0
        lstPart.RowCount = c.Count + 1
        lstPart.Cells(0, 1).Text = "전체"
        lstPart.Cells(0, 1).ForeColor = Color.Red

        For ix = 0 To c.Count - 1
            lstPart.Cells(ix + 1, 1).Text = c(ix)
        Next

        lstPart.SetActiveCell(0, 0)
        lstPart.AddSelection(0, 0, 1, 1)

    End Sub


    ''' <summary>
    ''' Opens the help viewer for the selected row of the grid that last had focus. The active row
    ''' must also be selected in column 0; otherwise a prompt is shown and nothing opens.
    ''' </summary>
    Private Sub bt세부내용보기_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt세부내용보기.Click
        Dim xQNA As QNAhelp
        Dim iRow As Integer
        Dim xWS As FarPoint.Win.Spread.SheetView
        If x쪽지SECTION Then
            xWS = FP공지사항S
        Else
            xWS = fpS
        End If
        iRow = xWS.ActiveRowIndex
        If Not xWS.IsSelected(iRow, 0) Then
            SIGN("상세항목을 선택 하시오" & vbTab, 2, "정보", True, False, True)
            Exit Sub
        End If

        ' The id comes from the 구분번호 cell and is kept in cid. The viewer is shown modeless, so the
        ' board stays usable behind it.
        cid = CInt(drVAL(xWS.Cells(iRow, ds게시판.pos("구분번호", True, True)).Text, True))
        Dim imsi_OLD_TITLE As String = xWS.Cells(iRow, ds게시판.pos("제목", True, True)).Text

        xQNA = New QNAhelp
        xQNA.url = url_Help_staff(cid)
        xQNA.제목 = imsi_OLD_TITLE
        xQNA.is직원용 = True
        xQNA.Show()
    End Sub

    Private Sub bt검색_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt검색.Click
        ' The search text is passed as 추가조건, so it is read as comma-separated post ids such as
        ' "12,15"; words that are not numbers are ignored.
        fp읽기("", tb검색.Text.Trim, True)

    End Sub


    Private Sub bt닫기_Click(ByVal a As Object, ByVal b As System.EventArgs)
        ' Clears cid and c제목 and closes with Cancel, so a caller reading them finds no selection.
        cid = 0
        c제목 = ""

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the editor modally. On OK the board reloads and selects the row whose title matches
    ''' the one entered. The dialog is disposed explicitly because a form shown with ShowDialog is
    ''' not disposed when it closes.
    ''' </summary>
    Private Sub bt추가_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt추가.Click
        Dim f직게입력 As New Desk직원게시판작성

        f직게입력.pTABLE = "TBA부품공지"
        f직게입력.Text = "직원게시판 쪽지작성"
        f직게입력.is직원게시판 = True
        f직게입력.a메뉴모음 = a메뉴모음
        f직게입력.bt공지발송.Visible = False

        If f직게입력.ShowDialog() = DialogResult.OK Then
            fp읽기(f직게입력.tb제목.Text, "", True)
        End If

        f직게입력.Dispose()
    End Sub


    ''' <summary>
    ''' Uses the same selection rule as the detail button. The editor receives the id through pID,
    ''' and the board reloads on OK.
    ''' </summary>
    Private Sub bt수정_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt수정.Click
        Dim f직게입력 As Desk직원게시판작성
        Dim iRow As Integer
        Dim xWS As FarPoint.Win.Spread.SheetView
        If x쪽지SECTION Then
            xWS = FP공지사항S
        Else
            xWS = fpS
        End If
        iRow = xWS.ActiveRowIndex
        If Not xWS.IsSelected(iRow, 0) Then
            SIGN("수정할항목을 선택 하시오" & vbTab, 2, "정보", True, False, True)
            Exit Sub
        End If
        cid = CInt(drVAL(xWS.Cells(iRow, ds게시판.pos("구분번호", True, True)).Text, True))
        f직게입력 = New Desk직원게시판작성
        f직게입력.pTABLE = "TBA부품공지"
        f직게입력.pID = cid
        f직게입력.Text = "직게수정: " & cid & ""
        f직게입력.is직원게시판 = True
        f직게입력.a메뉴모음 = a메뉴모음
        f직게입력.bt공지발송.Visible = False

        If f직게입력.ShowDialog() = DialogResult.OK Then
            fp읽기(f직게입력.tb제목.Text, "", True)
        End If

        f직게입력.Dispose()

    End Sub

    Private Sub bt삭제_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt삭제.Click
        Dim imsi_MAIN_TEXT As String
        Dim DT_BASE As DataTable
        Dim cn As OleDb.OleDbConnection
        Dim iRow As Integer
        Dim Q As String
        Dim xWS As FarPoint.Win.Spread.SheetView
        If x쪽지SECTION Then
            xWS = FP공지사항S
        Else
            xWS = fpS
        End If
        iRow = xWS.ActiveRowIndex
        If Not xWS.IsSelected(iRow, 0) Then
            SIGN("삭제할 항목을 선택 하시오" & vbTab, 2, "정보", True, False, True)
            Exit Sub
        End If

        If MsgBox("한순간 선택함으로써 영원히 삭제된 문서를" & vbCrLf & "복구 할수 없습니다. 그래도 삭제하시겠습니까?", MsgBoxStyle.YesNo, xWS.Cells(iRow, ds게시판.pos("제목", True, True)).Text) = MsgBoxResult.No Then Return

        cid = CInt(drVAL(xWS.Cells(iRow, ds게시판.pos("구분번호", True, True)).Text, True))


        ' The title of the row below is captured before deleting, so the reload selects the
        ' neighbouring row. When the last row is deleted this stays empty and row 0 is selected.
        imsi_MAIN_TEXT = ""
        If iRow + 1 < xWS.RowCount Then
            imsi_MAIN_TEXT = xWS.Cells(iRow + 1, ds게시판.pos("제목", True, True)).Text
        End If


        cn = New OleDb.OleDbConnection(HostConnStr)

        Q = "Select * From TBA부품공지 Where ID=" & cid

        da = New OleDb.OleDbDataAdapter(Q, cn)
        ' The command builder derives the DELETE statement from this single-table SELECT; that
        ' needs the table's key column in the result, which SELECT * includes.
        cb = New OleDb.OleDbCommandBuilder(da)


        DT_BASE = New DataTable


        Try
            da.Fill(DT_BASE)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' If the id is no longer in the table, nothing happens. Otherwise the row is deleted
        ' through the adapter and the board reloads.
        If DT_BASE.Rows.Count > 0 Then
            DT_BASE.Rows(0).Delete()
            da.Update(DT_BASE)

            fp읽기(imsi_MAIN_TEXT, "", True)
        End If


    End Sub

    ''' <summary>
    ''' Uploads one chosen file via k_FTP to a fixed remote folder. A failure shows the file name
    ''' with the error, and the wait cursor is reset on both paths.
    ''' </summary>
    Private Sub bt파일업로드_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt파일업로드.Click

        Dim openFD As New System.Windows.Forms.OpenFileDialog

        openFD.InitialDirectory = XDIR
        ' The filter offers the htm, txt and xls patterns first and any file second.
        openFD.Filter = "업로드 파일 (*.htm*.txt*.xls*)|*.htm*;*.txt*;*.xls*|업로드 파일|*.*"
        Dim ci As System.Net.WebClient = New System.Net.WebClient

        If openFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim xFTP As New k_FTP

            xFTP.ChangeDirectory("www/202/dr")

            Try
                xFTP.UploadFile(openFD.FileName)
            Catch ex As Exception
                Cursor = System.Windows.Forms.Cursors.Arrow
                MsgBox(openFD.FileName & " 문제생김" & ex.Message)
                Exit Sub
            End Try

            Cursor = System.Windows.Forms.Cursors.Arrow
            MsgBox("완료")
        End If

    End Sub


    Private Sub bt메모장_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt메모장.Click
        System.Diagnostics.Process.Start("notepad")
    End Sub

    ''' <summary>
    ''' Entering any cell of the team list re-filters the main grid through Part바뀜.
    ''' </summary>
    Private Sub FpPart_EnterCell(ByVal a As Object, ByVal b As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpPart.EnterCell
        Part바뀜()
    End Sub

    ''' <summary>
    ''' Row 0 ("전체") reloads the whole board through fp읽기. Any other row is queried through QryHome
    ''' and written straight into fpS, with rows whose 활기 is zero marked red.
    ''' </summary>
    Private Sub Part바뀜()
        Dim xPart As String
        Dim xTB As DataTable
        Dim iRow As Integer = lstPart.ActiveRowIndex

        If lstPart.RowCount = 0 Then Exit Sub
        If iRow = 0 Then
            fp읽기("", "", True)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        xPart = "" & lstPart.Cells(iRow, 1).Text & ""
        Dim xQuery As String

        ' The query text is built by joining the length of the team name with the name itself.
        xQuery = "" & CStr(xPart.Length) & "" & xPart & ""
        xTB = New DataTable

        Try
            xTB = QryHome(xQuery, True)
        Catch ex As Exception
            fpS.RowCount = xTB.Rows.Count
            MsgBox(ex.Message)
            Return
        Finally
            Cursor = Cursors.Arrow
        End Try

        fpS.RowCount = 0
        fpS.RowCount = xTB.Rows.Count

        For iRow = 0 To xTB.Rows.Count - 1
            Dim xDR As DataRow = xTB.Rows(iRow)
            fpS.Cells(iRow, ds게시판.pos("구분번호", True, True)).Text = xDR("id")
            fpS.Cells(iRow, ds게시판.pos("구분", True, True)).Text = xDR("구분")
            fpS.Cells(iRow, ds게시판.pos("시작", True, True)).Text = xDR("활기")
            fpS.Cells(iRow, ds게시판.pos("제목", True, True)).Text = xDR("제목")
            fpS.Cells(iRow, ds게시판.pos("끝조회시간", True, True)).Text = TRA(xDR("종료일시"), "YYYY-MM-DD HH:mm:ss", "", -1, -1)
            If NullToNum(xDR("활기")) = 0 Then
                fpS.Cells(iRow, ds게시판.pos("제목", True, True)).ForeColor = Color.Red
            End If
        Next

        ' The title and selection change only when the team has posts.
        If fpS.RowCount > 0 Then
            Text = "" & xTB.Rows.Count & "" & x화살표속 & "" & x새로고침초
            fpS.SetActiveCell(0, 0)
            fpS.AddSelection(0, 0, 1, 1)
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Pressing Enter in the search box runs the id search.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            bt검색_Click(sender, e)
        End If
    End Sub

    Private Sub Desk직원게시판_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' "Keys.Space And Not xTextMode" is a bitwise And. When xTextMode is False, Not gives
            ' True (-1) and the value stays Space; when it is True, Not gives 0, which matches no
            ' real key. So Space and Enter act only while the search box lacks focus, and F2
            ' always moves focus there.
            Case Keys.Space And Not xTextMode
                e.Handled = True
                tb검색.Focus()
            Case Keys.Enter And Not xTextMode
                e.Handled = True
                bt검색_Click(sender, e)
            Case Keys.F2
                tb검색.Focus()
        End Select
    End Sub

    Private Sub Desk직원게시판_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub tb검색_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.GotFocus
        ' xTextMode tracks search box focus for the key shortcuts.
        xTextMode = True
    End Sub

    Private Sub tb검색_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.LostFocus
        xTextMode = False
    End Sub

    Private Sub fp_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellDoubleClick
        ' Double-clicking a main-grid cell opens the detail view of the active row.
        bt세부내용보기_Click(sender, e)
    End Sub

    Private Sub fp_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.Enter
        ' Focus entering each grid records which grid the action buttons should use.
        x쪽지SECTION = False
    End Sub

    Private Sub FP공지사항_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FP공지사항.Enter
        x쪽지SECTION = True
    End Sub

    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        ' In the main grid, Escape closes the form, and Space outside text mode jumps to the
        ' search box; Enter is matched with no action.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Space And Not xTextMode
                tb검색.Focus()
            Case Keys.Enter
        End Select
    End Sub

    Private Sub bt다시읽기_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt다시읽기.Click
        ' Returns to page 1 and reloads all current notices.
        x공지 = New DataTable
        x읽을쪽 = 1
        fp읽기("", "", True)
    End Sub

    Private Sub bt직원용메뉴_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt직원용메뉴.Click
        ' Both buttons open separate forms through F독립폼관리.
        F독립폼관리(New DeskTop, "", False, False)
    End Sub

    Private Sub btQnA_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles btQnA.Click
        F독립폼관리(New Desk서비스메신저, "", False, False)
    End Sub


    Private Sub Timer_1min_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_1min.Tick

    End Sub

    Private Sub 예비처리()

    End Sub

    Private Sub Timer_1min_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Stopping and starting a Windows Forms timer restarts its interval, so the next tick
        ' comes a full minute after this call.
        Timer_1min.Stop()
        Timer_1min.Start()
    End Sub

    Private Sub NotifyIcon1_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.BalloonTipClicked

    End Sub

    Private Sub NotifyIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        ' Brings the window back from the tray: shows it, restores it, puts it back in the taskbar
        ' and activates it.
        Show()
        Me.WindowState = FormWindowState.Normal

        Me.ShowInTaskbar = True

        Activate()
        Me.Focus()

    End Sub

    Private Sub bt더보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt더보기.Click
        ' Advances x읽을쪽 by one and reloads.
        x읽을쪽 = x읽을쪽 + 1
        fp읽기("", "", True)
    End Sub

    Private Sub Timer_50ms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_50ms.Tick
        ' While x절전모드 is True the timer stays enabled; otherwise it disables itself on its first
        ' tick.
        If x절전모드 = True Then Return
        Timer_50ms.Enabled = False
    End Sub

    Private Sub bt직게올리는법_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt직게올리는법.Click

        Dim xQNA = New QNAhelp
        ' Opens the help viewer on a fixed page id.
        xQNA.url = url_Help_staff(5961)
        xQNA.Show()

    End Sub


    Private Sub tm1000ms컨트롤_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm1000ms컨트롤.Tick
        If x절전모드 = True Then Return

        ' When x서비스타이머_한번쉬기 is set, one tick is skipped and the flag is cleared.
        If x서비스타이머_한번쉬기 Then
            x서비스타이머_한번쉬기 = False
            Return
        End If

        interval = Now.Subtract(lastRunDate)
        ' After 60 seconds without a reload or a mouse move over the grids, the timer is stopped,
        ' the board reloads, and the timer restarts, so no tick is handled during the load.
        If interval.TotalSeconds >= 60 Then
            lastRunDate = Now
            tm1000ms컨트롤.Stop()
            fp읽기("", "", False)
            tm1000ms컨트롤.Start()
            lastRunDate = Now
        End If

        ' Seconds left for the caption: 42.6 seconds elapsed gives CInt(17.4) = 17. After a
        ' reload, the stale interval of 60 or more gives zero or less, and negative values leave
        ' the caption unchanged.
        Dim xtmp As Integer = CInt(60 - interval.TotalSeconds)
        If xtmp >= 0 Then
            ck자동갱신.Text = ToTIME(xtmp, False)
        End If
    End Sub

    Private Sub fp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fp.MouseMove, FP공지사항.MouseMove, FpPart.MouseMove
        ' Moving the mouse over any of the three grids postpones the automatic reload by a full
        ' minute.
        lastRunDate = Now
    End Sub

End Class
