Imports System.Data.OleDb
''' <summary>
''' The form collects options, starts one of three worker procedures on a background thread, and
''' lets Timer1 poll shared fields to update progress and show f once the worker sets isRunThread.
''' The chosen options are written back through cfg when the form closes.
''' </summary>
Public Class SA_ITEM
    'work;  1-입고  2: 출고  3: 판매처별(SA_ITEM2)
    Public work As Integer = 3
    ''' <summary>
    ''' Item key of the current data row, set per row from 입고구분, 출고구분 or 출고위탁구분. Rows where it is 0
    ''' or below are skipped by prt실행_지정항목 and prt실행_지정항목_all.
    ''' </summary>
    Private iTEM As Integer = 0 '전산코드
    Private kEY, sKEY, kEY2, iMPORTDIR, ITEMALIAS As String    '2005.06.16
    Private wORK1, wORK2 As String
    ''' <summary>
    ''' Per-row scratch values that the worker threads overwrite on every data row. iCNT holds
    ''' 거래처코드, iCFG holds 구분 (19 or 22 switches the 출고 key columns), and iGUBUN and iSUNO are the
    ''' column keys matched in prt실행_by거래처.
    ''' </summary>
    Private iCNT, CHKGUBUN, HAPGICNT, iCFG, iGUBUN, GYEJYC, iSUNO As Integer
    ''' <summary>
    ''' TOTAMT1 takes the row's quantity column (index 7), and totALLAMT4 plus totALLAMT5 (indexes 8
    ''' and 9) make the amount. The quantity/amount choice decides which of these is accumulated.
    ''' </summary>
    Private TOTAMT1, TOTAMT2, totALLAMT3, totALLAMT4, totALLAMT5 As Decimal
    Private heightDIFF, widthDIFF, heightCOUNT, lineidx As Integer

    Private cfgFileName As String = env.SAD_ITEM_CFG     '환경설정을 위한 화일주가
    ''' <summary>
    ''' Fallback used by cfg_READ when nothing is stored; it is parsed by the same fixed positions
    ''' as a saved string.
    ''' </summary>
    Private cfgDefault As String = TESTALL_FL_BH + FILL("", 28) + "N"
    ''' <summary>
    ''' Last value read in cfg_READ. Closing writes a new string only when the current options
    ''' differ from it.
    ''' </summary>
    Private cfgVALUE As String

    ''' <summary>
    ''' Worker thread started by 인쇄_Click; it is aborted on close or by the stop button.
    ''' </summary>
    Private Thread As System.Threading.Thread
    ''' <summary>
    ''' Progress count written by the worker and read by prg_ing on every Timer1 tick. It is shown
    ''' only while it stays within 0..PBar1.Maximum.
    ''' </summary>
    Private PERSENT As Integer
    ''' <summary>
    ''' Set True by a worker as its last step. The next Timer1 tick sees it, and prg_start(False)
    ''' clears it again before f is shown.
    ''' </summary>
    Private isRunThread As Boolean  '스레드 running flag
    ''' <summary>
    ''' Start time in seconds from ToSECOND, used for the elapsed time in lbTIME.
    ''' </summary>
    Private stTime As Integer
    ''' <summary>
    ''' Formatted with DTOC from dt1 and dt2 in 인쇄_Click and placed straight into the workers' date
    ''' BETWEEN conditions.
    ''' </summary>
    Private FromDATE As String
    Private ToDATE As String
    ''' <summary>
    ''' Year bounds handed to DemoCheck in 인쇄_Click. Each worker runs one query per year from
    ''' iFROMYY to iTOYY.
    ''' </summary>
    Private iFROMYY As Integer
    Private iTOYY As Integer
    ''' <summary>
    ''' Created anew on each print. The worker fills its sheet fpS and column definitions, and
    ''' Timer1_Tick shows it, unless the worker disposes it because no row is left.
    ''' </summary>
    Private f As frmPRINT
    ''' <summary>
    ''' Stays False while SA_ITEM_Load and cfg_READ set the radio buttons, so rd거래처기준_CheckedChanged
    ''' ignores those changes and reacts only to the user.
    ''' </summary>
    Private isStartRequest As Boolean  '2004.04.02

    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너 지원에 필요합니다.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Lets the caller pick the report kind. work is set after InitializeComponent and before Load,
    ''' so Load's captions and 인쇄_Click's worker choice both see it.
    ''' </summary>
    Public Sub New(ByVal WORK As Integer)
        MyBase.New()

        'Windows Form 디자이너 지원에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.
        Me.work = WORK
    End Sub

    ''' <summary>
    ''' Saves the options as a short positional string before the form goes away, then stops any
    ''' running worker.
    ''' </summary>
    Private Sub SA_ITEM_Closing(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Layout, one-based: positions 1-2 hold the sort index as two digits, then one "1"/"0"
        ' flag each for 판매금액, 거래없는거래처, 사원기준, 거래처기준, 거래처관리코드, 제외대상포함 and 규격표시. Example: index 3
        ' with amount, employee axis and spec display checked gives "031010001". cfg_READ reads
        ' the same positions, so the order here and there must match.
        Dim EXPLAIN As String = ""
        EXPLAIN = EXPLAIN + STRZERO(cb품목정렬.SelectedIndex, 2)

        EXPLAIN = EXPLAIN + StrIF(rd판매금액.Checked, "1", "0")
        EXPLAIN = EXPLAIN + StrIF(ck거래없는거래처의출력포함.Checked, "1", "0")
        EXPLAIN = EXPLAIN + StrIF(rd사원기준.Checked, "1", "0")
        EXPLAIN = EXPLAIN + StrIF(rd거래처기준.Checked, "1", "0")
        EXPLAIN = EXPLAIN + StrIF(rd거래처관리코드.Checked, "1", "0")
        EXPLAIN = EXPLAIN + StrIF(ck제외대상포함.Checked, "1", "0")
        EXPLAIN = EXPLAIN + StrIF(ck규격표시.Checked, "1", "0")

        If cfgVALUE <> EXPLAIN Then
            cfg(cfgFileName, EXPLAIN)
        End If


        If Not Thread Is Nothing Then Thread.Abort()
    End Sub

    Private Sub SA_ITEM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Lets the form see keys before its controls do, which SA_ITEM_KeyUp needs in order to
        ' close on Escape.
        Me.KeyPreview = True
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt인쇄, bt종료, bt출력대분류)
        End If


        ' The start picker cannot go before January 1 of svSTARTYEAR. Its value keeps the first
        ' six characters of x가상시계's DTOC form and appends "01", while dt2 gets ENDDAY of the same
        ' date.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + "/01/01")
        dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 6) + "01")

        dt2.MinDate = Me.dt1.MinDate
        dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy년MM월dd일"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy년MM월dd일"

        ' Defaults are set before cfg_READ so that saved values override them. cfg_READ only
        ' unchecks rd판매금액 when position 3 is "0", so rd판매수량 keeps this default in that case.
        rd판매수량.Checked = True
        rd사원기준.Checked = True

        ' The workers later pass SelectedIndex + 1 to NTXITEM to get their query fragments.
        cb품목정렬.DataSource = NTXITEM(-1, "", "")


        cb품목정렬.MaxDropDownItems = 20

        ' Runs after the list is bound, so the saved index can be checked against Items.Count. It
        ' also runs before the Select below, so the work 3 caption follows the saved axis.
        cfg_READ()

        ' 입고 and 출고 hide the axis and range groups. 판매 keeps them and names the caption after the
        ' current axis.
        Select Case work
            Case 1  '입고
                Me.Text = "종합입고내역서" + " - " + SaName(s_SAKEYc3) + "별"
                Me.gb관리코드범위.Visible = False
                Me.gb가로축기준.Visible = False
                ck거래없는거래처의출력포함.Text = "거래 없는 " & SaName(s_SAKEYc3) & "의 출력포함"
            Case 2  '출고
                Me.Text = "종합출고내역서"
                Me.gb관리코드범위.Visible = False
                Me.gb가로축기준.Visible = False
                ck거래없는거래처의출력포함.Text = "거래 없는 거래처의 출력포함"
            Case 3 '판매
                If Me.rd사원기준.Checked = True Then
                    Me.Text = SaName(s_SAKEYc3) & "별판매내역서"
                    ck거래없는거래처의출력포함.Text = "거래 없는 " & SaName(s_SAKEYc3) & "의 출력포함"
                Else
                    Me.Text = "거래처별판매내역서"
                    ck거래없는거래처의출력포함.Text = "거래 없는 거래처의 출력포함"

                End If
        End Select
        ' Overwrites any group caption set by ck거래없는거래처의출력포함_CheckedChanged while cfg_READ ran.
        gb관리코드범위.Text = SaName(s_SAKEYc3) & "범위"
        ' From here on, rd거래처기준_CheckedChanged updates the captions.
        isStartRequest = True
    End Sub

    ''' <summary>
    ''' Reads the stored option string, falling back to cfgDefault when it is empty, and sets the
    ''' controls from the fixed one-based positions written by SA_ITEM_Closing.
    ''' </summary>
    Private Sub cfg_READ()
        cfgVALUE = cfgRead(cfgFileName, cfgDefault, "")
        If cfgVALUE = "" Then cfgVALUE = cfgDefault

        Dim tmp As Integer = CInt(drVAL(SUBS(cfgVALUE, 1, 2), True))
        ' A saved index outside the current list, e.g. 7 when only 5 items exist, falls back to 0
        ' instead of failing on SelectedIndex.
        If (tmp < 0) Or (tmp > cb품목정렬.Items.Count - 1) Then tmp = 0
        cb품목정렬.SelectedIndex = tmp   '2003.11.10
        rd판매금액.Checked = BooIF(SUBS(cfgVALUE, 3, 1) = "1", True, False)
        ' Changing this checkbox raises ck거래없는거래처의출력포함_CheckedChanged, which shows or hides
        ' gb관리코드범위.
        ck거래없는거래처의출력포함.Checked = BooIF(SUBS(cfgVALUE, 4, 1) = "1", True, False)
        ' Radio buttons in gb가로축기준 uncheck each other, so the last "1" among positions 5 to 7
        ' wins. If all three are "0", none stays checked and prt실행_by거래처 takes its final else
        ' branches.
        rd사원기준.Checked = BooIF(SUBS(cfgVALUE, 5, 1) = "1", True, False)
        rd거래처기준.Checked = BooIF(SUBS(cfgVALUE, 6, 1) = "1", True, False)
        rd거래처관리코드.Checked = BooIF(SUBS(cfgVALUE, 7, 1) = "1", True, False)
        ck제외대상포함.Checked = BooIF(SUBS(cfgVALUE, 8, 1) = "1", True, False)
        ck규격표시.Checked = BooIF(SUBS(cfgVALUE, 9, 1) = "1", True, False)


    End Sub

    ''' <summary>
    ''' Runs every 300 ms while prg_start(True) has it enabled. It refreshes progress and elapsed
    ''' time, and finishes the run once the worker has flagged it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        prg_ing()
        ' Elapsed seconds: a start at 36000 and a current value of 36125 give 125, which ToTIME
        ' formats.
        Dim ast As Integer = ToSECOND(Now()) - Me.stTime
        If ast > 0 Then lbTIME.Text = ToTIME(ast, False)
        If Me.isRunThread Then
            prg_start(False)
            ' f becomes an MDI child of n메인폼 only when cfg숫자 returns 0 for that setting; otherwise
            ' it is shown without a parent.
            If cfg숫자("경고문본사용시간출력", "사용설정", "") = 0 Then f.MdiParent = n메인폼
            f.Show()
        End If
    End Sub

    ' 진행률을 화면에 표시하기 위한 서브루틴
    Private Sub prg_ing()
        ' ProgressBar.Value outside 0..Maximum throws, so a zero Maximum or a count past it skips
        ' the update.
        If Me.PBar1.Maximum <= 0 Or Me.PBar1.Maximum < PERSENT Then Exit Sub

        PBar1.Value = PERSENT
        ' Percentage to one decimal: Value 37 of Maximum 200 gives 18.5 %.
        lbPer.Text = ROUND(CDec(CDbl(PBar1.Value) / CDbl(PBar1.Maximum) * 100), 1) & " %"

    End Sub

    '실행 및 종료시 화면을 처리하기 위한 서브루틴
    Private Sub prg_start(ByVal bStart As Boolean)
        ' Cleared on start as well, so a flag left from an earlier run cannot make Timer1 show f
        ' at once.
        isRunThread = False
        ' Locks the inputs during a run and unlocks them afterwards; the timer runs only while a
        ' worker is active.
        Timer1.Enabled = bStart : bt인쇄.Enabled = Not bStart
        bt출력대분류.Enabled = Not bStart
        gb관리코드범위.Enabled = Not bStart
        gb출력기간.Enabled = Not bStart
        gb기준.Enabled = Not bStart
        If bStart = True Then
            Me.stTime = ToSECOND(Now())
            ' This caption puts 인쇄중지_Click into stop mode. The exact "종 료(&X)" text set below is
            ' what that handler compares against to close the form instead.
            bt종료.Text = "출력중지(&X)"
        Else
            Me.Cursor = Cursors.Arrow
            bt종료.Text = "종 료(&X)"
        End If
        PERSENT = 0
        prg_ing()
    End Sub

    ''' <summary>
    ''' One button both stops a running worker and closes the form, chosen by the caption prg_start
    ''' last wrote.
    ''' </summary>
    Private Sub 인쇄중지_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        If bt종료.Text.Trim = "종 료(&X)" Then
            Me.Close()
        Else
            ' The worker is stopped mid-run, and prg_start(False) then restores the inputs without
            ' showing f.
            Thread.Abort()
            prg_start(False)
        End If
    End Sub

    ''' <summary>
    ''' Validates the period, prepares f and starts the worker that fills it. The worker reports
    ''' back only through PERSENT and isRunThread.
    ''' </summary>
    Private Sub 인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        FromDATE = DTOC(dt1.Value, False, 0) : ToDATE = DTOC(dt2.Value, False, 0)
        ' DemoCheck decides whether the period may be printed. iFROMYY and iTOYY are passed here
        ' for the yearly query loops.
        If DemoCheck(FromDATE, ToDATE, iFROMYY, iTOYY, True) = False Then Exit Sub

        ' For 입고 and 출고, a blank or "Q" cfgFPART stops with MSG_OVERLAP before anything starts.
        If Not (Me.work = 3) And ((cfgFPART.Trim = "") Or (cfgFPART = "Q")) Then
            SIGN(MSG_OVERLAP, 2)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        prg_start(True)
        f = New frmPRINT
        ' f is registered in al독립폼, paired with an empty string, before the worker fills it.
        al독립폼.Add(New Object() {f, ""})

        '작업종류에 따라 분류
        If work = 3 Then
            ' 판매 always uses the axis-based worker. The other kinds choose between a fixed list of
            ' every row (_all) and rows only for items that have data.
            Thread = New System.Threading.Thread( _
            New System.Threading.ThreadStart(AddressOf prt실행_by거래처))
        Else
            '2004.04.14 거래없는 거래처출력포함
            If ck거래없는거래처의출력포함.Checked = True Then
                Thread = New System.Threading.Thread( _
                New System.Threading.ThreadStart(AddressOf prt실행_지정항목_all))
            Else
                Thread = New System.Threading.Thread( _
                New System.Threading.ThreadStart(AddressOf prt실행_지정항목))
            End If

        End If
        ' The worker runs off the UI thread; from here on its results reach the screen only
        ' through Timer1_Tick.
        Thread.Start()
    End Sub

    ''' <summary>
    ''' Builds a table with one row per item key found in the data and one column per partner from
    ''' NTXITEM's list. Quantity or amount is summed over every year of the period.
    ''' </summary>
    Private Sub prt실행_지정항목()
        '2004.03.03
        Dim 판매합계 As New ArrayList
        Dim myConnection As OleDbConnection
        myConnection = New OleDbConnection(ConnStr)
        myConnection.Open()

        Dim TEMP As String

        '출력할 대분류함수 실행  2004.01.14
        Dim sGYE As String
        Dim myDataAdapter As OleDbDataAdapter
        Dim myData As DataTable
        Dim myDataView As DataView
        Dim iROW, iPOS, z, I As Integer
        Dim iTOTAL As Integer
        Dim TOTAMT5 As Decimal

        ' Four fragments come back: [0] the select list, [1] the condition after [FROM], and [2]
        ' the partner column name used for sorting and for the spec suffix.
        Dim strWH() As String = NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)
        Dim strUTIL품목, strCHK출력, strUTIL거래처, strORDER거래처 As String

        strUTIL품목 = strWH(0) : strCHK출력 = strWH(1) + " AND "
        ' The condition gets a trailing " AND ". Checking ck제외대상포함 passes it through STRT with "
        ' AND " and "", so this option changes the query text.
        If ck제외대상포함.Checked = True Then strCHK출력 = STRT(strCHK출력, " AND ", "")
        strUTIL거래처 = strWH(2) : strORDER거래처 = strWH(3)

        sGYE = [SELECT] + strUTIL품목 + [FROM] + strCHK출력
        myDataAdapter = New OleDbDataAdapter(sGYE, myConnection)   '2005/01/12
        myData = New DataTable
        Try
            myDataAdapter.Fill(myData)
        Catch
            myConnection.Close()
            Throw
        End Try
        myDataView = New DataView(myData)
        myDataView.RowStateFilter = DataViewRowState.CurrentRows
        ' Sorting by the partner column fixes the report's column order, because 판매합계 is built in
        ' view order.
        myDataView.Sort = STRT(strUTIL거래처, ",", "")

        For iROW = 0 To myDataView.Count - 1
            Dim anyRow As DataRowView = myDataView.Item(iROW)

            ' Only rows accepted by PART_FOUND become columns. Each entry holds 전산코드 for matching
            ' data rows, 코드 for the header, and the partner column value for the spec suffix.
            If PART_FOUND(anyRow.Item("권한부여구분"), anyRow.Item("거래상태")) = True Then
                판매합계.Add(New Object() {anyRow.Item("전산코드"), anyRow.Item("코드"), anyRow.Item(strUTIL거래처)})
            End If

            anyRow = Nothing
        Next

        ' With no columns there is nothing to lay out, so the run ends here and restores the
        ' screen.
        If 판매합계.Count = 0 Then
            myConnection.Close()
            Me.Cursor = Cursors.Arrow
            prg_start(False)
            SIGN("거래처관리코드 범위내의 거래처가 없습니다.", 2)
            Exit Sub
        End If

        f.Text = Me.Text
        f.Title = f.Text

        f.SubTitle = New String() {YEAR4(Me.FromDATE) & "~" & YEAR4(Me.ToDATE), _
        StrIF(rd판매수량.Checked = True, "수량", "금액")}

        ' Row 0 describes the first sheet column, and rows 1..Count describe one column per 판매합계
        ' entry, so partner z lands in sheet column z + 1. Index 3 of the second dimension is left
        ' unused.
        ReDim f.spFIELD(판매합계.Count, 3)

        TEMP = ""
        If Me.work = 1 Then
            f.spFIELD(0, 0) = SaName(s_SAKEYc3)
            ' These SUM expressions start each yearly query built below.
            TEMP = " SUM(A.입고수량),SUM(A.입고금액-A.입고할인) "
        Else
            f.spFIELD(0, 0) = util품목출력등록대분류
            TEMP = " SUM(A.출고수량),SUM(A.출고금액-A.출고할인)"
        End If
        f.spFIELD(0, 1) = ""
        f.spFIELD(0, 2) = ""

        Dim ix As Integer  '2004.02.13

        For ix = 0 To 판매합계.Count - 1
            If rd판매수량.Checked = True Then
                f.spFIELD(ix + 1, 1) = xxPICEA
            Else
                f.spFIELD(ix + 1, 1) = xxPICGUM
            End If
            If ck규격표시.Checked = True Then
                ' With ck규격표시 checked, the header shows 코드 followed by two spaces and the partner
                ' column value, but only when that value is not blank.
                f.spFIELD(ix + 1, 0) = 판매합계.Item(ix)(1) & StrIF(판매합계.Item(ix)(2).ToString.Trim.Length > 0, "  " & 판매합계.Item(ix)(2), "")
            Else : f.spFIELD(ix + 1, 0) = 판매합계.Item(ix)(1)
            End If


            f.spFIELD(ix + 1, 2) = LF
        Next

        f.spEXTEND = New String(0, 1) {{"SELECT", "F"}}
        f.fp정의(True, True)

        Dim myTable1 As New DataTable
        Dim iy As Integer
        ' One query per year: cYY(iy) prefixes the yearly table that is joined to the base table.
        ' Every Fill appends to myTable1, so a period from 2003 to 2005 gives three queries into
        ' one table. Numbers '_' and '.' are excluded.
        For iy = Me.iFROMYY To Me.iTOYY
            If work = 1 Then    '입고
                sGYE = TEMP & " FROM  입고 A, " & cYY(iy) & "입고 B " & [WHERE] & _
               " A.입고번호 <> '_' AND A.입고번호 <> '.' AND " & _
               " A.입고번호 = B.입고번호  AND " & _
               " (A.입고일자 BETWEEN '" & FromDATE & "' AND '" & ToDATE & "')"
            Else            '출고
                sGYE = TEMP & " FROM  출고 A, " & cYY(iy) & "출고 B " & [WHERE] & _
               " A.출고번호 <> '_' AND A.출고번호 <> '.' AND " & _
               " A.출고번호 = B.출고번호  AND " & _
               " (A.출고일자 BETWEEN '" & FromDATE & "' AND '" & ToDATE & "')"

            End If


            myDataAdapter = New OleDbDataAdapter(sGYE, myConnection)
            Try
                myDataAdapter.Fill(myTable1)
            Catch e As Exception
                myConnection.Close()
                prg_start(False)
                MsgBox(e.Message)
                Exit Sub
            End Try

        Next iy
        myConnection.Close()

        Me.Cursor = Cursors.Arrow

        iTOTAL = iTOTAL + myTable1.Rows.Count
        ' The bar's maximum equals the number of data rows, one step per row below.
        Me.PBar1.Maximum = iTOTAL    '2004.01.14  제대로 동작하도록
        PERSENT = 0
        f.fpS.RowCount = 0
        For iROW = 0 To myTable1.Rows.Count - 1

            Dim myRows As DataRow = myTable1.Rows(iROW)

            PERSENT = (PERSENT + 1)
            Me.iCFG = myRows.Item("구분")
            Me.iCNT = myRows.Item("거래처코드")
            Me.TOTAMT1 = myRows.Item(7)
            Me.totALLAMT4 = myRows.Item(8)
            Me.totALLAMT5 = myRows.Item(9)
            ' Quantity mode sums column 7; amount mode sums columns 8 and 9.
            If rd판매수량.Checked Then TOTAMT5 = TOTAMT1 Else TOTAMT5 = totALLAMT4 + totALLAMT5
            '2005/07/05 입고구분
            If work = 1 Then
                Me.iTEM = myRows.Item("입고구분")
            Else
                ' For 출고, 구분 19 or 22 takes the item key from 출고위탁구분; all other values take it
                ' from 출고구분.
                If Me.iCFG = 19 Or iCFG = 22 Then
                    Me.iTEM = myRows.Item("출고위탁구분")
                Else
                    Me.iTEM = myRows.Item("출고구분")
                End If
            End If

            '최종위치조정
            iPOS = -1

            ' Linear search for the partner column. A row whose 거래처코드 matches no entry leaves iPOS
            ' at -1 and is skipped.
            For z = 0 To 판매합계.Count - 1
                ' 해당하는 거래처를 찾은후
                If 판매합계.Item(z)(0) = Me.iCNT Then iPOS = z : Exit For
            Next

            If iPOS > -1 And Me.iTEM > 0 Then
                '   해당하는 상품을 찾은 후 해당컬럼의 값을 증대
                I = FnumSCAN(f.fp, Me.iTEM, f.pos("전산코드", True))
                If I = -1 Then  '없으면 추가
                    I = f.fpS.RowCount
                    f.fpS.RowCount = f.fpS.RowCount + 1   '한줄추가      
                    f.fpS.Cells(I, f.pos("전산코드", True)).Text = Me.iTEM
                    If work = 1 Then
                        f.fpS.Cells(I, 0).Text = SaRead("ITEMNAME", iTEM, False)
                    Else
                        f.fpS.Cells(I, 0).Text = GuraeRead("ITEMNAME", iTEM, False, False)
                    End If

                End If
                '합계를 누적
                f.fpS.Cells(I, iPOS + 1).Text = drVAL(f.fpS.Cells(I, iPOS + 1).Text, True) + TOTAMT5
                ' The cell holds the new sum as plain text and is then reformatted. Example: 120
                ' already there plus 30 gives 150, which is formatted with xxPICEA for quantities
                ' or xxPICGUM for amounts.
                If rd판매수량.Checked = True Then
                    f.fpS.Cells(I, iPOS + 1).Text = _
                        TRA(CDec(f.fpS.Cells(I, iPOS + 1).Text), xxPICEA, "", -1, -1)
                Else
                    f.fpS.Cells(I, iPOS + 1).Text = _
                        TRG(CDec(f.fpS.Cells(I, iPOS + 1).Text), xxPICGUM, "")
                End If

            End If

            myRows = Nothing

        Next


        ' An empty sheet means no data row matched both a partner and a positive item key, so f is
        ' disposed and the run ends.
        If f.fpS.RowCount = 0 Then
            f.Dispose()
            Me.Cursor = Cursors.Arrow
            prg_start(False)
            SIGN("말소를 제외한 자료가 없습니다.", 2)
            Exit Sub
        End If

        f.P합계표시(False, False, "", 0, False, 1, False)
        f.c환경폭디폴트 = " 0.5  1 1  0.2 0.2 0.2 " + REPL("100", 20)
        f.c환경폰트디폴트 = ASPACE("굴림체", 20) + "9,9 n n "

        ' Last step: the next Timer1 tick picks this up and shows f.
        isRunThread = True

    End Sub

    ''' <summary>
    ''' Follows the same flow as prt실행_지정항목, but the rows are fixed in advance from a master list.
    ''' Rows without data still print, and data for keys missing from the list is dropped.
    ''' </summary>
    Private Sub prt실행_지정항목_all()
        '2004.03.03
        Dim 판매합계 As New ArrayList
        Dim myConnection As OleDbConnection
        myConnection = New OleDbConnection(ConnStr)
        myConnection.Open()

        Dim TEMP As String
        Dim sTABLE As String

        '출력할 대분류함수 실행  2004.01.14
        Dim sGYE As String
        Dim myDataAdapter As OleDbDataAdapter
        Dim myData As DataTable
        Dim myList As DataTable
        Dim myDataView As DataView
        Dim iROW As Integer
        Dim iTOTAL As Integer
        Dim TOTAMT5 As Decimal

        Dim strWH() As String = NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)
        Dim strUTIL품목, strCHK출력, strUTIL거래처, strORDER거래처 As String


        strUTIL품목 = strWH(0) : strCHK출력 = strWH(1) + " AND "
        If ck제외대상포함.Checked = True Then strCHK출력 = STRT(strCHK출력, " AND ", "")
        strUTIL거래처 = strWH(2) : strORDER거래처 = strWH(3)

        sGYE = [SELECT] + strUTIL품목 + [FROM] + strCHK출력
        myDataAdapter = New OleDbDataAdapter(sGYE, myConnection)   '2005/01/12
        myData = New DataTable
        myDataAdapter.Fill(myData)
        myDataView = New DataView(myData)
        myDataView.RowStateFilter = DataViewRowState.CurrentRows
        myDataView.Sort = STRT(strUTIL거래처, ",", "")

        For iROW = 0 To myDataView.Count - 1
            Dim anyRow As DataRowView = myDataView.Item(iROW)

            If PART_FOUND(anyRow.Item("권한부여구분"), anyRow.Item("거래상태")) = True Then
                판매합계.Add(New Object() {anyRow.Item("전산코드"), anyRow.Item("코드"), anyRow.Item(strUTIL거래처)})
            End If

            anyRow = Nothing
        Next

        If 판매합계.Count = 0 Then
            myConnection.Close()
            Me.Cursor = Cursors.Arrow
            prg_start(False)
            SIGN("거래처관리코드 범위내의 거래처가 없습니다.", 2)
            Exit Sub
        End If

        '출력할 행 목록
        If work = 2 Then
            ' The row source is 거래처 for 출고 and s_SATABLEc3 otherwise.
            sTABLE = "거래처"
        Else
            sTABLE = s_SATABLEc3
        End If
        ' When both range boxes are empty, the whole table is read. If either box has text, the
        ' BETWEEN form is used and an empty box is bound as an empty string.
        If tb시작범위.Text & tb끝범위.Text = "" Then
            sGYE = "SELECT 전산코드,코드 FROM " & sTABLE & " ORDER BY 코드"
        Else
            sGYE = "SELECT 전산코드,코드 FROM " & sTABLE & " WHERE 코드 BETWEEN ? AND ?"
        End If
        myDataAdapter = New OleDbDataAdapter(sGYE, myConnection)
        If tb시작범위.Text & tb끝범위.Text <> "" Then
            ' OLE DB binds ? markers by position, not by name, so the start value must be added
            ' before the end value.
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@시작범위", tb시작범위.Text)
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@끝범위", tb끝범위.Text)
        End If
        myList = New DataTable
        myDataAdapter.Fill(myList)

        f.Text = Me.Text
        f.Title = f.Text

        f.SubTitle = New String() {YEAR4(Me.FromDATE) & "~" & YEAR4(Me.ToDATE), _
                                   StrIF(rd판매수량.Checked = True, "수량", "금액")}


        ReDim f.spFIELD(판매합계.Count, 3)

        TEMP = ""
        If Me.work = 1 Then
            f.spFIELD(0, 0) = SaName(s_SAKEYc3)
            TEMP = " SUM(A.입고수량),SUM(A.입고금액-A.입고할인) "
        Else
            f.spFIELD(0, 0) = util품목출력등록대분류
            TEMP = " SUM(A.출고수량),SUM(A.출고금액-A.출고할인)"
        End If
        f.spFIELD(0, 1) = ""
        f.spFIELD(0, 2) = ""

        '2004.02.13
        Dim ix As Integer
        For ix = 0 To 판매합계.Count - 1

            If rd판매수량.Checked = True Then
                f.spFIELD(ix + 1, 1) = xxPICEA
            Else
                f.spFIELD(ix + 1, 1) = xxPICGUM
            End If
            If ck규격표시.Checked = True Then
                f.spFIELD(ix + 1, 0) = 판매합계.Item(ix)(1) & StrIF(판매합계.Item(ix)(2).ToString.Trim.Length > 0, "  " & 판매합계.Item(ix)(2), "")
            Else : f.spFIELD(ix + 1, 0) = 판매합계.Item(ix)(1)
            End If

            f.spFIELD(ix + 1, 2) = LF
        Next
        f.spEXTEND = New String(0, 1) {{"SELECT", "F"}}
        f.fp정의(True, True)

        Dim myTable1 As New DataTable
        Dim iy As Integer
        For iy = Me.iFROMYY To Me.iTOYY

            If work = 1 Then    '입고
                sGYE = TEMP & " FROM  입고 A, " & cYY(iy) & "입고 B " & [WHERE] & _
               " A.입고번호 <> '_' AND A.입고번호 <> '.' AND " & _
               " A.입고번호 = B.입고번호  AND " & _
               " (A.입고일자 BETWEEN '" & FromDATE & "' AND '" & ToDATE & "')"
            Else            '출고
                sGYE = TEMP & " FROM  출고 A, " & cYY(iy) & "출고 B " & [WHERE] & _
               " A.출고번호 <> '_' AND A.출고번호 <> '.' AND " & _
               " A.출고번호 = B.출고번호  AND " & _
               " (A.출고일자 BETWEEN '" & FromDATE & "' AND '" & ToDATE & "')"

            End If


            myDataAdapter = New OleDbDataAdapter(sGYE, myConnection)
            Try
                myDataAdapter.Fill(myTable1)
            Catch e As Exception
                myConnection.Close()
                prg_start(False)
                MsgBox(e.Message)
                Exit Sub
            End Try

        Next iy
        myConnection.Close()

        Me.Cursor = Cursors.Arrow


        iTOTAL = iTOTAL + myTable1.Rows.Count
        Me.PBar1.Maximum = iTOTAL    '2004.01.14  제대로 동작하도록
        PERSENT = 0

        Dim IJX, iszero, i막대 As Integer


        '전산코드가져오기 생성 -2004/01/8

        myList.DefaultView.Sort = "코드"

        ' Rows are written from DefaultView sorted by 코드, so sheet row ij holds the ij-th code in
        ' sort order, with its 전산코드 in the 전산코드 column.
        f.fpS.RowCount = myList.Rows.Count    '2004.02.13 추가
        Dim ij As Integer
        For ij = 0 To myList.DefaultView.Count - 1
            Dim anyRow As DataRowView = myList.DefaultView.Item(ij)

            f.fpS.Cells(ij, f.pos("전산코드", True)).Text = anyRow.Item("전산코드")
            f.fpS.Cells(ij, 0).Text = anyRow.Item("코드")
            anyRow = Nothing

        Next ij


        For iROW = 0 To myTable1.Rows.Count - 1

            Dim myRows As DataRow = myTable1.Rows(iROW)

            PERSENT = (PERSENT + 1)
            Me.iCFG = myRows.Item("구분")
            Me.iCNT = myRows.Item("거래처코드")
            Me.TOTAMT1 = myRows.Item(7)
            Me.totALLAMT4 = myRows.Item(8)
            Me.totALLAMT5 = myRows.Item(9)

            If rd판매수량.Checked Then
                TOTAMT5 = TOTAMT1
            Else
                TOTAMT5 = totALLAMT4 + totALLAMT5
            End If

            '2005/07/05 입고구분
            If work = 1 Then
                Me.iTEM = myRows.Item("입고구분")
            Else
                ' As in prt실행_지정항목, 구분 19 or 22 takes the 출고 key from 출고위탁구분; all other values take it from 출고구분.
                If Me.iCFG = 19 Or iCFG = 22 Then
                    Me.iTEM = myRows.Item("출고위탁구분")
                Else
                    Me.iTEM = myRows.Item("출고구분")
                End If
            End If

            iszero = -1
            For IJX = 0 To 판매합계.Count - 1
                ' 해당하는 거래처를 찾은후
                If 판매합계.Item(IJX)(0) = Me.iCNT Then iszero = IJX : Exit For
            Next

            If iszero > -1 And Me.iTEM > 0 Then
                '   해당하는 상품을 찾은 후 해당컬럼의 값을 증대
                i막대 = FnumSCAN(f.fp, Me.iTEM, f.pos("전산코드", True))
                ' Only keys already in the list receive the amount; -1 means the key is not in
                ' myList and the row is skipped.
                If i막대 > -1 Then
                    f.fpS.Cells(i막대, iszero + 1).Text = drVAL(f.fpS.Cells(i막대, iszero + 1).Text, True) + TOTAMT5

                    If rd판매수량.Checked = True Then
                        f.fpS.Cells(i막대, iszero + 1).Text = TRA(CDec(f.fpS.Cells(i막대, iszero + 1).Text), xxPICEA, "", -1, -1)
                    Else
                        f.fpS.Cells(i막대, iszero + 1).Text = TRG(CDec(f.fpS.Cells(i막대, iszero + 1).Text), xxPICGUM, "")
                    End If
                End If
            End If


            myRows = Nothing

        Next

        ' RowCount was set from myList and never reduced, so this triggers only when the list
        ' itself was empty.
        If f.fpS.RowCount = 0 Then
            f.Dispose()
            Me.Cursor = Cursors.Arrow
            prg_start(False)
            SIGN("말소를 제외한 자료가 없습니다.", 2)
            Exit Sub
        End If


        f.P합계표시(False, False, "", 0, False, 1, False)

        f.c환경폭디폴트 = " 0.5  1 1  0.2 0.2 0.2 " + REPL("100", 20)
        f.c환경폰트디폴트 = ASPACE("굴림체", 20) + "9,9 n n "

        isRunThread = True

    End Sub

    '거래처별 출력  일부 '2005/06/30 거래처 관리코드 출력추가
    Private Sub prt실행_by거래처()
        '2004.03.03
        Dim 판매합계 As New ArrayList
        ' Builds the 판매 table. Its columns are employees, customers or customer codes from SA102,
        ' chosen by the axis, plus a closing total column. Its rows come from the NTXITEM list and
        ' are kept only when some data reached them.
        Dim myConnection As OleDbConnection
        myConnection = New OleDbConnection(ConnStr)
        myConnection.Open()
        Dim myDataAdapter As OleDbDataAdapter
        Dim myTable As DataTable
        Dim TEMP As String
        Dim ITEMTEMP As String
        Dim i As Integer
        Dim iROW, iPOS, z, i막대, i막대Y As Integer
        Dim iTOTAL As Integer
        Dim TOTAMT5 As Decimal

        ' The column query depends on the axis. With no range, 사원기준 uses the 전산코드=T2 form and the
        ' other two compare 코드 with a fixed one-character value; with a range, all three use
        ' BETWEEN. cs왕거래처담당 is excluded unless ck제외대상포함 is checked.
        If rd사원기준.Checked Then
            If tb시작범위.Text & tb끝범위.Text = "" Then
                TEMP = "SELECT 전산코드,코드,성명 FROM SA102 A WHERE 전산코드=T2 AND 전산코드 <> " + cs왕거래처담당 + " "
            Else
                TEMP = "SELECT 전산코드,코드,성명 FROM SA102 A WHERE 코드 BETWEEN ? AND ? AND 전산코드 <> " + cs왕거래처담당 + " "
            End If
        ElseIf rd거래처관리코드.Checked Then
            If tb시작범위.Text & tb끝범위.Text = "" Then
                TEMP = "SELECT 전산코드,코드,성명 FROM SA102 A WHERE 코드 = '" + Chr(130) + "' AND 전산코드 <> " + cs왕거래처담당 + " "
            Else
                TEMP = "SELECT 전산코드,코드,성명 FROM SA102 A WHERE 코드 BETWEEN ? AND ? AND 전산코드 <> " + cs왕거래처담당 + " "
            End If
        ElseIf tb시작범위.Text & tb끝범위.Text = "" Then
            TEMP = "SELECT 전산코드,코드,성명 FROM SA102 A WHERE 코드 = '" + Chr(130) + "' AND 전산코드 <> " + cs왕거래처담당 + " "
        Else
            TEMP = "SELECT 전산코드,코드,성명 FROM SA102 A WHERE 코드 BETWEEN ? AND ? AND 전산코드 <> " + cs왕거래처담당 + " "
        End If
        ' STRT removes the whole " AND 전산코드 <> ..." clause including its trailing space, so this
        ' text must match the form built above exactly.
        If ck제외대상포함.Checked = True Then TEMP = STRT(TEMP, " AND 전산코드 <> " + cs왕거래처담당 + " ", "")
        myDataAdapter = New OleDbDataAdapter(TEMP, myConnection)
        ' Uses the same positional binding as prt실행_지정항목_all: start value first, end value second.
        If tb시작범위.Text & tb끝범위.Text <> "" Then
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@시작범위", tb시작범위.Text)
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@끝범위", tb끝범위.Text)
        End If
        myTable = New DataTable
        myDataAdapter.Fill(myTable)

        For iROW = 0 To myTable.Rows.Count - 1
            Dim myRows As DataRow = myTable.Rows(iROW)

            ' In code mode the key is the trimmed 코드 string itself. A blank code is kept only as
            ' the first row; later blanks are skipped.
            If rd거래처관리코드.Checked Then
                ITEMTEMP = myRows.Item("코드").ToString.TrimEnd
                If ITEMTEMP = "" AndAlso iROW > 0 Then Continue For
                판매합계.Add(New Object() {ITEMTEMP, ITEMTEMP})
            Else
                판매합계.Add(New Object() {myRows.Item("전산코드"), myRows.Item("코드")})
            End If

            myRows = Nothing
            ' Stops after the entry that takes the count past 300, so at most 301 partner columns
            ' plus the total column are laid out.
            If 판매합계.Count > 300 Then
                SIGN(SaName(s_SAKEYc3) + "가 300이 넘습니다.", 2)
                Exit For
            End If
        Next

        If 판매합계.Count = 0 Then
            myConnection.Close()
            Me.Cursor = Cursors.Arrow
            prg_start(False)
            SIGN("말소를 제외한 " + SaName(s_SAKEYc3) + "가 없습니다.", 2)
            Exit Sub
        End If

        판매합계.Add(New Object() {"상품출력", "상품출력"})

        ' The extra "상품출력" entry just added becomes the final column, which the accumulation loop
        ' uses as the row total (마지막컬럼).
        f.Text = Me.Text
        f.Title = f.Text
        f.SubTitle = New String() {YEAR4(Me.FromDATE) & "~" & YEAR4(Me.ToDATE), _
        StrIF(rd판매수량.Checked = True, "수량", "금액")}

        ' Four fixed columns (상품명, 전산코드, 상품관리코드, 규격) come first, then one column per entry
        ' starting at i = 4, and the upper bound Count + 3 gives exactly 4 + Count rows. Example:
        ' two employees plus 상품출력 give Count 3 and bounds 0..6, so entry z sits in column z + 4
        ' and the total in column 6.
        ReDim f.spFIELD(판매합계.Count + 3, 3)

        f.spFIELD(0, 0) = "상품명"
        f.spFIELD(0, 1) = "" : f.spFIELD(0, 2) = ""
        f.spFIELD(1, 0) = "전산코드" : f.spFIELD(1, 1) = "" : f.spFIELD(1, 2) = ""
        f.spFIELD(2, 0) = "상품관리코드"
        f.spFIELD(2, 1) = "" : f.spFIELD(2, 2) = "" : f.spFIELD(3, 0) = "규격"
        f.spFIELD(3, 1) = "" : f.spFIELD(3, 2) = ""
        i = 4

        For iROW = 0 To 판매합계.Count - 1
            If rd판매수량.Checked = True Then
                f.spFIELD(iROW + i, 1) = xxPICEA
            Else
                f.spFIELD(iROW + i, 1) = xxPICGUM
            End If

            f.spFIELD(iROW + i, 0) = 판매합계.Item(iROW)(1)
            f.spFIELD(iROW + i, 2) = LF
        Next

        f.spEXTEND = New String(1, 1) {{"SELECT", "F"}, {"", ""}}   '2005/08/09
        f.fp정의(True, True)

        '출력할 대분류함수 실행  2004.01.14
        Dim sGYE As String
        Dim myDataAdapter_1 As OleDbDataAdapter
        Dim myData_1 As DataTable
        Dim myDataView_1 As DataView

        Dim strWH() As String = NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)
        Dim strUTIL품목, strCHK출력, strUTIL거래처, strORDER거래처 As String

        strUTIL품목 = strWH(0) : strCHK출력 = strWH(1) + " AND "
        If ck제외대상포함.Checked = True Then strCHK출력 = STRT(strCHK출력, " AND ", "")
        strUTIL거래처 = strWH(2) : strORDER거래처 = strWH(3)

        sGYE = [SELECT] + strUTIL품목 + [FROM] + strCHK출력

        myDataAdapter_1 = New OleDbDataAdapter(sGYE, myConnection)   '2005/01/12

        myData_1 = New DataTable
        myDataAdapter_1.Fill(myData_1)
        myDataView_1 = New DataView(myData_1)
        myDataView_1.RowStateFilter = DataViewRowState.CurrentRows
        myDataView_1.Sort = STRT(strUTIL거래처, ",", "")

        ' Progress budget: two steps per item-list row for the row loop below, plus one per data
        ' row. For example, 100 items and 50 data rows give 250.
        iTOTAL = myData_1.Rows.Count * 2

        Dim myTable1 As New DataTable
        Dim iyx As Integer
        Dim RCOUNT As Integer
        Dim 마지막컬럼 As Integer

        ' One query per year, filtered by period, 재고조정 = 0, 권한부여구분 other than 'Q', and a join to
        ' s_SATABLEc3. The last condition depends on the axis, and every Fill appends to myTable1.
        For iyx = Me.iFROMYY To Me.iTOYY
            If rd사원기준.Checked Then
                TEMP = [SELECT] & _
                       " SUM(B.입고수량),SUM(B.입고금액-B.입고할인) " & _
                    " FROM 입고 A, " & cYY(iyx) & "입고 B, " & s_SATABLEc3 & " C " & _
                    [WHERE] & _
                    "A.입고번호 <> '_' AND  B.재고조정 = 0 AND A.입고번호 = B.입고번호 AND " & _
                    "(A.입고일자 BETWEEN '" & FromDATE & "' AND '" & ToDATE & "')" & _
                    " AND C.권한부여구분 <> 'Q' AND (A.거래처코드=C.코드) AND B.전산코드 = T2"
            ElseIf rd거래처관리코드.Checked Then
                TEMP = [SELECT] & _
                       " SUM(B.입고수량),SUM(B.입고금액-B.입고할인) " & _
                    " FROM 입고 A, " & cYY(iyx) & "입고 B, " & s_SATABLEc3 & " C " & _
                    [WHERE] & _
                    "A.입고번호 <> '_' AND  B.재고조정 = 0 AND A.입고번호 = B.입고번호 AND " & _
                    "(A.입고일자 BETWEEN '" & FromDATE & "' AND '" & ToDATE & "')" & _
                    " AND C.권한부여구분 <> 'Q' AND (A.거래처코드=C.코드) AND C.코드 = '" + Chr(130) + "' "
            Else
                TEMP = [SELECT] & _
                       " SUM(B.입고수량),SUM(B.입고금액-B.입고할인) " & _
                    " FROM 입고 A, " & cYY(iyx) & "입고 B, " & s_SATABLEc3 & " C " & _
                    [WHERE] & _
                    "A.입고번호 <> '_' AND  B.재고조정 = 0 AND A.입고번호 = B.입고번호 AND " & _
                    "(A.입고일자 BETWEEN '" & FromDATE & "' AND '" & ToDATE & "')" & _
                    " AND C.권한부여구분 <> 'Q' AND (A.거래처코드=C.코드) AND 전산코드 <> " + cs왕거래처담당 + " "
            End If

            myDataAdapter = New OleDbDataAdapter(TEMP, myConnection)
            Try
                myDataAdapter.Fill(myTable1)
            Catch e As Exception
                myConnection.Close()
                Me.Cursor = Cursors.Arrow
                prg_start(False)
                MsgBox(e.Message)
                Exit Sub
            End Try
        Next iyx
        ' The connection can be closed here because the rest of the method works only on tables
        ' already loaded.
        myConnection.Close()
        iTOTAL = iTOTAL + myTable1.Rows.Count

        Me.PBar1.Maximum = iTOTAL    '2004.01.14  제대로 동작하도록
        PERSENT = 0
        Me.Cursor = Cursors.Arrow
        RCOUNT = -1

        ' The sheet is first sized for every item. Rows are filled only for entries PART_FOUND
        ' accepts, packed from row 0 through RCOUNT, and the count is trimmed after the loop.
        f.fpS.RowCount = myDataView_1.Count
        For iROW = 0 To myDataView_1.Count - 1

            Dim anyRow_1 As DataRowView = myDataView_1.Item(iROW)
            Me.iCNT = anyRow_1.Item("전산코드")

            ' An accepted row costs one step here and one in the final compaction loop. A rejected
            ' row takes both steps at once, so the bar still reaches its maximum.
            If PART_FOUND(anyRow_1.Item("권한부여구분"), anyRow_1.Item("거래상태")) = True Then

                PERSENT = PERSENT + 1
                RCOUNT = RCOUNT + 1
                f.fpS.Cells(RCOUNT, f.pos("전산코드", True)).Text = anyRow_1.Item("전산코드")
                f.fpS.Cells(RCOUNT, f.pos("상품관리코드", True)).Text = anyRow_1.Item(STRT(strUTIL품목, ",", ""))
                f.fpS.Cells(RCOUNT, f.pos("관리코드", True)).Text = anyRow_1.Item(STRT(strUTIL거래처, ",", ""))
                f.fpS.Cells(RCOUNT, f.pos("규격", True)).Text = anyRow_1.Item(STRT(strUTIL품목, ",", ""))
                f.fpS.Cells(RCOUNT, f.pos("거래처명", True)).Text = anyRow_1.Item(STRT(strUTIL거래처, ",", ""))

            Else
                PERSENT = PERSENT + 2  '2004.01.31 모든거래처출력시 정확한 위치를 찾기위해

            End If


            anyRow_1 = Nothing

        Next


        f.fpS.RowCount = RCOUNT + 1
        마지막컬럼 = 판매합계.Count - 1 + i
        ' 마지막컬럼 is the column of the closing 상품출력 entry; for example, Count 3 and i = 4 give
        ' column 6.
        For iROW = 0 To myTable1.Rows.Count - 1
            Dim myRows As DataRow = myTable1.Rows(iROW)

            PERSENT = PERSENT + 1
            Me.iCFG = myRows.Item("구분")
            Me.iCNT = myRows.Item("거래처코드")
            Me.TOTAMT1 = myRows.Item(7)    '수량
            Me.totALLAMT4 = myRows.Item(8)    '면세 
            Me.totALLAMT5 = myRows.Item(9)    '과세
            ' 구분 19 and 22 take their keys from 출고위탁구분 and 출고관리코드; all other values take them from
            ' 출고구분 and 입고관리코드.
            If Me.iCFG = 19 Or iCFG = 22 Then
                Me.iGUBUN = myRows.Item("출고위탁구분")
            Else
                Me.iGUBUN = myRows.Item("출고구분")
            End If

            If rd거래처관리코드.Checked Then
                If Me.iCFG = 19 Or iCFG = 22 Then
                    ITEMTEMP = NullToStr(myRows.Item("출고관리코드")).TrimEnd
                Else
                    ITEMTEMP = NullToStr(myRows.Item("입고관리코드")).TrimEnd
                End If
            End If

            Me.iSUNO = myRows.Item("전산코드")

            If rd판매수량.Checked Then
                TOTAMT5 = TOTAMT1
            Else
                TOTAMT5 = totALLAMT4 + totALLAMT5
            End If

            '최종위치조정
            iPOS = -1
            ' The column key depends on the axis: the row's 전산코드 for 사원기준, the trimmed 관리코드 text
            ' for 거래처관리코드, and iGUBUN otherwise.
            For z = 0 To 판매합계.Count - 1                ' 해당하는 거래처를 찾은후
                If rd사원기준.Checked Then
                    If 판매합계.Item(z)(0) = Me.iSUNO Then iPOS = z : Exit For
                ElseIf rd거래처관리코드.Checked Then
                    If 판매합계.Item(z)(0) = ITEMTEMP Then iPOS = z : Exit For
                Else
                    If 판매합계.Item(z)(0) = Me.iGUBUN Then iPOS = z : Exit For
                End If
            Next

            If iPOS > -1 Then
                '&& 해당하는 거래처를 찾은 후 해당컬럼의 값을 증대
                i막대 = FnumSCAN(f.fp, Me.iCNT, f.pos("전산코드", True))

                ' A found row has its 전산코드 cell overwritten with "99999" as a mark. The amount
                ' goes both to its axis column and to 마지막컬럼, so the last column holds the row
                ' total.
                If i막대 > -1 Then
                    f.fpS.Cells(i막대, f.pos("전산코드", True)).Text = "99999"  '막대일경우
                    f.fpS.Cells(i막대, iPOS + i).Text = drVAL(f.fpS.Cells(i막대, iPOS + i).Text, True) + _
                      TOTAMT5
                    f.fpS.Cells(i막대, 마지막컬럼).Text = drVAL(f.fpS.Cells(i막대, 마지막컬럼).Text, True) + _
                      TOTAMT5

                    If rd판매수량.Checked = True Then
                        f.fpS.Cells(i막대, iPOS + i).Text = TRA(CDec(f.fpS.Cells(i막대, iPOS + i).Text), xxPICEA, "", -1, -1)
                        f.fpS.Cells(i막대, 마지막컬럼).Text = TRA(CDec(f.fpS.Cells(i막대, 마지막컬럼).Text), xxPICEA, "", -1, -1)
                    Else
                        f.fpS.Cells(i막대, iPOS + i).Text = TRG(CDec(f.fpS.Cells(i막대, iPOS + i).Text), xxPICGUM, "")
                        f.fpS.Cells(i막대, 마지막컬럼).Text = TRG(CDec(f.fpS.Cells(i막대, 마지막컬럼).Text), xxPICGUM, "")
                    End If
                End If
            End If


            myRows = Nothing

        Next
        ' Fast-forwards progress so that the compaction loop, which adds one per row, ends exactly
        ' at the maximum.
        PERSENT = Me.PBar1.Maximum - f.fpS.RowCount


        ' Marked rows are copied upward in order and the rest are dropped. Marks at rows 0, 2 and
        ' 5 end up in rows 0, 1 and 2, and RowCount becomes 3. A row already in place is not
        ' copied.
        Dim 막대행 As Integer = -1
        For i막대 = 0 To f.fpS.RowCount - 1
            PERSENT = PERSENT + 1
            If f.fpS.Cells(i막대, f.pos("전산코드", True)).Text = "99999" Then
                막대행 = 막대행 + 1
                If 막대행 <> i막대 Then

                    For i막대Y = 0 To f.fpS.ColumnCount - 1
                        f.fpS.Cells(막대행, i막대Y).Value = f.fpS.Cells(i막대, i막대Y).Value
                    Next

                End If
            End If
        Next


        f.fpS.RowCount = 막대행 + 1


        If f.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            f.Dispose()
            prg_start(False)
            SIGN("말소를 제외한 " + StrIF(rd거래처관리코드.Checked, "거래처관리코드", SaName(s_SAKEYc3)) + "로 데이터가 없습니다.", 2)
            Exit Sub
        End If

        f.P합계표시(False, False, "", 0, False, 1, False)

        ' Without this option, columns are checked from the last one down to the one after 관리코드,
        ' and any whose bottom row is 0 is removed. Walking backward keeps the indexes of columns
        ' not yet visited valid.
        If ck거래없는거래처의출력포함.Checked = False Then

            ' The flag is held True only while columns are being removed.
            f.isColumnWidthChanged회피 = True
            Dim isu As Integer
            For isu = f.fpS.ColumnCount - 1 To f.pos("관리코드", True) + 1 Step -1

                If drVAL(f.fpS.Cells(f.fpS.RowCount - 1, isu).Text, True) = 0 Then f.fpS.Columns(isu).Remove()
            Next
            f.isColumnWidthChanged회피 = False
        End If

        f.c환경폭디폴트 = " 0.5  1 1  0.2 0.2 0.2 " + REPL("100", 20)
        f.c환경폰트디폴트 = ASPACE("굴림체", 20) + "9,9 n n "

        isRunThread = True

    End Sub

    ''' <summary>
    ''' Works together with KeyPreview, set in Load, so Escape closes the form from any control.
    ''' </summary>
    Private Sub SA_ITEM_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape : e.Handled = True
                Me.Close()

        End Select
    End Sub

    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        PARTSEL(False)
    End Sub

    ''' <summary>
    ''' The range group is shown only while the option is checked, and its caption follows work and,
    ''' for 판매, the axis. SA_ITEM_Load hides the group again for 입고 and 출고 and resets its caption
    ''' after cfg_READ.
    ''' </summary>
    Private Sub ck거래없는거래처의출력포함_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck거래없는거래처의출력포함.CheckedChanged
        gb관리코드범위.Visible = ck거래없는거래처의출력포함.Checked
        Select Case work
            Case 1 : gb관리코드범위.Text = SaName(s_SAKEYc3) + "범위"
            Case 2 : gb관리코드범위.Text = "거래처범위"
            Case 3  '판매
                If rd사원기준.Checked = True Then
                    gb관리코드범위.Text = SaName(s_SAKEYc3) + "별"
                Else
                    gb관리코드범위.Text = "거래처별"
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Both radio buttons raise this, one unchecking and one checking, with the same outcome.
    ''' Choosing rd거래처관리코드 also lands here through the button being unchecked, and takes the 거래처
    ''' captions.
    ''' </summary>
    Private Sub rd거래처기준_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    rd사원기준.CheckedChanged, rd거래처기준.CheckedChanged

        If isStartRequest = False Then Exit Sub
        If rd사원기준.Checked Then
            Me.Text = SaName(s_SAKEYc3) & "별판매내역서" : gb관리코드범위.Text = SaName(s_SAKEYc3) & "별"
            ck거래없는거래처의출력포함.Text = "거래 없는 " & SaName(s_SAKEYc3) & "의 출력포함"
        Else
            Me.Text = "거래처별판매내역서" : gb관리코드범위.Text = "거래처별"
            ck거래없는거래처의출력포함.Text = "거래 없는 거래처의 출력포함"
        End If
    End Sub

    ''' <summary>
    ''' Nothing is done on change; the workers read ck제외대상포함.Checked directly when they build their
    ''' queries.
    ''' </summary>
    Private Sub ck제외대상포함_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck제외대상포함.CheckedChanged

    End Sub
End Class
