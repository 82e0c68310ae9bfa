Partial Public Class BelteVex6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set true as the last step of BelteVex6_Load; ck오늘_CheckedChanged ignores events until then,
    ''' so restoring the saved check state does not reset the date pickers.
    ''' </summary>
    Dim bLOADED As Boolean        ' FORM LOAD가 완료되었음
    ''' <summary>
    ''' Worker thread started by bt인쇄_Click on 집계중; bt종료_Click and the closing handler abort it.
    ''' </summary>
    Dim svBUSY As Threading.Thread
    ''' <summary>
    ''' Progress count shown by PROC_HOUR on each timer tick; F화면 resets it to zero at both the
    ''' start and the end of a run.
    ''' </summary>
    Dim tmPROG As Integer ' 진도계
    ''' <summary>
    ''' When true, the next Timer1_Tick restores the screen and shows inFOMR once, then clears
    ''' it; F화면(True) also clears it at the start of every run.
    ''' </summary>
    Dim bSTO As Boolean
    ''' <summary>
    ''' ToSECOND(Now) taken when a run starts; Timer1_Tick subtracts it to show the elapsed
    ''' time.
    ''' </summary>
    Dim st시간 As Integer

    ''' <summary>
    ''' Period ends as DTOC text, filled by bt인쇄_Click and read by 출력기간제목, so they hold the last
    ''' run's dates rather than the current picker values.
    ''' </summary>
    Dim sd1 As String
    Dim sd2 As String
    Dim isYear1 As Integer
    Dim isYear2 As Integer
    Dim iTOT() As String

    ''' <summary>
    ''' A new instance is built for every print run and is shown by Timer1_Tick once bSTO is
    ''' set.
    ''' </summary>
    Dim inFOMR As frmPRINT

    ''' <summary>
    ''' Titles as read from the config at load; the closing handler writes a title back only
    ''' when its text box differs from this value.
    ''' </summary>
    Dim xSAVEp1 As String
    Dim xSAVEp2 As String
    Dim xSAVEp3 As String
    ''' <summary>
    ''' Quantity format for the run: xxPICEA as it is, or its part before the first "." when
    ''' decimals are to be dropped.
    ''' </summary>
    Dim xPICEA As String
    ''' <summary>
    ''' Config key for the option string.
    ''' </summary>
    Dim xSAVE8 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("BelteVex6.xSAVE8")
    ''' <summary>
    ''' Default option string, used when the stored one is empty.
    ''' </summary>
    Dim xSAVEpi As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("BelteVex6.xSAVEpi")
    ''' <summary>
    ''' Option string as loaded; the closing handler compares against it to skip a write when
    ''' nothing changed.
    ''' </summary>
    Dim xSAVEp7 As String

    ''' <summary>
    ''' Display list for cb생산계획표시단가; al생산계획금액 is indexed by the same SelectedIndex, so both
    ''' arrays must keep the same order and length.
    ''' </summary>
    Dim al생산계획표시단가() As String = {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("BelteVex6.al생산계획표시단가(0)")}
    Dim al생산계획금액() As String = {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("BelteVex6.al생산계획금액(0)")}
    Dim xsave계획금액 As String

    Private Sub BelteVex6_Closing( _
        ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Built position by position: 1 period letter, 2-3 item sort index, 4-5 client sort
        ' index, 6 basis letter, 7 axis, 8 amount or quantity, 9 ranking, 10 codes, 11
        ' decimals, 12 management code, 13 branch ranking, 14-15 plan price index, 16 today,
        ' 17 item-name aggregation; BelteVex6_Load reads the same positions, taking two
        ' characters for each index.
        Dim sSAVE As String

        sSAVE = ""
        If rd연별.Checked Then
            sSAVE = sSAVE + "Y"
        ElseIf rd월별.Checked Then
            sSAVE = sSAVE + "M"
        Else
            sSAVE = sSAVE + "D"
        End If
        '---
        sSAVE = sSAVE & STRZERO(Me.cb품목정렬.SelectedIndex, 2)
        '---
        sSAVE = sSAVE & STRZERO(Me.cb거래처정렬.SelectedIndex, 2)
        '--
        If rd매입.Checked Then
            sSAVE = sSAVE + "I"
        ElseIf Me.rd생산계획.Checked Then
            sSAVE = sSAVE + "A"
        ElseIf Me.rd생산계획대비실적.Checked Then
            sSAVE = sSAVE + "P"
        Else
            sSAVE = sSAVE + "O"
        End If
        sSAVE = sSAVE + StrIF(rd거래처.Checked, "Y", "A")
        sSAVE = sSAVE & StrIF(rd판매금액.Checked, "M", "A") ' 판매금액/판매수량
        sSAVE = sSAVE & StrIF(ck순위처리.Checked, "O", "A") ' 순위처리
        sSAVE = sSAVE & StrIF(ck코드표시.Checked, "C", "A") ' 코드처리
        sSAVE = sSAVE & StrIF(ck수량소수생략.Checked, "S", "A") ' 소수생략
        sSAVE = sSAVE & StrIF(ck관리코드출력.Checked, "A", "K") ' 관리코드출력여부

        sSAVE = sSAVE & StrIF(ck지점순위.Checked, "Y", "A") ' 지점순위

        sSAVE = sSAVE & STRZERO(Me.cb생산계획표시단가.SelectedIndex, 2)
        sSAVE = sSAVE & StrIF(ck오늘.Checked, "T", "A")

        sSAVE = sSAVE & StrIF(ck품명집계.Checked, "I", "A")

        ' Written only when the string differs from the loaded one, so an unchanged form
        ' leaves the config alone.
        If Me.xSAVEp7 <> sSAVE Then
            Call CFG(Me.xSAVE8, sSAVE)
        End If
        '---
        If Not svBUSY Is Nothing Then
            ' A summary still running is stopped when the form closes.
            svBUSY.Abort()
        End If
        If Me.xSAVEp1 <> Me.tb연별제목.Text Then
            Call CFG("BelteVex6_제목_I", Me.tb연별제목.Text)
        End If
        If Me.xSAVEp2 <> Me.tb월별제목.Text Then
            Call CFG("BelteVex6_제목_M", Me.tb월별제목.Text)
        End If
        If Me.xSAVEp3 <> Me.tb일별제목.Text Then
            Call CFG("BelteVex6_제목_D", Me.tb일별제목.Text)
        End If
        '---
    End Sub

    Private Sub BelteVex6_Load(ByVal sender As Object, _
      ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iSUN As Integer
        '초기화()--
        Me.KeyPreview = True        ' 화살표키에 대한 포커스이동 ON
        ' Zero keeps the system colours; otherwise the menu background colour is applied and
        ' the buttons are recoloured to match.
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            Call F버튼색상처리(Me.BackColor, _
                              Me.bt인쇄, Me.bt종료 _
                              , Me.bt출력대분류)
        End If

        Me.cb거래처정렬.DataSource = NTXSEL("0", -1, "", "")
        Me.cb거래처정렬.MaxDropDownItems = 20
        Me.cb품목정렬.DataSource = NTXITEM(-1, "", "")
        Me.cb품목정렬.MaxDropDownItems = 20
        ' SET LIMIT
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + "-01-01")
        ' The start defaults to the first day of the month of x가상시계 and the end to what ENDDAY
        ' gives for that date, so the default range is that whole month.
        dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) + "01")
        dt2.MinDate = dt1.MinDate
        dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = " yyyy/MM/dd"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = " yyyy/MM/dd"

        ' The loaded titles are kept in fields so the closing handler can tell whether the
        ' user edited them.
        Me.xSAVEp1 = cfgRead("BelteVex6_제목_I", "", "")
        Me.xSAVEp2 = cfgRead("BelteVex6_제목_M", "", "")
        Me.xSAVEp3 = cfgRead("BelteVex6_제목_D", "", "")
        Me.tb연별제목.Text = Me.xSAVEp1
        Me.tb월별제목.Text = Me.xSAVEp2
        Me.tb일별제목.Text = Me.xSAVEp3
        ' An empty stored string falls back to xSAVEpi.
        Me.xSAVEp7 = cfgRead(Me.xSAVE8, Me.xSAVEpi, "")
        If Me.xSAVEp7 = "" Then
            Me.xSAVEp7 = Me.xSAVEpi
        End If
        Select Case SUBS(Me.xSAVEp7, 1, 1)
            Case "M"
                iSUN = 1
            Case "D"
                iSUN = 2
            Case Else
                iSUN = CInt(Val(SUBS(Me.xSAVEp7, 1, 1)))
        End Select
        ' Val returns 0 for a non-numeric character, which selects yearly; any value above 2
        ' falls to monthly.
        Select Case iSUN
            Case 0
                Me.rd연별.Checked = True
            Case 1
                Me.rd월별.Checked = True
            Case 2
                Me.rd일별.Checked = True
            Case Else
                Me.rd월별.Checked = True
        End Select
        ' Stored indices must fit the item counts of the combo data sources, since a ComboBox
        ' throws for an out-of-range SelectedIndex other than -1.
        Me.cb품목정렬.SelectedIndex = CInt(Val(SUBS(Me.xSAVEp7, 2, 2)))
        Me.cb거래처정렬.SelectedIndex = CInt(Val(SUBS(Me.xSAVEp7, 4, 2)))

        Dim sSAVE As String
        sSAVE = SUBS(Me.xSAVEp7, 6, 1)

        ' Anything other than I, A or P, including an empty position from a short string,
        ' selects sales.
        If sSAVE = "I" Then
            Me.rd매입.Checked = True
        ElseIf sSAVE = "A" Then
            Me.rd생산계획.Checked = True
        ElseIf sSAVE = "P" Then
            Me.rd생산계획대비실적.Checked = True
        Else
            Me.rd매출.Checked = True
        End If

        If SUBS(xSAVEp7, 7, 1) = "A" Then
            rd품목.Checked = True
        Else
            rd거래처.Checked = True
        End If
        '---
        If SUBS(xSAVEp7, 8, 1) = "A" Then
            rd판매수량.Checked = True
        Else
            rd판매금액.Checked = True
        End If
        '--
        ck순위처리.Checked = BooIF(SUBS(Me.xSAVEp7, 9, 1) = "O", True, False)
        '--
        ck코드표시.Checked = BooIF(SUBS(Me.xSAVEp7, 10, 1) = "C", True, False)
        '--
        ck수량소수생략.Checked = BooIF(SUBS(Me.xSAVEp7, 11, 1) = "S", True, False)
        '--
        ck관리코드출력.Checked = BooIF(SUBS(Me.xSAVEp7, 12, 1) = "A", True, False)
        '---
        ck지점순위.Checked = BooIF(SUBS(Me.xSAVEp7, 13, 1) = "Y", True, False)

        ' The data source is assigned before the index so the index refers to this list.
        Me.cb생산계획표시단가.DataSource = Me.al생산계획표시단가
        Me.cb생산계획표시단가.SelectedIndex = CInt(Val(SUBS(Me.xSAVEp7, 14, 2)))

        '---
        ck오늘.Checked = BooIF(SUBS(Me.xSAVEp7, 16, 1) = "T", True, False)
        ck품명집계.Checked = BooIF(SUBS(Me.xSAVEp7, 17, 1) = "I", True, False)

        ' Set last so that ck오늘_CheckedChanged, raised when ck오늘 is restored above, leaves the
        ' just-initialised pickers untouched.
        bLOADED = True

    End Sub

    Private Sub ck오늘_CheckedChanged( _
      ByVal sender As Object, _
      ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged

        If bLOADED = False Then Exit Sub

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = " yyyy/MM/dd"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = " yyyy/MM/dd"

        ' Limits are set again before the values, for the same ordering reason as in
        ' BelteVex6_Load.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + "-01-01")
        dt2.MinDate = dt1.MinDate       ' SET LIMIT

        ' Checked gives a single-day range on the real date Today; unchecked returns to the
        ' whole month of x가상시계.
        If ck오늘.Checked Then
            dt1.Value = Today
            dt2.Value = Today
        Else
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) + "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        End If
    End Sub

    Private Sub bt오늘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        ' Uses the real date Today rather than x가상시계, unlike the month and week buttons.
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    Private Sub bt금월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금월.Click
        ' A failed conversion or a date below MinDate is swallowed; since dt1 is assigned
        ' first, it may change while dt2 keeps its old value.
        Try
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) + "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전월.Click

        Try
            ' Steps back from the current start, not from the clock, so repeated clicks walk
            ' back month by month; dt2 is derived from the new dt1.
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddMonths(-1), False, 0), 8) + "01")
            dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value, False, 0)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전주.Click
        Dim iTEMP As Integer
        iTEMP = dt1.Value.DayOfWeek ' 0=SUN...
        Try
            ' Moving back weekday plus 7 days lands on the previous week's Sunday: a Wednesday
            ' (3) moves back 10 days, and dt2 six days later is that week's Saturday.
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays((-1 * iTEMP) - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            ' One day before the current start, with dt2 equal to it, so repeated clicks walk
            ' back a day at a time.
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금주.Click
        Dim iTEMP As Integer
        ' The week of x가상시계 runs Sunday to Saturday: on a Wednesday (3) the start is 3 days
        ' back and the end 6 - 3 = 3 days ahead.
        iTEMP = x가상시계.DayOfWeek
        Try
            dt1.Value = CTOD(DTOC(x가상시계.AddDays(-1 * iTEMP), False, 0))
            dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - iTEMP), False, 0))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            ' AddYears(0) leaves the date unchanged; the leading year text from DTOC is joined
            ' with the first and last day of the year.
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) + "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) + "-12-31")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Try
            ' Goes back a year from the current start, and dt2 takes the end of that same year
            ' from the new dt1.
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) + "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 4) + "-12-31")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Runs only while F화면(True) has the timer enabled.
        Call PROC_HOUR()
        Dim i As Integer = ToSECOND(Now) - st시간
        If i > 0 Then
            Me.lbTIME.Text = ToTIME(i, False)
        End If
        ' The completion flag is acted on once: F화면(False) stops the timer and the flag is
        ' cleared before the form is shown.
        If bSTO = True Then
            Call F화면(False)
            bSTO = False
            ' The result form becomes an MDI child of n메인폼 only when cfg숫자 returns 0;
            ' otherwise it opens as its own window.
            If cfg숫자("1001", "9999", "") = 0 Then
                inFOMR.MdiParent = n메인폼
            End If
            inFOMR.Show()
        End If
    End Sub

    Private Sub PROC_HOUR()
        ' A Maximum of zero would make the percentage divide by zero, so nothing is shown
        ' until it is positive.
        If PBar1.Maximum <= 0 Then Exit Sub
        ' tmPROG must lie between Minimum and Maximum, since ProgressBar throws for a value
        ' outside that range.
        PBar1.Value = tmPROG
        If PBar1.Maximum > 0 Then
            ' Rounded to one decimal: value 50 of maximum 200 gives 25%.
            Me.lbPer.Text = ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & "%"
        End If
    End Sub

    Private Sub F화면(ByVal state As Boolean)
        ' True puts the form into running mode and False back into idle; the timer drives
        ' progress and completion, so it runs only while running.
        Me.Timer1.Enabled = state
        '----
        Me.rd매출.Enabled = Not state
        Me.rd매입.Enabled = Not state
        Me.bt인쇄.Enabled = Not state
        Me.gb출력기간.Enabled = Not state
        Me.gb거래처범위.Enabled = Not state
        Me.gb품목범위.Enabled = Not state
        Me.gb세로축.Enabled = Not state
        Me.gb기준.Enabled = Not state
        '---
        Me.rd연별.Enabled = Not state
        Me.rd월별.Enabled = Not state
        Me.rd일별.Enabled = Not state
        Me.tb연별제목.Enabled = Not state
        Me.tb월별제목.Enabled = Not state
        Me.tb일별제목.Enabled = Not state
        '---
        If state Then
            ' Start time recorded and any stale completion flag cleared before the worker
            ' starts.
            st시간 = ToSECOND(Now)
            bSTO = False
            ' bt종료_Click reads this caption to choose between aborting the run and closing the
            ' form.
            Me.bt종료.Text = "집계중단"
        Else
            Me.Cursor = Cursors.Arrow
            Me.bt종료.Text = "실행종료"
        End If
        '---

        tmPROG = 0 ' INITED
        ' Progress is reset on every state change so the bar starts empty for the next run.
        Call PROC_HOUR()
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        '-----
        sd1 = DTOC(dt1.Value, False, 0)
        sd2 = DTOC(dt2.Value, False, 0)

        ' A false result ends the click before any state changes.
        If DemoCheck(sd1, sd2, isYear1, isYear2, True) = False Then Exit Sub
        '---
        Dim px As Integer
        ' With decimals dropped the format is cut before its first "."; if xxPICEA has no ".",
        ' xPICEA keeps what the previous run left.
        If Me.ck수량소수생략.Checked Then
            px = drAT(".", xxPICEA, False)
            If px > 0 Then
                Me.xPICEA = SUBS(xxPICEA, 1, px - 1)
                Me.xPICEA = STRT(Me.xPICEA, "0", "")
            End If
        Else
            Me.xPICEA = xxPICEA
        End If
        Me.Cursor = Cursors.WaitCursor ' 마우스모양 변경 : 모래시계-
        iTOT = New String() {}      ' 배열 공백처리로 초기화
        inFOMR = New frmPRINT ' 출력프로그램 초기화

        ' The form is registered before the checks below, so it stays in al독립폼 even when a
        ' check ends the click.
        al독립폼.Add(New Object() {Me.inFOMR, ""})

        ' The production-plan bases run synchronously on this thread and return here, without
        ' the worker, timer or progress bar.
        If rd생산계획.Checked Or rd생산계획대비실적.Checked Then
            If rd일별.Checked Then
                rd월별.Checked = True
            End If
            ' The plan amount is the entry matching the chosen display price.
            xsave계획금액 = al생산계획금액(cb생산계획표시단가.SelectedIndex)
            If Not VIPnew유료(False) Then ' 월정액 유료사용자 패스워드
                Me.Cursor = Cursors.Arrow ' 정상 마우스
                MsgBox("월정액 VIP유료사용자만 생산계획 실행가능합니다.")
                Exit Sub
            End If
            If XDB = "N" Then
                Me.Cursor = Cursors.Arrow ' 정상 마우스
                MsgBox("본 프로그램은 물류전용 프로그램으로 경리업무를 제외시킨 것입니다")
                Exit Sub
            End If
            ' rd영업플생산 also routes to 생산계획; otherwise 약속납기 runs.
            If rd생산계획.Checked Or rd영업플생산.Checked Then
                Call 생산계획()
            Else
                Call 약속납기()
            End If
            '####------------------------
            Me.Cursor = Cursors.Arrow ' 정상 마우스
            Exit Sub
        End If

        ' The timer is running and st시간 and bSTO are reset before the thread starts.
        Call F화면(True)
        svBUSY = New Threading.Thread(AddressOf 집계중)
        svBUSY.Start()


    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click

        ' The caption set by F화면 tells whether a run is in progress.
        If Me.bt종료.Text.Trim = "실행종료" Then
            Me.Close()
        Else
            ' The timer stops here and the next run clears bSTO, so the result form built for
            ' an aborted run is not shown.
            svBUSY.Abort()
            Call F화면(False)
        End If
    End Sub

    ''' <summary>
    ''' Joins seven text pieces into the period title from sd1 and sd2, so it reflects the dates
    ''' of the last bt인쇄 click.
    ''' </summary>
    Private Function 출력기간제목() As String
        '-----
        Dim ary As String()
        '---
        ary = New String(6) {}
        ary(0) = "선택기간:"
        ary(1) = YEAR4(sd1)
        ary(2) = " ~ "
        ary(3) = YEAR4(sd2)
        ary(4) = " "
        ' Only rd생산계획 gets the promised-delivery text; every other basis gets the ledger text.
        ary(5) = StrIF(rd생산계획.Checked, "내역-약속납기", "원장별")
        ary(6) = "가격기준:영업단가"
        '----
        Return String.Concat(ary)
    End Function

End Class
