Imports FarPoint.Win.Spread

''' <summary>
''' Collects a date range, note statuses, a date basis and an output mode, then builds a
''' customer-level summary of the 전자어음 table into a new frmPRINT sheet and shows it. In list mode,
''' the status checkboxes become an OR filter, the date basis chooses which date column is
''' range-filtered, and the cb소계 text chooses the GROUP BY list. Rows can also be dropped by
''' matching against the per-year 추심내역 tables. In comparison mode, 대비표 runs a fixed query and writes
''' one row per customer through a control break on customer code. Two option flags are read from
''' config as a two-character Y/N string at Load and written back at FormClosing.
''' </summary>
Public Class EMLIST
#Region "폼설정값"
    ''' <summary>
    ''' Load reads this to preselect a mode: "대비표", "받을어음" or "지급어음". Any other value leaves the
    ''' designer default. ck상태_CheckedChanged also uses it in the form title.
    ''' </summary>
    Public WORK As String = "자금소요예정조회"
    ''' <summary>
    ''' When True, the list-mode result window opens with ShowDialog instead of Show. The comparison
    ''' path never reads it.
    ''' </summary>
    Public is모달모드 As Boolean = False
#End Region
#Region "지역변수"
    ''' <summary>
    ''' Range bounds as text, set by bt인쇄_Click before it calls 대비표. 대비표 reads them, so it must only
    ''' run after that assignment.
    ''' </summary>
    Dim strDD1, strDD2 As String
    ''' <summary>
    ''' First and last year of the range, used to visit each yearly 추심내역 table.
    ''' </summary>
    Dim intYY1, intYY2 As Integer
    Dim str폼경로파일 As String = "SYS\cfgRW\EMLIST"
    ''' <summary>
    ''' Default flags when nothing is stored: the first character drives ck미연결어음 and the second
    ''' drives ck소계표시.
    ''' </summary>
    Dim cfgINI_기본값 As String = "YN"
    ''' <summary>
    ''' Holds the string read at Load, so FormClosing can skip the write when nothing changed.
    ''' </summary>
    Dim cfgINI_WORK구분 As String
#End Region
    Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Sets WORK after InitializeComponent and before Load, so Load's mode preselection sees it.
    ''' </summary>
    Sub New(ByVal WORK As String)
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        '여기서 초기화 코드를 추가합니다.
        Me.WORK = WORK
    End Sub

    ''' <summary>
    ''' Builds the flag string in the same character order that Load reads: ck미연결어음 first, then
    ''' ck소계표시.
    ''' </summary>
    Private Sub EMLIST_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim WORK구분 As String = ""
        WORK구분 += StrIF(ck미연결어음.Checked, "Y", "N")
        WORK구분 += StrIF(ck소계표시.Checked, "Y", "N")
        If cfgINI_WORK구분 <> WORK구분 Then
            cfg(str폼경로파일, WORK구분)
        End If
    End Sub

    ''' <summary>
    ''' Applies the configured colours, restores the option flags, sets the date range to the
    ''' current month of config.x가상시계, and preselects the mode from WORK.
    ''' </summary>
    Private Sub EMLIST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt인쇄, bt취소)
        End If

        ' An empty stored value falls back to the default, so SUBS below always has two characters
        ' to read.
        cfgINI_WORK구분 = cfgRead(str폼경로파일, cfgINI_기본값, "")
        If cfgINI_WORK구분 = "" Then cfgINI_WORK구분 = cfgINI_기본값
        ck미연결어음.Checked = BooIF(SUBS(cfgINI_WORK구분, 1, 1) = "Y", True, False)
        ' A second character of "Y" checks the box; any other character leaves it unchecked.
        ck소계표시.Checked = BooIF(SUBS(cfgINI_WORK구분, 2, 1) = "Y", True, False)

        ' The earliest selectable date is 0101 of config.svSTARTYEAR, and both pickers share it.
        dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) + "0101")
        ' Keeps the first six characters of the clock's date text and appends "01", giving the
        ' first day of that month.
        dt1.Value = CTOD(drLEFT(DTOC(config.x가상시계, False, 0), 6) + "01")
        dt2.MinDate = dt1.MinDate
        ' ENDDAY turns the clock date into the month's last day, so the default range is one whole
        ' month.
        dt2.Value = CTOD(ENDDAY(DTOC(config.x가상시계, False, 0)))
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy-MM-dd"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy-MM-dd"


        ' These strings must match the Case labels in bt인쇄_Click, which choose the GROUP BY list.
        ' The selected text is also shown in the subtitle.
        Me.cb소계.DataSource = New String() {"거래처", "총건수", "총금액", "건수", "금액", "금액"}

        If Me.WORK = "대비표" Then
            rd대비표.Checked = True
        ElseIf Me.WORK = "받을어음" Then
            rd받을어음.Checked = True
        ElseIf Me.WORK = "지급어음" Then
            rd지급어음.Checked = True
        End If
        ' myfp only serves as a formatting template: 대비표 copies myfps properties into the output
        ' sheet.
        myfp.Visible = False
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the report. The comparison mode branches off early; list mode validates statuses, loads
    ''' collection note numbers if asked, queries grouped totals and fills the sheet.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Me.Cursor = Cursors.WaitCursor
        strDD1 = DTOC(dt1.Value, False, 0)
        strDD2 = DTOC(dt2.Value, False, 0)

        ' Both bounds are later compared as quoted text, so YEAR4 must give the same layout for
        ' both.
        strDD1 = YEAR4(strDD1)
        strDD2 = YEAR4(strDD2)


        Dim f As New frmPRINT
        ' The print form is registered in config.al독립폼 before either path runs.
        config.al독립폼.Add(New Object() {f, ""})
        ' 대비표 resets the cursor and shows the form itself, so this path returns here.
        If rd대비표.Checked Then
            대비표(f)
            Return
        End If

        ' Each entry gives a column heading plus optional format and template. f.pos later finds
        ' columns by these heading texts.
        f.spFIELD = New String(,) {{"거래처", "", ""}, _
                                   {"총건수", "", ""}, _
                                   {"총금액", "", ""}, _
                                   {"건수", config.xxPICGUM, "999999999"}, _
                                   {"금액", "", ""}, _
                                   {"금액", "", ""}, _
                                   {"결재미서명", "", ""}, _
                                   {"보관", "", ""}, _
                                   {"건수", "", ""}, _
                                   {"금액", "", ""}, _
                                   {"만기일", "", ""}, _
                                   {"발행일", "", ""}}


        f.spEXTEND = New String(,) {{"", ""}}

        f.Text = StrIF(rd받을어음.Checked, "받을어음현황", "지급어음현황") + "(별)"
        f.Title = f.Text

        f.c환경폭디폴트 = "9999999999"
        f.c환경폰트디폴트 = ASPACE("", 20) + "궁서체     ,10,B"

        ' fp정의 builds the sheet columns from spFIELD and spEXTEND, so both must be assigned first.
        f.fp정의(False, True)



        ' Every selected status adds " OR (…)". The leading four characters are later removed by
        ' SUBS(…, 5, …). With 미결 and 부도 checked, " OR (SI상태 = 0) OR (SI상태 = 2)" becomes "(SI상태 =
        ' 0) OR (SI상태 = 2)".
        Dim 상태조건문 As String = ""
        Dim 상태조건문_2 As String = ""

        '미결,결재,부도,보관,배서,할인,취소
        If ck미결.Checked Then
            상태조건문 += " OR (SI상태 = 0)"
            상태조건문_2 += " OR (SI상태 = 0)"
        End If
        If ck결재.Checked Then
            상태조건문 += " OR (SI상태 = 1)"
            상태조건문_2 += " OR (SI상태 = 1)"
        End If
        If ck부도.Checked Then
            상태조건문 += " OR (SI상태 = 2)"
            상태조건문_2 += " OR (SI상태 = 2)"
        End If
        If ck보관.Checked Then
            상태조건문 += " OR (SI상태 = 3)"
            상태조건문_2 += " OR (SI상태 = 3)"
        End If
        If ck배서.Checked Then
            상태조건문 += " OR (SI상태 = 4)"
            상태조건문_2 += " OR (SI상태 = 4)"
        End If
        If ck할인.Checked Then
            상태조건문 += " OR (SI상태 = 5)"
            상태조건문_2 += " OR (SI상태 = 5)"
        End If
        If ck취소.Checked Then
            상태조건문 += " OR (SI상태 = 6)"
            상태조건문_2 += " OR (SI상태 = 6)"
        End If

        ' With no status checked the condition would be empty, so it returns before any query
        ' runs.
        If 상태조건문 = "" Then
            Me.Cursor = Cursors.Arrow
            f.Dispose()
            SIGN("표시하고자 하는 전자어음 상태를 1개 이상 선택하세요.", 2, "", True, False, True)
            Return
        End If


        f.fp정의(False, True)
        Dim strORDER As String = cb소계.Text

        Dim strGROUP소계 As String
        Dim strWHERE기간구분 As String
        Dim strWHERE기간구분명 As String
        Select Case strORDER
            ' "거래처" groups by customer only. Every other choice also groups by SI상태, giving one
            ' row per customer and status.
            Case "거래처" : strGROUP소계 = "(SI거래처코드[10],SI거래처명[20],SI예보사)"
            Case "총건수" : strGROUP소계 = "(SI상태,SI거래처코드[10],SI거래처명[20],SI예보사)"
            Case "총금액" : strGROUP소계 = "(SI상태,SI거래처코드[10],SI거래처명[20],SI예보사)"
            Case "건수" : strGROUP소계 = "(SI상태,SI거래처코드[10],SI거래처명[20],SI예보사)"
            Case "금액" : strGROUP소계 = "(SI상태,SI거래처코드[10],SI거래처명[20],SI예보사)"
            Case "금액" : strGROUP소계 = "(SI상태,SI거래처코드[10],SI거래처명[20],SI예보사)"
        End Select
        Dim WHERE상태조건 As String = "MAX(SI상태) AS SI상태,"
        If rd지급어음.Checked Then
            WHERE상태조건 = "MAX(SI상태) AS SI상태,"
        End If
        ' Both bounds are inclusive. strWHERE기간구분명 only labels the chosen basis in the subtitle.
        strWHERE기간구분 = ""
        If rd만기일.Checked Then
            strWHERE기간구분 = "(SI만기일 >= '" + strDD1 + "' AND SI만기일 <= '" + strDD2 + "')"
            strWHERE기간구분명 = "수표만기일"
        ElseIf rd발행일.Checked Then
            strWHERE기간구분 = "(SI발행일 >= '" + strDD1 + "' AND SI발행일 <= '" + strDD2 + "')"
            strWHERE기간구분명 = "수표발행일"
        ElseIf rd접수일.Checked Then
            strWHERE기간구분 = "(SI접수일 >= '" + strDD1 + "' AND SI접수일 <= '" + strDD2 + "')"
            strWHERE기간구분명 = "수표접수일"
        ElseIf rd변동일.Checked Then
            strWHERE기간구분 = "(SI변동일 >= '" + strDD1 + "' AND SI변동일 <= '" + strDD2 + "')"
            strWHERE기간구분명 = "수표변동일"
        End If
        ' The subtitle lines are the range, the basis with the sort choice, and the raw status
        ' condition text.
        f.SubTitle = New String() {strDD1 + ":" + strDD2, _
                                    "<" + strWHERE기간구분명 + ">, " + cb소계.Text, _
                                     상태조건문}
        '추심 결과에 없는 어음 포함하기 초기화
        Dim YY As Integer
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim 어음번호 As String
        Dim DA추심 As OleDb.OleDbDataAdapter
        Dim CN추심 As OleDb.OleDbConnection

        CN추심 = New OleDb.OleDbConnection(config.ConnStr)
        Dim DT추심 As DataTable
        DT추심 = New DataTable
        '추심결과에 없는 어음 포함하기가 체크된 경우
        If ck미연결어음.Checked Then
            ' One table exists per year, so a range spanning two years reads both. Years whose
            ' table is missing from config.x전체테이블 are skipped.
            intYY1 = CTOD(strDD1).Year
            intYY2 = CTOD(strDD2).Year
            For YY = intYY1 To intYY2
                어음번호 = "DN추심내역" + cYY(YY)
                If StrASCAN(config.x전체테이블, 어음번호.ToUpper) > -1 Then
                    ' INSORT is compared unquoted against the date text without its first two
                    ' characters.
                    DA추심 = New OleDb.OleDbDataAdapter("SELECT IN어음번호 FROM 추심내역" + cYY(YY) + _
                                                          " WHERE INSORT >= " + SUBS(strDD1, 3, 10000000) + _
                                                          " AND INSORT <= " + SUBS(strDD2, 3, 10000000), _
                                                          CN추심)
                    ' Each Fill appends to the same DT추심, so rows from all years accumulate.
                    DA추심.Fill(DT추심)
                End If
            Next

            ' Cuts each number at its first "-" and trims it, so "AB12-3" becomes "AB12".
            For I = 0 To DT추심.Rows.Count - 1
                J = drAT("-", DT추심.Rows(I).Item(0), False)
                DT추심.Rows(I).Item(0) = SUBS(DT추심.Rows(I).Item(0), 1, J - 1).Trim
            Next
            ' DefaultView.Find searches the sort column, so the sort must be set before the
            ' lookups below.
            If DT추심.Rows.Count > 0 Then DT추심.DefaultView.Sort = "IN어음번호"
            '추심번호로 체크할시 같은 번호가 반복되서 들어있는데 그부분은 확인하지 않습니다.

        End If

        ' Sums count and amount per group. The name comes from MF거래처명 when it is not null,
        ' otherwise from SI거래처명.
        Dim StrSQL As String = "SELECT " & _
                                "MAX(SI거래처코드) AS SI거래처코드, " & _
                                "MAX(IFNULL(MF거래처명,SI거래처명)) AS SI거래처명, " & _
                                "MAX(SI예보사) AS SI예보사, " & WHERE상태조건 & _
                                "MAX(SI수표번호) AS SI수표번호, MAX(SI할인율) AS SI할인율, MAX(SI배서인) AS SI배서인, MAX(SI금리) AS SI금리, MAX(SI만기일) AS SI만기일, MAX(SI발행일) AS SI발행일, " & _
                                "COUNT(*) AS 전체건수, SUM(SI금액) AS 전체금액" & _
                                " FROM 전자어음" & _
                                " WHERE (" + SUBS(상태조건문_2, 5, 10000000) + ")" & _
                                " AND " + strWHERE기간구분 + _
                                " AND SI거래처코드 = MF거래처코드(+)" & _
                                " GROUP BY " & strGROUP소계

        ' Fill opens and closes the connection itself, so no explicit Open is needed.
        Dim DA전표 As New OleDb.OleDbDataAdapter(StrSQL, CN추심)
        Dim DT전표 As New DataTable
        Dim ROW As DataRow

        DA전표.Fill(DT전표)
        f.fpS.RowCount = 0
        For I = 0 To DT전표.Rows.Count - 1
            ROW = DT전표.Rows(I)
            '추심 결과에 없는 어음 포함하기가 체크된 경우
            Dim existCNT As Boolean = False
            ' With the filter on and collection rows loaded, a row is kept only when Find returns
            ' -1 for its trimmed customer code. If no collection rows were loaded, every row is
            ' kept.
            If ck미연결어음.Checked And DT추심.Rows.Count > 0 Then
                J = DT추심.DefaultView.Find(NullToStr(ROW.Item("SI거래처코드")).Trim)
                If J = -1 Then existCNT = True
            Else
                existCNT = True
            End If

            If existCNT = True Then
                ' Grows the sheet one row at a time, and K is the new row's index.
                f.fpS.RowCount += 1
                K = f.fpS.RowCount - 1
                f.fpS.Cells(K, f.pos("거래처", True)).Text = ROW.Item("SI거래처명")

                f.fpS.Cells(K, f.pos("총건수", True)).Text = NullToStr(ROW.Item("SI예보사"))
                f.fpS.Cells(K, f.pos("총금액", True)).Text = NullToStr(ROW.Item("SI거래처코드"))

                f.fpS.Cells(K, f.pos("건수", True)).Text = TRG(ROW.Item("전체건수"), config.xxPICGUM, "999999999")
                f.fpS.Cells(K, f.pos("금액", True)).Text = F상태(ROW.Item("SI상태"))
                f.fpS.Cells(K, f.pos("금액", True) + 1).Text = NullToStr(ROW.Item("전체금액"))

                f.fpS.Cells(K, f.pos("결재미서명", True)).Text = NullToStr(ROW.Item("SI수표번호"))
                f.fpS.Cells(K, f.pos("보관", True)).Text = NullToStr(ROW.Item("SI할인율"))
                f.fpS.Cells(K, f.pos("보관", True) + 1).Text = NullToStr(ROW.Item("SI배서인"))
                f.fpS.Cells(K, f.pos("보관", True) + 2).Text = NullToStr(ROW.Item("SI금리"))
                f.fpS.Cells(K, f.pos("만기일", True)).Text = NullToStr(ROW.Item("SI만기일"))
                f.fpS.Cells(K, f.pos("발행일", True)).Text = NullToStr(ROW.Item("SI발행일"))

                ' Rewrites one cell according to the sort choice, after the general fill above.
                Select Case strORDER
                    Case "거래처" : f.fpS.Cells(K, f.pos("총건수", True)).Text = NullToStr(ROW.Item("SI거래처명"))
                    Case "총건수" : f.fpS.Cells(K, f.pos("총건수", True)).Text = NullToStr(ROW.Item("SI예보사"))
                    Case "총금액" : f.fpS.Cells(K, f.pos("총금액", True)).Text = NullToStr(ROW.Item("SI거래처코드"))
                    Case "건수" : f.fpS.Cells(K, f.pos("건수", True)).Text = NullToStr(ROW.Item("SI수표번호"))
                    Case "금액" : f.fpS.Cells(K, f.pos("금액", True)).Text = NullToStr(ROW.Item("SI수표번호"))
                    Case "금액" : f.fpS.Cells(K, f.pos("금액", True)).Text = NullToStr(ROW.Item("SI할인율"))
                End Select
            End If

            ROW = Nothing
        Next

        Me.Cursor = Cursors.Arrow

        ' Nothing passed the filters, so the unused print form is disposed instead of shown.
        If f.fpS.RowCount = 0 Then
            f.Dispose()
            SIGN("조건에 맞는 자료가 없습니다.", 2, "", True, False, True)
            Return
        End If

        ' The subtotal flag comes from ck소계표시, the same option saved at close.
        f.P합계표시(ck소계표시.Checked, False, "", 0, False, 1, False)
        If is모달모드 Then
            f.ShowDialog()
        Else
            f.Show()
        End If

    End Sub
    ''' <summary>
    ''' Maps status codes 0 to 6, the same codes the status checkboxes filter on, to display text.
    ''' Any other code gives an empty string.
    ''' </summary>
    Function F상태(ByVal CHKIND As Integer) As String
        Select Case CHKIND
            Case 0 : Return "결재전"
            Case 1 : Return "결재"
            Case 2 : Return "부도"
            Case 3 : Return "보관"
            Case 4 : Return "배서"
            Case 5 : Return "할인"
            Case 6 : Return "취소"
            Case Else : Return ""
        End Select
    End Function
    ''' <summary>
    ''' Builds the per-customer comparison. It always covers all seven statuses and filters on
    ''' maturity date only, which is why the handler disables the other option groups in this mode.
    ''' </summary>
    Private Sub 대비표(ByVal f As frmPRINT)
        f.spFIELD = New String(,) {{"거래처", "", ""}, _
                                   {"총금액", config.xxPICGUM, "999,999,999,999,999"}, _
                                   {"건수", config.xxPICGUM, "999999999"}, _
                                   {"금액", config.xxPICGUM, "999,999,999,999,999"}, _
                                   {"금액", config.xxPICGUM, "999,999,999,999,999"}, _
                                   {"결재미서명", config.xxPICGUM, "999,999,999,999,999"}, _
                                   {"보관", config.xxPICGUM, "999,999,999,999,999"}, _
                                   {"건수", config.xxPICGUM, "999999999"}, _
                                   {"금액", config.xxPICGUM, "999,999,999,999,999"}, _
                                   {"금액", config.xxPICGUM, "999,999,999,999,999"}}


        f.spEXTEND = New String(,) {}

        f.fp정의(False, True)

        f.Text = "받을어음현황"
        f.Title = f.Text

        f.c환경폭디폴트 = "9999999999"
        f.c환경폰트디폴트 = ASPACE("", 20) + "궁서체     ,10,B"

        '열 조절
        f.fpS.Columns(1, f.fpS.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
        f.fpS.Columns(0).HorizontalAlignment = CellHorizontalAlignment.Left
        f.fpS.Columns(0, f.fpS.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType
        ' Copies the hidden myfps layout, ten columns with a two-row header, onto the output
        ' sheet.
        fpUTIL.fp속성복사(f.fpS, Me.myfps, False)

        f.SubTitle = New String() {strDD1 + ":" + strDD2}
        f.fpS.RowCount = 0

        ' Seeds the current customer code from the first row, so that row does not trigger a
        ' break.
        Dim CK나온지FLAG As Boolean = True
        Dim 상태총금액 As String

        Dim CN전표 As New OleDb.OleDbConnection(config.ConnStr)
        ' ORDER BY SI거래처코드 keeps each customer's rows together, which the control break below
        ' depends on.
        Dim DA전표 As New OleDb.OleDbDataAdapter("SELECT MAX(SI거래처명) AS SI거래처명, " & _
                                                  "MAX(SI거래처코드) AS SI거래처코드, " & _
                                                  "MAX(SI상태) AS SI상태, " & _
                                                  "SI수표종류, " & _
                                                  "SUM(SI금액) AS SI금액" & _
                                                  " FROM 전자어음" & _
                                                  " WHERE " & _
                                                  "(SI상태 = 0 OR SI상태 = 1 OR SI상태 = 2 OR SI상태 = 3 OR SI상태 = 4 OR SI상태 = 5 OR SI상태 = 6)" & _
                                                  " AND SI만기일 >= '" + strDD1 + "' AND SI만기일 <= '" + strDD2 + "'" & _
                                                  " GROUP BY SI거래처코드,SI상태,SI수표종류" & _
                                                  " ORDER BY SI거래처코드,SI상태", CN전표)
        Dim DT전표 As New DataTable
        Dim ROW As DataRow
        Dim I As Integer
        Dim D금액 As Decimal
        ' The cnt* variables collect one customer and are reset at each break. The *총금액 variables
        ' keep running totals, so each row shows totals up to that customer.
        Dim cnt결재, cnt부도, cnt보관, cnt배서, cnt할인 As Decimal
        Dim cnt미결총금액, cnt결재총금액, cnt부도총금액, cnt보관총금액, cnt배서총금액, cnt할인총금액 As Decimal
        Dim dif금액 As Decimal
        Dim dif금액총금액 As Decimal
        Dim K As Integer

        DA전표.Fill(DT전표)
        If DT전표.Rows.Count = 0 Then
            Me.Cursor = Cursors.Arrow
            f.Dispose()
            SIGN("조건에 맞는 자료가 없습니다.", 2, "", True, False, True)
            Return
        End If
        f.fpS.RowCount = 0
        For I = 0 To DT전표.Rows.Count - 1
            ROW = DT전표.Rows(I)
            If CK나온지FLAG Then
                상태총금액 = ROW.Item("SI거래처코드")
                CK나온지FLAG = False
            End If
            ' When the customer code changes, the finished customer is folded into the running
            ' totals and written out, and the counters reset. dif금액 is 결재 + 부도 − 할인, so 100 + 20 −
            ' 30 gives 90.
            If 상태총금액 <> ROW.Item("SI거래처코드") Then
                cnt결재총금액 += cnt결재
                cnt부도총금액 += cnt부도
                ' The 미결 running total collects 결재 plus 부도 amounts.
                cnt미결총금액 += cnt결재 + cnt부도
                cnt보관총금액 += cnt보관
                cnt배서총금액 += cnt배서
                cnt할인총금액 += cnt할인
                dif금액 = cnt결재 + cnt부도 - cnt할인
                dif금액총금액 += dif금액

                f.fpS.RowCount += 1
                K = f.fpS.RowCount - 1
                f.fpS.Cells(K, f.pos("거래처", True)).Text = 상태총금액
                f.fpS.Cells(K, f.pos("총금액", True)).Text = TRG(cnt결재, config.xxPICGUM, "999999999999999")
                f.fpS.Cells(K, f.pos("건수", True)).Text = TRG(cnt부도, config.xxPICGUM, "999999999")
                f.fpS.Cells(K, f.pos("금액", True)).Text = TRG(cnt미결총금액, config.xxPICGUM, "999999999999999")
                f.fpS.Cells(K, f.pos("금액", True) + 1).Text = TRG(cnt보관, config.xxPICGUM, "999999999999999")
                f.fpS.Cells(K, f.pos("결재미서명", True)).Text = TRG(cnt배서, config.xxPICGUM, "999999999999999")
                f.fpS.Cells(K, f.pos("보관", True)).Text = TRG(cnt할인, config.xxPICGUM, "999999999999999")
                f.fpS.Cells(K, f.pos("보관", True) + 1).Text = TRG(cnt할인총금액, config.xxPICGUM, "999999999999999")
                f.fpS.Cells(K, f.pos("보관", True) + 2).Text = TRG(dif금액, config.xxPICGUM, "999999999999999")
                f.fpS.Cells(K, f.pos("보관", True) + 3).Text = TRG(dif금액총금액, config.xxPICGUM, "999999999999999")
                cnt결재 = 0 : cnt부도 = 0 : cnt보관 = 0 : cnt배서 = 0 : cnt할인 = 0 : dif금액 = 0
                상태총금액 = ROW.Item("SI거래처코드")
            End If

            ' Status 1 amounts are split by SI수표종류 values 0, 3, 4 and 5. Status 2 amounts go to
            ' 할인, and other statuses are not counted.
            D금액 = ROW.Item("SI금액")
            If (ROW.Item("SI상태") = 1) Then
                If (ROW.Item("SI수표종류") = 0) Then
                    cnt결재 += D금액
                ElseIf (ROW.Item("SI수표종류") = 3) Then
                    cnt부도 += D금액
                ElseIf (ROW.Item("SI수표종류") = 4) Then
                    cnt보관 += D금액
                ElseIf (ROW.Item("SI수표종류") = 5) Then
                    cnt배서 += D금액
                End If
            ElseIf (ROW.Item("SI상태") = 2) Then
                cnt할인 += D금액
            End If
            ROW = Nothing
        Next
        ' The last customer has no following row to trigger a break, so it is flushed here.
        cnt결재총금액 += cnt결재
        cnt부도총금액 += cnt부도
        cnt미결총금액 += cnt결재 + cnt부도
        cnt보관총금액 += cnt보관
        cnt배서총금액 += cnt배서
        cnt할인총금액 += cnt할인
        dif금액 = cnt결재 + cnt부도 - cnt할인
        dif금액총금액 += dif금액

        f.fpS.RowCount += 1
        K = f.fpS.RowCount - 1
        f.fpS.Cells(K, f.pos("거래처", True)).Text = 상태총금액
        f.fpS.Cells(K, f.pos("총금액", True)).Text = TRG(cnt결재, config.xxPICGUM, "999999999999999")
        f.fpS.Cells(K, f.pos("건수", True)).Text = TRG(cnt부도, config.xxPICGUM, "999999999")
        f.fpS.Cells(K, f.pos("금액", True)).Text = TRG(cnt미결총금액, config.xxPICGUM, "999999999999999")
        f.fpS.Cells(K, f.pos("금액", True) + 1).Text = TRG(cnt보관, config.xxPICGUM, "999999999999999")
        f.fpS.Cells(K, f.pos("결재미서명", True)).Text = TRG(cnt배서, config.xxPICGUM, "999999999999999")
        f.fpS.Cells(K, f.pos("보관", True)).Text = TRG(cnt할인, config.xxPICGUM, "999999999999999")
        f.fpS.Cells(K, f.pos("보관", True) + 1).Text = TRG(cnt할인총금액, config.xxPICGUM, "999999999999999")
        f.fpS.Cells(K, f.pos("보관", True) + 2).Text = TRG(dif금액, config.xxPICGUM, "999999999999999")
        f.fpS.Cells(K, f.pos("보관", True) + 3).Text = TRG(dif금액총금액, config.xxPICGUM, "999999999999999")

        f.P합계표시(False, False, "", 0, False, 1, False)

        Me.Cursor = Cursors.Arrow

        ' When cfg숫자 returns 0, the result opens inside the main MDI form; otherwise it is a
        ' top-level window.
        If cfg숫자("합계표보기", "", "") = 0 Then f.MdiParent = config.n메인폼
        f.Show()
    End Sub

    ''' <summary>
    ''' Comparison mode ignores sort, date basis and status, so those groups are disabled while it
    ''' is selected.
    ''' </summary>
    Private Sub ck상태_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd대비표.CheckedChanged, rd지급어음.CheckedChanged, rd받을어음.CheckedChanged


        If rd대비표.Checked Then
            gb정렬.Enabled = False
            gb기간기준.Enabled = False
            gb어음상태.Enabled = False
        Else
            gb정렬.Enabled = True
            gb기간기준.Enabled = True
            gb어음상태.Enabled = True
        End If
        ' The title uses WORK, not the selected radio button.
        Me.Text = WORK + "자동 전자메일전송"
    End Sub

    ''' <summary>
    ''' KeyPreview is set in Load, so Escape reaches the form even while a child control has focus.
    ''' </summary>
    Private Sub EMLIST_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Dim KeyCode As Integer = e.KeyCode
        Select Case KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

End Class
