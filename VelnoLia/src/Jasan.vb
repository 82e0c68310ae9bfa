''' <summary>
''' Form that collects a start and end month, runs xxDOTHREADACTION on a worker thread, and uses
''' Timer1 on the UI thread to poll the shared fields _value0 and xTHRED_END. Timer1 drives the
''' progress bar, the elapsed-time label and the moment the filled _frmPRINT preview is shown.
''' </summary>
Public Class Jasan

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Worker thread created afresh by every bt인쇄 click; bt종료 uses it to stop a run in progress.
    ''' </summary>
    Private xTHREAD As System.Threading.Thread
    ''' <summary>
    ''' Progress counter written by the worker and read by ProgressBar on each timer tick;
    ''' Timer1aTICKaction resets it to 0 at both the start and the end of a run.
    ''' </summary>
    Private _value0 As Integer
    ''' <summary>
    ''' Completion handshake: the worker sets it True as its very last step, and Timer1_Tick clears
    ''' it again once it has shown the preview.
    ''' </summary>
    Private xTHRED_END As Boolean
    ''' <summary>
    ''' Seconds value from ToSECOND(Now) taken when a run starts; the elapsed time is the current
    ''' ToSECOND(Now) minus this.
    ''' </summary>
    Private _start As Integer
    ''' <summary>
    ''' The period strings are captured from dt1 and dt2 on the UI thread before the worker starts,
    ''' so the worker reads fixed values.
    ''' </summary>
    Private YYYYMM1 As String
    Private YYYYMM2 As String
    ''' <summary>
    ''' Passed to DemoCheck together with the two period strings.
    ''' </summary>
    Private true2001 As Integer
    Private true2002 As Integer
    Private _sum As Decimal
    ''' <summary>
    ''' Preview form built anew for each run; the worker fills its sheet fpS and Timer1_Tick shows
    ''' it.
    ''' </summary>
    Private _frmPRINT As frmPRINT

    Private Sub Jasan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets form-level key events see keystrokes before the focused control does.
        Me.KeyPreview = True
        ' A cfgFCOLOR of 0 keeps the system control color; any other value applies the menu
        ' background color to the form and, through F버튼색상처리, to both buttons.
        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt인쇄, bt종료)
        End If
        ' MinDate is set before Value because a DateTimePicker throws if Value is set below
        ' MinDate.
        Me.dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & getDefaultString(2289308))
        ' The start picker defaults to the month of x가상시계: the first six characters of its DTOC
        ' text are joined with a fixed suffix and converted back with CTOD.
        Me.dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 6) & getDefaultString(2289324))
        ' The end picker shares the start picker's lower bound, so both reject the same early
        ' dates.
        Me.dt2.MinDate = Me.dt1.MinDate
        Me.dt2.Value = x가상시계

        Me.dt1.Format = DateTimePickerFormat.Custom
        Me.dt1.CustomFormat = getDefaultString(2289332)
        Me.dt2.Format = DateTimePickerFormat.Custom
        Me.dt2.CustomFormat = getDefaultString(2289366)
    End Sub

    ''' <summary>
    ''' One button serves for both closing and cancelling: its caption is compared with a fixed
    ''' string, and Timer1aTICKaction swaps that caption when a run starts and when it ends.
    ''' </summary>
    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        If Me.bt종료.Text.Trim = getDefaultString(2289400) Then
            Me.Close()
        Else
            ' Once the worker is aborted it never reaches the line that sets xTHRED_END, so
            ' Timer1_Tick never shows the half-filled preview.
            xTHREAD.Abort()
            Timer1aTICKaction(False)
        End If
    End Sub

    Private Sub Jasan_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If xTHREAD IsNot Nothing AndAlso xTHREAD.IsAlive Then xTHREAD.Abort()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread at the 300 ms interval set on Timer1, and only while Timer1aTICKaction
    ''' has enabled it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgressBar()
        ' For example, a start of 3600 and a current reading of 3675 give 75 seconds, which ToTIME
        ' formats.
        Dim st As Integer = ToSECOND(Now) - _start
        ' While no full second has passed, the label keeps its previous text.
        If st > 0 Then
            lbTIME.Text = ToTIME(st, False)
        End If
        ' The flag is cleared right after it is seen, so the preview is shown only once per run.
        If xTHRED_END Then
            Timer1aTICKaction(False)
            xTHRED_END = False
            ' When this cfg숫자 setting is 0, the preview opens as an MDI child of n메인폼; otherwise
            ' it opens as a separate top-level window.
            If cfg숫자(getDefaultString(2289416), getDefaultString(2289432), "") = 0 Then
                _frmPRINT.MdiParent = n메인폼
            End If
            _frmPRINT.Show()
        End If
    End Sub

    ''' <summary>
    ''' Skips the update when Maximum is not positive, or when _value0 is past Maximum, because
    ''' setting ProgressBar.Value above Maximum throws. For example, a value of 6 against the
    ''' Maximum of 12 shows ROUND(50, 1) followed by the suffix.
    ''' </summary>
    Private Sub ProgressBar()
        If Me.PBar1.Maximum <= 0 Or _value0 > Me.PBar1.Maximum Then Exit Sub

        Me.PBar1.Value = _value0
        Me.lbPer.Text = ROUND(Me.PBar1.Value / Me.PBar1.Maximum * 100, 1) & getDefaultString(2289438)
    End Sub

    ''' <summary>
    ''' A True argument enters the running state: the timer is on, the print button and the period
    ''' group are locked, the start time is recorded and the completion flag is cleared. A False
    ''' argument restores the idle state and the arrow cursor. Both paths reset the progress to 0.
    ''' </summary>
    Private Sub Timer1aTICKaction(ByVal e As Boolean)
        Me.Timer1.Enabled = e
        Me.bt인쇄.Enabled = Not e
        Me.gb출력기간.Enabled = Not e
        If e Then
            ' Recorded here so that the elapsed label counts from the moment the run begins.
            _start = ToSECOND(Now)
            xTHRED_END = False
            Me.bt종료.Text = getDefaultString(2289444)

        Else
            Me.Cursor = Cursors.Arrow
            Me.bt종료.Text = getDefaultString(2289466)
        End If
        _value0 = 0
        ProgressBar()
    End Sub


    ''' <summary>
    ''' Captures the period, then checks three conditions in order: DemoCheck, WOLGEMAGAM on a
    ''' short-lived connection, and MISUCHECK. If any returns False, nothing starts. Otherwise it
    ''' enters the running state, creates and registers a new preview form and starts the worker.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Me.Cursor = Cursors.WaitCursor
        YYYYMM1 = DTOC(Me.dt1.Value, False, 0)
        YYYYMM2 = DTOC(Me.dt2.Value, False, 0)
        ' A False result ends the click before any database access.
        If DemoCheck(YYYYMM1, YYYYMM2, true2001, true2002, True) = False Then Exit Sub

        Dim cn As System.Data.OleDb.OleDbConnection
        ' This connection is used only for the WOLGEMAGAM check and is closed on both outcomes;
        ' the worker opens its own.
        cn = New System.Data.OleDb.OleDbConnection(ConnStr)
        cn.Open()
        If WOLGEMAGAM(cn, YYYYMM1, False) = False Then
            cn.Close()
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        cn.Close()
        If MISUCHECK(getDefaultString(2289488), "", Nothing) = False Then Me.Cursor = Cursors.Arrow : Exit Sub
        ' The running state must be entered before the thread starts. Otherwise a fast worker
        ' could set xTHRED_END to True, which this call would then clear, and the preview would
        ' never appear.
        Timer1aTICKaction(True)
        _frmPRINT = New frmPRINT
        ' The new preview form is registered in al독립폼 as a pair with an empty string.
        al독립폼.Add(New Object() {_frmPRINT, ""})

        ' From here on the UI thread only polls; all queries and sheet filling happen in
        ' xxDOTHREADACTION.
        xTHREAD = New System.Threading.Thread(AddressOf xxDOTHREADACTION)
        xTHREAD.IsBackground = True
        xTHREAD.Start()
    End Sub

    ''' <summary>
    ''' Defines the sheet columns and writes an opening row from two point-in-time queries. It then
    ''' loads three tables into sorted views and fills 자산_월_합 through HABGE_SUNIB before closing the
    ''' connection. From memory it computes per-account balances at both periods, buckets them by
    ''' account code into rows, adds the totals and offset lines, and finally raises xTHRED_END.
    ''' </summary>
    Private Sub xxDOTHREADACTION()
        With _frmPRINT
            ' Five columns are defined; the middle three carry the xxPICGUM picture and a format
            ' string, and the first and last carry none.
            .spFIELD = New String(,) {{getDefaultString(2289502), "", ""}, {getDefaultString(2289510), xxPICGUM, getDefaultString(2289518)}, {getDefaultString(2289528), xxPICGUM, getDefaultString(2289536)}, {getDefaultString(2289546), xxPICGUM, getDefaultString(2289558)}, {getDefaultString(2289568), "", ""}}
            _frmPRINT.spEXTEND = jegocom배열
            _frmPRINT.Text = STRT(Me.Text, getDefaultString(2289576), "")
            _frmPRINT.Title = _frmPRINT.Text
            _frmPRINT.c환경폭디폴트 = getDefaultString(2289588)
            _frmPRINT.c환경폰트디폴트 = ASPACE(getDefaultString(2289898), 10 * 2) & getDefaultString(2289916)
            ' fp정의 builds the sheet from the settings above, after which the caption and title are
            ' set back to the form's own text.
            _frmPRINT.fp정의(True, True)
            _frmPRINT.Text = Me.Text : _frmPRINT.Title = _frmPRINT.Text
            ' A single-month run shows one period in the subtitle; otherwise both periods are
            ' joined into a range.
            If YYYYMM1 = YYYYMM2 Then
                _frmPRINT.SubTitle = New String() {YEAR4(YYYYMM1)}
            Else
                _frmPRINT.SubTitle = New String() {YEAR4(YYYYMM1) & getDefaultString(2289926) & YEAR4(YYYYMM2)}
            End If
            ' The scale for _value0: the stages below add one each, and HABGE_SUNIB also receives
            ' _value0.
            Me.Invoke(New MethodInvoker(AddressOf xxSETPBARMAX))

            ' ##################  ############  시작
            _value0 = 0
            ' The sheet is emptied first; every later row is appended by raising RowCount and
            ' writing to the new last row.
            _frmPRINT.fpS.RowCount = 0

            Dim cn As System.Data.OleDb.OleDbConnection
            Dim dko As System.Data.OleDb.OleDbDataAdapter
            Dim dkt As System.Data.DataTable
            Dim sql As String

            cn = New System.Data.OleDb.OleDbConnection(ConnStr)
            Try
            cn.Open()
            ' #######################################################################################################
            Dim cnt1 As Decimal
            Dim cnt2 As Decimal
            ' The query is built around dt1's DTOC4 text. If it returns no rows, cnt1 stays at its
            ' default of 0.
            sql = getDefaultString(2289936) & DTOC4(dt1.Value, False) & getDefaultString(2290026)
            dko = New System.Data.OleDb.OleDbDataAdapter(sql, cn)
            dkt = New DataTable
            dko.Fill(dkt)
            If dkt.Rows.Count > 0 Then
                cnt1 = dkt.Rows(0).Item(getDefaultString(2290032))
            End If

            ' Same query shape for dt2; the result goes to cnt2.
            sql = getDefaultString(2290046) & DTOC4(dt2.Value, False) & getDefaultString(2290136)
            dko = New System.Data.OleDb.OleDbDataAdapter(sql, cn)
            dkt = New DataTable
            dko.Fill(dkt)
            If dkt.Rows.Count > 0 Then
                cnt2 = dkt.Rows(0).Item(getDefaultString(2290142))
            End If

            ' The row is written only when either figure is nonzero; the last column is cnt2 −
            ' cnt1, so 100 and 250 give 150.
            If cnt1 <> 0 Or cnt2 <> 0 Then
                With _frmPRINT
                    .fpS.RowCount += 1
                    Dim Row As Integer = .fpS.RowCount - 1
                    .fpS.Cells(Row, .pos(getDefaultString(2290156), True)).Text = getDefaultString(2290164)
                    .fpS.Cells(Row, .pos(getDefaultString(2290172), True)).Text = TRG(cnt1, xxPICGUM, getDefaultString(2290180))
                    .fpS.Cells(Row, .pos(getDefaultString(2290186), True)).Text = TRG(cnt2, xxPICGUM, getDefaultString(2290194))
                    .fpS.Cells(Row, .pos(getDefaultString(2290200), True)).Text = TRG(cnt2 - cnt1, xxPICGUM, getDefaultString(2290212))

                End With
            End If
            ' #######################################################################################################
            _value0 += 1

            '###################################################################################################
            ' 월계정 과목별 
            sql = getDefaultString(2290218) & drLEFT(YYYYMM1, 2) & getDefaultString(2290372) & drLEFT(YYYYMM1, 5) & getDefaultString(2290422) & YYYYMM2 & getDefaultString(2290454)

            ' If this fill fails, the UI is reset, the message is shown and the Finally below closes
            ' the connection. The method exits without setting xTHRED_END, so no preview opens.
            dko = New System.Data.OleDb.OleDbDataAdapter(sql, cn)
            Dim dkt_월계_과목 As New System.Data.DataTable
            Try
                dko.Fill(dkt_월계_과목)
            Catch exp As Exception
                Me.Invoke(New MethodInvoker(AddressOf xxRESETUI))
                MsgBox(exp.Message)
                Exit Sub
            End Try
            ' The sorted view, not the table, is what CUSTJAN_DATE_DV and the later RowFilter work
            ' on.
            Dim dv_월계_과목 As New System.Data.DataView(dkt_월계_과목)
            dv_월계_과목.RowStateFilter = DataViewRowState.CurrentRows
            dv_월계_과목.Sort = getDefaultString(2290460)
            _value0 += 1
            '###################################################################################################

            sql = getDefaultString(2290482)
            ' The sorted order of this account table fixes the index ix that lines up al2, al1 and
            ' al0 further down.
            dko = New System.Data.OleDb.OleDbDataAdapter(sql, cn)
            Dim dkt_과목 As New System.Data.DataTable
            dko.Fill(dkt_과목)

            Dim dv_과목 As New System.Data.DataView(dkt_과목)
            dv_과목.RowStateFilter = DataViewRowState.CurrentRows
            dv_과목.Sort = getDefaultString(2290540)
            _value0 += 1
            ' Filtered by the first two characters of YYYYMM1, the same prefix used in the query
            ' above.
            sql = getDefaultString(2290552) & drLEFT(YYYYMM1, 2)
            dko = New System.Data.OleDb.OleDbDataAdapter(sql, cn)
            Dim dkt_월계 As New System.Data.DataTable
            dko.Fill(dkt_월계)

            Dim dv_월계 As New System.Data.DataView(dkt_월계)
            dv_월계.RowStateFilter = DataViewRowState.CurrentRows
            dv_월계.Sort = getDefaultString(2290706)
            _value0 += 1

            ' Bounds 5 and 2 give indices 0–5 and 0–2, but only 1–5 and 1–2 are zeroed here and
            ' summed later.
            Dim 자산_월_합(5, 2) As Decimal
            For ix As Integer = 1 To 5
                For icol As Integer = 1 To 2
                    자산_월_합(ix, icol) = 0
                Next
            Next
            ' HABGE_SUNIB needs the open connection, so it must run before cn.Close below.
            HABGE_SUNIB(cn, YYYYMM1, YYYYMM2, 자산_월_합, _value0, False)
            _value0 += 1


            ' From here on everything reads the in-memory views and arrays.
            cn.Close()
            '######################################################################################################
            Dim al2 As New ArrayList
            Dim al1 As New ArrayList
            Dim al0 As New ArrayList

            For ix As Integer = 0 To dv_과목.Count - 1
                al2.Add(dv_과목(ix).Item(getDefaultString(2290718)))
            Next

            ' al1 holds the balances at YYYYMM1 (last flag True) and al0 those at YYYYMM2 (flag
            ' False). Each index ix matches dv_과목 row ix.
            al1 = CUSTJAN_DATE_DV(dv_월계_과목, dv_월계, YYYYMM1, al2, -1, Nothing, Nothing, True)
            _value0 += 1
            Dim 대체차, 대체대, 수입차, 수입대 As Decimal

            al0 = CUSTJAN_DATE_DV(dv_월계_과목, dv_월계, YYYYMM2, al2, -1, Nothing, Nothing, False)
            _value0 += 1
            Dim 재료_차, 재료_대, 매입_차, 매입_대, 유통_차, 유통_대, 엘지_차, 엘지_대, 지사_차, 지사_대 As Decimal
            Dim jcode As Integer
            ' Codes 11–14 go to 재료, 18 to 매입, 127 to 유통, 33 to 엘지 and 139 to 지사. Each _차 total
            ' sums al1 and each _대 total sums al0. Any other code is split by sign: for example,
            ' al1(ix) = 500 adds to 대체차 and al0(ix) = −200 adds to 수입대, while a zero falls to the
            ' 수입 side with no effect.
            For ix As Integer = 0 To dv_과목.Count - 1
                jcode = dv_과목(ix)(getDefaultString(2290730))
                Select Case jcode
                    Case 11, 12, 13, 14
                        재료_차 += al1(ix)
                        재료_대 += al0(ix)
                    Case 18
                        매입_차 += al1(ix)
                        매입_대 += al0(ix)
                    Case 127
                        유통_차 += al1(ix)
                        유통_대 += al0(ix)
                    Case 33
                        엘지_차 += al1(ix)
                        엘지_대 += al0(ix)
                    Case 139
                        지사_차 += al1(ix)
                        지사_대 += al0(ix)

                    Case Else
                        If al1(ix) > 0 Then
                            대체차 += al1(ix)
                        Else
                            수입차 += al1(ix)
                        End If
                        If al0(ix) > 0 Then
                            대체대 += al0(ix)
                        Else
                            수입대 += al0(ix)
                        End If

                End Select
            Next

            '#######################################################################################################################################################
            If 재료_차 <> 0 Or 재료_대 <> 0 Then
                ' Each bucket row appears only when either of its totals is nonzero; the last
                ' column is 대 − 차, so 300 and 450 give 150.
                With _frmPRINT
                    .fpS.RowCount += 1
                    Dim Row As Integer = .fpS.RowCount - 1
                    .fpS.Cells(Row, .pos(getDefaultString(2290742), True)).Text = getDefaultString(2290750)
                    .fpS.Cells(Row, .pos(getDefaultString(2290758), True)).Text = TRG(재료_차, xxPICGUM, getDefaultString(2290766))
                    .fpS.Cells(Row, .pos(getDefaultString(2290772), True)).Text = TRG(재료_대, xxPICGUM, getDefaultString(2290780))
                    .fpS.Cells(Row, .pos(getDefaultString(2290786), True)).Text = TRG(재료_대 - 재료_차, xxPICGUM, getDefaultString(2290798))

                End With
            End If
            If 매입_차 <> 0 Or 매입_대 <> 0 Then
                With _frmPRINT
                    .fpS.RowCount += 1
                    Dim Row As Integer = .fpS.RowCount - 1
                    .fpS.Cells(Row, .pos(getDefaultString(2290804), True)).Text = getDefaultString(2290812)
                    .fpS.Cells(Row, .pos(getDefaultString(2290824), True)).Text = TRG(매입_차, xxPICGUM, getDefaultString(2290832))
                    .fpS.Cells(Row, .pos(getDefaultString(2290838), True)).Text = TRG(매입_대, xxPICGUM, getDefaultString(2290846))
                    .fpS.Cells(Row, .pos(getDefaultString(2290852), True)).Text = TRG(매입_대 - 매입_차, xxPICGUM, getDefaultString(2290864))

                End With
            End If

            If 유통_차 <> 0 Or 유통_대 <> 0 Then
                With _frmPRINT
                    .fpS.RowCount += 1
                    Dim Row As Integer = .fpS.RowCount - 1
                    .fpS.Cells(Row, .pos(getDefaultString(2290870), True)).Text = getDefaultString(2290878)
                    .fpS.Cells(Row, .pos(getDefaultString(2290890), True)).Text = TRG(유통_차, xxPICGUM, getDefaultString(2290898))
                    .fpS.Cells(Row, .pos(getDefaultString(2290904), True)).Text = TRG(유통_대, xxPICGUM, getDefaultString(2290912))
                    .fpS.Cells(Row, .pos(getDefaultString(2290918), True)).Text = TRG(유통_대 - 유통_차, xxPICGUM, getDefaultString(2290930))

                End With
            End If
            If 엘지_차 <> 0 Or 엘지_대 <> 0 Then
                With _frmPRINT
                    .fpS.RowCount += 1
                    Dim Row As Integer = .fpS.RowCount - 1
                    .fpS.Cells(Row, .pos(getDefaultString(2290936), True)).Text = getDefaultString(2290944)
                    .fpS.Cells(Row, .pos(getDefaultString(2290956), True)).Text = TRG(엘지_차, xxPICGUM, getDefaultString(2290964))
                    .fpS.Cells(Row, .pos(getDefaultString(2290970), True)).Text = TRG(엘지_대, xxPICGUM, getDefaultString(2290978))
                    .fpS.Cells(Row, .pos(getDefaultString(2290984), True)).Text = TRG(엘지_대 - 엘지_차, xxPICGUM, getDefaultString(2290996))

                End With
            End If

            If 지사_차 <> 0 Or 지사_대 <> 0 Then
                With _frmPRINT
                    .fpS.RowCount += 1
                    Dim Row As Integer = .fpS.RowCount - 1
                    .fpS.Cells(Row, .pos(getDefaultString(2291002), True)).Text = getDefaultString(2291010)
                    .fpS.Cells(Row, .pos(getDefaultString(2291022), True)).Text = TRG(지사_차, xxPICGUM, getDefaultString(2291030))
                    .fpS.Cells(Row, .pos(getDefaultString(2291036), True)).Text = TRG(지사_대, xxPICGUM, getDefaultString(2291044))
                    .fpS.Cells(Row, .pos(getDefaultString(2291050), True)).Text = TRG(지사_대 - 지사_차, xxPICGUM, getDefaultString(2291062))

                End With
            End If
            '#################################################
            If 대체차 <> 0 Or 대체대 <> 0 Then
                ' 대체 and 수입 come from the sign split, so 수입차 and 수입대 are never positive.
                With _frmPRINT
                    .fpS.RowCount += 1
                    Dim Row As Integer = .fpS.RowCount - 1
                    .fpS.Cells(Row, .pos(getDefaultString(2291068), True)).Text = getDefaultString(2291076)
                    .fpS.Cells(Row, .pos(getDefaultString(2291086), True)).Text = TRG(대체차, xxPICGUM, getDefaultString(2291094))
                    .fpS.Cells(Row, .pos(getDefaultString(2291100), True)).Text = TRG(대체대, xxPICGUM, getDefaultString(2291108))
                    .fpS.Cells(Row, .pos(getDefaultString(2291114), True)).Text = TRG(대체대 - 대체차, xxPICGUM, getDefaultString(2291126))

                End With
            End If
            If 수입차 <> 0 Or 수입대 <> 0 Then
                With _frmPRINT
                    .fpS.RowCount += 1
                    Dim Row As Integer = .fpS.RowCount - 1
                    .fpS.Cells(Row, .pos(getDefaultString(2291132), True)).Text = getDefaultString(2291140)
                    .fpS.Cells(Row, .pos(getDefaultString(2291152), True)).Text = TRG(수입차, xxPICGUM, getDefaultString(2291160))
                    .fpS.Cells(Row, .pos(getDefaultString(2291166), True)).Text = TRG(수입대, xxPICGUM, getDefaultString(2291174))
                    .fpS.Cells(Row, .pos(getDefaultString(2291180), True)).Text = TRG(수입대 - 수입차, xxPICGUM, getDefaultString(2291192))

                End With
            End If
            '#################################################

            .fpS.RowCount += 1
            ' This row sums columns 1 and 2 of 자산_월_합 over rows 1–5; for example, P1차 =
            ' 10+20+0+0+5 = 35.
            Dim Row2 As Integer = .fpS.RowCount - 1
            Dim P2대, P1차 As Decimal
            For ix As Integer = 1 To 5
                P1차 += 자산_월_합(ix, 1)
                P2대 += 자산_월_합(ix, 2)
            Next

            .fpS.Cells(Row2, .pos(getDefaultString(2291198), True)).Text = getDefaultString(2291206)
            .fpS.Cells(Row2, .pos(getDefaultString(2291218), True)).Text = TRG(P1차, xxPICGUM, getDefaultString(2291226))
            .fpS.Cells(Row2, .pos(getDefaultString(2291232), True)).Text = TRG(P2대, xxPICGUM, getDefaultString(2291240))
            .fpS.Cells(Row2, .pos(getDefaultString(2291246), True)).Text = TRG(P2대 - P1차, xxPICGUM, getDefaultString(2291258))

            ' Row2 is read again after P합계출력 because that call may change the row count; 상계대 is
            ' then parsed back from that row's text with drVAL.
            .P합계출력(.fpS, 0)
            Row2 = .fpS.RowCount - 1
            .fpS.Cells(Row2, .pos(getDefaultString(2291264), True)).Text = getDefaultString(2291272)
            .fpS.Cells(Row2, .pos(getDefaultString(2291284), True)).Text = getDefaultString(2291292)
            Dim 상계대 As Decimal = drVAL(.fpS.Cells(Row2, .pos(getDefaultString(2291308), True)).Text, True)
            Dim 상계차 As Decimal
            ' #######################################################################################
            dv_월계_과목.RowFilter = (getDefaultString(2291320) & YYYYMM1 & getDefaultString(2291386) & YYYYMM2 & getDefaultString(2291418))
            ' Sums two columns over the rows that pass a filter built from both period strings;
            ' the view keeps its earlier sort.
            For ix As Integer = 0 To dv_월계_과목.Count - 1
                상계차 += dv_월계_과목(ix).Item(getDefaultString(2291424)) + dv_월계_과목(ix).Item(getDefaultString(2291434))
            Next
            '#######################################################################################
            .fpS.RowCount += 2
            ' Adding two rows leaves a blank row before the first offset line.
            Row2 = .fpS.RowCount - 1
            .fpS.Cells(Row2, .pos(getDefaultString(2291444), True)).Text = getDefaultString(2291452)
            .fpS.Cells(Row2, .pos(getDefaultString(2291460), True)).Text = TRG(상계차, xxPICGUM, getDefaultString(2291468))
            .fpS.RowCount += 1
            ' The final line shows the parsed 상계대 plus the summed 상계차.
            Row2 = .fpS.RowCount - 1
            .fpS.Cells(Row2, .pos(getDefaultString(2291474), True)).Text = getDefaultString(2291482)
            .fpS.Cells(Row2, .pos(getDefaultString(2291492), True)).Text = TRG(상계대 + 상계차, xxPICGUM, getDefaultString(2291504))
            ' Set only after every sheet write, so Timer1_Tick never shows a partly filled
            ' preview.
            xTHRED_END = True

            Catch exAbort As System.Threading.ThreadAbortException
            Catch exp As Exception
                Me.Invoke(New MethodInvoker(AddressOf xxRESETUI))
                MsgBox(exp.Message)
            Finally
                cn.Close()
            End Try

        End With
    End Sub

    Private Sub xxSETPBARMAX()
        Me.PBar1.Maximum = 12
    End Sub

    Private Sub xxRESETUI()
        Me.Cursor = Cursors.Arrow
        Timer1aTICKaction(False)
    End Sub

End Class
