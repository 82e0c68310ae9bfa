Partial Public Class BugaJib
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only while a job is active, since Fctr enables the timer only on start. Each tick
    ''' redraws the progress bar and elapsed-time label. Once ok2process becomes True, it returns
    ''' the form to idle and may show the result sheet.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ShowProgressbar()
        ' Elapsed whole seconds since Fctr(True) stored ntime from the same clock. The label is
        ' left unchanged until at least one second has passed.
        Dim lgap As Integer = CInt(ToSECOND(x가상시계) - ntime)
        If lgap > 0 Then lbTIME.Text = ToTIME(lgap, False)
        If ok2process Then
            Fctr(False)
            ' The result sheet is shown only when not_ok2process is still False. When the cfg숫자
            ' value is 0, f3Jib opens as a child inside n메인폼; otherwise it opens as a separate
            ' window.
            If not_ok2process = False Then
                If cfg숫자("84221107", "", "") = 0 Then f3Jib.MdiParent = n메인폼
                f3Jib.Show()
            End If
        End If
    End Sub


    Private Sub ShowProgressbar()
        ' The bar is skipped when Maximum is zero or negative, which also prevents the division
        ' below from dividing by zero. It is also skipped when nPos is past Maximum, because a
        ' ProgressBar rejects a Value above Maximum.
        If PBar1.Maximum <= 0 Or nPos > PBar1.Maximum Then Return
        PBar1.Value = nPos
        ' For example, Maximum 200 and nPos 50 give 50 / 200 * 100 = 25, so the label shows 25
        ' followed by the percent text.
        lbPer.Text = ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & "% 처리중..."
    End Sub

    ''' <summary>
    ''' Switches the form between running and idle in one place. While running, the timer is on and
    ''' the print buttons and all option groups are locked, so settings cannot change mid-job. Both
    ''' states reset nPos to 0 and redraw the bar.
    ''' </summary>
    Private Sub Fctr(ByVal bStarted As Boolean)
        '처리시작이면 bStarted=TRUE 아님= FALSE

        '화면가용 제어
        Timer1.Enabled = bStarted
        bt인쇄.Enabled = Not bStarted
        bt합계표.Enabled = Not bStarted

        gb출력할기간.Enabled = Not bStarted
        gb구분.Enabled = Not bStarted
        gb집계방법.Enabled = Not bStarted
        gb기간입력.Enabled = Not bStarted
        gb정렬방법.Enabled = Not bStarted
        gb발행분조건.Enabled = Not bStarted

        If bStarted Then
            ' Clearing ok2process makes the timer wait for the new job instead of finishing at
            ' once on a flag left over from the previous run.
            ok2process = False
            ntime = CInt(ToSECOND(x가상시계))

            ' The caption doubles as a mode flag: bt종료_Click compares it with the idle text to
            ' choose between closing and stopping.
            bt종료.Text = "처리중단"
            lb상태.Text = "파일작성중..."
        Else
            Cursor = Cursors.Arrow
            bt종료.Text = "종    료"
            lb상태.Text = "대기"
        End If

        nPos = 0
        ShowProgressbar()
    End Sub


    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' The idle caption contains inner spaces and must match the text set in Fctr character for
        ' character, or the button would always stop instead of closing.
        If bt종료.Text.Trim = "종    료" Then
            Me.Close()
        Else
            ' Stops the background job and restores the idle controls without waiting for the job
            ' to end.
            Thr.Abort()
            Fctr(False)
        End If
    End Sub

    ''' <summary>
    ''' Packs the options into one string, in order: three 0/1 flags (card link, e-invoice, slips),
    ''' the cb조건 index as two digits, a period code 0-7, a grouping code 0-3, an issue filter 0-2
    ''' and a sort flag. For example, card off, e-invoice and slips on, index 2, rd4_6, rd거래코드,
    ''' rd발행분부가세 and rd상호순 give "011022211".
    ''' </summary>
    Private Sub IR출력_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim sets As String = ""
        sets &= StrIF(ck카드대장연동.Checked, "1", "0")
        sets &= StrIF(ck전자계산서용.Checked, "1", "0")
        sets &= StrIF(ck전표포함.Checked, "1", "0")
        sets &= STRZERO(cb조건.SelectedIndex, 2)
        If rd임의.Checked Then
            sets &= "0"
        Else
            If rd1_3.Checked Then
                sets &= "1"
            ElseIf rd4_6.Checked Then
                sets &= "2"
            ElseIf rd7_9.Checked Then
                sets &= "3"
            ElseIf rd10_12.Checked Then
                sets &= "4"
            ElseIf rd1_6.Checked Then
                sets &= "5"
            ElseIf rd7_12.Checked Then
                sets &= "6"
            ElseIf rd1_12.Checked Then
                sets &= "7"
            Else
                sets &= "0"
            End If
        End If
        If rd사업번호.Checked Then
            sets &= "1"
        ElseIf rd거래코드.Checked Then
            sets &= "2"
        ElseIf rd관리코드.Checked Then
            sets &= "3"
        Else
            sets &= "0"
        End If
        If rd발행분전체.Checked Then
            sets &= "0"
        ElseIf rd발행분부가세.Checked Then
            sets &= "1"
        ElseIf rd발행분면세.Checked Then
            sets &= "2"
        Else
            sets &= "0"
        End If
        sets &= StrIF(rd상호순.Checked, "1", "0")
        ' The config is written only when the string differs from what was read at load, so
        ' unchanged settings are never rewritten.
        If cfgset <> sets Then
            cfg(CFG_초기값항목, sets)
        End If
        ' A job still running would otherwise outlive the closed form.
        If Thr IsNot Nothing Then Thr.Abort()


    End Sub

    Private Sub IR출력_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(BackColor, bt인쇄, bt파일작성, bt합계표)
        End If


        '1. Control Tag번호 초기화
        btnControls = New Object() {rd1_3, rd4_6, rd1_12, rd7_12, rd1_6, rd10_12, rd7_9, _
                                    rd사업번호, rd거래코드, rd관리코드, _
                                    rd발행분면세, rd발행분부가세, rd발행분전체, rd매입, rd매출, _
                                    ck전표포함, rd상호순, rd사업번호순, _
                                    ck전자계산서용, ck카드대장연동, ck전체사업자, rd임의 _
                                    }
        '2. 기간초기화
        F기간초기화(dt1, dt2, False)

        '3. 연도초기화
        tbYear1.Value = x가상시계.Year
        ' The year picker runs from svSTARTYEAR to one year past the clock year, so the next
        ' year's periods can also be chosen.
        tbYear1.Minimum = svSTARTYEAR
        tbYear1.Maximum = x가상시계.Year + 1

        '4. 기타콤보초기화
        cb조건.DataSource = New String() {"발행분 전체", _
                                         "1.버림=> 1건당 1전표 2건당 1전표 => 1전표 3건당 1전표 => 1전표", _
                                         "2.버림=> 전체금액 / 10,000,000 => 몫 1건당 1전표", _
                                         "3.버림=> 전체금액 / 50,000,000 => 몫 1건당 1전표"}

        '5. 다중 거래처 업무
        F복수공급자컨트롤제어(New Object() {cb복수공급자선택})
        F복수공급자배열작성()
        Dim i As Integer
        ' Only entries with a non-empty 관리번호 are listed, each shown as element 1, a dot, then
        ' element 0.
        For i = 0 To xl복수공급자.Count - 1
            If xl복수공급자(i)(0).관리번호 <> "" Then cb복수공급자선택.Items.Add(xl복수공급자(i)(1) & "." & xl복수공급자(i)(0))
        Next
        cb복수공급자선택.Text = cb복수공급자선택.Items(0)
        ' "All suppliers" starts checked. Its Enabled copies whatever F복수공급자컨트롤제어 set on the
        ' combo, and the combo itself is then locked because every supplier is already included.
        ck전체사업자.Checked = True : ck전체사업자.Enabled = cb복수공급자선택.Enabled : cb복수공급자선택.Enabled = False

        ' These defaults apply when the saved string matches no case below. The handler is called
        ' directly so the controls that depend on the checkbox match its state.
        rd임의.Checked = True
        ck전체사업자_CheckedChanged(sender, e)


        '기타셋업
        cfgset = cfgRead(CFG_초기값항목, CFG_초기값기본, "")
        ' When nothing has been saved yet, the built-in default string is used.
        If cfgset = "" Then cfgset = CFG_초기값기본
        '전자계산서용
        ck카드대장연동.Checked = BooIF(SUBS(cfgset, 1, 1) = "1", True, False)
        ck전자계산서용.Checked = BooIF(SUBS(cfgset, 2, 1) = "1", True, False)
        ck전표포함.Checked = BooIF(SUBS(cfgset, 3, 1) = "1", True, False)
        cb조건.SelectedIndex = CInt(drVAL(SUBS(cfgset, 4, 2), True))

        ' A value that matches no case leaves the arbitrary range selected from above.
        Select Case SUBS(cfgset, 6, 1)
            Case "0" : rd임의.Checked = True
            Case "1" : rd1_3.Checked = True
            Case "2" : rd4_6.Checked = True
            Case "3" : rd7_9.Checked = True
            Case "4" : rd10_12.Checked = True
            Case "5" : rd1_6.Checked = True
            Case "6" : rd7_12.Checked = True
            Case "7" : rd1_12.Checked = True
        End Select

        Select Case SUBS(cfgset, 7, 1)
            Case "1" : rd사업번호.Checked = True
            Case "2" : rd거래코드.Checked = True
            Case "3" : rd관리코드.Checked = True
        End Select

        Select Case SUBS(cfgset, 8, 1)
            Case "0" : rd발행분전체.Checked = True
            Case "1" : rd발행분부가세.Checked = True
            Case "2" : rd발행분면세.Checked = True
        End Select

        rd상호순.Checked = BooIF(SUBS(cfgset, 9, 1) = "1", True, False)

        ' The flag is set before the period handler runs with the restored options.
        F초기값모두저장중 = True
        rd임의_CheckedChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Loads the rows from dbstr3 on dbcon into table DW_VATBUGA. A load error is shown in a
    ''' message box and the method still continues. The view keeps current rows sorted by tag순, then
    ''' 상호11, and the print button replaces the file button.
    ''' </summary>
    Private Sub MST_PROCESS()
        ds_거래처DB = New DataSet
        da_거래처DB = New OleDb.OleDbDataAdapter(dbstr3, dbcon)
        Try
            da_거래처DB.Fill(ds_거래처DB, "DW_VATBUGA")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        DV_거래처DB = New DataView(ds_거래처DB.Tables("DW_VATBUGA"))
        DV_거래처DB.RowStateFilter = DataViewRowState.CurrentRows
        DV_거래처DB.Sort = "tag순, 상호11"

        bt파일작성.Visible = False
        bt인쇄.Visible = True

    End Sub


    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        ' Both range ends are converted with DTOC, and the job is cancelled when DemoCheck rejects
        ' them.
        gdch = DTOC(dt1.Value, False, 0)
        gdcha = DTOC(dt2.Value, False, 0)
        If Not DemoCheck(gdch, gdcha, gdtm1, gdtm2, True) Then Return

        ' The UI is locked and the flags are cleared before the thread starts, so the timer's
        ' first tick sees a clean state. The timer then polls until OKSTSET_sub's run is complete.
        Fctr(True)
        bTBF = False
        not_ok2process = False

        Thr = New Threading.Thread(AddressOf OKSTSET_sub)
        Thr.Start()
    End Sub


    ''' <summary>
    ''' Also handles year changes, so a fixed period follows the chosen year. The date pickers can
    ''' be edited only in arbitrary-range mode.
    ''' </summary>
    Private Sub rd임의_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd1_12.CheckedChanged, tbYear1.ValueChanged, rd임의.CheckedChanged, rd1_3.CheckedChanged, rd4_6.CheckedChanged, rd7_9.CheckedChanged, rd10_12.CheckedChanged, rd1_6.CheckedChanged, rd7_12.CheckedChanged
        dt1.Enabled = rd임의.Checked : dt2.Enabled = rd임의.Checked


        If rd임의.Checked Then
            ' An arbitrary range carries no period label.
            BFdt1dt2 = ""

        Else
            If rd1_3.Checked Then
                '1.1기_확정   /   2.1기_예정
                dt1.Value = New Date(tbYear1.Value, 1, 1) : dt2.Value = New Date(tbYear1.Value, 4, 1) : BFdt1dt2 = "1기간_" & dt1.Value.Year & "년_구입분"

            ElseIf rd4_6.Checked Then
                dt1.Value = New Date(tbYear1.Value, 4, 1) : dt2.Value = New Date(tbYear1.Value, 7, 1) : BFdt1dt2 = "4기간_" & dt1.Value.Year & "년_구입분"

            ElseIf rd7_9.Checked Then
                dt1.Value = New Date(tbYear1.Value, 7, 1) : dt2.Value = New Date(tbYear1.Value, 10, 1) : BFdt1dt2 = "7기간_" & dt1.Value.Year & "년_구입분"

            ElseIf rd10_12.Checked Then
                dt1.Value = New Date(tbYear1.Value, 10, 1) : dt2.Value = New Date(tbYear1.Value + 1, 1, 1) : BFdt1dt2 = "10기간_" & dt1.Value.Year & "년_구입분"

            ElseIf rd1_6.Checked Then
                '1.2기_예정
                dt1.Value = New Date(tbYear1.Value, 1, 1) : dt2.Value = New Date(tbYear1.Value, 7, 1) : BFdt1dt2 = "1기간_" & dt1.Value.Year & "년_구입분"

            ElseIf rd7_12.Checked Then
                '2.2기_확정
                dt1.Value = New Date(tbYear1.Value, 7, 1) : dt2.Value = New Date(tbYear1.Value + 1, 1, 1) : BFdt1dt2 = "7기간_" & dt1.Value.Year & "년_구입분"

            ElseIf rd1_12.Checked Then
                '1.연간
                dt1.Value = New Date(tbYear1.Value, 1, 1) : dt2.Value = New Date(tbYear1.Value + 1, 1, 1) : BFdt1dt2 = "1년간 총_8사업장별_" & dt1.Value.Year & "년_구입분"

            Else
                ' With no period checked, the method leaves now, before the one-day step-back
                ' below, so dt2 is not moved.
                Exit Sub
            End If

            ' Each case sets dt2 to the first day of the next period, and stepping back one day
            ' gives an inclusive last day without month-length logic. For example, rd10_12 for
            ' year Y sets dt2 to 1 January of Y+1, which becomes 31 December of Y.
            dt2.Value = dt2.Value.AddDays(-1)
        End If
    End Sub

    Private Sub 데이터초기화()
        With f3Jib
            ' The three card-link columns of the result sheet are shown only when card-ledger
            ' linking is on.
            .fpS.Columns(.pos("카드대장연동", True)).Visible = ck카드대장연동.Checked
            .fpS.Columns(.pos("출력건수", True)).Visible = ck카드대장연동.Checked
            .fpS.Columns(.pos("차변납세의무자", True)).Visible = ck카드대장연동.Checked
        End With


        총면세합 = 0 : 총면세부가세 = 0 : 총면세구매금액 = 0 : 총면세건수 = 0
        총전체건수 = 0 : 총전체금액 = 0 : 총전체부가세 = 0 : 총전체구매금액 = 0


        ' Every A, B and C accumulator list is replaced with a new empty one and the totals are
        ' zeroed, so a repeated run never adds to the figures of the previous run.
        arr집계A01 = New ArrayList() : arr집계A06 = New ArrayList() : arr집계A02 = New ArrayList() : arr집계A09 = New ArrayList() : arr집계A10 = New ArrayList()
        arr집계A03 = New ArrayList() : arr집계A04 = New ArrayList() : arr집계A05 = New ArrayList() : arr집계A07 = New ArrayList() : arr집계A08 = New ArrayList()
        arr집계A11 = New ArrayList() : arr집계A16 = New ArrayList() : arr집계A12 = New ArrayList() : arr집계A19 = New ArrayList() : arr집계A20 = New ArrayList()
        arr집계A13 = New ArrayList() : arr집계A14 = New ArrayList() : arr집계A15 = New ArrayList() : arr집계A16 = New ArrayList() : arr집계A17 = New ArrayList()
        arr집계A18 = New ArrayList()

        arr집계B01 = New ArrayList() : arr집계B06 = New ArrayList() : arr집계B02 = New ArrayList() : arr집계B09 = New ArrayList() : arr집계B10 = New ArrayList()
        arr집계B03 = New ArrayList() : arr집계B04 = New ArrayList() : arr집계B05 = New ArrayList() : arr집계B07 = New ArrayList() : arr집계B08 = New ArrayList()
        arr집계B11 = New ArrayList() : arr집계B14 = New ArrayList() : arr집계B12 = New ArrayList() : arr집계B13 = New ArrayList() : arr집계B15 = New ArrayList()
        arr집계B16 = New ArrayList() : arr집계B18 = New ArrayList() : arr집계B19 = New ArrayList() : arr집계B17 = New ArrayList() : arr집계B20 = New ArrayList()

        총과세합 = 0 : 총과세부가세 = 0 : 총과세구매금액 = 0

        arr집계C10 = New ArrayList() : arr집계C15 = New ArrayList() : arr집계C16 = New ArrayList() : arr집계C11 = New ArrayList() : arr집계C12 = New ArrayList()
        arr집계C13 = New ArrayList() : arr집계C14 = New ArrayList() : arr집계C01 = New ArrayList() : arr집계C05 = New ArrayList() : arr집계C02 = New ArrayList()
        arr집계C08 = New ArrayList() : arr집계C09 = New ArrayList() : arr집계C03 = New ArrayList() : arr집계C04 = New ArrayList() : arr집계C06 = New ArrayList()
        arr집계C07 = New ArrayList() : arr집계C17 = New ArrayList() : arr집계C18 = New ArrayList() : arr집계C19 = New ArrayList() : arr집계C20 = New ArrayList()
        arr집계C22 = New ArrayList() : arr집계C23 = New ArrayList() : arr집계C21 = New ArrayList() : arr집계C24 = New ArrayList()

        총기타합 = 0 : 총기타부가세 = 0 : 총기타구매금액 = 0

    End Sub


End Class
