' Shows recurring booked transactions in the Fp spread, works out which of them fall due on the
' date in dt체크기준일, and turns ticked rows into new vouchers dated dt전표저장일. A refresh runs F업무조회,
' which calls GTIT예약금일only읽기 to reload dt선택내용 and fill al당일대상autokey through 예약날자체크 and 예약날자체크2,
' then queries the source rows and writes one grid row per match. Each row's schedule lives in an
' encoded string decoded by the shared m_GTIT_BOOK_INFO, so every Decoding call overwrites what
' the previous one left. The bulk buttons read the tick state in column 0 and rewrite or blank
' that string, while the save buttons call F예약거래List로_단순전표생성 and then hand the new voucher keys to
' other forms. Window size, position, two options and column widths are kept in one fixed-width
' string, restored in F업무설정 and written back on closing.
Imports System.Data.OleDb
Imports ed6Ijd6V48tSg9p6EG

Public Class 예약거래

    ''' <summary>
    ''' Row condition supplied by the caller and appended to a fixed SELECT in bt예약추가변경_Click; a
    ''' non-empty value shows that button at load, and the handler clears it after one run so the
    ''' button cannot apply it twice.
    ''' </summary>
    Public sql외부 As String
    Public mDate As String
    ''' <summary>
    ''' Checkbox owned by the caller; it must be assigned before the form loads, because every
    ''' refresh reads its Checked state to decide whether the kind column takes the xKindColor
    ''' colours.
    ''' </summary>
    Public ctm계정색상표시 As CheckBox
    ''' <summary>
    ''' When True the list is limited to rows due on the check date; ticking ck전체보기 sets it back to
    ''' False so later refreshes show everything.
    ''' </summary>
    Public is금일알람만 As Boolean
    ''' <summary>
    ''' Keys found due on dt체크기준일, rebuilt from empty on each refresh by GTIT예약금일only읽기; F업무조회
    ''' paints matching rows red and ticks one of their cells.
    ''' </summary>
    Public al당일대상autokey As ArrayList

    Private oda As OleDbDataAdapter
    Private cmb As OleDbCommandBuilder
    Private cmd As OleDbCommand
    ''' <summary>
    ''' dt선택내용 holds the reservation rows, cut down to due ones when the list is restricted; dt선택분류표
    ''' holds the rows behind the grid and is later refilled with the voucher lines copied in
    ''' F예약거래List로_단순전표생성.
    ''' </summary>
    Private dt선택내용, dt선택분류표 As DataTable
    Private mdv분류표 As DataView
    ''' <summary>
    ''' Scratch copy of one row's encoded booking string, decoded into m_GTIT_BOOK_INFO before its
    ''' fields are read.
    ''' </summary>
    Private m예약정보 As String
    ''' <summary>
    ''' Shared decoder for the booking string; each Decoding call replaces the fields the previous
    ''' row left, so fields are read right after the decode that filled them.
    ''' </summary>
    Private m_GTIT_BOOK_INFO As GTIT_BOOK_INFO
    Private m_GTIT_BIGO As GTIT_BIGO
    Private m_CSchedule As CSchedule
    ''' <summary>
    ''' Key of the row last clicked or active, passed to F업무조회 after each change so the same record
    ''' is selected again.
    ''' </summary>
    Private mFps마지막행 As Integer
    ''' <summary>
    ''' One string array per ticked row, holding source date, number, 구분 and type, filled and
    ''' consumed inside F예약거래List로_단순전표생성.
    ''' </summary>
    Private al대상기간별년도 As ArrayList
    ''' <summary>
    ''' Keys of the vouchers just created, each the new date followed by the number padded to five
    ''' characters by drSTR; bt거래표 and bt전자계산서 read it after a successful save.
    ''' </summary>
    Private al대상기간별cust As ArrayList
    Private mIniFile As String
    ''' <summary>
    ''' Layout string read in F업무설정; the closing handler writes a new one only when it differs from
    ''' this value.
    ''' </summary>
    Private mReg As String
    Private mTitle As String
    Private p_fp유틸 As fp유틸
    ''' <summary>
    ''' Second grid helper for Fp내부, given the same field and extend tables as p_fp유틸 so both grids
    ''' share one column layout.
    ''' </summary>
    Private P_fp내부유틸 As fp유틸
    ''' <summary>
    ''' False until the form has finished loading; the CheckedChanged handlers return early while it
    ''' is False, so setting controls during setup neither writes settings nor starts an extra
    ''' query.
    ''' </summary>
    Private 업무설정체크폭조정 As Boolean

    Sub New()

        ' 폼 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Saves the window layout and options on closing. The string is fixed-width: height in four
    ''' characters, width in four, top and left in five each, then one character per option, 48
    ''' spaces and three characters per column width, matching the offsets F업무설정 reads back.
    ''' </summary>
    Private Sub Form_FormClosing2(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Returns the window to normal state first so the saved size and position are the restored
        ' bounds rather than those of a maximized or minimized window.
        Me.WindowState = FormWindowState.Normal

        Dim i As Integer
        Dim reg As String = ""
        reg += drSTR(Me.Height, 4)
        reg += drSTR(Me.Width, 4)
        reg += drSTR(Me.Top, 5)
        reg += drSTR(Me.Left, 5)
        ' F업무설정 reads exactly one character for each option at positions 19 and 20, so each pair
        ' of values here has to be one character long to keep the width block starting at position
        ' 69.
        reg += StrIF(ck예약자동알림.Checked, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954368), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954374))
        reg += StrIF(ck견적매출저장.Checked, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954380), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954386))
        ' Padding that fills positions 21 to 68; the reader skips 50 characters past position 18
        ' before it reaches the widths.
        reg += SPACE(48)
        ' Example: column 2 is stored at characters 7 to 9 of the width block, since column i
        ' starts at i * 3 + 1.
        For i = 0 To fps.Columns.Count - 1
            reg += drSTR(fps.Columns(i).Width, 3)
        Next
        ' Skips the write when nothing changed since the layout was read at load.
        If mReg <> reg Then
            cfg(mIniFile, reg)
        End If
    End Sub

    ''' <summary>
    ''' Load order matters: the option checkbox is set before F업무설정 and F업무조회 while 업무설정체크폭조정 is
    ''' still False, so its handler does not start a second refresh.
    ''' </summary>
    Private Sub 예약거래_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not is금일알람만 Then
            ck전체보기.Checked = True
        End If

        m_CSchedule.F기념일(False)
        F업무설정()
        ' -2 fills the grid without selecting any row: F업무조회 only selects when the key is greater
        ' than -2, and -1 would select the last row.
        F업무조회(-2)

        ' Default editor values: index 3 of cb반복주기 is the 주기 value that 예약날자체크 advances by whole
        ' months, and index 0 of cb휴일넘김 leaves dates unshifted in 전표날짜휴일적용변환.
        cb반복주기.SelectedIndex = 3 : cb휴일넘김.SelectedIndex = 0

        ' The add/change button is offered only when the caller passed a row condition in sql외부.
        If sql외부 <> "" Then
            bt예약추가변경.Visible = True
        Else
            bt예약추가변경.Visible = False
        End If

        업무설정체크폭조정 = True

    End Sub

    ''' <summary>
    ''' Defines the columns of both grids, restores window bounds, options and column widths from
    ''' the saved layout string, and sets grid behaviour. It must run before F업무조회, which looks up
    ''' every column position through p_fp유틸.pos.
    ''' </summary>
    Private Sub F업무설정()
        p_fp유틸 = New fp유틸(Fp)
        With p_fp유틸
            ' fp정의 builds Fp's columns from the spFIELD triples and spEXTEND pairs; some entries
            ' take their label through config.SaName and three carry config.xxPICGUM in their
            ' second slot.
            .spFIELD = { _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954392), "", ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954400), "", ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954414), "", ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954422), "", ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954434), "", ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954450), "", ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954462), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954474), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954490), "", ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954498), "", ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954508), "", ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954516), "", ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954524), "", ""}, _
             {config.SaName(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954532)), "", ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954540), "", ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954554), config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954562)}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954572), config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954582)}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954592), config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954604)}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954614), "", ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954624), "", ""}}
            .spEXTEND = { _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954634), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954646)}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954652), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954668)}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954674), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954688)}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954694), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954702)}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954708), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954720)}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954726), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954748), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954760)}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954766), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954774), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954784), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954792), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954800), ""}, _
             {config.SaName(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954808)), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954816), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954830), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954844), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954856), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954868), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954884), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954896), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954904), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954914), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954922), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954932), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954944), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954952), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954960), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954968), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954976), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954988), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3954998), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955008), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955018), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955028), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955040), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955052), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955064), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955080), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955106)}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955112), ""}, _
             {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955134), ""}}
            .fp정의(False, True)
        End With

        '-----------------------------------------------------------------------

        P_fp내부유틸 = New fp유틸(Fp내부)
        P_fp내부유틸.spFIELD = p_fp유틸.spFIELD
        P_fp내부유틸.spEXTEND = p_fp유틸.spEXTEND
        P_fp내부유틸.fp정의(False, True)

        '-----------------------------------------------------------------------

        Dim mFv As String
        Dim i As Integer
        Dim mWidth As Integer

        ' Reads the layout string saved by the closing handler and keeps it in mReg for the
        ' comparison made on closing.
        mReg = cfgRead(mIniFile, mTitle, "")
        ' Offsets mirror the closing handler: characters 1-4 height, 5-8 width, 9-13 top, 14-18
        ' left; F폼조정_독립 receives them in the order top, left, width, height.
        F폼조정_독립(Me, CInt(drVAL(SUBS(mReg, 9, 5), True)), CInt(drVAL(SUBS(mReg, 14, 5), True)), CInt(drVAL(SUBS(mReg, 5, 4), True)), CInt(drVAL(SUBS(mReg, 1, 4), True)), False)

        ' From here, position 1 of mFv is position 19 of the layout string, the first option flag.
        mFv = SUBS(mReg, 19, 10000000)
        ' The first flag turns on for anything other than the one value compared here, while the
        ' second turns on only for an exact match.
        ck예약자동알림.Checked = BooIF(SUBS(mFv, 1, 1) <> enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955142), True, False)
        ck견적매출저장.Checked = BooIF(SUBS(mFv, 2, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955148), True, False)

        ' Overrides the value just read from the layout string: the setting stored by
        ' ck예약자동알림_CheckedChanged decides the box, and only a stored 1 ticks it.
        ck예약자동알림.Checked = BooIF(cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955154), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955178), "") = 1, True, False)

        ' Skips the two flags and 48 padding characters so mFv starts at the first column width.
        mFv = SUBS(mFv, 51, 10000000)

        For i = 0 To fps.Columns.Count - 1
            mWidth = CInt(drVAL(SUBS(mFv, i * 3 + 1, 3), True))
            ' A slot that parses to 0 gets width 50.
            fps.Columns(i).Width = IIf(mWidth = 0, 50, mWidth)
            ' Every column except the one named here allows sorting by header click.
            If i <> p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955184), True, True) Then
                fps.Columns(i).AllowAutoSort = True
            End If
        Next i

        ' Hides the range from the named column through the last column.
        fps.Columns(p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955192), True, True), fps.Columns.Count - 1).Visible = False

        ' A two-state checkbox with empty text when unticked, assigned to the column looked up
        ' just below.
        Dim celltype As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        celltype.ThreeState = False
        celltype.TextTrue = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955204)
        celltype.TextFalse = ""

        fps.Columns(p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955212), True, True)).CellType = celltype
        fps.Columns(p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955220), True, True)).Locked = False
        fps.Columns(p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955228), True, True)).Width = 50

        Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        fps.Rows.Default.Resizable = True
        fps.RowHeader.Visible = True
        fps.RowCount = 0

        ' Protection works together with DefaultStyle.Locked, so cells stay read-only unless their
        ' column was unlocked above.
        fps.Protect = True
        fps.OperationMode = FarPoint.Win.Spread.OperationMode.Normal

        fps.DefaultStyle.Locked = True
        ' Single row selection: a click selects the whole row, which CellClick then loads into the
        ' schedule editors.
        fps.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fps.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

    End Sub

    ''' <summary>
    ''' Rebuilds the grid. It reloads the reservation rows and due keys, queries the source rows
    ''' over a range of years, writes one grid row for each source row that still has a match in
    ''' dt선택내용, then sets the title and reselects a row. 선택autokey is the key to select: -1 picks
    ''' the last row and -2 selects nothing.
    ''' </summary>
    Private Sub F업무조회(ByVal 선택autokey As Integer)
        Dim dadb As OleDbConnection
        Dim sql조건 As String
        Dim mAmt As Decimal
        Dim i As Integer
        Dim mFindRow As Integer

        Me.Cursor = Cursors.WaitCursor
        ' The list is cut to due rows when the caller asked for today's alarms only or ck전체보기 is
        ' unticked.
        GTIT예약금일only읽기(is금일알람만 Or Not ck전체보기.Checked)
        dadb = New OleDbConnection(config.ConnStr)
        ' With no reservation rows the grid is emptied and the method returns before any source
        ' query.
        If dt선택내용.Rows.Count = 0 Then
            fps.RowCount = 0
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        sql조건 = ""

        Dim mRow, mStatus As Integer
        Dim query As String
        Dim mKind As Integer
        Dim mDateKey As String
        ' mYear starts at the current year and is lowered in the loop to the earliest year among
        ' the rows; four-digit strings of equal length compare in numeric order.
        Dim mYear As String = drLEFT(DTOC4(Today, False), 4)
        Dim mCust As Integer
        Dim m년도 As String

        For i = 0 To dt선택내용.Rows.Count - 1
            Dim dr As DataRow = dt선택내용.Rows(i)
            mDateKey = SUBS(CStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955236))), 3, 8)
            If mYear > drLEFT(CStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955250))), 4) Then
                mYear = drLEFT(CStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955264))), 4)
            End If
            If i = dt선택내용.Rows.Count - 1 Then
                sql조건 &= enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955278) & mDateKey & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955304) & dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955328)) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955338)
            Else
                sql조건 &= enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955344) & mDateKey & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955370) & dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955394)) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955404)
            End If
            dr = Nothing
        Next
        sql조건 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955418) & sql조건 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955424)

        ' Start year is the last two digits of mYear and end year comes from cYY for the current
        ' year; example: rows reaching back two years make F연도별조회쿼리 span three years.
        query = F연도별조회쿼리(SUBS(mYear, 3, 2), cYY(Today.Year), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955450))
        oda = New OleDbDataAdapter(query, dadb)
        dt선택분류표 = New DataTable
        oda.Fill(dt선택분류표)
        ' RowCount is first sized to every fetched row and trimmed after the loop to the rows
        ' actually written.
        fps.RowCount = dt선택분류표.Rows.Count
        F에러리포트(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955540) & CStr(fps.RowCount), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955554), False)

        mRow = -1
        For i = 0 To dt선택분류표.Rows.Count - 1
            Dim dr As DataRow = dt선택분류표.Rows(i)
            m년도 = YEAR4(NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955588))))
            mCust = CInt(NullToNum(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955600))))
            mKind = CInt(NullToNum(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955612))))
            ' Filters dt선택내용 by year, key and kind; a source row with no match is reported through
            ' F에러리포트 and gets no grid row, and mRow advances only on a match so written rows stay
            ' contiguous.
            dt선택내용.DefaultView.RowFilter = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955620) & m년도 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955638) & mCust & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955662) & mKind
            If dt선택내용.DefaultView.Count = 0 Then
                F에러리포트(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955686) & dt선택내용.DefaultView.RowFilter, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955716), False)
            Else
                mRow += 1
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955750), True, True)).Value = mCust
                ' Only a positive kind writes the kind text and its colours.
                If mKind > 0 Then
                    fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955762), True, True)).Text = KSTR2(mKind, 0)
                    If ctm계정색상표시.Checked Then
                        fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955770), True, True)).BackColor = xKindColor(mKind)(0)
                        fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955778), True, True)).ForeColor = xKindColor(mKind)(1)
                    Else
                        fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955786), True, True)).BackColor = Color.White
                        fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955794), True, True)).ForeColor = Color.Black
                    End If
                End If
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955802), True, True)).Text = m년도
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955814), True, True)).Text = CStr(mKind)
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955826), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955836)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955846), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955860)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955874), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955882)))
                mAmt = NullToNum(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955890)))
                ' The amount is shown only for kinds 7 and 8, formatted by BISTR; other kinds skip
                ' that cell.
                If mKind = 8 Or mKind = 7 Then
                    fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955902), True, True)).Text = BISTR(CInt(mAmt), 5, 0, "").Trim()
                End If
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955910), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955918)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955926), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955934)))
                fps.Cells(mRow, p_fp유틸.pos(config.SaName(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955942)), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955950)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955958), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955972)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955986), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3955998)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956010), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956022)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956034), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956046)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956058), True, True)).Text = TRG(NullToNum(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956066))), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956074), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956106))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956112), True, True)).Text = TRG(NullToNum(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956122))), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956132), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956164))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956170), True, True)).Text = TRG(NullToNum(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956182))), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956194), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956226))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956232), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956244)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956256), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956264)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956272), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956280)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956288), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956296)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956304), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956312)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956320), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956332)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956344), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956360)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956376), True, True)).Text = CStr(NullToNum(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956388))))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956404), True, True)).Text = CStr(NullToNum(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956412))))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956424), True, True)).Text = CStr(NullToNum(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956440))))
                ' Decodes the row's note string once; its flags tick two cells and turn the whole
                ' row red, and its id fills another column.
                m_GTIT_BIGO.Decoding(NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956460))))
                If m_GTIT_BIGO.거래표인쇄여부 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956482) Then
                    fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956488), True, True)).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956498)
                End If
                If m_GTIT_BIGO.거래사실확인 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956510) Then
                    fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956516), True, True)).Value = True
                    fps.Rows(mRow).ForeColor = Color.Red
                End If
                If m_GTIT_BIGO.원격전표전송 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956524) Then
                    fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956530), True, True)).Value = True
                    fps.Rows(mRow).ForeColor = Color.Red
                End If
                ' Rows whose key is due on the check date get red text in two columns and a ticked
                ' cell; others are explicitly set to black and unticked.
                If al당일대상autokey.IndexOf(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956546))) > -1 Then
                    fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956572), True, True)).ForeColor = Color.Red
                    fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956584), True, True)).ForeColor = Color.Red
                    fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956596), True, True)).Value = True
                Else
                    fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956604), True, True)).ForeColor = Color.Black
                    fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956616), True, True)).ForeColor = Color.Black
                    fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956628), True, True)).Value = False
                End If
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956636), True, True)).Text = CStr(NullToNum(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956662))))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956688), True, True)).Text = m_GTIT_BIGO.아이디
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956698), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956708)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956718), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956728)))
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956738), True, True)).Text = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956750)))
                ' Only statuses 1 to 6 get text: status n shows config.a주문상태(n - 1) without its
                ' first two characters, and when one column reads 13 that text is further
                ' rewritten by STRT.
                mStatus = CInt(drVAL(NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956762))), True))
                If mStatus >= 1 And mStatus <= 6 Then
                    fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956774), True, True)).Text = SUBS(config.a주문상태(mStatus - 1), 3, 10000000)
                    If drVAL(fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956782), True, True)).Text, True) = 13 Then
                        fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956794), True, True)).Text = STRT(fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956802), True, True)).Text, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956810), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956818))
                    End If
                End If
                ' The raw booking string is kept in the grid so the click and save handlers can
                ' decode a row's schedule without another query.
                m예약정보 = NullToStr(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956826)))
                m_GTIT_BOOK_INFO.Decoding(m예약정보)
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956852), True, True)).Text = m예약정보
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956874), True, True)).Text = m_GTIT_BOOK_INFO.최근저장일시
                ' Shows 기준일 with its weekday from YOIL between fixed pieces of text.
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956890), True, True)).Text = m_GTIT_BOOK_INFO.기준일 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956904) & YOIL(m_GTIT_BOOK_INFO.기준일, False) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956910)
                ' 주기 and 휴일넘김 are used directly as item indexes, so they must lie within the items
                ' of cb반복주기 and cb휴일넘김.
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956916), True, True)).Text = cb반복주기.Items(m_GTIT_BOOK_INFO.주기).ToString()
                fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956924), True, True)).Text = cb휴일넘김.Items(m_GTIT_BOOK_INFO.휴일넘김).ToString()
            End If
            dr = Nothing
        Next
        ' mRow is the last written index, so mRow + 1 rows remain; with no match at all the grid
        ' ends empty.
        fps.RowCount = mRow + 1
        ' The title shows the row count, prefixed by the check date when ck전체보기 is unticked.
        If ck전체보기.Checked Then
            Me.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956936) & CStr(fps.RowCount) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956958)
        Else
            Me.Text = DTOC4(dt체크기준일.Value, False) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956966) & CStr(fps.RowCount) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956988)
        End If
        Me.Cursor = Cursors.Arrow
        If fps.RowCount > 0 Then
            ' -1 picks the last row; other keys are searched for with FSCAN in the key column, and
            ' the test below treats a result of -1 as not found.
            If 선택autokey = -1 Then
                mFindRow = fps.RowCount - 1
            Else
                mFindRow = FSCAN(Fp, CStr(선택autokey), p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3956996), True, True), False, 0)
            End If
            ' Selecting also loads the row into the schedule editors through F업무색상 and scrolls it
            ' to the vertical centre.
            If mFindRow > -1 And 선택autokey > -2 Then
                F업무색상(mFindRow)
                fps.SetActiveCell(mFindRow, 0)
                fps.AddSelection(mFindRow, 0, 1, 1)
                Fp.ShowRow(0, mFindRow, FarPoint.Win.Spread.VerticalPosition.Center)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A header click on column 0 sets every row's tick to the opposite of row 0's current value;
    ''' any other click loads that row's schedule into the editors.
    ''' </summary>
    Private Sub FpImageValue_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        If fps.RowCount = 0 Then Exit Sub
        Dim i As Integer
        Dim 체크 As Boolean
        Dim mRow As Integer = e.Row
        If fps.RowCount > 0 And e.ColumnHeader And e.Column = 0 Then
            체크 = CBool(Not fps.Cells(0, 0).Value)
            For i = 0 To fps.RowCount - 1
                fps.Cells(i, 0).Value = 체크
            Next
        Else
            F업무색상(e.Row)
        End If
    End Sub

    ''' <summary>
    ''' Loads one row's schedule into dt예약기준일, cb반복주기 and cb휴일넘김, and remembers its key in mFps마지막행
    ''' so the next refresh can select it again.
    ''' </summary>
    Private Sub F업무색상(ByVal mRow As Integer)
        Dim beforeFileName As String = ""
        beforeFileName = fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957022), True, True)).Text.TrimEnd
        mFps마지막행 = CInt(drVAL(fps.Cells(mRow, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957044), True, True)).Text, True))

        m_GTIT_BOOK_INFO.Decoding(beforeFileName)
        dt예약기준일.Value = CTOD(m_GTIT_BOOK_INFO.기준일)

        ' A 주기 outside the combo's items falls back to index 0; 휴일넘김 has no such fallback.
        Try
            cb반복주기.SelectedIndex = m_GTIT_BOOK_INFO.주기
        Catch ex As Exception
            cb반복주기.SelectedIndex = 0
        End Try
        cb휴일넘김.SelectedIndex = m_GTIT_BOOK_INFO.휴일넘김

    End Sub

    ''' <summary>
    ''' Writes the schedule from the editors into every row matched by sql외부, then refreshes. The
    ''' rows are loaded through an OleDbCommandBuilder so dazo.Update can generate the update
    ''' statement, which needs the SELECT to return the table's primary key.
    ''' </summary>
    Private Sub bt예약추가변경_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt예약추가변경.Click
        Dim dazo As OleDbDataAdapter
        Dim query2 As String = sql외부
        Dim command As OleDbCommandBuilder
        Dim dadb As OleDbConnection
        Dim dataset As DataTable
        Dim i As Integer
        Dim query As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957070) & query2
        dadb = New OleDbConnection(config.ConnStr)
        dazo = New OleDbDataAdapter(query, dadb)
        command = New OleDbCommandBuilder(dazo)
        dataset = New DataTable
        dazo.Fill(dataset)

        ' One encoded value is built from the editors and the same value goes to every matched
        ' row.
        m_GTIT_BOOK_INFO.기준일 = DTOC4(dt예약기준일.Value, False)
        m_GTIT_BOOK_INFO.주기 = cb반복주기.SelectedIndex
        m_GTIT_BOOK_INFO.휴일넘김 = cb휴일넘김.SelectedIndex

        For i = 0 To dataset.Rows.Count - 1
            dataset.Rows(i)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957178)) = m_GTIT_BOOK_INFO.Encoding()
        Next

        Try
            Me.Cursor = Cursors.WaitCursor
            dazo.Update(dataset)
            F업무조회(mFps마지막행)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
        ' Runs whether or not the update succeeded: the external condition is used once, and the
        ' button and label are hidden.
        sql외부 = ""
        bt예약추가변경.Visible = False
        lb예약대상.Visible = False
    End Sub

    ''' <summary>
    ''' Applies the schedule in the editors to all ticked rows after a confirmation. It counts ticks
    ''' in column 0, builds one list of their keys, loads those rows with a command builder,
    ''' replaces each row's booking string and updates, then refreshes keeping mFps마지막행 selected.
    ''' </summary>
    Private Sub F예약전체변경(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt일괄변경.Click
        Dim dazo As OleDbDataAdapter
        Dim query As String
        Dim cmdb As OleDbCommandBuilder
        Dim mFpCheck카운트 As Integer

        If fps.RowCount = 0 Then Exit Sub

        Dim dadb As OleDbConnection
        Dim dt As DataTable
        Dim i As Integer
        Dim temp아이디 As String

        For i = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True Then
                mFpCheck카운트 += 1
            End If
        Next i
        ' With nothing ticked it warns through SIGN and stops.
        If mFpCheck카운트 = 0 Then
            SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957200), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957230), True, False, True)
            Exit Sub
        End If

        If MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957242) & CStr(mFpCheck카운트) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957258), MsgBoxStyle.YesNo, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957288)) = MsgBoxResult.No Then Exit Sub

        query = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957304)
        For i = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True Then
                ' Each ticked key is followed by a separator; the trim below removes one
                ' character, the separator left after the last key, before the closing text is
                ' added.
                query = query & fps.Cells(i, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957310), True, True)).Text & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957336)
            End If
        Next i

        query = drLEFT(query, query.Length - 1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957342)
        temp아이디 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957348) & query

        dadb = New OleDbConnection(config.ConnStr)
        dazo = New OleDbDataAdapter(temp아이디, dadb)
        cmdb = New OleDbCommandBuilder(dazo)
        dt = New DataTable
        dazo.Fill(dt)

        ' Every ticked row gets the same encoded value, so differing schedules among them are
        ' replaced by one.
        m_GTIT_BOOK_INFO.기준일 = DTOC4(dt예약기준일.Value, False)
        m_GTIT_BOOK_INFO.주기 = cb반복주기.SelectedIndex
        m_GTIT_BOOK_INFO.휴일넘김 = cb휴일넘김.SelectedIndex

        For i = 0 To dt.Rows.Count - 1
            dt.Rows(i)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957456)) = m_GTIT_BOOK_INFO.Encoding()
        Next

        Try
            Me.Cursor = Cursors.WaitCursor
            dazo.Update(dt)
            F업무조회(mFps마지막행)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as F예약전체변경, but sets the booking string of each ticked row to an empty string
    ''' instead of encoding the editors.
    ''' </summary>
    Private Sub F예약전체삭제(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt일괄삭제.Click
        Dim dazo As OleDbDataAdapter
        Dim query As String
        Dim cmdb As OleDbCommandBuilder
        Dim mFpCheck카운트 As Integer

        If fps.RowCount = 0 Then Exit Sub

        Dim dadb As OleDbConnection
        Dim dt As DataTable
        Dim i As Integer
        Dim temp아이디 As String

        For i = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True Then
                mFpCheck카운트 += 1
            End If
        Next i
        If mFpCheck카운트 = 0 Then
            SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957478), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957508), True, False, True)
            Exit Sub
        End If

        If MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957520) & CStr(mFpCheck카운트) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957536), MsgBoxStyle.YesNo, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957566)) = MsgBoxResult.No Then Exit Sub

        query = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957578)
        For i = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True Then
                query = query & fps.Cells(i, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957584), True, True)).Text & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957610)
            End If
        Next i

        query = drLEFT(query, query.Length - 1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957616)
        temp아이디 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957622) & query

        dadb = New OleDbConnection(config.ConnStr)
        dazo = New OleDbDataAdapter(temp아이디, dadb)
        cmdb = New OleDbCommandBuilder(dazo)
        dt = New DataTable
        dazo.Fill(dt)

        For i = 0 To dt.Rows.Count - 1
            dt.Rows(i)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957730)) = ""
        Next

        Try
            Me.Cursor = Cursors.WaitCursor
            dazo.Update(dt)
            F업무조회(mFps마지막행)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the grid when ck전체보기 changes; it is also called by the check-date handler and
    ''' after saving. It does nothing until loading has finished.
    ''' </summary>
    Private Sub F예약전체보기(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck전체보기.CheckedChanged
        If Not 업무설정체크폭조정 Then
            Exit Sub
        End If
        If ck전체보기.Checked Then
            ' Ticking the box cancels today-only mode for all later refreshes; unticking does not
            ' restore it, but F업무조회 still restricts the list because ck전체보기 is unticked.
            is금일알람만 = False
        End If

        ' Remembers the active row's key before the grid is rebuilt so it can be selected again.
        If fps.RowCount > 0 Then
            Dim 대상row As Integer = fps.ActiveRowIndex
            mFps마지막행 = CInt(drVAL(fps.Cells(대상row, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957752), True, True)).Text, True))
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            F업무조회(mFps마지막행)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Replaces dt선택내용 with a fresh read of the reservation rows on each call, so earlier filters
    ''' and removals are lost.
    ''' </summary>
    Public Sub GTIT예약전체읽기()
        Dim dadb As New OleDbConnection(config.ConnStr)

        oda = New OleDbDataAdapter(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957778), dadb)
        dt선택내용 = New DataTable

        oda.Fill(dt선택내용)
    End Sub

    ''' <summary>
    ''' Fills al당일대상autokey with the keys due on dt체크기준일 and, when is금일외삭제 is True, removes every
    ''' other row from dt선택내용.
    ''' </summary>
    Public Sub GTIT예약금일only읽기(ByVal is금일외삭제 As Boolean)
        Dim al당일대상 As New ArrayList
        al당일대상autokey = New ArrayList
        GTIT예약전체읽기()
        Dim mCust, i, j As Integer
        For i = 0 To dt선택내용.Rows.Count - 1
            m_GTIT_BOOK_INFO.Decoding(NullToStr(dt선택내용.Rows(i)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957962))))
            mCust = CInt(dt선택내용.Rows(i)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3957984)))
            ' Rows whose 기준일 is later than the check date cannot be due yet and are skipped; 기준일
            ' is written with DTOC4 by the change handlers, so string order follows date order.
            If m_GTIT_BOOK_INFO.기준일 > DTOC4(dt체크기준일.Value, False) Then Continue For
            예약날자체크(m_GTIT_BOOK_INFO, dt체크기준일.Value.AddDays(0), mCust)
        Next
        If is금일외삭제 Then
            ' Walks backwards so RemoveAt does not shift rows still to be checked.
            For j = dt선택내용.Rows.Count - 1 To 0 Step -1
                Dim dr As DataRow = dt선택내용.Rows(j)
                If al당일대상autokey.IndexOf(dr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958002))) = -1 Then
                    dt선택내용.Rows.RemoveAt(j)
                End If
                dr = Nothing
            Next
        End If
    End Sub

    ''' <summary>
    ''' Decides whether a schedule falls on mCheckDay by stepping occurrences forward from 기준일
    ''' according to 주기 and comparing each, after holiday adjustment, with the check day; a match
    ''' adds mCust to al당일대상autokey. Kinds 7 to 10 are handed to 예약날자체크2, which tests the check
    ''' day's own pattern instead.
    ''' </summary>
    Private Sub 예약날자체크(ByVal gbookInfo As GTIT_BOOK_INFO, ByVal mCheckDay As System.DateTime, ByVal mCust As Integer)
        Dim mDates As ArrayList = New ArrayList
        Dim temp연도 As ArrayList = New ArrayList
        Dim nn2 As Integer
        Dim mGijunDay, baseTemp As String
        Dim mBaseday, mLastDate As Date
        Dim bln출력 As Boolean = False

        mGijunDay = gbookInfo.기준일
        mLastDate = CTOD(mGijunDay)
        mBaseday = CTOD(mGijunDay)
        Dim mBasemm As Integer
        Dim mBaseyy As Integer = mBaseday.Day
        mBasemm = CInt(mBaseday.DayOfWeek)
        baseTemp = SUBS(mGijunDay, 6, 5)
        nn2 = 0
        ' Occurrences are tried up to ten days past the check day, so a later occurrence whose
        ' holiday adjustment lands on the check day can still match.
        Do While mLastDate <= mCheckDay.AddDays(10)
            Select Case gbookInfo.주기
                ' Kind 0 is a single occurrence: only 기준일 itself is compared, then the method
                ' returns.
                Case 0
                    If DTOC(전표날짜휴일적용변환(gbookInfo, mLastDate), False, 0) = DTOC(mCheckDay, False, 0) Then
                        al당일대상autokey.Add(mCust)
                    End If
                    Exit Sub

                Case 1
                    If DTOC(전표날짜휴일적용변환(gbookInfo, mLastDate), False, 0) = DTOC(mCheckDay, False, 0) Then
                        al당일대상autokey.Add(mCust)
                        Exit Sub
                    End If
                    mLastDate = mLastDate.AddDays(1)

                Case 2
                    If DTOC(전표날짜휴일적용변환(gbookInfo, mLastDate), False, 0) = DTOC(mCheckDay, False, 0) Then
                        al당일대상autokey.Add(mCust)
                        Exit Sub
                    End If
                    mLastDate = mLastDate.AddDays(7)

                ' Monthly steps are taken from mBaseday with a growing count rather than from the
                ' last date, so month-end days recover. Example: a 기준일 on the 31st gives the 30th
                ' in a 30-day month and the 31st again the month after; adding a month to the
                ' previous date would keep the 30th.
                Case 3
                    If DTOC(전표날짜휴일적용변환(gbookInfo, mLastDate), False, 0) = DTOC(mCheckDay, False, 0) Then
                        al당일대상autokey.Add(mCust)
                        Exit Sub
                    End If
                    nn2 += 1
                    mLastDate = mBaseday.AddMonths(nn2)

                Case 4
                    If DTOC(전표날짜휴일적용변환(gbookInfo, mLastDate), False, 0) = DTOC(mCheckDay, False, 0) Then
                        al당일대상autokey.Add(mCust)
                        Exit Sub
                    End If
                    ' Yearly steps add to the previous date, so a 29 February base moves to the
                    ' 28th and stays there in later years.
                    mLastDate = mLastDate.AddYears(1)

                Case 5
                    If DTOC(전표날짜휴일적용변환(gbookInfo, mLastDate), False, 0) = DTOC(mCheckDay, False, 0) Then
                        al당일대상autokey.Add(mCust)
                        Exit Sub
                    End If
                    ' Quarterly and half-yearly occurrences use the same from-base stepping as
                    ' monthly, with 3 and 6 months per step.
                    nn2 += 1
                    mLastDate = mBaseday.AddMonths(nn2 * 3)

                Case 6
                    If DTOC(전표날짜휴일적용변환(gbookInfo, mLastDate), False, 0) = DTOC(mCheckDay, False, 0) Then
                        al당일대상autokey.Add(mCust)
                        Exit Sub
                    End If
                    nn2 += 1
                    mLastDate = mBaseday.AddMonths(nn2 * 6)

                Case 7, 8, 9, 10
                    예약날자체크2(gbookInfo, mCheckDay.Date, mCust)
                    Exit Sub

            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Tests whether mCheckDay itself fits the pattern for 주기, then applies the holiday rule and
    ''' adds mCust if the result is the check date and the key is not already listed. From 예약날자체크
    ''' only kinds 7 to 10 arrive here.
    ''' </summary>
    Private Sub 예약날자체크2(ByVal gbookInfo As GTIT_BOOK_INFO, ByVal mCheckDay As System.DateTime, ByVal mCust As Integer)
        Dim temp연도 As ArrayList = New ArrayList
        Dim mDates As ArrayList = New ArrayList
        Dim nn2 As Integer
        Dim mGijunDay, baseTemp As String
        Dim mBaseday, mLastDate, out휴일넘김처리 As Date
        Dim i As Integer
        Dim bln출력 As Boolean = False

        mGijunDay = gbookInfo.기준일
        mBaseday = CTOD(mGijunDay)
        Dim mBasemm As Integer
        ' mBaseyy holds the day of month of 기준일 and mBasemm its weekday number.
        Dim mBaseyy As Integer = mBaseday.Day
        mBasemm = CInt(mBaseday.DayOfWeek)
        baseTemp = SUBS(mGijunDay, 6, 5)
        nn2 = 0

        Select Case gbookInfo.주기
            Case 1
                bln출력 = True
            Case 2
                If mBasemm = CInt(mCheckDay.DayOfWeek) Then
                    bln출력 = True
                End If
            Case 3
                If mBaseyy = mCheckDay.Day Then
                    bln출력 = True
                End If
            Case 4
                If baseTemp = SUBS(DTOC4(mCheckDay, False), 6, 5) Then
                    bln출력 = True
                End If
            Case 5
                ' Builds the four months reached by adding 3, 6, 9 and 12 months to the base,
                ' which include the base month itself. Example: a base in month 2 gives 5, 8, 11
                ' and 2; the check day must also share the base's day of month.
                temp연도 = New ArrayList
                mLastDate = mBaseday
                For i = 1 To 4
                    mLastDate = mLastDate.AddMonths(3)
                    temp연도.Add(mLastDate.Month)
                Next
                If mBaseyy = mCheckDay.Day AndAlso temp연도.IndexOf(mCheckDay.Month) > -1 Then
                    bln출력 = True
                End If
            Case 6
                temp연도 = New ArrayList
                mLastDate = mBaseday
                For i = 1 To 2
                    mLastDate = mLastDate.AddMonths(6)
                    temp연도.Add(mLastDate.Month)
                Next
                If mBaseyy = mCheckDay.Day AndAlso temp연도.IndexOf(mCheckDay.Month) > -1 Then
                    bln출력 = True
                End If

            ' The first day of the check month that has the base's weekday.
            Case 7
                mDates = New ArrayList
                For i = 1 To System.DateTime.DaysInMonth(mCheckDay.Year, mCheckDay.Month)
                    mLastDate = New System.DateTime(mCheckDay.Year, mCheckDay.Month, i)
                    If mLastDate.DayOfWeek = mBaseday.DayOfWeek Then
                        mDates.Add(mLastDate)
                        Exit For
                    End If
                Next
                If mDates.IndexOf(mCheckDay) > -1 Then
                    bln출력 = True
                End If

            ' Scans backwards from the month's last day for the last day with the base's weekday.
            Case 8
                mDates = New ArrayList
                For i = System.DateTime.DaysInMonth(mCheckDay.Year, mCheckDay.Month) To 1 Step -1
                    mLastDate = New System.DateTime(mCheckDay.Year, mCheckDay.Month, i)
                    If mLastDate.DayOfWeek = mBaseday.DayOfWeek Then
                        mDates.Add(mLastDate)
                        Exit For
                    End If
                Next
                If mDates.IndexOf(mCheckDay) > -1 Then
                    bln출력 = True
                End If

            ' Counts days with the base's weekday through the month and keeps the 1st and 3rd;
            ' kind 10 keeps the 2nd and 4th. Example: a base on a Tuesday matches the first and
            ' third Tuesdays of the check month.
            Case 9
                mDates = New ArrayList
                For i = 1 To System.DateTime.DaysInMonth(mCheckDay.Year, mCheckDay.Month)
                    mLastDate = New System.DateTime(mCheckDay.Year, mCheckDay.Month, i)
                    If mLastDate.DayOfWeek = mBaseday.DayOfWeek Then
                        nn2 += 1
                        If nn2 = 1 Or nn2 = 3 Then
                            mDates.Add(mLastDate)
                        End If
                    End If
                Next
                If mDates.IndexOf(mCheckDay) > -1 Then
                    bln출력 = True
                End If

            Case 10
                mDates = New ArrayList
                For i = 1 To System.DateTime.DaysInMonth(mCheckDay.Year, mCheckDay.Month)
                    mLastDate = New System.DateTime(mCheckDay.Year, mCheckDay.Month, i)
                    If mLastDate.DayOfWeek = mBaseday.DayOfWeek Then
                        nn2 += 1
                        If nn2 = 2 Or nn2 = 4 Then
                            mDates.Add(mLastDate)
                        End If
                    End If
                Next
                If mDates.IndexOf(mCheckDay) > -1 Then
                    bln출력 = True
                End If
        End Select

        If bln출력 Then
            If gbookInfo.휴일넘김 >= 1 Then
                If gbookInfo.휴일넘김 = 1 Then
                    out휴일넘김처리 = m_CSchedule.F휴일넘김처리(mCheckDay, True)
                Else
                    out휴일넘김처리 = m_CSchedule.F휴일넘김처리(mCheckDay, False)
                End If
            Else
                out휴일넘김처리 = mCheckDay
            End If
            ' mCheckDay is the check date itself, so the key is added only when the holiday rule
            ' leaves that day unchanged; the IndexOf test keeps the key from being listed twice.
            If DTOC4(out휴일넘김처리, False) = DTOC4(dt체크기준일.Value, False) AndAlso al당일대상autokey.IndexOf(mCust) = -1 Then
                al당일대상autokey.Add(mCust)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns d shifted by the schedule's holiday rule: 휴일넘김 1 calls F휴일넘김처리 with True, 2 or more
    ''' with False, and 0 or less returns d as it is.
    ''' </summary>
    Private Function 전표날짜휴일적용변환(ByVal gbookInfo As GTIT_BOOK_INFO, ByVal d As DateTime) As Date
        If gbookInfo.휴일넘김 >= 1 Then
            If gbookInfo.휴일넘김 = 1 Then
                Return m_CSchedule.F휴일넘김처리(d, True)
            End If
            Return m_CSchedule.F휴일넘김처리(d, False)
        End If
        Return d
    End Function

    ''' <summary>
    ''' Stores the option under its own setting key; F업무설정 reads that setting back and it overrides
    ''' the flag kept in the layout string.
    ''' </summary>
    Private Sub ck예약자동알림_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck예약자동알림.CheckedChanged
        If Not 업무설정체크폭조정 Then Exit Sub
        cfg(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958020), StrIF(ck예약자동알림.Checked, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958044), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958050)))
    End Sub

    ''' <summary>
    ''' Creates vouchers from the ticked rows. Before asking, it warns once if a ticked row was
    ''' already saved on the chosen voucher date, comparing the first ten characters of 최근저장일시 with
    ''' that date; any answer but Yes cancels. After a successful save the list is refreshed.
    ''' </summary>
    Private Sub bt전표저장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전표저장.Click
        Dim mFpCheck카운트 As Integer
        Dim i As Integer
        Dim bln첫경고 As Boolean = True
        If fps.RowCount = 0 Then Exit Sub

        For i = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True Then
                mFpCheck카운트 += 1
                m예약정보 = fps.Cells(i, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958056), True, True)).Text
                m_GTIT_BOOK_INFO.Decoding(m예약정보)
                ' bln첫경고 limits the warning to the first such row; i + 1 shows its one-based
                ' position in the grid.
                If bln첫경고 AndAlso drLEFT(m_GTIT_BOOK_INFO.최근저장일시, 10) = DTOC4(dt전표저장일.Value, False) Then
                    bln첫경고 = False
                    If MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958078) & CStr(i + 1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958138), MsgBoxStyle.YesNo, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958176)) <> MsgBoxResult.Yes Then
                        Exit Sub
                    End If
                End If
            End If
        Next
        If mFpCheck카운트 = 0 Then
            SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958202), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958232), True, False, True)
            Exit Sub
        End If

        If MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958244) & CStr(mFpCheck카운트) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958264), MsgBoxStyle.YesNo, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958298)) = MsgBoxResult.No Then Exit Sub
        ' On failure F예약거래List로_단순전표생성 has shown its own error and the list is not refreshed.
        If F예약거래List로_단순전표생성() Then
            MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958310))
            F예약전체보기(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Same checks as bt전표저장_Click, then opens the voucher search of GURMULTI for the voucher date,
    ''' limited to the vouchers just created in al대상기간별cust.
    ''' </summary>
    Private Sub bt거래표_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt거래표.Click
        Dim mFpCheck카운트 As Integer
        Dim GM As GURMULTI
        Dim i As Integer
        Dim bln첫경고 As Boolean = True

        If fps.RowCount = 0 Then Exit Sub

        For i = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True Then
                mFpCheck카운트 += 1
                m예약정보 = fps.Cells(i, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958328), True, True)).Text
                m_GTIT_BOOK_INFO.Decoding(m예약정보)
                If bln첫경고 AndAlso drLEFT(m_GTIT_BOOK_INFO.최근저장일시, 10) = DTOC4(dt전표저장일.Value, False) Then
                    bln첫경고 = False
                    If MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958350) & CStr(i + 1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958410), MsgBoxStyle.YesNo, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958448)) <> MsgBoxResult.Yes Then
                        Exit Sub
                    End If
                End If
            End If
        Next
        If mFpCheck카운트 = 0 Then
            SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958474), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958504), True, False, True)
            Exit Sub
        End If

        If MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958516) & CStr(mFpCheck카운트) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958536), MsgBoxStyle.YesNo, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958590)) = MsgBoxResult.No Then Exit Sub

        If F예약거래List로_단순전표생성() Then
            If al대상기간별cust.Count = 0 Then Exit Sub
            GM = New GURMULTI
            GM.F전표찾기(DTOC(dt전표저장일.Value, False, 0), DTOC(dt전표저장일.Value, False, 0), al대상기간별cust, False)
            F예약전체보기(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Same checks again; after saving, the new vouchers' numbers are joined into one condition for
    ''' VATMULTI, which is shown modally before the list refreshes.
    ''' </summary>
    Private Sub F예약거래List로_계산서거래처확인증ONLY(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전자계산서.Click
        Dim mid자동번호들 As String = ""
        Dim GM As VATMULTI
        Dim mFpCheck카운트 As Integer
        Dim i As Integer
        Dim bln첫경고 As Boolean = True

        If fps.RowCount = 0 Then Exit Sub

        For i = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True Then
                mFpCheck카운트 += 1
                m예약정보 = fps.Cells(i, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958620), True, True)).Text
                m_GTIT_BOOK_INFO.Decoding(m예약정보)
                If bln첫경고 AndAlso drLEFT(m_GTIT_BOOK_INFO.최근저장일시, 10) = DTOC4(dt전표저장일.Value, False) Then
                    bln첫경고 = False
                    If MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958642) & CStr(i + 1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958702), MsgBoxStyle.YesNo, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958740)) <> MsgBoxResult.Yes Then
                        Exit Sub
                    End If
                End If
            End If
        Next
        If mFpCheck카운트 = 0 Then
            SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958766), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958796), True, False, True)
            Exit Sub
        End If
        If MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958808) & CStr(mFpCheck카운트) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958828), MsgBoxStyle.YesNo, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958884)) = MsgBoxResult.No Then Exit Sub

        If F예약거래List로_단순전표생성() Then
            If al대상기간별cust.Count = 0 Then Exit Sub
            For i = 0 To al대상기간별cust.Count - 1
                ' Each entry ends with the voucher number padded to five characters; drRIGHT takes
                ' those five and drVAL turns them back into a number. Only numbers are passed; all
                ' vouchers of one run share the date in dt전표저장일.
                mid자동번호들 = mid자동번호들 & CStr(drVAL(drRIGHT(CStr(al대상기간별cust(i)), 5), True)) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958918)
            Next
            ' Drops the trailing one-character separator and wraps the list in fixed text.
            mid자동번호들 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958924) & drLEFT(mid자동번호들, mid자동번호들.Length - 1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958950)
            GM = New VATMULTI
            GM.예약거래ddate조건 = mid자동번호들
            GM.ShowDialog()
            F예약전체보기(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Copies the lines of each ticked source voucher into a new voucher dated dt전표저장일, stamps the
    ''' reservation row's 최근저장일시, writes a further record for the new voucher and collects its key
    ''' in al대상기간별cust. Returns False on the first failed line insert, True otherwise. Callers reach
    ''' it only after confirming at least one ticked row.
    ''' </summary>
    Private Function F예약거래List로_단순전표생성() As Boolean
        Dim 생성건수, mSeq As Integer
        Dim dazo As OleDbDataAdapter
        Dim mType As Integer
        Dim cmd전표 As OleDbCommand
        Dim dadb As OleDbConnection
        Dim sql조건 As String = ""
        Dim m전표 As TIOSHEET
        Dim mJunNo, i As Integer
        Dim nr, m구분 As Integer
        Dim mDay As String
        Dim mNo As Integer
        Dim A_BIGO2 As IL91_BIGO2
        Dim m_GT_BIGO As GTIT_BIGO
        Dim query, m전표일자 As String
        Dim mYear As String = drLEFT(DTOC4(Today, False), 4)
        al대상기간별년도 = New ArrayList
        al대상기간별cust = New ArrayList
        Dim mNewJunNo As Integer

        For nr = 0 To fps.RowCount - 1
            If fps.Cells(nr, 0).Value = True Then
                ' Reads the source date from the third character on, and lowers mYear to the
                ' earliest year among ticked rows so the union query below covers it.
                m전표일자 = SUBS(fps.Cells(nr, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958956), True, True)).Text, 3, 10000000)
                If mYear > YEAR4(m전표일자) Then
                    mYear = YEAR4(m전표일자)
                End If
                mJunNo = CInt(drVAL(fps.Cells(nr, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958968), True, True)).Text, True))
                m구분 = CInt(drVAL(fps.Cells(nr, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958980), True, True)).Text, True))
                mType = CInt(drVAL(fps.Cells(nr, p_fp유틸.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3958992), True, True)).Text, True))
                sql조건 = sql조건 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959018) & m전표일자 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959038) & mJunNo & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959062)
                ' Keeps date, number, 구분 and type of each ticked row for the per-voucher loop.
                al대상기간별년도.Add(New String() {m전표일자, mJunNo.ToString(), m구분.ToString(), mType.ToString()})
            End If
        Next

        ' Drops the last four characters, the joiner left after the last row's piece.
        sql조건 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959076) & drLEFT(sql조건, sql조건.Length - 4) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959082)
        query = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959088)
        ' UNION_ALL_전표 spreads the query over the yearly tables from mYear to the current year.
        query = UNION_ALL_전표(CInt(drVAL(mYear, True)), Today.Year, query, 1)
        query = query & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959128) & sql조건 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959146)

        dadb = New OleDbConnection(config.ConnStr)
        ' One open connection is shared by every command below and closed in the Finally.
        dadb.Open()
        Try
        cmd전표 = dadb.CreateCommand()
        ' OleDb binds parameters by position, not by name, so the order of these Add calls has to
        ' match the order of placeholders in the insert text.
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959202), OleDbType.Integer)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959214), OleDbType.Integer)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959232), OleDbType.VarChar, 8)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959248), OleDbType.Integer)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959270), OleDbType.Integer)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959284), OleDbType.Integer)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959298), OleDbType.VarChar, 255)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959312), OleDbType.Decimal)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959328), OleDbType.Decimal)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959338), OleDbType.Decimal)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959350), OleDbType.Decimal)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959362), OleDbType.Integer)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959372), OleDbType.Integer)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959390), OleDbType.Decimal)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959402), OleDbType.VarChar, 255)
        cmd전표.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959418), OleDbType.Integer)

        m전표 = New TIOSHEET
        A_BIGO2 = New IL91_BIGO2
        m_GT_BIGO = New GTIT_BIGO
        dazo = New OleDbDataAdapter(query, dadb)
        dt선택분류표 = New DataTable
        dazo.Fill(dt선택분류표)

        ' Each ticked voucher gets its own new number from F신규번호 for the save date.
        For nr = 0 To al대상기간별년도.Count - 1
            mDay = CStr(al대상기간별년도(nr)(0))
            mNo = CInt(al대상기간별년도(nr)(1))
            ' Narrows the fetched lines to this source voucher by date and number; mSeq renumbers
            ' its lines from 1.
            dt선택분류표.DefaultView.RowFilter = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959434) & mDay & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959452) & CStr(mNo)
            m전표.mDate = DTOC(dt전표저장일.Value, False, 0)
            mNewJunNo = m전표.F신규번호(dadb, m전표.mDate, "", "", True)
            m전표.mJunNo = mNewJunNo
            mSeq = 0
            ' F전표보호 is called with False before the lines are written and with True after each
            ' insert, in the Finally as well as on failure.
            m전표.F전표보호(dadb, False)
            For i = 0 To dt선택분류표.DefaultView.Count - 1
                Dim drv As DataRowView = dt선택분류표.DefaultView(i)
                생성건수 += 1
                mSeq += 1
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959476)).Value = m전표.mDate
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959492)).Value = m전표.mJunNo
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959504)).Value = mSeq
                ' With ck견적매출저장 ticked, lines of kind config.xKIND.견적 are stored with kind 3;
                ' other lines keep their source kind.
                If ck견적매출저장.Checked And drv(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959522)) = config.xKIND.견적 Then
                    cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959534)).Value = 3
                Else
                    cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959548)).Value = drv(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959562))
                End If
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959574)).Value = drv(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959596))
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959616)).Value = drv(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959630))
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959642)).Value = drv(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959656))
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959668)).Value = drv(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959678))
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959686)).Value = drv(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959702))
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959716)).Value = drv(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959728))
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959738)).Value = drv(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959750))
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959760)).Value = drv(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959770))
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959778)).Value = drv(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959796))
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959812)).Value = drv(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959824))
                ' The note string is decoded, given a fresh timestamp and re-encoded, so each copy
                ' carries the time it was made.
                A_BIGO2.Decoding(CStr(drv(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959834))))
                A_BIGO2.TimeStamp = util.TimeStamp()
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959846)).Value = A_BIGO2.Encoding()
                cmd전표.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959862)).Value = 0
                ' The table name uses the first two characters of the new date, so the insert goes
                ' to the table matching the save date rather than the source date.
                cmd전표.CommandText = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959878) & drLEFT(m전표.mDate, 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3959910) & REPL(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960104), 15) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960112)
                Try
                    cmd전표.ExecuteNonQuery()
                Catch ex As Exception
                    m전표.F전표보호(dadb, True)
                    MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960120) & ex.Message, MsgBoxStyle.Critical, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960154))
                    ' Lines and vouchers already written stay in place; the caller sees False and
                    ' skips its follow-up.
                    Return False
                Finally
                    m전표.F전표보호(dadb, True)
                End Try
                drv = Nothing
                ' Daily totals, the outstanding check for the first five characters of the date,
                ' and the work log are updated after each inserted line.
                ILUTIL.F일결산표시(dadb, m전표.mDate, False)
                MainUt.MISUCHECK("", drLEFT(m전표.mDate, 5), dadb)
                MainUt.F작업로그기록(dadb, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960172) & mDay & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960182) & CStr(mNo) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960188) & m전표.mDate & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960200) & CStr(m전표.mJunNo), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960206), False, "", 0, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960222))
            Next

            ' Finds the reservation row for this source voucher by year and number; if dt선택내용 has
            ' no such row, nothing is stamped and no extra record is written.
            dt선택내용.DefaultView.RowFilter = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960228) & YEAR4(mDay) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960246) & CStr(mNo)
            If dt선택내용.DefaultView.Count > 0 Then
                Dim drv2 As DataRowView = dt선택내용.DefaultView(0)
                m예약정보 = NullToStr(drv2(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960270)))
                m_GTIT_BOOK_INFO.Decoding(m예약정보)
                ' 최근저장일시 takes the server clock; the save handlers compare its first ten
                ' characters with the voucher date to warn about saving twice.
                m_GTIT_BOOK_INFO.최근저장일시 = Format(config.x서버시계, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960292))
                cmd전표.CommandText = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960334) & m_GTIT_BOOK_INFO.Encoding() & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960392) & drv2(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960428))
                cmd전표.ExecuteNonQuery()
                If ck견적매출저장.Checked And drv2(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960446)) = config.xKIND.견적 Then
                    m구분 = 3
                Else
                    m구분 = CInt(drv2(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960458)))
                End If
                ' The second statement carries the new voucher's year, 구분 and number together with
                ' fields of the reservation row; 구분 follows the same 견적 rule as the lines.
                cmd전표.CommandText = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960470) & YEAR4(m전표.mDate) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960602) & m구분 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960610) & m전표.mJunNo & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960616) & _
                    drv2(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960622)) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960634) & NullToStr(drv2(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960642))) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960652) & _
                    NullToStr(drv2(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960662))) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960672) & NullToStr(drv2(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960682))) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960694) & _
                    NullToNum(drv2(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960702))) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960710)
                cmd전표.ExecuteNonQuery()
                drv2 = Nothing
            End If
            ' One key per ticked voucher is added, even when its filter matched no lines.
            al대상기간별cust.Add(m전표.mDate & drSTR(m전표.mJunNo, 5))
        Next
        Finally
            dadb.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Changing the check date recomputes which rows are due and rebuilds the grid.
    ''' </summary>
    Private Sub dt체크기준일_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt체크기준일.ValueChanged
        F예약전체보기(sender, e)
    End Sub

    ''' <summary>
    ''' Each step changes dt체크기준일 and so triggers a full refresh through its ValueChanged handler.
    ''' </summary>
    Private Sub bt체크전일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt체크전일.Click
        dt체크기준일.Value = dt체크기준일.Value.AddDays(-1)
    End Sub

    Private Sub bt체크후일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt체크후일.Click
        dt체크기준일.Value = dt체크기준일.Value.AddDays(1)
    End Sub

    ''' <summary>
    ''' The voucher date only affects later saves, so changing it does not refresh the list.
    ''' </summary>
    Private Sub bt저장전일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장전일.Click
        dt전표저장일.Value = dt전표저장일.Value.AddDays(-1)
    End Sub

    Private Sub bt저장후일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장후일.Click
        dt전표저장일.Value = dt전표저장일.Value.AddDays(1)
    End Sub

    ''' <summary>
    ''' ValueChanged fires only when the value differs, so the refresh runs only if the check date
    ''' was not already today.
    ''' </summary>
    Private Sub lb체크기준일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lb체크기준일.Click
        dt체크기준일.Value = Today
    End Sub

    Private Sub lb전표저장일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lb전표저장일.Click
        dt전표저장일.Value = Today
    End Sub

    ''' <summary>
    ''' Builds the year-spanning query: one year clause for a single year, otherwise the start year
    ''' plus one clause per following year, each formatted by ToString with a fixed format. The same
    ''' year text is inserted at three places after 조건. Example: start 22 and end 24 give a clause
    ''' for 22 followed by ones for 23 and 24.
    ''' </summary>
    Private Function F연도별조회쿼리(ByVal 시작연도 As String, ByVal 종료연도 As String, ByVal 조건 As String) As String
        Dim sql연도 As String
        Dim sql As String
        Dim i As Integer

        sql연도 = ""
        If 시작연도 = 종료연도 Then
            sql연도 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960716) & 시작연도
        Else
            sql연도 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960752) & 시작연도
            ' The years are parsed as Int16, so both must be numeric strings; the loop counts up
            ' and adds nothing when the end is not above the start.
            For i = Convert.ToInt16(시작연도) + 1 To Convert.ToInt16(종료연도)
                sql연도 = sql연도 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960788) & i.ToString(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960846))
            Next
        End If
        sql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3960854) & 조건 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3963702) & sql연도 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3963802) & sql연도 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3963920) & sql연도 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3964600)
        Return sql
    End Function

End Class
