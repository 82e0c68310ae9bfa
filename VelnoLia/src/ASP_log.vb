Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Imports FarPoint.Win
 
''' <summary>
''' Form that lists log rows for a date range in the main grid, shows related rows in the detail
''' grid for the clicked row, and opens a field-by-field viewer. The two grids share one field
''' layout, and the detail grid's cells are addressed through the main grid's helper. The date
''' pickers feed every query and the period delete.
''' </summary>
Public Class ASP_log
	Inherits System.Windows.Forms.Form
	
	Public p거래처코드 As Integer
	Dim xx초기변수자동삽입 As Boolean
	Dim xx창크기조정 As String
	''' <summary>
	''' Default layout string used by Fp폭조정 when the config holds no stored layout.
	''' </summary>
	Dim xxcfg속성 As String
	''' <summary>
	''' Config key under which the window layout string is read on load and written on closing.
	''' </summary>
	Dim xxcfg창크기조정 As String
	''' <summary>
	''' Part of the layout string from character 19 onward: Panel1 height in three characters, then
	''' one three-character width per column.
	''' </summary>
	Dim xx창속성설정 As String
	''' <summary>
	''' Set False by a click in the main grid and True by a click in the detail grid. bt세부조회 uses it
	''' to decide which grid's active row to read.
	''' </summary>
	Dim xx조회실행여부 As Boolean
	''' <summary>
	''' Column helper for the main grid. Its pos lookups are also used to address cells in the
	''' detail grid, which relies on both grids being defined from the same spFIELD.
	''' </summary>
	Dim xx격자속성 As fp유틸
	Dim xx격자속성세부 As fp유틸
	''' <summary>
	''' Table names shown in cb테이블 after the leading "전부" entry. Index 0 of the combo therefore
	''' means no table filter in Fp내용표시.
	''' </summary>
	Dim xx조회테이블명 As String()

    ''' <summary>
    ''' All setup is skipped unless runMode.ON. The order matters: the grids are defined before they
    ''' are styled and sized, and the date pickers are set before the first query reads them.
    ''' </summary>
    Private Sub ASP_log_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If runMode.ON Then

            KeyPreview = True
            ' "전부" takes index 0, so each name from xx조회테이블명 sits one index higher in the combo.
            cb테이블.Items.Add("전부")
            For i As Integer = 0 To xx조회테이블명.Length - 1
                cb테이블.Items.Add(xx조회테이블명(i))
            Next

            cb테이블.SelectedIndex = 0

            xx격자속성 = New fp유틸(Fp)
            ' Each row describes one grid column. The detail grid reuses this same array so that
            ' column positions match between the two grids.
            xx격자속성.spFIELD = { _
             {"로그일자", "", ""}, _
             {"로그시간", "", ""}, _
             {"장비명", "장비명", ""}, _
             {"ASP세션", "", ""}, _
             {"CMD_ID", "", ""}, _
             {"DART_ID", "", ""}, _
             {"ip", "", ""}, _
             {"arp", "", ""}, _
             {"hostname", "", ""}}
            xx격자속성.spEXTEND = New String(-1, -1) {}
            ' Builds the main grid's columns from spFIELD. The style settings that follow apply to
            ' those columns.
            xx격자속성.fp정의(False, True)

            Fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
            FpS.DefaultStyle.Locked = True
            FpS.DefaultStyle.CellType = util_Farpoint.TxtCell
            FpS.DefaultStyle.Font = New System.Drawing.Font("굴림", 9, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            ' Whole-row selection lets the delete routine test column 0 alone to decide whether a
            ' row is selected.
            FpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

            xx격자속성세부 = New fp유틸(Fp세부)
            xx격자속성세부.spFIELD = xx격자속성.spFIELD
            xx격자속성세부.spEXTEND = New String(-1, -1) {}
            xx격자속성세부.fp정의(False, True)

            Fp세부.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
            FpS세부.DefaultStyle.Locked = True
            FpS세부.DefaultStyle.CellType = util_Farpoint.TxtCell
            FpS세부.DefaultStyle.Font = FpS.DefaultStyle.Font

            ' MultiRange with row units lets several separate rows be selected in the detail grid.
            FpS세부.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
            FpS세부.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
            FpS세부.RowCount = 0


            If config.cfgFCOLOR = 0 Then
                FpS.ActiveSkin = util_Farpoint.BlackSkin
                FpS세부.ActiveSkin = util_Farpoint.BlackSkin
                Me.BackColor = System.Drawing.SystemColors.Control
            Else
                FpS.ActiveSkin = util_Farpoint.YellowSkin
                FpS세부.ActiveSkin = util_Farpoint.YellowSkin
                Me.BackColor = config.cfg가변창바탕색
            End If

            ' Uses the main grid's column count for both grids, which holds only because both were
            ' built from the same spFIELD.
            For i As Integer = 0 To FpS.ColumnCount - 1
                FpS.Columns(i).AllowAutoSort = True
                FpS세부.Columns(i).AllowAutoSort = True
            Next

            ' Only the account code tested here keeps the delete controls and the dart_id column.
            ' For every other account these are hidden in both grids.
            If config.xJIGWON <> "1123090" Then '본사전용
                bt삭제.Visible = False
                ck선택삭제.Visible = False
                FpS.Columns(xx격자속성.pos("dart_id", True, True)).Visible = False
                FpS세부.Columns(xx격자속성.pos("dart_id", True, True)).Visible = False
            End If

            ' Must be set before the explicit call below. While False, ck오늘_CheckedChanged returns
            ' at once, which also ignores the change event raised when the designer checks ck오늘
            ' during InitializeComponent.
            xx초기변수자동삽입 = True
            ' Runs after the grids are defined, because it sets column widths on both of them.
            Fp폭조정()
            ck오늘_CheckedChanged(sender, e)
            Fp내용표시()
        End If
	End Sub

    ''' <summary>
    ''' Packs the window layout into one fixed-width string: height (4), width (4), top (5), left
    ''' (5), Panel1 height (3), then three characters per main-grid column width. Fp폭조정 reads the
    ''' same offsets.
    ''' </summary>
    Private Sub ASP_log_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If runMode.ON Then
            Dim wx As String = ""
            wx = wx & drSTR(Me.Height, 4)
            wx = wx & drSTR(Me.Width, 4)
            wx = wx & drSTR(Me.Top, 5)
            wx = wx & drSTR(Me.Left, 5)

            wx = wx & drSTR(Panel1.Height, 3)
            For i As Integer = 0 To FpS.Columns.Count - 1
                wx = wx & drSTR(FpS.Columns(i).Width, 3)
            Next

            ' Writes to the config only when the layout differs from what was loaded, so an
            ' unchanged window causes no write.
            If xx창크기조정 <> wx Then
                cfg(xxcfg창크기조정, wx)
            End If
        End If
	End Sub

    ''' <summary>
    ''' Restores the layout from the string saved on closing. Characters 1–4 give the height, 5–8
    ''' the width, 9–13 the top, and 14–18 the left.
    ''' </summary>
    Private Sub Fp폭조정()
        If runMode.ON Then
            xx창크기조정 = cfgRead(xxcfg창크기조정, xxcfg속성, "")
            ' A blank stored value falls back to the default layout in xxcfg속성.
            If xx창크기조정.Trim = "" Then xx창크기조정 = xxcfg속성
            MainUt.F폼조정_독립(Me, CInt(drVAL(SUBS(xx창크기조정, 9, 5), True)), CInt(drVAL(SUBS(xx창크기조정, 14, 5), True)), CInt(drVAL(SUBS(xx창크기조정, 5, 4), True)), CInt(drVAL(SUBS(xx창크기조정, 1, 4), True)), False)
            xx창속성설정 = SUBS(xx창크기조정, 19, 10000000)
            Dim wx As String = xx창속성설정
            Panel1.Height = CInt(drVAL(SUBS(xx창속성설정, 1, 3), True))
            wx = SUBS(wx, 4, 10000000)

            For i As Integer = 0 To FpS.Columns.Count - 1
                ' Column i starts at i*3+1 within the remainder after the panel height. For
                ' example, column 2 reads characters 7–9.
                Dim j As Integer = CInt(drVAL(SUBS(wx, i * 3 + 1, 3), True))
                ' A width of 0, whether stored or produced by a missing field, becomes 2, so the
                ' column keeps a small visible width. The detail grid gets the same width.
                FpS.Columns(i).Width = IIf(j = 0, 2, j)
                FpS세부.Columns(i).Width = IIf(j = 0, 2, j)
            Next
        End If
	End Sub

	Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
		Me.Close()
	End Sub

    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        Fp내용표시()
    End Sub

    '장비명 필드 색깔로 표시
    Public Sub Fp내용표시()
        ' Rebuilds the main grid from the log table for the dt1–dt2 range. The optional filters
        ' are collected as SQL text plus a value list.
        If runMode.ON Then
            Dim i As Integer
            Dim j As Integer
            Dim wx As String
            Dim xHead As String
            Dim cn As OleDbConnection
            Dim da As OleDbDataAdapter
            Dim xx조건 As String = ""
            Dim xx조건값 As New ArrayList

            Dim xx전편집 As String = ""

            If tb검색.Text.Length > 0 Then
                ' The same search text, wrapped in % for LIKE, is added once for each of the four
                ' placeholders.
                xx조건 = xx조건 & " and (hostname like ? or username like ? or ip like ? or remark like ?)"
                xx조건값.Add("%" & tb검색.Text & "%")
                xx조건값.Add("%" & tb검색.Text & "%")
                xx조건값.Add("%" & tb검색.Text & "%")
                xx조건값.Add("%" & tb검색.Text & "%")
            End If
            If cb테이블.SelectedIndex > 0 Then
                xx조건 = xx조건 & " and tablename = ?"
                xx조건값.Add(cb테이블.Text)
            End If

            ' Adds a literal table condition, with no parameter, on top of any combo filter. If
            ' both are active, they must name the same table for any row to match.
            If ckinsert.Checked = True Then
                xx조건 = xx조건 & " and tablename = 'inet_log'"
            End If

            ' The placeholders are positional, so values must be added in the order the ? marks
            ' appear: both dates first, then the search values, then the table name.
            xx전편집 = "SELECT * FROM `log` WHERE logday between ? and ? " & xx조건 _
               & " ORDER BY logday "

            cn = New OleDbConnection(config.SMARTconnStr)
            da = New OleDbDataAdapter(xx전편집, cn)
            da.SelectCommand.Parameters.AddWithValue("@일자1", DTOC4(dt1.Value, False))
            da.SelectCommand.Parameters.AddWithValue("@일자2", DTOC4(dt2.Value, False))
            For k As Integer = 0 To xx조건값.Count - 1
                da.SelectCommand.Parameters.AddWithValue("@조건" & k, xx조건값(k))
            Next

            Dim dt자료원본 As New DataTable
            da.Fill(dt자료원본)

            FpS.RowCount = 0
            ' Clearing to 0 first drops the previous rows' colours and borders before the new
            ' count is set.
            FpS.RowCount = dt자료원본.Rows.Count


            ' Holds the first 16 characters of the previous row's logday. Rows sharing that prefix
            ' form one group, and a top border is drawn on the first row of each later group.
            wx = "키없음"
            With dt자료원본
                For i = 0 To dt자료원본.Rows.Count - 1
                    With dt자료원본.Rows(i)

                        If wx <> drLEFT(NullToStr(.Item("logday")), 16) Then
                            If i > 0 Then
                                FpS.Cells(i, 0, i, FpS.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, False)
                            End If

                            wx = drLEFT(NullToStr(.Item("logday")), 16)
                        End If

                        FpS.Cells(i, xx격자속성.pos("logday", True, True)).Text = NullToStr(.Item("logday"))
                        FpS.Cells(i, xx격자속성.pos("logsec", True, True)).Text = NullToStr(.Item("logtime"))
                        FpS.Cells(i, xx격자속성.pos("hostname", True, True)).Text = NullToStr(.Item("hostname"))
                        FpS.Cells(i, xx격자속성.pos("username", True, True)).Text = NullToStr(.Item("username"))
                        FpS.Cells(i, xx격자속성.pos("accept", True, True)).Text = NullToStr(.Item("status"))
                        FpS.Cells(i, xx격자속성.pos("arp", True, True)).Text = NullToStr(.Item("arp"))
                        FpS.Cells(i, xx격자속성.pos("asp", True, True)).Text = NullToStr(.Item("ASP세션"))
                        FpS.Cells(i, xx격자속성.pos("log_id", True, True)).Text = NullToStr(.Item("log_id"))
                        FpS.Cells(i, xx격자속성.pos("cmdid", True, True)).Text = NullToStr(.Item("cmd_id"))

                        FpS.Cells(i, xx격자속성.pos("remark", True, True)).Text = NullToStr(.Item("remark"))
                        FpS.Cells(i, xx격자속성.pos("result", True, True)).Text = NullToStr(.Item("result"))

                        ' Only 12-character dart_id values are looked up in config.aJigwon. When
                        ' the value has another length or the lookup returns "", the dart_id cell
                        ' stays empty.
                        xHead = NullToStr(.Item("dart_id")) '장비명
                        If xHead.Length > 0 Then
                            If xHead.Length = 12 Then
                                xHead = util.ASCAN값(config.aJigwon, xHead, 0, 1)

                                If xHead <> "" Then
                                    FpS.Cells(i, xx격자속성.pos("dart_id", True, True)).Text = xHead
                                End If
                            End If
                        End If


                        ' A remark containing "에러" turns the whole row's text blue, regardless of
                        ' its status colour.
                        If util.drAT("에러", NullToStr(.Item("remark")), False) > 0 Then
                            FpS.Rows(i).ForeColor = Color.Blue
                        End If

                        ' Row background follows the status text. For logout rows whose result
                        ' mentions "통신실패", the remark turns red and j counts them for the title
                        ' bar.
                        Select Case FpS.Cells(i, xx격자속성.pos("accept", True, True)).Text
                            Case "접속실패"
                                FpS.Rows(i).BackColor = Color.LightCyan
                            Case "접속성공"
                                FpS.Rows(i).BackColor = Color.MistyRose
                            Case "로그아웃"
                                FpS.Rows(i).BackColor = Color.YellowGreen
                                If util.drAT("통신실패", NullToStr(.Item("result")), False) > 0 Then
                                    FpS.Cells(i, xx격자속성.pos("remark", True, True)).ForeColor = Color.Red
                                    j = j + 1
                                End If
                        End Select
                    End With
                Next
            End With
            Me.Text = "예제소프트 ASP [ 로그파일 관리 ] 건수 : " & dt자료원본.Rows.Count & ", 통신실패 : " & j

            ' Selects the first row so that an active row exists for the buttons that read
            ' ActiveRowIndex.
            If FpS.RowCount > 0 Then
                FpS.SetActiveCell(0, 0)
                FpS.AddSelection(0, 0, 1, 1)
            End If
        End If
	End Sub

    ''' <summary>
    ''' Sets the picker format and lower limit, then the range. When checked, both pickers get
    ''' today. When unchecked, they cover the month of config.x가상시계, from day 1 to the day ENDDAY
    ''' returns.
    ''' </summary>
    Private Sub ck오늘_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        If runMode.ON Then
            If xx초기변수자동삽입 = False Then Exit Sub
            With Me

                dt1.Format = DateTimePickerFormat.Custom : dt1.CustomFormat = "yyyy/MM/dd"
                dt2.Format = DateTimePickerFormat.Custom : dt2.CustomFormat = "yyyy/MM/dd"
                ' MinDate is January 1 of config.svSTARTYEAR. A later Value earlier than this
                ' raises an exception.
                dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) & "-01-01")
                dt2.MinDate = dt1.MinDate

                If .ck오늘.Checked = True Then
                    .dt1.Value = Today
                    .dt2.Value = Today
                Else
                    .dt1.Value = CTOD(drLEFT(DTOC(config.x가상시계, False, 0), 8) & "01")
                    .dt2.Value = CTOD(ENDDAY(DTOC(config.x가상시계, False, 0)))
                End If
            End With
        End If
	End Sub
	
	Private Sub bt금일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
		dt1.Value = Today
		dt2.Value = Today
	End Sub
	
	''' <summary>
	''' Uses config.x가상시계 rather than the system clock. Any exception, such as a date below MinDate,
	''' is discarded, which leaves the pickers as far as they got.
	''' </summary>
	Private Sub bt금월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금월.Click
		Try
			dt1.Value = CTOD(drLEFT(DTOC(config.x가상시계, False, 0), 8) & "01")
			dt2.Value = CTOD(ENDDAY(DTOC(config.x가상시계, False, 0)))
		Catch ex As Exception
		End Try
	End Sub


	''' <summary>
	''' Moves dt1 back one month to day 1, then sets dt2 from the new dt1. The order matters: dt2
	''' must be computed after dt1 changes.
	''' </summary>
	Private Sub bt전월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
		Try
			dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddMonths(-1), False, 0), 8) & "01")
			dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value, False, 0)))
		Catch e1 As Exception
		End Try
	End Sub

    ''' <summary>
    ''' DayOfWeek counts Sunday as 0. On a Wednesday (3), dt1 becomes the clock date minus 3 days
    ''' (Sunday) and dt2 the clock date plus 3 days (Saturday).
    ''' </summary>
    Private Sub bt금주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금주.Click
        Dim w요일 As Integer = config.x가상시계.DayOfWeek

        Try

            dt1.Value = CTOD(DTOC(config.x가상시계.AddDays(-1 * w요일), False, 0))
            dt2.Value = CTOD(DTOC(config.x가상시계.AddDays(6 - w요일), False, 0))
        Catch e1 As Exception
        End Try
    End Sub

	Private Sub bt금년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금년.Click
		Try
			dt1.Value = CTOD(drLEFT(DTOC(config.x가상시계.AddYears(0), False, 0), 4) & "-01-01")
			dt2.Value = CTOD(drLEFT(DTOC(config.x가상시계.AddYears(0), False, 0), 4) & "-12-31")
		Catch e1 As Exception
		End Try
	End Sub
	''' <summary>
	''' dt2 is derived from dt1 after dt1 has moved back one year, so the two lines cannot be
	''' swapped.
	''' </summary>
	Private Sub bt전년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전년.Click
		Try
			dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) & "-01-01")
			dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 4) & "-12-31")
		Catch e1 As Exception
		End Try
	End Sub

    ''' <summary>
    ''' Only clears the search text. The next refresh runs without the text filter.
    ''' </summary>
    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        tb검색.Text = ""
    End Sub

    ''' <summary>
    ''' With ck선택삭제 checked, deletes the selected rows one by one by log_id. Otherwise, after
    ''' confirmation, it deletes every log row in the dt1–dt2 range, ignoring the search and table
    ''' filters. The grid is reloaded afterwards.
    ''' </summary>
    Private Sub btn삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        If runMode.ON Then
            Dim i As Integer
            Dim cn As OleDb.OleDbConnection
            Dim cmd As OleDb.OleDbCommand

            cn = New OleDb.OleDbConnection(config.SMARTconnStr)

            If ck선택삭제.Checked = True Then

                Dim al As New ArrayList

                For i = 0 To FpS.RowCount - 1
                    ' Testing column 0 is enough because the main grid selects whole rows.
                    If FpS.IsSelected(i, 0) = True Then
                        al.Add(FpS.Cells(i, xx격자속성.pos("log_id", True, True)).Value)
                    End If
                Next
                ' Nothing is deleted and no reload happens when no row is selected.
                If al.Count = 0 Then
                    SIGN("선택된 대상이 없습니다.", 2, "알림", True, False, True)
                    Exit Sub
                End If
                ' The confirmation title shows how many rows will be deleted. Answering No leaves
                ' the connection unopened.
                If MsgBox("선택된 자료를 삭제하시겠습니까?", MsgBoxStyle.YesNo, al.Count.ToString & " 건") = MsgBoxResult.No Then
                    Exit Sub
                End If

                cn.Open()
                cmd = cn.CreateCommand()
                cmd.CommandType = CommandType.Text
                For i = 0 To al.Count - 1

                    cmd.CommandText = "delete from `log` where log_id = ?"
                    ' One command is reused for every row, so its parameters are cleared before
                    ' each single-placeholder value is added.
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@log_id", al(i))
                    cmd.ExecuteNonQuery()
                Next
                cn.Close()
            Else

                If MsgBox("삭제하시겠습니까? ", MsgBoxStyle.YesNo, DTOC4(dt1.Value, False) & " ~ " & DTOC4(dt2.Value, False)) = MsgBoxResult.No Then
                    Exit Sub
                End If
                cn.Open()
                cmd = cn.CreateCommand()
                cmd.CommandType = CommandType.Text
                ' Deletes by date range only, using the same positional date parameters as the
                ' list query.
                cmd.CommandText = "delete from `log` where logday between ? and ? "
                cmd.Parameters.AddWithValue("@일자1", DTOC4(dt1.Value, False))
                cmd.Parameters.AddWithValue("@일자2", DTOC4(dt2.Value, False))
                cmd.ExecuteNonQuery()
                cn.Close()
            End If

            Fp내용표시()
        End If
	End Sub

	''' <summary>
	''' Passes a new BackUpHomePage to F독립폼관리.
	''' </summary>
	Private Sub btm백업_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btm백업.Click
		F독립폼관리(New BackUpHomePage(), "", False, False)
	End Sub

    ''' <summary>
    ''' Copies the active row's dishname cell into config.x상담창_상호검색. It returns early on an empty
    ''' grid, since there is no row to read.
    ''' </summary>
    Private Sub bt서비스창_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt서비스창.Click
        Dim rw As Integer = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub

        config.x상담창_상호검색 = FpS.Cells(rw, xx격자속성.pos("dishname", True, True)).Text
    End Sub

    ''' <summary>
    ''' Marks the main grid as the source for bt세부조회, loads the detail grid for the clicked row, and
    ''' puts dart_id, date, time and remark into tb비고확대.
    ''' </summary>
    Private Sub FpS_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        If runMode.ON Then
            Dim rw As Integer

            xx조회실행여부 = False
            rw = e.Row
            If FpS.RowCount = 0 Then Exit Sub

            ' A right click does not move the selection by itself, so the clicked row is made
            ' active and selected here.
            If e.Button = MouseButtons.Right Then
                FpS.SetActiveCell(rw, 0)
                FpS.AddSelection(rw, 0, 1, 1)
            End If

            Fp세부내용표시(rw)

            tb비고확대.Text = FpS.Cells(rw, xx격자속성.pos("dart_id", True, True)).Text & " : " & " " _
                            & FpS.Cells(rw, xx격자속성.pos("logday", True, True)).Text & " " _
                            & FpS.Cells(rw, xx격자속성.pos("logsec", True, True)).Text & " " _
                            & FpS.Cells(rw, xx격자속성.pos("remark", True, True)).Text

        End If
    End Sub

    ''' <summary>
    ''' Marks the detail grid as the source for bt세부조회 and shows the clicked detail row in tb비고확대,
    ''' without reloading any grid.
    ''' </summary>
    Private Sub FpS세부_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp세부.CellClick
        If runMode.ON Then
            Dim rw As Integer

            xx조회실행여부 = True
            rw = e.Row
            If FpS세부.RowCount = 0 Then Exit Sub

            If e.Button = MouseButtons.Right Then
                FpS세부.SetActiveCell(rw, 0)
                FpS세부.AddSelection(rw, 0, 1, 1)
            End If

            tb비고확대.Text = FpS세부.Cells(rw, xx격자속성.pos("dart_id", True, True)).Text & " : " & " " _
                            & FpS세부.Cells(rw, xx격자속성.pos("logday", True, True)).Text & " " _
                            & FpS세부.Cells(rw, xx격자속성.pos("logsec", True, True)).Text & " " _
                            & FpS세부.Cells(rw, xx격자속성.pos("remark", True, True)).Text

        End If
    End Sub

    ''' <summary>
    ''' Fills the detail grid for main-grid row rw and applies the same colouring rules as the main
    ''' grid.
    ''' </summary>
    Private Sub Fp세부내용표시(ByVal rw As Integer)
        If runMode.ON Then
            Dim i As Integer
            Dim xHead As String
            Dim wx As String
            Dim cn세부 As OleDbConnection
            Dim da세부 As OleDbDataAdapter

            '헤드정보
            wx = FpS.Cells(rw, xx격자속성.pos("dart_id", True, True)).Text '장비명
            xHead = FpS.Cells(rw, xx격자속성.pos("asp", True, True)).Text 'ASP로그인세션
            ' CInt on the cmdid cell text requires that cell to hold a number.
            i = CInt(FpS.Cells(rw, xx격자속성.pos("cmdid", True, True)).Text) ' CMD_ID

            With FpS세부

                Dim sql세부 = ""
                ' When the row's dart_id cell is blank, the query instead matches the row's logday
                ' and cmd_id. The first placeholder gets the logday cell text and the second the
                ' cmdid number.
                If wx.Trim.Length = 0 Then
                    sql세부 = "SELECT * FROM `log`" _
                            & " WHERE logday = ?" & " and cmd_id = ?"
                Else
                    sql세부 = "SELECT * FROM `log` " _
                           & " WHERE dart_id = ? "
                End If


                cn세부 = New OleDbConnection(config.SMARTconnStr)
                da세부 = New OleDbDataAdapter(sql세부, cn세부)
                If wx.Trim.Length = 0 Then
                    da세부.SelectCommand.Parameters.AddWithValue("@logday", FpS.Cells(rw, xx격자속성.pos("logday", True, True)).Text)
                    da세부.SelectCommand.Parameters.AddWithValue("@cmd_id", i)
                Else
                    da세부.SelectCommand.Parameters.AddWithValue("@dart_id", wx)
                End If

                Dim dt세부 As New DataTable
                da세부.Fill(dt세부)

                FpS세부.RowCount = 0
                ' Clearing to 0 first drops the previous detail rows and their colours.
                FpS세부.RowCount = dt세부.Rows.Count

                For i = 0 To dt세부.Rows.Count - 1
                    With dt세부.Rows(i)

                        FpS세부.Cells(i, xx격자속성.pos("logday", True, True)).Text = NullToStr(.Item("logday"))
                        FpS세부.Cells(i, xx격자속성.pos("logsec", True, True)).Text = NullToStr(.Item("logtime"))
                        FpS세부.Cells(i, xx격자속성.pos("hostname", True, True)).Text = NullToStr(.Item("hostname"))
                        FpS세부.Cells(i, xx격자속성.pos("username", True, True)).Text = NullToStr(.Item("username"))
                        FpS세부.Cells(i, xx격자속성.pos("status", True, True)).Text = NullToStr(.Item("status"))
                        FpS세부.Cells(i, xx격자속성.pos("arp", True, True)).Text = NullToStr(.Item("arp"))
                        FpS세부.Cells(i, xx격자속성.pos("asp", True, True)).Text = NullToStr(.Item("ASP세션"))

                        FpS세부.Cells(i, xx격자속성.pos("remark", True, True)).Text = .Item("remark")
                        FpS세부.Cells(i, xx격자속성.pos("result", True, True)).Text = .Item("result")

                        xHead = NullToStr(.Item("dart_id")) '장비명
                        If xHead.Length > 0 Then
                            If xHead.Length = 12 Then
                                xHead = util.ASCAN값(config.aJigwon, xHead, 0, 1)

                                If xHead <> "" Then
                                    FpS세부.Cells(i, xx격자속성.pos("dart_id", True, True)).Text = xHead
                                End If
                            End If
                        End If

                        If util.drAT("에러", util.NullToStr(.Item("remark")), False) > 0 Then
                            FpS세부.Rows(i).ForeColor = Color.Blue
                        End If

                        ' Same colouring as the main grid, but keyed on the status column, and no
                        ' count is kept.
                        Select Case FpS세부.Cells(i, xx격자속성.pos("status", True, True)).Text
                            Case "접속실패"
                                FpS세부.Rows(i).BackColor = Color.LightCyan
                            Case "접속성공"
                                FpS세부.Rows(i).BackColor = Color.MistyRose
                            Case "로그아웃"
                                FpS세부.Rows(i).BackColor = Color.YellowGreen
                                If util.drAT("통신실패", util.NullToStr(.Item("result")), False) > 0 Then
                                    FpS세부.Cells(i, xx격자속성.pos("remark", True, True)).ForeColor = Color.Red
                                End If

                        End Select
                    End With
                Next
                If FpS세부.RowCount > 0 Then
                    FpS세부.SetActiveCell(0, 0)
                    FpS세부.AddSelection(0, 0, 1, 1)
                End If
            End With

        End If


    End Sub

    ''' <summary>
    ''' Polls the shared flag once a second. The flag is reset before reloading, so one signal
    ''' causes exactly one refresh. The timer is stopped during the reload and restarted afterwards,
    ''' so the next tick comes a full interval later.
    ''' </summary>
    Private Sub tm_1sec_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm_1sec.Tick
        If config.isMiniERP증분백업완료 Then
            config.isMiniERP증분백업완료 = False
            tm_1sec.Stop()
            Fp내용표시()
            tm_1sec.Start()
        End If
    End Sub

    ''' <summary>
    ''' Reads dart_id, logday and cmdid from the active row of whichever grid was clicked last. It
    ''' then opens an ASP_viewer that lists each log column as a name and value pair.
    ''' </summary>
    Private Sub bt세부조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt세부조회.Click
        If runMode.ON Then
            Dim i As Integer
            Dim xx_cmdid As Integer
            Dim conn As OleDbConnection
            Dim da As OleDbDataAdapter

            Dim xx_테이블명 As String
            Dim xx_일자 As String

            Dim No사스, No테이블 As DataTable

            If xx조회실행여부 Then
                i = FpS세부.ActiveRowIndex
                xx_테이블명 = FpS세부.Cells(i, xx격자속성.pos("dart_id", True, True)).Text
                xx_일자 = FpS세부.Cells(i, xx격자속성.pos("logday", True, True)).Text
                xx_cmdid = CInt(FpS세부.Cells(i, xx격자속성.pos("cmdid", True, True)).Text)
            Else
                i = FpS.ActiveRowIndex
                xx_테이블명 = FpS.Cells(i, xx격자속성.pos("dart_id", True, True)).Text
                xx_일자 = FpS.Cells(i, xx격자속성.pos("logday", True, True)).Text
                xx_cmdid = CInt(FpS.Cells(i, xx격자속성.pos("cmdid", True, True)).Text)
            End If

            conn = New OleDbConnection(config.SMARTconnStr)
            ' The connection is opened once here and shared by both adapters, then closed before
            ' the viewer is shown.
            conn.Open()

            '지라정보
            da = New OleDbDataAdapter("select * from `log` where dart_id = ?", conn)
            da.SelectCommand.Parameters.AddWithValue("@dart_id", xx_테이블명)
            No테이블 = New DataTable
            ' FillSchema reads only the column names and types, which supply the labels and the
            ' type choice below.
            da.FillSchema(No테이블, SchemaType.Source)

            '자료
            da = New OleDbDataAdapter("select *  from `log` where dart_id = ?" _
                            & " and cmd_id = ?", conn)
            da.SelectCommand.Parameters.AddWithValue("@dart_id", xx_테이블명)
            da.SelectCommand.Parameters.AddWithValue("@cmd_id", xx_cmdid)

            No사스 = New DataTable
            ' Loads the actual rows that match both dart_id and cmd_id. Only the first of them is
            ' displayed.
            da.Fill(No사스)
            If No사스.Rows.Count = 0 Then
                conn.Close()
                Exit Sub
            End If


            Dim f As New ASP_viewer
            f.Text = xx_테이블명 & " " & xx_일자

            With f.FpS.DefaultStyle
                .CellType = util_Farpoint.TxtCell
                .Locked = True
                .HorizontalAlignment = CellHorizontalAlignment.Left
                .VerticalAlignment = CellVerticalAlignment.Center
            End With

            With f.Fp
                .TextTipPolicy = TextTipPolicy.Floating
                .TextTipDelay = 1
                .TextTipAppearance = util_Farpoint.TipApp

                .TextTipPolicy = TextTipPolicy.Floating

                .ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
            End With
            f.FpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
            ' The viewer is transposed: one grid row per log column, with the name in column 0 and
            ' the value in column 1.
            f.FpS.RowCount = No사스.Columns.Count

            For i = 0 To No사스.Columns.Count - 1
                With No사스.Rows(0)
                    f.FpS.Cells(i, 0).Text = No테이블.Columns(i).ColumnName

                    ' DateTime and Int32 columns are converted through NullToNum and then to text.
                    ' Decimal and all other types go through NullToStr.
                    Select Case No테이블.Columns(i).DataType.ToString.ToUpper
                        Case GetType(System.Decimal).ToString.ToUpper
                            f.FpS.Cells(i, 1).Text = NullToStr(.Item(i))

                        Case GetType(System.DateTime).ToString.ToUpper, GetType(System.DateTime).ToString.ToUpper, GetType(System.Int32).ToString.ToUpper
                            f.FpS.Cells(i, 1).Text = CStr(NullToNum(.Item(i)))

                        Case Else
                            f.FpS.Cells(i, 1).Text = NullToStr(.Item(i))
                    End Select

                End With
            Next

            conn.Close()
            f.Show()

        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause. When invoked, it forwards to btm백업_Click.
    ''' </summary>
    Private Sub ck오늘_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btm백업_Click(sender, e)
    End Sub
End Class
