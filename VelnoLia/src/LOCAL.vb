Public Class LOCAL
    ''' <summary>
    ''' Runs 자료출력준비 in the background. bt인쇄_Click starts it, and it is aborted either by bt종료_Click
    ''' while a run is in progress or by LOCAL_Closing.
    ''' </summary>
    Private 진행 As System.Threading.Thread
    ''' <summary>
    ''' Holds the ToSECOND(Now()) value taken when a run starts. Timer1_Tick subtracts it from the
    ''' current value to show the elapsed time.
    ''' </summary>
    Private 프로세스고유코드 As Integer
    ''' <summary>
    ''' 초기화작업(True) sets this to False, and only the last statement of 자료출력준비 sets it to True. Any
    ''' early Exit Sub in the worker therefore leaves it False, and the sheet is never shown.
    ''' </summary>
    Private 작업종료여부 As Boolean
    ''' <summary>
    ''' Progress counter shared by the worker and Prog_CHG. The worker adds one per customer row,
    ''' one per trade row and one per filter pass, and the final loop brings it up to PBar1.Maximum.
    ''' </summary>
    Private 반복X As Integer
    Private DATE1 As String
    Private DATE2 As String
    ''' <summary>
    ''' CH1 and CH2 go to DemoCheck together with the two dates. The worker then loops X from CH1 to
    ''' CH2, reading one DISK table per value through cYY(X).
    ''' </summary>
    Private CH1 As Integer
    Private CH2 As Integer
    ''' <summary>
    ''' True makes the item search start from empty name and spec. Enter in tb품명 or tb규격 sets it to
    ''' False so the typed text is searched, and bt품목선택_Click sets it back to True after every
    ''' search.
    ''' </summary>
    Private 첫번째 As Boolean = True
    Private ITEMNAME1 As String
    Private ITEMNAME2 As String
    Private SUBTITLE1 As String
    Private SUBTITLE2 As String
    Private DBF자료열기좌측1 As String
    Private DBF자료열기좌측2 As String
    ''' <summary>
    ''' Code of the chosen item. Only a positive code enables bt인쇄, and the worker filters the ITEM1
    ''' column by this value.
    ''' </summary>
    Private 품목코드 As Integer
    Private 페이지 As Integer
    Private 라인 As Integer
    Private 거래월 As Integer
    Private 년월 As Integer
    Private 수량 As Integer
    Private FI1 As Integer
    Private 전표수량 As Decimal
    Private 전표단가 As Decimal
    Private 전표금액 As Decimal
    Private 전표세액 As Decimal
    Private 전표수금액 As Decimal
    Private 품목의수 As Integer
    Private 작성년 As Integer
    Private 작성월 As Integer
    Private 작성일 As Integer
    ''' <summary>
    ''' A new print sheet is created for each run in bt인쇄_Click, filled by the worker, and shown by
    ''' Timer1_Tick.
    ''' </summary>
    Private frm As frmPRINT

    ' 생성자에 출력 화면을 생성
    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        '이 아래에 초기화 코드를 사용합니다.
    End Sub

    Private Sub LOCAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets LOCAL_KeyUp see Escape even when a child control has focus.
        Me.KeyPreview = True
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt인쇄, bt종료, bt품목선택)
        End If

        ' Printing stays disabled until bt품목선택_Click accepts an item with a positive code.
        Me.bt인쇄.Enabled = False

        Me.rd매출.Checked = True
        ' ASCAN gives -1 or less when cfgFITEMCODE is not in the list. In that case the spec box
        ' is disabled, and Enter in tb품명 runs the item search directly.
        If ASCAN(New Integer() {4, 11, 17, 19, 21}, config.cfgFITEMCODE) <= -1 Then
            Me.tb규격.Enabled = False
        End If


        ' The earliest selectable date is 1 January of config.svSTARTYEAR. By default dt1 is set
        ' to the 1st of the month of config.x가상시계, and dt2 to the ENDDAY result for that same
        ' month.
        Me.dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) + "0101")
        Me.dt1.Value = CTOD(drLEFT(DTOC(config.x가상시계), 6) + "01")

        Me.dt2.MinDate = Me.dt1.MinDate
        Me.dt2.Value = CTOD(ENDDAY(DTOC(config.x가상시계)))

        Me.dt1.Format = DateTimePickerFormat.Custom
        Me.dt1.CustomFormat = "yyyy'년' M'월' d'일';"
        Me.dt2.Format = DateTimePickerFormat.Custom
        Me.dt2.CustomFormat = "yyyy년 MM월 dd일(aaa);"
        ' The sort list comes from NTXSEL with -1. The selected index plus one is later passed
        ' back to NTXSEL as the sort choice.
        Me.cb거래처정렬.DataSource = NTXSEL("CUSTUMERS", -1, "", "")
    End Sub

    Private Sub RD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd매출.CheckedChanged, rd매입.CheckedChanged
        ' 매출 매입으로 폼 이름 변경
        If Me.rd매출.Checked Then
            Me.Text = "거래처 별 매출 조회"
        Else
            Me.Text = "거래처 별 매입 조회"
        End If
    End Sub

    ''' <summary>
    ''' This timer runs only during a run. Each tick refreshes the bar and the elapsed time; once
    ''' the worker raises 작업종료여부, the tick restores the screen and shows the sheet.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim 수행시간 As Integer

        Me.Prog_CHG()
        수행시간 = ToSECOND(Now()) - Me.프로세스고유코드
        If 수행시간 > 0 Then Me.lbTIME.Text = ToTIME(수행시간, False)
        ' 초기화작업(False) disables the timer, so the sheet is shown once per run. The sheet becomes
        ' an MDI child only when SIGNS setting 17 is 0.
        If Me.작업종료여부 = True Then
            초기화작업(False)
            If cfg숫자("SIGNS", "17", "") = 0 Then frm.MdiParent = config.n메인폼
            frm.Show()
            If cfg숫자("SIGNS", "24", "") = 0 Then tb품명.Focus()
        End If

    End Sub

    ' 프로그래스바 변환
    Private Sub Prog_CHG()
        ' Setting ProgressBar.Value outside its range throws, so the update is skipped while
        ' Maximum is unset or the counter has passed it. Example: Maximum 200 with 반복X 50 gives
        ' 50/200*100 = 25 %.
        If Me.PBar1.Maximum <= 0 Or Me.반복X > Me.PBar1.Maximum Then Exit Sub
        Me.PBar1.Value = Me.반복X
        Me.lbPer.Text = ROUND(Me.PBar1.Value / Me.PBar1.Maximum * 100, 1) & " %"
    End Sub

    ' 화면 초기화
    Private Sub 초기화작업(ByVal 상태 As Boolean)
        ' 상태 True means a run is starting: the timer is on and every input is locked. False
        ' reverses both.
        Me.Timer1.Enabled = 상태
        Me.bt인쇄.Enabled = Not 상태
        Me.gb출력기간.Enabled = Not 상태
        Me.gb품목입력.Enabled = Not 상태
        Me.gb거래처범위.Enabled = Not 상태
        Me.ck거래없는거래처의출력포함.Enabled = Not 상태
        Me.ck거래처잔액출력.Enabled = Not 상태
        Me.rd매출.Enabled = Not 상태
        Me.rd매입.Enabled = Not 상태

        If 상태 = True Then
            Me.프로세스고유코드 = ToSECOND(Now())
            Me.작업종료여부 = False
            ' bt종료_Click compares this caption with "종   료" after Trim to decide between closing
            ' and cancelling. Both strings must keep their inner spaces.
            Me.bt종료.Text = "출 력 취 소"
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.bt종료.Text = "종   료"
        End If
        ' Clears the counter and calls Prog_CHG, which moves the bar back to zero once Maximum is
        ' set.
        Me.반복X = 0
        Me.Prog_CHG()
    End Sub

    ''' <summary>
    ''' frm has to exist and be registered in config.al독립폼 before the thread starts, because the
    ''' worker writes straight into it. If DemoCheck returns False, nothing is created.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Me.DATE1 = DTOC(Me.dt1.Value)
        Me.DATE2 = DTOC(dt2.Value)

        If DemoCheck(Me.DATE1, Me.DATE2, Me.CH1, Me.CH2, True) = False Then
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' 진행 창에 대한 형태를 취한다.
        frm = New frmPRINT
        config.al독립폼.Add(New Object() {frm, ""})

        초기화작업(True)

        진행 = New System.Threading.Thread(AddressOf 자료출력준비)
        진행.Start()
    End Sub

    ''' <summary>
    ''' The same button either closes the form or cancels a run, depending on its caption.
    ''' </summary>
    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        If Me.bt종료.Text.Trim = "종   료" Then
            Me.Close()
        Else
            ' After Abort the worker never sets 작업종료여부, and 초기화작업(False) stops the timer, so the
            ' half-filled sheet is not shown.
            Me.진행.Abort()
            ' 출력 취소시 화면 초기화
            초기화작업(False)
        End If
    End Sub

    ''' <summary>
    ''' Steps: define the sheet columns; read the customer list; gather every trade row for the item
    ''' across the DISK tables; write one row per customer; add the trades onto customer rows;
    ''' optionally drop rows with no quantity; format the rows; then total them. Progress Maximum is
    ''' customers×2, plus customers when filtering, plus trade rows. Example: 10 customers,
    ''' filtering on, 40 trades gives 70.
    ''' </summary>
    Private Sub 자료출력준비()
        ' Each row holds a column name, a picture format and an empty third entry. frm.fp정의 builds
        ' the sheet columns from this array.
        Dim FIELD(14, 2) As String    'I_FIELD_CODE, I_FIELD_LEN, I_FIELD_PICTURE
        Dim ConnA As OleDb.OleDbConnection
        Dim file, Sort, FIL As String

        frm.Text = "거래처 별 매입/매출 내역"
        frm.Title = "거래처 별  매입 및 매출 내역"
        frm.c환경폭디폴트 = "62"
        frm.c환경폰트디폴트 = " 2         85        10                                                           " + _
                              "                               62        13          7         8                " + _
                                "               81       32       64       32        6        3       11           " + _
                              "            25         21          11            "

        FIELD(00, 0) = "CUSNO" : FIELD(00, 1) = "" : FIELD(00, 2) = ""
        FIELD(01, 0) = "월" : FIELD(01, 1) = "" : FIELD(01, 2) = ""
        FIELD(02, 0) = "CODE1" : FIELD(02, 1) = xxPICEA : FIELD(02, 2) = ""
        FIELD(03, 0) = "SO" : FIELD(03, 1) = xxPICEA : FIELD(03, 2) = ""
        FIELD(04, 0) = "CODE2" : FIELD(04, 1) = xxPICEA : FIELD(04, 2) = ""
        FIELD(05, 0) = "수량" : FIELD(05, 1) = xxPICGUM : FIELD(05, 2) = ""
        FIELD(06, 0) = "매출수량" : FIELD(06, 1) = xxPICGUM : FIELD(06, 2) = ""
        FIELD(07, 0) = "매입수량" : FIELD(07, 1) = xxPICGUM : FIELD(07, 2) = ""
        FIELD(08, 0) = "금액" : FIELD(08, 1) = xxPICGUM : FIELD(08, 2) = ""
        FIELD(09, 0) = "공란" : FIELD(09, 1) = "" : FIELD(09, 2) = ""
        FIELD(10, 0) = "거래처코드" : FIELD(10, 1) = "" : FIELD(10, 2) = ""
        FIELD(11, 0) = "거 래 처 명" : FIELD(11, 1) = "" : FIELD(11, 2) = ""
        FIELD(12, 0) = "사 업 자" : FIELD(12, 1) = "" : FIELD(12, 2) = ""
        FIELD(13, 0) = "전 화 번 호" : FIELD(13, 1) = "" : FIELD(13, 2) = ""
        FIELD(14, 0) = "상품기초금액" : FIELD(14, 1) = "" : FIELD(14, 2) = ""

        frm.spFIELD = FIELD : frm.spEXTEND = New String(-1, -1) {}
        frm.fp정의(True, True)

        ' NTXSEL returns the table name, the ORDER BY text and a filter string. The filter string
        ' also becomes the third subtitle line through P정렬범위.
        Dim 변환() As String = NTXSEL("CUSTUMERS", cb거래처정렬.SelectedIndex + 1, Me.tb거래처시작범위.Text, Me.tb거래처끝범위.Text)
        file = 변환(0) : Sort = 변환(1) : FIL = 변환(2)
        frm.SubTitle = New String() {Me.ITEMNAME1 & " " & Me.ITEMNAME2, YEAR4(Me.DATE1) & " - " & YEAR4(Me.DATE2), P정렬범위(FIL, Me.tb거래처시작범위.Text, Me.tb거래처끝범위.Text, True, False)}
        ConnA = New OleDb.OleDbConnection(config.ConnStr)
        Try
        ConnA.Open()
        Dim 변환문자 As String = "SELECT * FROM " + file + " order by " + Sort
        Dim adapter As New OleDb.OleDbDataAdapter(변환문자, ConnA)
        Dim dtTemp As New DataTable
        adapter.Fill(dtTemp)
        '---------------------------------------------------------------------------
        Dim 거래처수 As Integer = dtTemp.Rows.Count
        Dim 전체반복수 As Integer = 거래처수 * 2

        If Me.ck거래없는거래처의출력포함.Checked = False Then
            전체반복수 = 전체반복수 + 거래처수
        End If

        Dim dt As New DataTable


        Dim TEMP As String
        frm.fpS.Columns(frm.pos("CUSNO", True)).Visible = Me.ck거래처잔액출력.Checked
        If Me.rd매출.Checked Then
            TEMP = ""
            frm.fpS.Columns(frm.pos("매출수량", True)).Visible = True
        Else
            TEMP = ""
            frm.fpS.Columns(frm.pos("매입수량", True)).Visible = False
        End If
        Dim X, 행 As Integer
        Dim F, O3 As Integer

        ' Every table's rows are added to the same dt, so rows from all years accumulate. A
        ' failing query resets the screen, shows the message and leaves the worker without
        ' finishing the run; the Finally below closes the connection.
        For X = Me.CH1 To Me.CH2

            변환문자 = "SELECT * FROM DISK" & cYY(X) & " WHERE ITEM1=" & CStr(Me.품목코드) & " AND BALDATE>='" & Me.DATE1 & "' AND BALDATE<='" & Me.DATE2 & "' " & TEMP
            adapter = New OleDb.OleDbDataAdapter(변환문자, ConnA)
            Try
                adapter.Fill(dt)
            Catch ex As Exception
                Me.Invoke(New MethodInvoker(AddressOf 작업중단화면))
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Next
        전체반복수 += dt.Rows.Count

        Me.PBar1.Maximum = 전체반복수 : Me.반복X = 0
        '---------------------------------------------------------
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' The row count is set to 0 first to clear any earlier rows. Rows then follow dtTemp
        ' order, so the sheet keeps the NTXSEL sort.
        frm.fpS.RowCount = 0 : frm.fpS.RowCount = 거래처수
        행 = -1
        For X = 0 To dtTemp.Rows.Count - 1
            Dim dr As DataRow = dtTemp.Rows(X)
            반복X = 반복X + 1 : 행 += 1
            frm.fpS.Cells(행, frm.pos("CUSNO", True)).Text = CStr(dr("CUSNO"))
            frm.fpS.Cells(행, frm.pos("월", True)).Text = CStr(dr(""))
            frm.fpS.Cells(행, frm.pos("CODE1", True)).Text = CStr(dr("CODE1"))
            frm.fpS.Cells(행, frm.pos("CODE2", True)).Text = SUBS(GURSTR(CInt(dr("CODE1"))), 6, 10000000)
            frm.fpS.Cells(행, frm.pos("거래처코드", True)).Text = NullToStr(dr("CUSNO"))
            frm.fpS.Cells(행, frm.pos("거 래 처 명", True)).Text = NullToStr(dr("CUSTUMER"))
            frm.fpS.Cells(행, frm.pos("사 업 자", True)).Text = NullToStr(dr("CHA"))
            frm.fpS.Cells(행, frm.pos("전 화 번 호", True)).Text = NullToStr(dr("TEL"))

            dr = Nothing
        Next
        ' An empty customer list ends the run with a message instead of a sheet.
        If frm.fpS.RowCount = 0 Then
            Me.Invoke(New MethodInvoker(AddressOf 작업중단화면))
            SIGN("그 기간 동안의 자료가 없습니다", 2, "", True, False, True)
            Exit Sub
        End If

        For X = 0 To dt.Rows.Count - 1
            Dim dr As DataRow = dt.Rows(X)
            반복X = 반복X + 1
            ' 거래월 is overwritten by MONTH1 below, so the Select Case tests the MONTH1 value. F and
            ' O3 are the rows that FnumSCAN finds in the MONTH1 column for MONTH1 and for SQ1, or
            ' -1 if none.
            Me.거래월 = CInt(dr("BALDATE"))
            Me.년월 = CInt(dr("MONTH1"))
            Me.수량 = CInt(dr("SQ1"))
            Me.전표수량 = CDec(dr("SQ1"))
            Me.전표금액 = CDec(dr("JORYU1"))
            Me.전표세액 = CDec(dr("WON1"))
            Me.거래월 = CInt(dr("MONTH1"))
            F = FnumSCAN(frm.fp, Me.년월, frm.pos("MONTH1", True))
            O3 = FnumSCAN(frm.fp, Me.수량, frm.pos("MONTH1", True))

            ' Only values 1, 2, 3, 4 and 19 add to row F. A non-negative quantity adds to 매출수량; a
            ' negative one adds its absolute value to 매입수량, so SQ1 -5 adds 5. With JORYU1 1000 and
            ' WON1 100, 공란 gains 1100, or 900 when the value is 19.
            If F > -1 Then
                Select Case Me.거래월
                    Case 1, 2, 3, 4, 19
                    Case Else : GoTo FOXTROT
                End Select
                If Me.전표수량 >= 0 Then
                    frm.fpS.Cells(F, frm.pos("매출수량", True)).Value += Me.전표수량
                Else
                    frm.fpS.Cells(F, frm.pos("매입수량", True)).Value += ABS(Me.전표수량)
                End If
                frm.fpS.Cells(F, frm.pos("금액", True)).Value += Me.전표금액
                If Me.거래월 = 19 Then
                    frm.fpS.Cells(F, frm.pos("상품기초금액", True)).Value += Me.전표세액
                    frm.fpS.Cells(F, frm.pos("공란", True)).Value += (Me.전표금액 - Me.전표세액)
                Else
                    frm.fpS.Cells(F, frm.pos("공란", True)).Value += (Me.전표금액 + Me.전표세액)
                End If
            End If
' Only values 22 and 23 add to row O3. Quantity is split by sign as above, and 상품기초금액 gains amount
' plus tax.
FOXTROT:
            If O3 > -1 Then
                Select Case Me.거래월
                    Case 22, 23
                    Case Else : GoTo XRAY
                End Select
                If Me.전표수량 >= 0 Then
                    frm.fpS.Cells(O3, frm.pos("매출수량", True)).Value += Me.전표수량
                Else
                    frm.fpS.Cells(O3, frm.pos("매입수량", True)).Value += ABS(Me.전표수량)
                End If
                frm.fpS.Cells(O3, frm.pos("금액", True)).Value += Me.전표금액
                frm.fpS.Cells(O3, frm.pos("상품기초금액", True)).Value += (Me.전표금액 + Me.전표세액)
            End If
XRAY:

            dr = Nothing
        Next
        Dim 기초, 출고, 입고, 상품기초금액, 재고, 출고금액 As Decimal
        '----------------------------------
        If Me.ck거래없는거래처의출력포함.Checked = False Then
            ' 변경삭제X is the write index. Rows with any sales or purchase quantity are copied down
            ' over dropped ones, and RowCount is then cut to the rows kept. Example: quantities 0,
            ' 5, 0, 2 leave two rows, the 5-row and then the 2-row.
            Dim 변경삭제X As Integer = -1
            Dim Y As Integer
            For 행 = 0 To frm.fpS.RowCount - 1
                반복X = 반복X + 1
                출고 = CDec(frm.fpS.Cells(행, frm.pos("매출수량", True)).Value)
                입고 = CDec((frm.fpS.Cells(행, frm.pos("매입수량", True)).Value))

                If 출고 <> 0@ Or 입고 <> 0@ Then
                    변경삭제X += 1
                    If 변경삭제X <> 행 Then
                        For Y = 0 To frm.fpS.ColumnCount - 1
                            frm.fpS.Cells(변경삭제X, Y).Value = frm.fpS.Cells(행, Y).Value
                        Next
                    End If
                End If
            Next
            frm.fpS.RowCount = 변경삭제X + 1
        End If
        '----------------------------------
        Me.반복X = Me.PBar1.Maximum - frm.fpS.RowCount
        ' The counter restarts at Maximum minus the remaining rows, so the bar ends exactly at
        ' Maximum however many rows the filter removed.
        For X = 0 To frm.fpS.RowCount - 1
            '---------------------------------------
            반복X = 반복X + 1
            Me.년월 = CInt(frm.fpS.Cells(X, frm.pos("MONTH1", True)).Value)
            출고 = CDec(frm.fpS.Cells(X, frm.pos("매출수량", True)).Value)
            입고 = CDec(frm.fpS.Cells(X, frm.pos("매입수량", True)).Value)
            기초 = CDec(frm.fpS.Cells(X, frm.pos("금액", True)).Value)
            상품기초금액 = CDec(frm.fpS.Cells(X, frm.pos("상품기초금액", True)).Value)
            재고 = 출고 - 입고
            출고금액 = CDec(frm.fpS.Cells(X, frm.pos("공란", True)).Value)
            ' Quantities are formatted with TRA in EA units. 재고 is sales minus purchase quantity,
            ' so 3 sold and 5 bought shows -2.
            frm.fpS.Cells(X, frm.pos("SQ", True)).Text = TRA(출고, xxPICEA, "EA", -1, -1)
            frm.fpS.Cells(X, frm.pos("입력수량", True)).Text = TRA(입고, xxPICEA, "EA", -1, -1)
            frm.fpS.Cells(X, frm.pos("조작수량", True)).Text = TRA(재고, xxPICEA, "EA", -1, -1)
            frm.fpS.Cells(X, frm.pos("입력금액", True)).Text = TRG(기초, xxPICGUM, "2")
            frm.fpS.Cells(X, frm.pos("금액", True)).Text = TRG(상품기초금액, xxPICGUM, "2")
            frm.fpS.Cells(X, frm.pos("잔액X", True)).Text = TRG(출고금액, xxPICGUM, "2")
            If Me.ck거래처잔액출력.Checked Then
                ' The balance is read per row through the still-open ConnA, which is why the
                ' connection closes only after this loop.
                frm.fpS.Cells(X, frm.pos("금물량", True)).Text = TRG(CUSTJAN_DATE(ConnA, Me.DATE2, (-1), Me.년월, 0, 0, False), xxPICGUM, "8")
            End If
        Next
        ConnA.Close()

        ' Totals are added after every row has been formatted.
        frm.P합계출력(frm.fpS, 0)
        ' For purchases, each header other than the three listed has 매출 replaced by 매입 and " , "
        ' collapsed to one space.
        If Me.rd매입.Checked = True Then
            For X = 0 To frm.fpS.ColumnCount - 1
                Select Case frm.fpS.ColumnHeader.Cells(0, X).Text
                    Case "거 래 처 명"
                    Case "전화번호"
                    Case ""
                    Case Else : frm.fpS.ColumnHeader.Cells(0, X).Text = STRT(frm.fpS.ColumnHeader.Cells(0, X).Text, "매출", "매입")
                        frm.fpS.ColumnHeader.Cells(0, X).Text = STRT(frm.fpS.ColumnHeader.Cells(0, X).Text, " , ", " ")
                End Select
            Next
        End If
        Me.작업종료여부 = True
        Finally
            ConnA.Close()
        End Try
    End Sub

    ' 작업 중단시 화면 초기화 (UI 스레드에서 실행)
    Private Sub 작업중단화면()
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        초기화작업(False)
    End Sub

    ''' <summary>
    ''' ITEMEDIT returns the code, name and spec. Only a positive code fills the boxes and enables
    ''' printing, and 첫번째 is set back to True either way.
    ''' </summary>
    Private Sub bt품목선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품목선택.Click
        Dim 변환() As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.PBar1.Focus() : If Me.첫번째 Then
            Me.ITEMNAME1 = "" : Me.ITEMNAME2 = ""
        Else : Me.ITEMNAME1 = Me.tb품명.Text : Me.ITEMNAME2 = Me.tb규격.Text
        End If
        변환 = ITEMEDIT(0, Me.ITEMNAME1, Me.ITEMNAME2, False, Me.첫번째, False, False, 0, "")
        Me.품목코드 = CInt(변환(0)) : Me.첫번째 = True
        If Me.품목코드 > 0 Then
            Me.tb품명.Text = 변환(1) : Me.ITEMNAME1 = 변환(1)
            Me.tb규격.Text = 변환(2) : Me.ITEMNAME2 = 변환(2)
            Me.bt인쇄.Enabled = True : Me.bt인쇄.Focus()
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Enter moves to the spec box when it is enabled; otherwise it searches with the name alone.
    ''' </summary>
    Private Sub TB품명_규격_CODE_KeyUP(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품명.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If Me.tb규격.Enabled Then
                Me.tb규격.Focus()
            Else
                Me.첫번째 = False
                Me.bt품목선택_Click(sender, e)
            End If
        End If
    End Sub


    Private Sub TB품명_규격_KeyUP(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb규격.KeyUp
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.첫번째 = False : Me.bt품목선택_Click(sender, e)
    End Sub

    Private Sub tb거래처시작범위_끝범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처시작범위.KeyUp, tb거래처끝범위.KeyUp
        ' The whole-range label is visible only while both range boxes are blank after trimming.
        If Me.tb거래처시작범위.Text.Trim = "" And Me.tb거래처끝범위.Text.Trim = "" Then Me.lb전체출력.Visible = True Else : Me.lb전체출력.Visible = False
    End Sub

    Private Sub LOCAL_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing the form during a run aborts the worker.
        If Not 진행 Is Nothing Then 진행.Abort()
    End Sub

    Private Sub LOCAL_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape : Me.Close() : End Select
    End Sub

    Private Sub tb품명_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb품명.GotFocus, tb규격.GotFocus
        ' Only tb품명's IME mode is set, even when tb규격 gets focus. Values other than 1 and 2 leave
        ' the mode unchanged.
        Select Case config.cfgFHAN_ON2
            Case 1 : Me.tb품명.ImeMode = System.Windows.Forms.ImeMode.Hangul
            Case 2 : Me.tb품명.ImeMode = System.Windows.Forms.ImeMode.Alpha
        End Select
    End Sub
End Class
