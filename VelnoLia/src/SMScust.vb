Imports VelnoLia.config
Imports VelnoLia.fp유틸

''' <summary>
''' Shows SMS send history in the sheet: each load queries the monthly archive tables and then the
''' current table, appends all rows into one DataTable, and copies them into fpS. The constructor
''' that takes a table must be used, because the load, the title and the filters all read its first
''' row.
''' </summary>
Public Class SMScust
    ''' <summary>
    ''' Holds the SMS번호 of the passed table's first row; F자료불러오기 appends "%" to it and uses it as
    ''' the LIKE prefix, so only rows whose SMS번호 starts with it are listed.
    ''' </summary>
    Dim _cfg환경파일 As String = ""
    Dim xcheck As Boolean = False

    Public pSMS테이블 As DataTable
    ' Farpoint 유틸
    Private iFP As fp유틸
    ''' <summary>
    ''' Saved layout text read in Frm_Load: characters 1-4 height, 5-8 width, 9-13 top, 14-18 left,
    ''' then three characters per column width from 19. FormClosing compares against it so an
    ''' unchanged layout is not rewritten.
    ''' </summary>
    Private xCONFIG As String = ""
    Private xCFG_FILE As String
    Private xCFG_SECTION As String = "SMS808xCFG-COLUMN"
    ''' <summary>
    ''' The column-width tail of xCONFIG, from character 19 on, read three characters per column by
    ''' F컬럼폭조정.
    ''' </summary>
    Private xCFG_ITEM600 As String
    Private xCFG_ITEM300 As String = "SMS808xCFG"

    ''' <summary>
    ''' Print window; a new one is created on every print click.
    ''' </summary>
    Dim xFrm As frmPRINT

    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.
    End Sub

    ''' <summary>
    ''' Rows(0) throws if the table is empty, so callers must pass at least one row.
    ''' </summary>
    Public Sub New(ByVal pSMS테이블 As DataTable)

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        Me.pSMS테이블 = pSMS테이블
        Me._cfg환경파일 = util.NullToStr(pSMS테이블.Rows(0).Item("SMS번호"))
    End Sub
    ''' <summary>
    ''' Builds the layout text in the same order and field widths (4, 4, 5, 5, then 3 per column)
    ''' that Frm_Load and F컬럼폭조정 read back. The window is set to Normal first so a maximized window
    ''' saves its restored bounds.
    ''' </summary>
    Private Sub Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.WindowState = FormWindowState.Normal
        Dim xCFG_ITEM As String = ""
        Dim I As Integer

        xCFG_ITEM += util.drSTR(Me.Height, 4)

        xCFG_ITEM += util.drSTR(Me.Width, 4)

        xCFG_ITEM += util.drSTR(Me.Top, 5)

        xCFG_ITEM += util.drSTR(Me.Left, 5)

        For I = 0 To fpS.Columns.Count - 1
            xCFG_ITEM += util.drSTR(fpS.Columns(I).Width, 3)
        Next


        ' Writes only when the text differs from what was read at load, so closing without moving
        ' or resizing anything writes nothing.
        If xCONFIG <> xCFG_ITEM Then
            util.cfg(xCFG_ITEM300, xCFG_ITEM)
        End If
    End Sub

    ''' <summary>
    ''' Limits both pickers to dates from 2007-01-01 up to the server clock and sets both to today,
    ''' so the first load covers today only. Setting Value raises ValueChanged and turns the load
    ''' button red; the load at the end turns it back.
    ''' </summary>
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '////////////////////////////////////////////////////////////////////
        dt1.MinDate = util.CTOD("2007-01-01")
        dt2.MinDate = util.CTOD("2007-01-01")
        dt1.MaxDate = config.x서버시계
        dt2.MaxDate = config.x서버시계

        dt1.Value = config.x서버시계
        dt2.Value = config.x서버시계

        iFP = New fp유틸(fp)
        With iFP
            .spFIELD = New String(,) { _
                {"Column1", "", ""}, _
                {"Column2", "", ""}, _
                {"Column3", "", ""}, _
                {"Column4", "", ""}, _
                {"Column5", "", ""}, _
                {"Column6", "", ""}, _
                {"Column7", "", ""}, _
                {"Column8", "", ""}, _
                {"Column9", "", ""}, _
                {"Column10", "", ""}, _
                {"Column11", "", ""}, _
                {"Column12", "", ""}, _
                {"Column13", "", ""}, _
                {"Column14", "", ""}, _
                {"Column15", "", ""}, _
                {"Column16", "", ""}, _
                {"Column17", "", ""}}
            .spEXTEND = New String(-1, -1) {}
            .fp정의(False, True)


            '//////////////////////////////////////////////////////////////////
            Dim 선택col As New FarPoint.Win.Spread.CellType.CheckBoxCellType

            선택col.ThreeState = False
            선택col.TextTrue = "SMS"
            선택col.TextFalse = ""
            ' Check box column showing "SMS" when ticked; it is unlocked here because
            ' DefaultStyle.Locked together with Protect = True below makes every other cell
            ' read-only.
            fpS.Columns(.pos("선택", True, True)).CellType = 선택col

            fpS.Columns(.pos("선택", True, True)).Locked = False

            If True Then fpS.Columns(.pos("SMS번호", True, True)).Visible = False
            ' Columns(first, last) addresses a range, so every column from SMS번호 through 결과 is
            ' hidden, not just the two named ones.
            If True Then fpS.Columns(.pos("SMS번호", True, True), .pos("결과", True, True)).Visible = False

            If True Then
                Dim I As Integer
                ' Starts at 1, so column 0 is never auto-sorted.
                For I = 1 To fpS.Columns.Count - 1
                    fpS.Columns(I).AllowAutoSort = True
                Next
            End If


            fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded '세로
            fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded '가로
            fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

            '//////////////////////////////////////////////////////////////////
            fpS.Rows.Default.Resizable = False
            '//////////////////////////////////////////////////////////////////

            If config.cfgFCOLOR = 0 Then
                fpS.ActiveSkin = util_Farpoint.BlackSkin
                Me.BackColor = System.Drawing.SystemColors.Control
            Else
                fpS.ActiveSkin = util_Farpoint.YellowSkin
                Me.BackColor = config.cfg가변창바탕색
                Dim c가변창바탕색 As System.Drawing.Color = Me.BackColor
                util.F버튼색상처리(c가변창바탕색, bt불러오기, bt전체, bt인쇄, bt종료)
            End If


            '//////////////////////////////////////////////////////////////////
            fpS.Protect = True
            '//////////////////////////////////////////////////////////////////
            fpS.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
            '//////////////////////////////////////////////////////////////////
            fpS.DefaultStyle.Locked = True
            ' With Single policy and Row unit, a click selects one whole row at a time.
            fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

            ''////////////////////////////////////////////////////////////////////

            xCONFIG = util.cfgRead(xCFG_ITEM300, xCFG_SECTION, "")
            ' Passes the substrings at 9 (5 chars), 14 (5), 5 (4) and 1 (4) to F폼조정_독립; if the
            ' saved fields move, the widths in Frm_FormClosing must move with them.
            MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(xCONFIG, 9, 5), True)), CInt(util.drVAL(util.SUBS(xCONFIG, 14, 5), True)), CInt(util.drVAL(util.SUBS(xCONFIG, 5, 4), True)), CInt(util.drVAL(util.SUBS(xCONFIG, 1, 4), True)), False)

            xCFG_ITEM600 = util.SUBS(xCONFIG, 19, 10000000)
            F컬럼폭조정()
        End With

        '//////////////////////////////////////////////////////////////////
        With pSMS테이블.Rows(0)
            ' The title shows 마지막건 minus 시작건 as the sent count; for example 시작건 120 and 마지막건 150
            ' give "시작 120 / 전송 30".
            Dim 시작건 As Integer = Convert.ToInt32(util.NullToNum(.Item("시작건")))
            Dim 마지막건 As Integer = Convert.ToInt32(util.NullToNum(.Item("마지막건")))
            Dim 전송건 As Integer = 마지막건 - 시작건
            Me.Text = "SMS 전송이력 [" & util.NullToStr(.Item("보낸사람전화")) & "] " & util.NullToStr(.Item("전송타입")) & " " & util.NullToStr(.Item("전송일자")) & " " & util.NullToStr(.Item("전송시간")) & " 시작 " & 시작건 & " / 전송 " & 전송건

        End With

        F자료불러오기(True)
        xcheck = True


    End Sub


    Private Sub F컬럼폭조정()

        Dim I As Integer
        For I = 0 To fpS.Columns.Count - 1
            Dim aa As Integer = CInt(util.drVAL(util.SUBS(xCFG_ITEM600, I * 3 + 1, 3), True))
            fpS.Columns(I).Width = IIf(aa = 0, 50, aa)
        Next
    End Sub

    Private Sub bt불러오기2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt불러오기.Click
        F자료불러오기(True)
    End Sub


    ''' <summary>
    ''' Gets the real table names from the schema, queries every monthly archive table that exists
    ''' from dt1's month through dt2's month, then queries the current table. All results append
    ''' into one DataTable, which is then copied into fpS cell by cell.
    ''' </summary>
    Private Sub F자료불러오기(ByVal pDATE필터 As Boolean)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim arrTABLE As New ArrayList

        Dim dapt As OleDb.OleDbDataAdapter
        Dim x필터3 As String
        Dim x필터1 As String
        Dim x필터2 As String
        Dim x월 As String
        Dim ds As DataTable
        Dim D1 As Date
        Dim D2 As Date
        Dim I, J As Integer
        Dim xTABLEs As DataTable

        Dim connect As New OleDb.OleDbConnection(config.SMSConnStr)
        connect.Open()
        Dim SQL As String
        Dim x조건 As String
        Dim x필드 As String

        Try
            ' The fourth restriction limits the schema rows to TABLE_TYPE "TABLE"; ItemArray(2) is
            ' the TABLE_NAME column of that rowset.
            xTABLEs = connect.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            For I = 0 To xTABLEs.Rows.Count - 1
                arrTABLE.Add(xTABLEs.Rows(I).ItemArray(2).Trim) '///=========> TABLE_NAME
            Next
            D2 = config.x서버시계
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "오류입니다.")
            ' If the table list cannot be read, the message is shown and nothing is queried or
            ' shown.
            connect.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End Try

        x필터1 = util.NullToStr(pSMS테이블.Rows(0).Item("SMS번호"))
        If pDATE필터 Then x필터1 = util.DTOC4(dt1.Value, False)
        If util.NullToStr(pSMS테이블.Rows(0).Item("전송취소까지날짜")) > x필터1 Then x필터1 = util.NullToStr(pSMS테이블.Rows(0).Item("전송취소까지날짜"))

        x필터2 = util.DTOC4(dt1.Value, False)
        x필터3 = util.DTOC4(dt2.Value, False)

        D1 = dt1.Value

        ' OLE DB binds "?" by position, so x조건값 must stay in this order: prefix pattern, start
        ' date text, end date text. BETWEEN includes both ends.
        x조건 = " where SMS번호 like ? and 전송일자 between ? and ?"
        Dim x조건값() As String = {Me._cfg환경파일 & "%", x필터2, x필터3}
        ' Adds a filter that drops rows whose 결과 is an empty string.
        If ck유효건만보기.Checked Then x조건 += " and 결과<>''"

        x필드 = "선택, SMS번호, 정보내역, 보낸사람전화, 받는사람전화, 메시지, 결과, ErrorCode"
        ds = New DataTable
        ' Compares the first seven characters of each date's DTOC4 text, so the loop steps by
        ' month. For example, dt1 Jan 31 and dt2 Mar 5 visit January, February (AddMonths clamps
        ' the day to Feb 28 or 29) and March.
        While util.drLEFT(util.DTOC4(D1, False), 7) <= util.drLEFT(util.DTOC4(dt2.Value, False), 7)
            ' Builds, for example, TB_SMS_EXPORT_202402; months with no such table in arrTABLE are
            ' skipped without a query.
            x월 = "TB_SMS_EXPORT_" & D1.Year & util.STRZERO(D1.Month, 2)
            If arrTABLE.IndexOf(x월) > -1 Then
                ' The constant 행 column marks where each row came from: 0 for archive rows, 1 for
                ' current rows.
                SQL = "select " & x필드 & ", 0 as 행 from " & x월 & " " & x조건
                dapt = New OleDb.OleDbDataAdapter(SQL, connect)
                For Each x값 As String In x조건값
                    dapt.SelectCommand.Parameters.AddWithValue("?", x값)
                Next
                Try
                    ' Fill appends to the same DataTable, and the first successful fill creates
                    ' its columns. A failing month shows a message and the loop goes on to the
                    ' next month.
                    dapt.Fill(ds)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "오류입니다.")
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                End Try
            End If
            D1 = D1.AddMonths(1)
        End While


        ' The current table is always queried last, so its rows follow all archive rows.
        SQL = "select " & x필드 & ", 1 as 행 from TB_SMS_EXPORT" & x조건
        dapt = New OleDb.OleDbDataAdapter(SQL, connect)
        For Each x값 As String In x조건값
            dapt.SelectCommand.Parameters.AddWithValue("?", x값)
        Next
        Try
            dapt.Fill(ds)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "오류입니다.")
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End Try


        connect.Close()

        ' Setting the count to 0 first drops the old rows, so red text from a previous load does
        ' not carry over to new rows.
        fpS.RowCount = 0
        fpS.RowCount = ds.Rows.Count
        For J = 0 To ds.Rows.Count - 1
            With ds.Rows(J)
                fpS.Cells(J, iFP.pos("선택", True, True)).Text = util.NullToStr(.Item("선택"))
                fpS.Cells(J, iFP.pos("SMS번호", True, True)).Text = util.NullToStr(.Item("SMS번호"))
                fpS.Cells(J, iFP.pos("정보내역", True, True)).Text = util.NullToStr(.Item("정보내역"))
                fpS.Cells(J, iFP.pos("보낸사람전화", True, True)).Text = util.NullToStr(.Item("보낸사람전화"))
                fpS.Cells(J, iFP.pos("받는사람전화", True, True)).Text = util.NullToStr(.Item("받는사람전화"))
                fpS.Cells(J, iFP.pos("메시지", True, True)).Text = util.NullToStr(.Item("메시지"))
                Dim xerror As String = util.NullToStr(.Item("결과"))
                ' Only these two exact texts are mapped; any other value, including an empty one,
                ' shows "실패".
                If xerror = "0 : 성공" Then
                    fpS.Cells(J, iFP.pos("결과", True, True)).Text = "성공"
                ElseIf xerror = "100 : 일반 오류" Then
                    fpS.Cells(J, iFP.pos("결과", True, True)).Text = "일반오류"
                Else
                    fpS.Cells(J, iFP.pos("결과", True, True)).Text = "실패"
                End If
                ' A non-empty ErrorCode is converted to an integer and MainUt.SMS오류메시지 supplies the
                ' text; an empty one (a pending message) leaves the cell blank.
                If util.NullToStr(.Item("ErrorCode")) <> "" Then fpS.Cells(J, iFP.pos("에러메세지", True, True)).Text = MainUt.SMS오류메시지(CInt(util.NullToStr(.Item("ErrorCode"))))

                ' Every row that did not succeed, including "일반오류" rows, is drawn in red.
                If fpS.Cells(J, iFP.pos("결과", True, True)).Text <> "성공" Then
                    fpS.Rows(J).ForeColor = System.Drawing.Color.Red
                End If
            End With
        Next

        ' Reverts the red marking set by the date pickers once the list matches them.
        bt불러오기.BackColor = Color.Transparent
        bt불러오기.ForeColor = Color.Black


        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub dt1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        ' Red means the range has changed but the list has not been reloaded.
        bt불러오기.BackColor = Color.Red
        bt불러오기.ForeColor = Color.White
    End Sub

    Private Sub dt2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt2.ValueChanged
        bt불러오기.BackColor = Color.Red
        bt불러오기.ForeColor = Color.White
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Puts a copy of fpS into the print window in place of that window's own sheet, hides columns
    ''' on the copy and shows the window modally. The window is also added to config.al독립폼.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        xFrm = New frmPRINT
        config.al독립폼.Add(New Object() {xFrm, ""})
        xFrm.Text = "SMS전송이력"
        xFrm.Title = xFrm.Text
        xFrm.c환경폭디폴트 = "Portrait"

        xFrm.fp.Sheets.Remove(xFrm.fpS)
        xFrm.fp.Sheets.Add(fpUTIL.fpClone(fpS))

        With xFrm.fp.Sheets(0)
            ' These columns are hidden on the sheet in the print window, so the 행 source marker
            ' and the SMS번호-결과 range do not print.
            .Columns(iFP.pos("행", True, True)).Visible = False

            .Columns(iFP.pos("SMS번호", True, True), iFP.pos("결과", True, True)).Visible = False
        End With


        xFrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Toggling the filter reloads at once, so the list never shows an unfiltered state with the
    ''' box ticked.
    ''' </summary>
    Private Sub ck유효건만보기_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck유효건만보기.CheckedChanged
        F자료불러오기(True)
    End Sub

    ''' <summary>
    ''' Moves the start date to the earliest allowed date, so the reload covers everything up to
    ''' dt2. The ValueChanged red marking is cleared by the reload.
    ''' </summary>
    Private Sub bt전체_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전체.Click
        dt1.Value = util.CTOD("2007-01-01")
        F자료불러오기(True)
    End Sub
End Class
