' Produces a day-by-day report for one chosen month, for either sales or purchases and grouped by
' customers or employees, and hands it to a frmPRINT window. The print button fixes the month,
' puts the form in a busy state through IO_PRINT_STOP(True) and starts 스레드용 on a separate thread.
' That thread loads the selected customers or employees with their amounts carried up to the
' month, loads the item table, adds each transaction of the month into the grid row for its day,
' and finally turns day columns into running totals. It reports back to the form only through
' fields: nXDAY_PB_CNT for progress and bXDAY_PRINT_FLAG when the grid is ready. Timer1, running
' on the form, polls those fields, updates the progress bar and elapsed time, and shows the print
' window once the flag is set.
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Threading
Public Class PANWOL

    ''' <summary>
    ''' Designer constructor; WORK and custWORK keep the defaults from their field initialisers,
    ''' which run before this body.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Report kind; Load, the worker and rd_Changed compare it with MovHelp keys, and the
    ''' sales/purchase radio buttons rewrite it.
    ''' </summary>
    Public WORK As String = MovHelp("MOVPMGWL")
    ''' <summary>
    ''' Chooses whether transactions are matched by customer or by employee; rd개인단체코드_CheckedChanged
    ''' overwrites it, and the worker picks its SQL and matching rule from it.
    ''' </summary>
    Public custWORK As String = MovHelp("MOVPCUGW")

    ''' <summary>
    ''' Lets a caller choose the report kind before Load runs, so Load checks the radio button that
    ''' matches this value.
    ''' </summary>
    Sub New(ByVal WORK As String)
        MyBase.New()
        InitializeComponent()
        Me.WORK = WORK
    End Sub

    ''' <summary>
    ''' Stays False until Load finishes, so the saving handler of cb간이이익법 ignores the selection
    ''' changes made while the form is being set up.
    ''' </summary>
    Dim ChkLoad As Boolean = False

    ''' <summary>
    ''' Scratch copies of the columns of the transaction being processed; the worker overwrites them
    ''' for every row, so they hold nothing useful between runs.
    ''' </summary>
    Dim sGEUMAK As String
    Dim sGENAME As String
    Dim sGEDANWI As String
    Dim sGEGYU As String
    Dim sGEBIGO As String
    Dim sGEMEMO As String
    Dim nGEKOD As Integer
    Dim nGEGCOD As Integer
    Dim nGEJUM As Integer
    Dim nGEJEONG As Integer
    Dim nIPSA As Integer
    Dim nGESA As Integer
    Dim bINOUT As Integer
    Dim nPEUNG As Decimal
    Dim nSINGSU As Decimal
    Dim nSINGGAN As Decimal
    Dim nSINGAMT As Decimal
    Dim nSINGVAT As Decimal
    Dim nGEACCOD As Integer
    Dim nSTRNO As Integer
    Dim nXDAY_PRINT_Count As Integer
    Dim nXDAY_ROW_Count As Integer
    ''' <summary>
    ''' Month key made of the leading five characters of the month's first date; it is the lower
    ''' bound of the transaction query and feeds the row date helpers.
    ''' </summary>
    Dim sXDAY_YYMM As String
    ''' <summary>
    ''' Set by the print button: the first day of the chosen month here, and its last day from
    ''' ENDDAY on the next field; both go to DemoCheck and CDatePrice.
    ''' </summary>
    Dim sXDAY_YMD As String
    Dim sXDAY_YMD_2 As String
    ''' <summary>
    ''' Year and month handed to DemoCheck; nothing else in this class assigns them, and
    ''' cYY(nXDAY_YEAR) picks the year-specific table in the queries.
    ''' </summary>
    Dim nXDAY_YEAR As Integer
    Dim nXDAY_MONTH As Integer

    Private Sub PANWOL_Load(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
                        Handles MyBase.Load

        ' KeyPreview routes key presses to the form first, which PANWOL_KeyUp needs to close on
        ' Escape from any control.
        KeyPreview = True

        ' Colour setting 0 keeps the system colour; any other value applies the menu background
        ' colour and recolours the three buttons to match.
        If cfgFCOLOR = 0 Then
            BackColor = SystemColors.Control
        Else
            BackColor = cfg메뉴바탕색
            F버튼색상처리(BackColor, bt인쇄, bt종료, bt출력대분류)
        End If

        cb거래처정렬.MaxDropDownItems = 20
        ' The month picker cannot go before January of the year held in svSTARTYEAR, and it starts
        ' on the month of x가상시계 by keeping the leading characters of the formatted date and
        ' appending "01" as the day.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01-01")
        dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy-MM"
        '
        If WORK = MovHelp("MOVPPANG") Then
            rd판매.Checked = True
        Else
            rd구매.Checked = True
        End If
        '
        If custWORK = MovHelp("MOVPCUGU") Then
            rd거래처.Checked = True
        Else
            rd사원.Checked = True
        End If
        cb간이이익법.DataSource = a간이이익법
        ' The stored setting is 1-based and the combo index 0-based, so a stored 2 selects the
        ' second entry; cb간이이익법_SelectedIndexChanged adds the 1 back.
        cb간이이익법.SelectedIndex = svFWONGA2 - 1
        kind시작.Maximum = x계정최대인덱스
        kind끝.Maximum = x계정최대인덱스
        '
        If ChkPass("PANWOL", 44, "") = False Or ChkPass("PANWOL2", 45, "") = False Then
            kind시작.Enabled = False
            kind끝.Enabled = False
            If ChkPass("PANBEON", 45, "") = False Then
                kind시작.Value = 2
                kind끝.Value = 2
            Else
                kind시작.Value = 1
                kind끝.Value = 1
            End If
        End If

        ' While MAINWORK equals MovHelp("MOVPOINT"), the profit method cannot be changed from this
        ' form.
        If MAINWORK = MovHelp("MOVPOINT") Then
            cb간이이익법.Enabled = False
        End If
        rd사원.Text = SaName("사원")
        ' Set last so that only changes the user makes after loading are saved by the
        ' profit-method handler.
        ChkLoad = True

    End Sub

    ''' <summary>
    ''' Runs on the UI thread while a report is being built; IO_PRINT_STOP(True) enables it and
    ''' IO_PRINT_STOP(False) disables it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles Timer1.Tick

        PB_Update()
        ' Elapsed seconds since IO_PRINT_STOP(True) stamped nSAVE_ToSECOND; the label changes only
        ' when the value is positive.
        Dim nXDAY_TIME As Integer = ToSECOND(Now()) - nSAVE_ToSECOND

        If nXDAY_TIME > 0 Then lbTIME.Text = ToTIME(nXDAY_TIME, False)

        ' The worker sets this flag as its last step; IO_PRINT_STOP(False) clears it and stops the
        ' timer before the window is shown, so each run shows the report once.
        If bXDAY_PRINT_FLAG Then '출력할게 있을때   
            IO_PRINT_STOP(False)   '인쇄중지 
            ' With no print delay configured the report opens as a child of the main window;
            ' otherwise it opens as a separate window.
            If cfg숫자(cfg숫자관리_Delay_Print_Time, , "") = 0 Then fmPrint.MdiParent = n메인폼
            fmPrint.Show()
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the worker's row counter into the progress bar.
    ''' </summary>
    Private Sub PB_Update()

        ' Skips while the maximum is still unset (before the transaction count is known) and when
        ' the counter has passed the maximum.
        If PBar1.Maximum <= 0 Or nXDAY_PB_CNT > PBar1.Maximum Then Exit Sub

        PBar1.Value = nXDAY_PB_CNT
        ' Percentage to one decimal; for example, 37 of 200 rows gives 18.5%.
        lbPer.Text = ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & "%"

    End Sub


    ''' <summary>
    ''' Switches the form between busy (True) and idle (False): the timer, the print button and the
    ''' four option groups toggle together, and the close button caption doubles as the stop
    ''' command.
    ''' </summary>
    Private Sub IO_PRINT_STOP(ByVal tF As Boolean)

        ' Cleared in both directions so a leftover ready flag cannot trigger a second display.
        bXDAY_PRINT_FLAG = False

        Timer1.Enabled = tF
        bt인쇄.Enabled = Not tF

        gb출력범위.Enabled = Not tF
        gb출력기간.Enabled = Not tF
        gb출력조건.Enabled = Not tF
        gb선택사항.Enabled = Not tF

        If tF Then
            ' Start time for the elapsed-time label in Timer1_Tick.
            nSAVE_ToSECOND = ToSECOND(Now())
            bt종료.Text = MovHelp("MOVCSTOP")
        Else
            Cursor = Cursors.Arrow
            bt종료.Text = MovHelp("MOVCCLOSE")
        End If
        ' The counter and bar reset on every switch, so each run starts from 0%.
        nXDAY_PB_CNT = 0
        PB_Update()
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                     Handles bt종료.Click

        ' The caption tells the two roles apart: the close caption closes the form, and the stop
        ' caption set by IO_PRINT_STOP(True) aborts the worker thread and returns the form to
        ' idle.
        If bt종료.Text.Trim = MovHelp("MOVCCLOSE") Then
            Close()
        Else
            Cursor = Cursors.Arrow
            Me.thXDAY_FORM.Abort()
            Call IO_PRINT_STOP(False)
        End If
    End Sub


    ''' <summary>
    ''' Report window filled by the worker and shown by Timer1_Tick; thXDAY_FORM is the worker
    ''' thread, which the stop button and form closing abort.
    ''' </summary>
    Dim fmPrint As frmPRINT
    Dim thXDAY_FORM As Threading.Thread
    ''
    Private Sub bt인쇄_Click(ByVal sender As System.Object, _
                         ByVal e As System.EventArgs) _
                         Handles bt인쇄.Click

        ' The chosen month is reduced to its first day, and ENDDAY gives the last day of the same
        ' month.
        sXDAY_YMD = drLEFT(DTOC(dt1.Value, False, 0), 5) & "01"
        sXDAY_YMD_2 = ENDDAY(sXDAY_YMD)

        ' When DemoCheck refuses the period, nothing is started and the form stays idle.
        If DemoCheck(sXDAY_YMD, sXDAY_YMD_2, nXDAY_YEAR, nXDAY_MONTH, True) = False Then Exit Sub 'Demo버전 체크
        '
        sXDAY_YYMM = drLEFT(sXDAY_YMD, 5)
        '
        If Not MISUCHECK("월별수불부", sXDAY_YYMM, Nothing) Then Exit Sub
        '
        Cursor = Cursors.WaitCursor
        '
        Call IO_PRINT_STOP(True)
        '
        fmPrint = New frmPRINT
        ' Registers this window in al독립폼; the worker later replaces fmPrint with a new window and
        ' registers that one as well.
        al독립폼.Add(New Object() {fmPrint, ""})
        ' Building runs off the UI thread; results come back only through fmPrint, nXDAY_PB_CNT
        ' and bXDAY_PRINT_FLAG, which Timer1_Tick reads.
        thXDAY_FORM = New Threading.Thread(AddressOf 스레드용)
        thXDAY_FORM.Start()

    End Sub

    ''' <summary>
    ''' Filled from the NTXSEL result in the worker: sWORKHELP3 becomes the WHERE clause for the
    ''' customer or employee selection, and sWORKHELP5 goes to P정렬범위 for the subtitle.
    ''' </summary>
    Dim sWORKHELP1 As String
    Dim sWORKHELP3 As String
    Dim sWORKHELP4 As String
    Dim sWORKHELP5 As String
    Dim arrSel_char() As String
    Dim arrWONGA() As Decimal

    ''' <summary>
    ''' Fields shared between the worker thread and the UI thread: the progress count, the ready
    ''' flag and the start time.
    ''' </summary>
    Dim nXDAY_PB_CNT As Integer
    Dim bXDAY_PRINT_FLAG As Boolean
    Dim nSAVE_ToSECOND As Integer
    ''
    Private Sub 스레드용()

        ' Month number of the chosen month; it selects which monthly columns, 01 up to Mm-1, are
        ' read and summed below.
        Dim Mm As Integer
        Mm = util.MONTH(CTOD(YEAR4(sXDAY_YYMM & "01")))

        ' The worker builds its own window and registers it; this is the instance Timer1_Tick
        ' finally shows.
        fmPrint = New frmPRINT
        al독립폼.Add(New Object() {fmPrint, ""})

        ' Width and font defaults are set before fp정의 builds the grid from them.
        fmPrint.c환경폭디폴트 = c환경폭디폴트_업소용L
        fmPrint.c환경폰트디폴트 = c환경폰트디폴트_세로

        fmPrint.Text = STRT(Me.Text)
        fmPrint.Title = fmPrint.Text

        ' The sales layout has ten columns and the other layout eight; the two extra SplS entries
        ' carry the S68600043 and S68600047 headings.
        If WORK = MovHelp("MOVPANG") Then
            '
            fmPrint.spFIELD = {{"Item", "", ""}, _
                                         {"Spl", xxPICGUM, ""}, _
                                         {"Spl", xxPICGUM, ""}, _
                                         {"SplS", xxPICGUM, S68600042}, _
                                         {"SplS", xxPICGUM, S68600043}, _
                                         {"SplS", xxPICGUM, S68600044}, _
                                         {"SplS", xxPICGUM, S68600045}, _
                                         {"SplS", xxPICGUM, S68600046}, _
                                         {"SplS", xxPICGUM, S68600047}, _
                                         {"SplS", xxPICGUM, S68600048}}
        Else
            fmPrint.spFIELD = {{"Item", "", ""}, _
                                         {"Spl", xxPICGUM, ""}, _
                                         {"Spl", xxPICGUM, ""}, _
                                         {"SplS", xxPICGUM, S68600042}, _
                                         {"SplS", xxPICGUM, S68600044}, _
                                         {"SplS", xxPICGUM, S68600045}, _
                                         {"SplS", xxPICGUM, S68600046}, _
                                         {"SplS", xxPICGUM, S68600048}}
        End If

        fmPrint.spEXTEND = {{"Qty ", "999999999"}, _
                         {"MAYCHUL", "999,999,999,999,999"}, _
                         {"MISU", "999,999,999,999,999"}, _
                         {"CHAKO", "999,999,999,999,999"}, _
                         {"GONGGUP", "999,999,999,999,999"}, _
                         {"GONGAP", "999,999,999,999,999"}, _
                         {"BANIB", "999,999,999,999,999"}, _
                         {"BANGONG", "999,999,999,999,999"}}

        ' Builds the grid from spFIELD and spEXTEND; the rows are then cleared so each run starts
        ' with exactly one row per day.
        fmPrint.fp정의(True, True)

        fmPrint.fpS.RowCount = 0

        Dim xCnt As Integer
        Dim nXDAY As Integer
        ' One row per day of the month, so the row index is the day minus 1; the label is the
        ' two-digit day, the weekday from YOIL and the suffix 일.
        For xCnt = 1 To LASTDAY(CTOD(YEAR4(sXDAY_YYMM & 2)))

            fmPrint.fpS.RowCount += 1

            nXDAY = fmPrint.fpS.RowCount - 1

            fmPrint.fpS.Cells(nXDAY, fmPrint.pos("Item", True)).Text = _
            drSTR(xCnt, 2) _
                & " " & YOIL(CTOD(YEAR4(sXDAY_YYMM & 26 & STRZERO(xCnt, 2))), False) _
                & "일"

        Next

        '거래처/사원 정렬및 선택 
        arrSel_char = NTXSEL(custWORK, cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)

        ' NTXSEL builds the selection from the sort order (the combo index plus 1) and the typed
        ' range; element 0 is the WHERE clause and element 2 feeds the subtitle.
        sWORKHELP3 = arrSel_char(0)
        sWORKHELP5 = arrSel_char(2)

        ' arrNtx holds the codes of the selected customers or employees and arrNtxNM their names
        ' at the same index; arrSaOUntx and arrSaOUtx are parallel arrays filled from MSANGO.
        Dim arrNtx() As Integer, arrNtxNM() As String
        Dim arrSaOUntx() As Integer, arrSaOUtx() As Integer

        '거래처(사원)순번
        ReDim arrNtx(0 To -1)

        ' Empty arrays with bounds 0 To -1, so AADD can append and Length stays 0 when nothing
        ' matches.
        ReDim arrNtxNM(0 To -1)

        Dim sFIELD As String, sSQL As String

        ' The field list starts with DEL_FIELD and gains one two-digit column per earlier month;
        ' for example, Mm = 4 gives DEL_FIELD,01,02,03, and in January no monthly column is added.
        sFIELD = DEL_FIELD

        For xCnt = 1 To Mm - 1
            sFIELD = sFIELD & "," & STRZERO(xCnt, 2)
        Next

        ' One connection serves all three queries; it is closed before each early return and after
        ' the transaction loop.
        Dim conn As New OleDb.OleDbConnection(ConnStr)

        conn.Open()
        ' In customer mode the selection is also limited by conditions built from the two range
        ' spinners; in employee mode only the NTXSEL clause filters.
        If custWORK = MovHelp("MOVPCUST") Then
            sSQL = "SELECT " & sFIELD & ",거래처,SAORD,SANOM," & cYY(nXDAY_YEAR) & ",사원,SAORD,SANOM" & " FROM " _
                             & DataParh & "MWOLF " _
                             & " WHERE " _
                             & "거래처" & " = " & kind시작.Value & " AND 거래처" & " <= " & kind끝.Value & " AND " & sWORKHELP3
        Else
            sSQL = "SELECT " & sFIELD & "," & MovHelp("MOVSANA") & "," & MovHelp("MOVUMORD") & "," & MovHelp("MOVUMNOM") & "," & cYY(nXDAY_YEAR) & " FROM " _
                     & DataParh & "MWOLF " _
                     & " WHERE " & sWORKHELP3
        End If

        ' A failing query returns the form to idle and shows the error message instead of leaving
        ' it busy.
        Dim myadp As New OleDbDataAdapter(sSQL, conn)
        Dim ds As New DataTable
        Try
            myadp.Fill(ds)
        Catch ex As Exception
            conn.Close()
            Me.Cursor = Cursors.Arrow
            Call IO_PRINT_STOP(False)
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim r As DataRow

        Dim xWONGA_SUM As Decimal
        Dim nTOT_R As Decimal, nTOT_R2 As Decimal

        Dim arrSel_Area As Integer

        ' For each selected customer or employee, records the code and name, and adds its base
        ' amount plus the monthly amounts before the chosen month into nTOT_R, which becomes the
        ' starting value of a running total.
        For Each r In ds.Rows

            AADD(arrNtx, CInt(r.Item(MovHelp("MOVFLDCODE"))))

            arrStrADD(arrNtxNM, CStr(r.Item(MovHelp("MOVFLDNAME"))))

            ' Example: a base of 1,000 and months 01 to 03 of 200, 300 and 0 with Mm = 4 add 1,500
            ' to nTOT_R.
            xWONGA_SUM = NullToNum(r.Item(MovHelp("MOVFLDWONGA")))
            '
            For xCnt = 1 To Mm - 1
                xWONGA_SUM += NullToNum(r.Item(MovHelp("MOVFLDWOL") & STRZERO(xCnt, 2)))
            Next
            '
            '계정월별 총금액 
            nTOT_R += xWONGA_SUM
            r = Nothing
        Next

        ' With no selected customer or employee, the run stops with a message and the form returns
        ' to idle.
        If arrNtx.Length = 0 Then
            conn.Close()
            Me.Cursor = Cursors.Arrow
            Call IO_PRINT_STOP(False)
            SIGN(MovHelp("MOVMISUCHK") & custWORK & MovHelp("MOVNOTJAN"), 2, MovHelp("MOVCIKONM"), True, False, True)
            Exit Sub
        End If

        ' A single match is named in the subtitle; with several matches the subtitle describes the
        ' sort range instead.
        If arrNtx.Length = 1 Then
            fmPrint.SubTitle = {YEAR4(sXDAY_YYMM), MovHelp("MOVOFF2") & custWORK & MovHelp("MOVOFF3") & arrNtxNM(0)}
        Else
            fmPrint.SubTitle = {YEAR4(sXDAY_YYMM), custWORK & MovHelp("MOVOFF1") _
                                 & P정렬범위(sWORKHELP5, tb거래처시작범위.Text, tb거래처끝범위.Text, False, False)}

        End If

        ReDim arrSaOUntx(0 To -1)

        ReDim arrSaOUtx(0 To -1)

        ' Reads the whole item table; each row gives an item code in arrSaOUntx and, at the same
        ' index, the value later passed to PART_FOUND in arrSaOUtx.
        sSQL = "SELECT * FROM " _
                         & DataParh & "MSANGO" _
                         & " ORDER BY " _
                         & "SAORD" & "," & "SANOM" & "," & "SAORD"

        myadp = New OleDbDataAdapter(sSQL, conn)
        ds = New DataTable
        myadp.Fill(ds)

        For Each r In ds.Rows
            AADD(arrSaOUntx, CInt(r.Item(MovHelp("MOVUMORD"))))
            AADD(arrSaOUtx, CInt(r.Item(MovHelp("MOVUMNOM"))))
            r = Nothing
        Next

        ' Without any items nothing can be classified, so the run stops here.
        If arrSaOUntx.Length = 0 Then
            conn.Close()
            Me.Cursor = Cursors.Arrow
            Call IO_PRINT_STOP(False)
            SIGN(MovHelp("MOVNOTSOM"), 2, MovHelp("MOVCIKONM"), True, False, True)
            Exit Sub
        End If

        Dim CP As CDatePrice = Nothing

        ' Price data for the month is loaded only when profit calculation is requested; Q원가
        ' receives CP only under the same checkbox.
        If ck이익산출.Checked Then CP = New CDatePrice(conn, sXDAY_YMD, sXDAY_YMD_2)

        ' Loads every transaction from the start of the chosen month onward in the year's table,
        ' comparing the date column with the text key sXDAY_YYMM.
        sSQL = MovHelp("MOVSELFS") & cYY(nXDAY_YEAR) & "." & "*" _
                    & " FROM " & DataParh & "M" & "월별현황" _
                    & " WHERE " _
                    & " 거래일자 >= '" & sXDAY_YYMM & "'"

        myadp = New OleDbDataAdapter(sSQL, conn)
        Dim ds2 As New DataTable
        Try
            myadp.Fill(ds2)
        Catch ex As Exception
            conn.Close()
            Call IO_PRINT_STOP(False)
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' The progress bar counts transactions, so PB_Update reaches 100% after the last row.
        Dim rCnt As Integer = ds2.Rows.Count
        Dim pCnt As Integer = rCnt
        PBar1.Maximum = pCnt

        nXDAY_PB_CNT = 0

        Me.Cursor = Cursors.Arrow

        For Each r In ds2.Rows

            nXDAY_PB_CNT += 1

            nSTRNO = r.Item(MovHelp("MOVFLDSTRNO"))
            sGEUMAK = r.Item(MovHelp("MOVFLDGEUMAK"))
            nGEGCOD = r.Item(MovHelp("MOVFLDGEGCOD"))
            nGEJEONG = r.Item(MovHelp("MOVFLDGEJEONG"))
            nGEKOD = r.Item(MovHelp("MOVFLDGEKOD"))
            nGESA = r.Item(MovHelp("MOVFLDGESA"))
            nIPSA = r.Item(MovHelp("MOVFLDIPSA"))
            nPEUNG = r.Item(MovHelp("MOVFLDPEUNG"))
            nSINGGAN = r.Item(MovHelp("MOVFLDSINGGAN"))
            nSINGAMT = r.Item(MovHelp("MOVFLDSINGAMT"))
            nSINGVAT = r.Item(MovHelp("MOVFLDSINGVAT"))
            bINOUT = r.Item(MovHelp("MOVFLDINOUT"))

            ' The transaction date picks the row; for example, day 15 goes to row 14.
            nXDAY = CTOD(YEAR4(sGEUMAK)).Day - 1

            Dim bHAP As Boolean

            ' Customer mode takes a transaction when its kind is not 15 and either party code is
            ' selected; employee mode matches the bINOUT code instead.
            If custWORK = MovHelp("MOVPCUST") Then
                bHAP = nGEJEONG <> 15 _
                         And (ASCAN(arrNtx, nIPSA) > -1 _
                                Or (ASCAN(arrNtx, nGESA) > -1))
            Else
                bHAP = ASCAN(arrNtx, bINOUT) > -1
            End If

            If bHAP Then

                ' Position of the transaction's item in the MSANGO arrays, or -1 for an unknown
                ' item; unknown items still reach the kind-based sums further down.
                arrSel_Area = ASCAN(arrSaOUntx, nGEKOD)

                If custWORK = MovHelp("MOVPCUST") Then

                    ' The two checks are independent, so a transaction whose two party codes are
                    ' both selected is added to both columns.
                    If ASCAN(arrNtx, nIPSA) > -1 Then fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH매출계을"), True)).Value += _
                       DAECHAF(nGEJEONG, nGESA, nSINGAMT, nSINGVAT)

                    If ASCAN(arrNtx, nGESA) > -1 Then fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH매출계을2"), True)).Value += _
                       DAECHAF2(nGEJEONG, nSINGAMT, nSINGVAT)

                Else
                    If ASCAN(arrNtx, bINOUT) > -1 Then fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH매출계을3"), True)).Value += _
                       DAECHAF(nGEJEONG, nGESA, nSINGAMT, nSINGVAT)

                End If

                ' Only known items are split by kind below; nGEACCOD is the value stored with the
                ' item at the same index.
                If arrSel_Area > -1 Then

                    nGEACCOD = arrSaOUtx(arrSel_Area)

                    ' Sales mode: kinds 1, 3, 19 and 22 count as sales when nPEUNG is zero or
                    ' positive and as returns when it is negative, and PART_FOUND decides between
                    ' the two sales columns.
                    If WORK = MovHelp("MOVPANG") Then
                        fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH판매계"), True)).Value += PANMAEF(nGEJEONG, nSINGAMT, nSINGVAT)

                        If ASCAN({1, 3, 19, 22}, nGEJEONG) > -1 And nPEUNG >= 0 Then
                            If PART_FOUND(nGEKOD, nGEACCOD) Then
                                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH판매계2"), True)).Value += PANVAT(nSINGAMT, nSINGVAT)
                            Else   '총판매계
                                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH판매계3"), True)).Value += PANVAT(nSINGAMT, nSINGVAT)
                            End If
                            ' Kind 19 also adds its VAT amount to two further columns.
                            If nGEJEONG = 19 Then
                                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH할인금액"), True)).Value += nSINGVAT
                                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVHRDDD"), True)).Value += nSINGVAT
                            End If
                            ' With profit calculation on, ITEMMARG of the cost from Q원가 is added
                            ' here; for returns it is subtracted only when svBANIB_SUN is 0.
                            If ck이익산출.Checked Then fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH모재비"), True)).Value += _
                                ITEMMARG(nGEKOD, nSINGGAN _
                                    , Q원가(CP, sGEUMAK, nGEGCOD, nGEJEONG, nGEKOD, nPEUNG, nSINGGAN, nSTRNO, -1, "") _
                                    , nPEUNG _
                                )

                        Else
                            If ASCAN({1, 3, 19, 22}, nGEJEONG) > -1 And nPEUNG < 0 Then
                                If nGEJEONG = 19 Then
                                    ' Return amounts are stored as positive values through ABS;
                                    ' for example, -1,000 and -100 are passed as 1,000 and 100.
                                    fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH반환금액"), True)).Value += PANVAT(ABS(nSINGAMT), ABS(nSINGVAT))
                                    fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH반환수량"), True)).Value += ABS(nSINGVAT)
                                    fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVHRDDD"), True)).Value += nSINGVAT
                                Else
                                    fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH반환금액2"), True)).Value += PANVAT(ABS(nSINGAMT), ABS(nSINGVAT))
                                End If
                                If svBANIB_SUN = 0 Then
                                    If ck이익산출.Checked Then fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH모재비2"), True)).Value -= _
                                   ITEMMARG(nGEKOD, nSINGGAN _
                                       , Q원가(CP, sGEUMAK, nGEGCOD, nGEJEONG, nGEKOD, nPEUNG, nSINGGAN, nSTRNO, -1, "") _
                                       , nPEUNG _
                                    )
                                End If

                            End If

                        End If

                    Else

                        ' Purchase mode: kinds 2, 4 and 23 count as receipts when nPEUNG >= 0,
                        ' split by PART_FOUND, and as returns, made positive, when it is negative.
                        fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH순판매계"), True)).Value += GUMAEF(nGEJEONG, nSINGAMT, nSINGVAT)

                        If (nGEJEONG = 2 Or nGEJEONG = 4 Or nGEJEONG = 23) And nPEUNG >= 0 Then
                            If PART_FOUND(nGEKOD, nGEACCOD) Then
                                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH입고계"), True)).Value += PANVAT(nSINGAMT, nSINGVAT)
                            Else   '총입고계
                                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH입고계2"), True)).Value += PANVAT(nSINGAMT, nSINGVAT)
                            End If
                        ElseIf (nGEJEONG = 2 Or nGEJEONG = 4 Or nGEJEONG = 23) And nPEUNG < 0 Then
                            fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH반품계"), True)).Value += PANVAT(ABS(nSINGAMT), ABS(nSINGVAT))
                        End If

                    End If

                End If

                ' These sums do not depend on the item being found: sales mode takes kinds 1, 5,
                ' 11 and 8, purchase mode kinds 2, 6, 12 and 8, adding amount plus VAT, so 1,000
                ' and 100 add 1,100.
                If WORK = MovHelp("MOVPANG") Then
                    If ASCAN({1, 5, 11}, nGEJEONG) > -1 Or nGEJEONG = 8 Then
                        fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH반품계2"), True)).Value += nSINGAMT + nSINGVAT
                    End If
                Else
                    If ASCAN({2, 6, 12}, nGEJEONG) > -1 Or nGEJEONG = 8 Then
                        fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH구매계2"), True)).Value += nSINGAMT + nSINGVAT
                    End If
                End If

            End If

            r = Nothing

        Next

        ' All reading is done; the rest works on the grid only.
        conn.Close()

        ' Turns daily values into running totals: nTOT_R starts from the carried-over amount and
        ' nTOT_R2 from 0, and each adds the day's column before writing, so a start of 5,000 with
        ' days of 200 and 300 shows 5,200 and then 5,500.
        For nXDAY = 0 To fmPrint.fpS.RowCount - 1
            ' These reads come before the writes below, which matters in purchase mode, where the
            ' same two columns are then overwritten with formatted running totals.
            nTOT_R += fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH구입금액합"), True)).Value
            nTOT_R2 += fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH판매금액합"), True)).Value
            ' Sales mode writes nTOT_R2 and nTOT_R into the two total columns; each other column
            ' gets a formatted copy of its companion column for the same day.
            If WORK = MovHelp("MOVPANG") Then
                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총판매금액"), True)).Text = _
                            TRG(nTOT_R2, xxPICGUM, MovHelp("MOVTRG1"))

                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총구입금액"), True)).Text = _
                            TRG(nTOT_R, xxPICGUM, MovHelp("MOVTRG1"))
                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총입고금액"), True)).Text = _
                            TRG(fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총입고금액2"), True)).Value, xxPICGUM, MovHelp("MOVHTRG1"))

                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총매입금액"), True)).Text = _
                            TRG(fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총매입금액2"), True)).Value, xxPICGUM, MovHelp("MOVHTRG2"))

                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총매출금액"), True)).Text = _
                            TRG(fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총매출금액2"), True)).Value, xxPICGUM, MovHelp("MOVHTRG3"))

                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총금액5"), True)).Text = _
                            TRG(fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총금액52"), True)).Value, xxPICGUM, MovHelp("MOVTRG5"))

                ' Combined column: the first two companion values minus the third, formatted with
                ' xxPICGUM.
                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총이익금액"), True)).Text = _
                    TRG(fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH순이익금액"), True)).Value _
                        + fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총이익금액2"), True)).Value _
                        - fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총이익금액4"), True)).Value, _
                         xxPICGUM, MovHelp("MOVHTRG4"))

                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH마약총금액"), True)).Text = _
                    TRG(fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH마약총금액2"), True)).Value, xxPICGUM, MovHelp("MOVTRG3"))

                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총금액6"), True)).Text = _
                    TRG(fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총금액62"), True)).Value, xxPICGUM, MovHelp("MOVTRG6"))

                ' Without profit calculation this column shows 0.
                If Not ck이익산출.Checked Then
                    fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH질병금액"), True)).Text = "0"
                End If
            Else

                ' In purchase mode nTOT_R2, accumulated from the 판매금액합 column, is written to
                ' 구입금액합, and nTOT_R to 판매금액합.
                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH구입금액합"), True)).Text = _
                            TRG(nTOT_R2, xxPICGUM, MovHelp("MOVTRG1"))

                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH판매금액합"), True)).Text = _
                            TRG(nTOT_R, xxPICGUM, MovHelp("MOVTRG1"))

                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH구매계33"), True)).Text = _
                            TRG(fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH구매계334"), True)).Value, xxPICGUM, MovHelp("MOVTRG2"))

                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH반품계33"), True)).Text = _
                            TRG(fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH반품계334"), True)).Value, xxPICGUM, MovHelp("MOVTRG2"))

                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총무입고금액"), True)).Text = _
                            TRG(fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총무입고금액2"), True)).Value, xxPICGUM, MovHelp("MOVTRG2"))

                ' The first two companion values plus each other, minus the third, formatted.
                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총매입금액33"), True)).Text = _
                    TRG(fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총매입금액333"), True)).Value _
                        + fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총매입금액334"), True)).Value _
                        - fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH총매입금액335"), True)).Value, xxPICGUM, MovHelp("MOVTRG4"))

                fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH판매금액"), True)).Text = _
                            TRG(fmPrint.fpS.Cells(nXDAY, fmPrint.pos(MovHelp("MOVH판매금액2"), True)).Value, xxPICGUM, MovHelp("MOVTRG2"))

            End If
        Next

        ' Adds the summary row through P합계표시; the code after it writes into the last grid row.
        fmPrint.P합계표시(False, False, "월계", 0, False, 1, False)

        ' The last row's two total columns receive the final running totals, using the same column
        ' pairing as the daily rows.
        If WORK = MovHelp("MOVPANG") Then
            fmPrint.fpS.Cells(fmPrint.fpS.RowCount - 1, fmPrint.pos(MovHelp("MOVH총판매금액"), True)).Text = _
                       TRG(nTOT_R2, xxPICGUM, MovHelp("MOVTRG1"))
            '
            fmPrint.fpS.Cells(fmPrint.fpS.RowCount - 1, fmPrint.pos(MovHelp("MOVH총구입금액"), True)).Text = _
                       TRG(nTOT_R, xxPICGUM, MovHelp("MOVTRG1"))
        Else
            fmPrint.fpS.Cells(fmPrint.fpS.RowCount - 1, fmPrint.pos(MovHelp("MOVH구입금액합"), True)).Text = _
                     TRG(nTOT_R2, xxPICGUM, MovHelp("MOVTRG1"))

            fmPrint.fpS.Cells(fmPrint.fpS.RowCount - 1, fmPrint.pos(MovHelp("MOVH판매금액합"), True)).Text = _
                        TRG(nTOT_R, xxPICGUM, MovHelp("MOVTRG1"))
        End If

        ' Last step: Timer1_Tick sees the flag, returns the form to idle and shows the report.
        bXDAY_PRINT_FLAG = True

    End Sub

    ''' <summary>
    ''' Both radio events land here; the caption is rebuilt from WORK each time.
    ''' </summary>
    Private Sub rd_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd구매.CheckedChanged, rd판매.CheckedChanged
        If rd판매.Checked Then
            WORK = MovHelp("MOVPANG")
        Else
            WORK = MovHelp("MOVPGUGU")
        End If
        Text = WORK & MovHelp("MOVFORMNM10")
    End Sub

    ''' <summary>
    ''' The whole-range label shows only when both range boxes are blank after trimming.
    ''' </summary>
    Private Sub 범위_Change(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처시작범위.KeyUp, tb거래처끝범위.KeyUp
        If tb거래처시작범위.Text.Trim = "" And tb거래처끝범위.Text.Trim = "" Then
            lb전체출력.Visible = True
        Else
            lb전체출력.Visible = False
        End If
    End Sub

    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        Call PARTSEL(False)
    End Sub

    ''' <summary>
    ''' Customer mode lists NTXSEL entries for custWORK; employee mode shows the SaName label but
    ''' fills the list from NTXSEL for MovHelp("MOVSANA"), with -1 as the sort order.
    ''' </summary>
    Private Sub rd개인단체코드_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd사원.CheckedChanged, rd거래처.CheckedChanged
        If rd거래처.Checked Then
            custWORK = MovHelp("MOVPCUST")
            cb거래처정렬.DataSource = NTXSEL(custWORK, -1, "", "")
        Else
            custWORK = SaName(MovHelp("MOVSINAM"))
            cb거래처정렬.DataSource = NTXSEL(MovHelp("MOVSANA"), -1, "", "")
        End If
        gb출력범위.Text = custWORK & MovHelp("MOVFORMNM31")
    End Sub

    ''' <summary>
    ''' Saves the profit method as soon as the user picks one, after an information message; index 0
    ''' is stored as 1.
    ''' </summary>
    Private Sub cb간이이익법_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb간이이익법.SelectedIndexChanged
        If Not ChkLoad Then Exit Sub
        MsgBox(MovHelp("MOVCIMSI32"), MsgBoxStyle.Information, MovHelp("MOVCINFO"))
        svFWONGA2 = cb간이이익법.SelectedIndex + 1
        svWrite(cfgFile, PSTR(svFWONGA2), True, "")
    End Sub


    ''' <summary>
    ''' Escape closes the form from any control because Load turned KeyPreview on.
    ''' </summary>
    Private Sub PANWOL_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            '
            Case Keys.Escape
                e.Handled = True
                Me.Close()

        End Select
        '
    End Sub

    ''' <summary>
    ''' Aborts the worker thread only if one was started; thXDAY_FORM stays Nothing until the first
    ''' print.
    ''' </summary>
    Private Sub PANWOL_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        If thXDAY_FORM Is Nothing = False Then thXDAY_FORM.Abort()
    End Sub
End Class
