Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine
Partial Public Class SA_HIS

    ''' <summary>
    ''' Employee code passed to the second constructor; it filters every query on a독립채산 and names
    ''' the employee in the window title.
    ''' </summary>
    Dim MainID As Integer
    Dim MainKind As Integer
    ''' <summary>
    ''' Set once the first load has finished, so later reloads leave the category list in FpPart as
    ''' it is.
    ''' </summary>
    Dim form_OK As Boolean
    ''' <summary>
    ''' Layout string read at load time; FormClosing writes a new one only when it differs from
    ''' this.
    ''' </summary>
    Dim cfgT As String = ""
    ''' <summary>
    ''' Rebuilt by every 품목조회 call; the grid is filled from the view over it.
    ''' </summary>
    Dim dt_전표 As DataTable
    Dim dv_전표 As DataView
    Dim fpu품목 As fp유틸
    Dim clsLOCAL As C지점고정 = New C지점고정


    ''' <summary>
    ''' With this constructor MainID stays 0, so the queries select rows whose a독립채산 is 0.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '이 호출은 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    Public Sub New(ByVal p사원코드 As Integer)
        MyBase.New()

        InitializeComponent()
        MainID = p사원코드

    End Sub


    ''' <summary>
    ''' Builds a fixed-width string of form bounds and column widths that SA_HIS_Load and
    ''' LstPart칼럼세트 parse back by character position.
    ''' </summary>
    Private Sub SA_HIS_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restores the window first, so a maximized or minimized window saves its normal bounds.
        Me.WindowState = FormWindowState.Normal

        Dim n As Integer
        Dim t As String = ""
        ' Characters 1–4 hold height, 5–8 width, 9–13 top and 14–18 left; column widths start at
        ' character 19.
        t = t & util.drSTR(Me.Height, 4)
        t = t & util.drSTR(Me.Width, 4)
        t = t & util.drSTR(Me.Top, 5)
        t = t & util.drSTR(Me.Left, 5)

        ' Only LstPart's two visible columns are saved; the hidden sort-key column is not.
        For n = 0 To 1
            t = t & util.drSTR(LstPart.Columns(n).Width, 3)
        Next
        For n = 0 To LstItem.Columns.Count - 1
            t = t & util.drSTR(LstItem.Columns(n).Width, 3)
        Next
        ' Splitter panel width comes last, after every LstItem column width.
        t = t & util.drSTR(pn대분류.Width, 3)
        If cfgT <> t Then
            util.cfg("Sa_HisFormInfo", t)
        End If
    End Sub
    Private Sub SA_HIS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Raises the shared modal-window count; SA_HIS_Closed lowers it again.
        config.x모달창카운트 = config.x모달창카운트 + 1
        ' Each context-menu item is enabled only when its permission checks pass; the ledger and
        ' slip items need two checks each.
        ctm거래처수정.Enabled = config.ChkPass("거래처관리", 2, "")
        ctm거래처조회.Enabled = config.ChkPass("거래처관리", 4, "")
        ctm거래처최근거래.Enabled = config.ChkPass("사용불능", 9, "")

        ctm거래처원장.Enabled = config.ChkPass("사용불능", 1, "") And config.ChkPass("거래처관리", 2, "")
        ctm전표수정.Enabled = config.ChkPass("매출입력", 2, "") And config.ChkPass("전표수정삭제", 26, "")

        FpPart.VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded
        FpPart.HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded
        FpPart.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both

        FpItem.VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded
        FpItem.HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded
        FpItem.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        LstPart.RowHeader.Visible = False
        LstPart.Rows.Default.Resizable = False

        LstPart.Protect = True
        LstPart.DefaultStyle.CellType = util_Farpoint.TxtCell
        LstPart.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        LstPart.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Left
        LstPart.OperationMode = OperationMode.SingleSelect
        ' Row 0 is the fixed "all" entry. Category rows are appended after it, and the sort in
        ' 품목조회 starts at row 1, so it stays on top.
        LstPart.RowCount = 1
        LstPart.Cells(0, 0).Text = "전    체"
        LstPart.Cells(0, 0).ForeColor = Color.Blue


        ' Column 2 holds the sort key built by MainUt.F순상호 and is only used for ordering.
        LstPart.Columns(2).Visible = False

        fpu품목 = New fp유틸(FpItem)

        ' Column titles plus display format codes; fpu품목.pos later finds a column by its title, so
        ' renaming a title here changes every lookup below.
        fpu품목.spFIELD = {{"번호", "", ""}, _
                                {"매출여부", "", ""}, _
                                {"품번(상품코드)", "", ""}, _
                                {"상품명(규격)", "", ""}, _
                                {"수량", "", ""}, _
                                {"단 가", "", ""}, _
                                {"공급가액", config.xxPICEA, ""}, _
                                {"판매가액", config.xxPICEA, ""}, _
                                {"이익률", config.xxPICPR, ""}, _
                                {"이익금", config.xxPICGUM, ""}, _
                                {"계", config.xxPICGUM, ""}, _
                                {"폐기", "", ""}, _
                                {"폐기액", "", ""}, _
                                {"비 고", "", ""}}
        fpu품목.spEXTEND = New String(-1, -1) {}
        fpu품목.fp정의(False, True)

        '비 고
        If config.cfgFJUNINP5 <> 5 Then
            ' The note column is shown only when cfgFJUNINP5 is 5, the same setting that decides
            ' whether 판매가액 is filled.
            LstItem.Columns(fpu품목.pos("비 고", True, True)).Visible = False
        End If


        LstItem.Rows.Default.Resizable = False
        LstItem.OperationMode = OperationMode.SingleSelect

        If config.cfgFCOLOR = 0 Then
            LstPart.ActiveSkin = util_Farpoint.BlackSkin
            LstItem.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            LstPart.ActiveSkin = util_Farpoint.YellowSkin
            LstItem.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg메뉴바탕색
        End If


        Dim tmp As String
        tmp = "Sa_HisFormInfo"
        cfgT = util.cfgRead("", tmp, "")
        ' With no saved layout, cfgT holds the key name itself, so the substrings parsed below
        ' come from that text.
        If cfgT.Trim = "" Then cfgT = tmp

        ' Passes the saved top, left, width and height substrings in that order, matching the
        ' positions FormClosing wrote.
        Call MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(cfgT, 9, 5), True), util.drVAL(util.SUBS(cfgT, 14, 5), True), util.drVAL(util.SUBS(cfgT, 5, 4), True), util.drVAL(util.SUBS(cfgT, 1, 4), True), False)

        ' Hands over everything from character 19 on, so offsets in LstPart칼럼세트 are counted from
        ' the first column width.
        Call LstPart칼럼세트(util.SUBS(cfgT, 19, 10000000))
        ' The first load runs with no category filter and, because form_OK is still false, also
        ' builds the category list.
        Call 품목조회(0)
        LstPart.AddSelection(0, 0, 1, 1)
        LstPart.SetActiveCell(0, 0)
        Me.Cursor = Cursors.Arrow


    End Sub

    'List 칼럼세트
    Private Sub LstPart칼럼세트(ByVal cfg As String)
        ' Reads 3-character widths from the layout string; a width that reads as zero falls back
        ' to 50.
        Dim n이전 As Integer
        Dim i순번 As Integer
        Dim n위치 As Integer
        Dim n넓이 As Integer

        For i순번 = 0 To 1
            n이전 = util.drVAL(util.SUBS(cfg, i순번 * 3 + 1, 3), True)

            LstPart.Columns(i순번).Width = IIf(n이전 = 0, 50, n이전)
            LstPart.Columns(i순번).AllowAutoSort = True

        Next

        ' n위치 starts at 0, so item widths begin after LstPart's 6 characters. With 14 item
        ' columns, item column 2 is read from characters 13–15, and the panel width from
        ' characters 49–51.
        n위치 = n위치 + 6
        For i순번 = 0 To LstItem.Columns.Count - 1

            n이전 = util.drVAL(util.SUBS(cfg, i순번 * 3 + 1 + n위치, 3), True)
            LstItem.Columns(i순번).Width = IIf(n이전 = 0, 50, n이전)
            LstItem.Columns(i순번).AllowAutoSort = True
        Next

        ' Skips past all item widths to reach the splitter panel width.
        n위치 = n위치 + LstItem.Columns.Count * 3
        n넓이 = util.drVAL(util.SUBS(cfg, 1 + n위치, 3), True)
        If n넓이 = 0 Then
            pn대분류.Width = 50
        Else
            pn대분류.Width = n넓이
        End If

    End Sub

    ''' <summary>
    ''' Loads up to the configured number of purchase lines for MainID, newest yearly table first. A
    ''' positive n분류번호 limits them to one category, and branch-fixed users only see lines whose
    ''' customers are on their list.
    ''' </summary>
    Private Sub 품목조회(Optional ByVal n분류번호 As Integer = 0)
        Me.Cursor = Cursors.WaitCursor
        Dim adapterX As System.Data.OleDb.OleDbDataAdapter
        Dim Str조회일 As String
        Dim SqlX As String
        Dim cnt As Integer

        ' The row cap is counted in thousands: a stored setting of 2 gives 3000 rows.
        Dim 조회건수 As Integer
        조회건수 = CInt((util.cfg숫자("거래처별매입", "조회건수", "") + 1) * 1000)

        Dim i거래처크기 As Integer
        Dim i매출처 As Integer
        Dim n분류 As Integer

        Dim Is거래처 As Boolean
        Dim Is거래처별 As Boolean

        Is거래처 = config.ChkPass("매입원장", 71, "")
        Is거래처별 = config.ChkPass("매출입력", 72, "")
        Dim S조회기간 As String
        Dim S기간조건 As String = ""
        S조회기간 = ""
        ' The first granted permission from 50 to 59 picks the period bound. 50 leaves it empty
        ' (no bound); if none is granted, the list is cleared and nothing is queried.
        If config.ChkPass("매출입력", 50, "") Then
            S조회기간 = "" '전체
        ElseIf config.ChkPass("매출입력", 51, "") Then
            S조회기간 = util.drLEFT(util.DTOC(config.x서버시계.AddYears(-1), False, 0), 2) & "후 "
        ElseIf config.ChkPass("매출입력", 52, "") Then
            S조회기간 = util.drLEFT(util.DTOC(config.x서버시계.AddMonths(-1), False, 0), 2) & "전 "
        ElseIf config.ChkPass("매출입력", 53, "") Then
            S조회기간 = util.drLEFT(util.DTOC(config.x서버시계.AddMonths(-1), False, 0), 5) & "후 "
        ElseIf config.ChkPass("매출입력", 54, "") Then
            S조회기간 = util.DTOC(config.x서버시계.AddDays(-31), False, 0)
        ElseIf config.ChkPass("매출입력", 55, "") Then
            S조회기간 = util.drLEFT(util.DTOC(config.x서버시계, False, 0), 5) & "전 "
        ElseIf config.ChkPass("매출입력", 56, "") Then
            S조회기간 = util.DTOC(config.x서버시계.AddDays(-7), False, 0)
        ElseIf config.ChkPass("매출입력", 57, "") Then
            S조회기간 = util.DTOC(config.x서버시계.AddDays(-3), False, 0)
        ElseIf config.ChkPass("매출입력", 58, "") Then
            S조회기간 = util.DTOC(config.x서버시계.AddDays(-1), False, 0)
        ElseIf config.ChkPass("매출입력", 59, "") Then
            S조회기간 = util.DTOC(config.x서버시계, False, 0)
        Else
            util.SIGN("지점코드확인", 3, "조회기간설정이 없습니다." & Chr(13) & "환경설정※조회조건 설정에서 조회기간을 설정 하십시요", True, False, True)
            LstItem.RowCount = 0
            Return
        End If

        ' Adds a lower bound on 조회일자 at the start of the chosen day; an empty S조회기간 adds no date
        ' condition.
        If S조회기간 <> "" Then S기간조건 = " And 조회일자 >= #" & S조회기간 & " 00:00:00#"

        Dim S매출여부 As String

        ' Only a user who has permission 72 but not 71 gets lines with a이동구분 '1건별' excluded;
        ' having neither permission stops the load.
        If Is거래처 And Is거래처별 Then
            S매출여부 = ""
        ElseIf Is거래처 Then
            S매출여부 = ""
        ElseIf Is거래처별 Then
            S매출여부 = "a이동구분 <> '1건별' and "
        Else
            util.SIGN("지점코드확인", 2, "환경설정※메뉴별 ‘읽기 쓰기 삭제’ 설정에서" & Chr(13) & "매입조회에 권한이 없습니다." & Chr(13) & "’매입원장〓거래처[조회]’ 와" & Chr(13) & "‘매입조회〓조회권한’ 을 확인하세요", True, False, True)
            LstItem.RowCount = 0
            Return
        End If

        Dim adapterDB As System.Data.OleDb.OleDbConnection
        adapterDB = New System.Data.OleDb.OleDbConnection(config.ConnStr)

        adapterDB.Open()

        ' For a branch-fixed user, the branch's customer codes are looked up on the open
        ' connection before the yearly queries, and the row filter below uses them.
        If clsLOCAL.is지점고정 Then
            clsLOCAL.F사원_거래처검색(adapterDB, {config.x지점고정}, False)
        End If

        Dim i년도 As Integer
        Dim i As Integer

        i년도 = config.x서버시계.Year
        ' Starts one year ahead when a purchase table for next year already exists in x전체테이블.
        If util.StrASCAN(config.x전체테이블, "매입" & util.cYY(i년도 + 1)) > -1 Then
            i년도 = i년도 + 1
        End If

        dt_전표 = New DataTable
        dv_전표 = New DataView(dt_전표)

        dv_전표.RowStateFilter = DataViewRowState.CurrentRows

        ' Walks the yearly tables backwards to svSTARTYEAR and appends each result to dt_전표. Rows
        ' therefore run newest table first, and within a table by 조회일자 descending.
        For i = i년도 To config.svSTARTYEAR Step -1

            SqlX = "매입" & util.cYY(i)
            ' TOP asks only for the rows still missing. With a 1000-row cap and 700 rows from the
            ' newest table, the next table is queried with TOP 300.
            SqlX = " SELECT Top " & 조회건수 - dt_전표.Rows.Count & " * FROM " & SqlX
            If n분류번호 > 0 Then
                SqlX = SqlX & " where " & S매출여부 & "a독립채산 = " & MainID & " and a분류번호 = " & n분류번호
            Else
                SqlX = SqlX & " where " & S매출여부 & "a독립채산 = " & MainID
            End If
            SqlX = SqlX & S기간조건
            SqlX = SqlX & " order by 조회일자 Desc"

            Try
                adapterX = New System.Data.OleDb.OleDbDataAdapter(SqlX, adapterDB)
                adapterX.Fill(dt_전표)
            Catch ex As Exception
                adapterDB.Close()
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub
            End Try

            ' Stops as soon as the cap is reached, so older tables are never opened.
            If dt_전표.Rows.Count >= 조회건수 Then Exit For

        Next
        adapterDB.Close()

        Dim lPanPR As Decimal
        lPanPR = C본사재고.F본사재고(False, MainID, -1, False)(1)

        Me.Text = "" & DBUtil.SaRead("사원", MainID, True) & " 님의 매입"
        ' The grid is emptied only after every query has succeeded, then refilled from dv_전표.
        LstItem.RowCount = 0

        For cnt = 0 To dv_전표.Count - 1

            With dv_전표(cnt)
                n분류 = CInt(.Item("a분류번호"))
                i거래처크기 = CInt(.Item("매입거래처"))
                i매출처 = CInt(.Item("매출거래처"))
                Str조회일 = CStr(.Item("거래일자"))

                Dim bln출력 As Boolean
                bln출력 = True

                ' A row is shown when either its purchase customer or its sales customer is in
                ' al거래처코드.
                If clsLOCAL.is지점고정 Then
                    If clsLOCAL.al거래처코드.IndexOf(i거래처크기) > -1 Or clsLOCAL.al거래처코드.IndexOf(i매출처) > -1 Then
                    Else
                        bln출력 = False
                    End If
                End If

                If bln출력 Then
                    LstItem.RowCount += 1
                    Dim n행 As Integer = LstItem.RowCount - 1

                    LstItem.Cells(n행, fpu품목.pos("번호", True, True)).Text = .Item("게시물no")
                    LstItem.Cells(n행, fpu품목.pos("매출여부", True, True)).Text = .Item("거래구분")

                    LstItem.Cells(n행, fpu품목.pos("품번(상품코드)", True, True)).Text = MainUt.KSTR2(.Item("a품목번호"), .Item("a상품코드"))

                    ' A negative quantity on moves of kind 3 or 4 turns the code cell red.
                    Dim n이동구분 As Double = Val(util.NullToStr(.Item("a이동구분")))
                    If (n이동구분 = 3 Or n이동구분 = 4) And .Item("a수량") < 0 Then
                        LstItem.Cells(n행, fpu품목.pos("품번(상품코드)", True, True)).ForeColor = Color.Red
                    End If

                    ' When 분류 is not blank, the name shows as 상품명-규격; otherwise it shows the bare
                    ' 상품명 and the note column takes 비고.
                    If util.NullToStr(.Item("분류")).Trim.Length > 0 Then
                        LstItem.Cells(n행, fpu품목.pos("비 고", True, True)).Text = util.NullToStr(.Item("분류")) & "-" & util.NullToStr(.Item("회사")) & "]"
                        LstItem.Cells(n행, fpu품목.pos("수량", True, True)).Text = .Item("수량")
                        LstItem.Cells(n행, fpu품목.pos("상품명(규격)", True, True)).Text = util.NullToStr(.Item("상품명")) & "-" & util.NullToStr(.Item("규격"))
                    Else
                        LstItem.Cells(n행, fpu품목.pos("상품명(규격)", True, True)).Text = util.NullToStr(.Item("상품명"))
                        LstItem.Cells(n행, fpu품목.pos("수량", True, True)).Text = .Item("수량")
                        LstItem.Cells(n행, fpu품목.pos("비 고", True, True)).Text = util.NullToStr(.Item("비고"))
                    End If
                    LstItem.Cells(n행, fpu품목.pos("단 가", True, True)).Text = util.NullToStr(.Item("단가"))
                    LstItem.Cells(n행, fpu품목.pos("폐기액", True, True)).Text = util.NullToStr(.Item("폐기금액"))
                    LstItem.Cells(n행, fpu품목.pos("공급가액", True, True)).Text = util.TRA(.Item("a금액"), config.xxPICEA)
                    If config.cfgFJUNINP5 = 5 Then
                        LstItem.Cells(n행, fpu품목.pos("판매가액", True, True)).Text = util.TRA(.Item("a출고가"), config.xxPICEA)
                    End If

                    ' Lines in categories 1, 3, 19 or 22 show their quantity in red.
                    If n분류 = 1 Or n분류 = 3 Or n분류 = 19 Or n분류 = 22 Then
                        LstItem.Cells(n행, fpu품목.pos("수량", True, True)).ForeColor = System.Drawing.Color.Red
                    End If
                    LstItem.Cells(n행, fpu품목.pos("이익률", True, True)).Text = util.TRA(.Item("a이익률"), config.xxPICPR)
                    LstItem.Cells(n행, fpu품목.pos("이익금", True, True)).Text = util.TRG(MainUt.PANVAT(.Item("a이익금"), .Item("a이익률")))
                    LstItem.Cells(n행, fpu품목.pos("계", True, True)).Text = util.TRG(.Item("출고계"))
                    LstItem.Cells(n행, fpu품목.pos("폐기", True, True)).Text = .Item("a폐기유형")

                    Dim Is목록 As Boolean = False
                    ' The category list comes only from the first, unfiltered load, so it contains
                    ' only categories present in that capped result.
                    If Not form_OK Then
                        For i = 0 To LstPart.RowCount - 1
                            ' Compares each listed code with this row's 분류번호 to avoid adding the
                            ' same category twice.
                            If Val(LstPart.Cells(i, 1).Text) = .Item("분류번호") Then Is목록 = True
                        Next
                        If Not Is목록 Then
                            LstPart.RowCount += 1
                            Dim n목록 As Integer = LstPart.RowCount - 1
                            ' Column 0 of the query result is used as the category label, and its
                            ' F순상호 form as the hidden sort key.
                            LstPart.Cells(n목록, 0).Text = util.NullToStr(.Item(0))
                            LstPart.Cells(n목록, 1).Text = .Item("분류번호")
                            LstPart.Cells(n목록, 2).Text = MainUt.F순상호(util.NullToStr(.Item(0)))

                        End If

                    End If

                End If
            End With
        Next

        If LstItem.RowCount > 0 Then
            LstItem.AddSelection(0, 0, 1, 1)
            LstItem.SetActiveCell(0, 0)

            ' Sorts categories by the hidden key from row 1 down, leaving the "all" row at the
            ' top.
            If Not form_OK Then
                Dim key품명(0) As SortInfo
                key품명(0) = New SortInfo(2, True, System.Collections.Comparer.Default)

                LstPart.SortRows(1, LstPart.RowCount - 1, key품명)
            End If

        End If

        form_OK = True

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Every move to another category row reloads the item list, filtered by that row's code.
    ''' </summary>
    Private Sub LstPart_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpPart.EnterCell
        Dim r1 As Integer

        r1 = LstPart.ActiveRowIndex
        If LstPart.RowCount = 0 Then Exit Sub


        Call 품목조회(util.drVAL(LstPart.Cells(r1, 1).Text, True))


    End Sub


    ''' <summary>
    ''' Runs once, shortly after the form opens: it hides the placeholder button, moves focus to the
    ''' item grid, then turns itself off. KeyPreview is switched on only now, so the form's KeyUp
    ''' sees keys from then on.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        bt더미.Visible = False
        FpItem.Focus()
        Timer1.Enabled = False
        Me.KeyPreview = True
    End Sub
    ''' <summary>
    ''' Escape or Enter closes the window. The same keys are handled on both grids too, so either
    ''' control closes it.
    ''' </summary>
    Private Sub SA_HIS_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Select Case e.KeyCode
            Case Keys.Escape, Keys.Enter
                e.Handled = True
                Me.Close()

        End Select

    End Sub

    Private Sub FpItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpItem.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape, Keys.Enter
                e.Handled = True
                Me.Close()

        End Select

    End Sub
    Private Sub FpPart_Keyup(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpPart.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape, Keys.Enter
                e.Handled = True
                Me.Close()

        End Select

    End Sub
    ''' <summary>
    ''' A right click moves the active cell to the clicked row, so the context-menu actions, which
    ''' read ActiveRowIndex, act on that row.
    ''' </summary>
    Private Sub LstItem_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellClick
        If LstItem.RowCount = 0 Then Exit Sub
        Dim n행 As Integer
        n행 = e.Row

        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            LstItem.SetActiveCell(n행, 0)
            LstItem.AddSelection(n행, 0, 1, 1)
        End If

    End Sub
    Private Sub LstItem_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellDoubleClick

        Call 선택한품번(e.Row)

    End Sub


    ''' <summary>
    ''' Switches between the filtered and the full view. If a category is selected, it goes back to
    ''' "all"; otherwise it looks for a category row whose code equals the row's 번호 and filters to
    ''' that row.
    ''' </summary>
    Private Sub 선택한품번(ByVal n행 As Integer)
        Dim n품목번호 As Integer
        Dim i행 As Integer
        Dim n행번호 As Integer

        n품목번호 = util.drVAL(LstItem.Cells(n행, fpu품목.pos("번호", True, True)).Text, True)


        ' A row whose 번호 is zero or missing does nothing.
        If n품목번호 = 0 Or LstItem.RowCount = 0 Then Exit Sub

        ' When a category filter is active, the list reloads unfiltered and the method returns
        ' without searching.
        If LstPart.ActiveRowIndex > 0 Then
            Call 품목조회(0)
            LstPart.SetActiveCell(0, 0)
            LstPart.AddSelection(0, 0, 1, 1)
            FpPart.ShowRow(0, 0, VerticalPosition.Top)
            Exit Sub
        End If
        n행번호 = -1
        For i행 = 0 To LstPart.RowCount - 1
            If util.drVAL(LstPart.Cells(i행, 1).Text, True) = n품목번호 Then
                n행번호 = i행 : Exit For
            End If
        Next
        ' When no category row matches, the list and its filter stay as they are.
        If n행번호 > -1 Then
            LstPart.SetActiveCell(n행번호, 0)
            LstPart.AddSelection(n행번호, 0, 1, 1)
            FpPart.ShowRow(0, n행번호, VerticalPosition.Top)
            Call 품목조회(n품목번호)
        End If

    End Sub


    Private Sub SA_HIS_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        config.x모달창카운트 = config.x모달창카운트 - 1
    End Sub

    '거래처원장
    Private Sub ctm거래처원장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm거래처원장.Click
        Dim i행 As Integer
        Dim n업체 As Integer

        i행 = LstItem.ActiveRowIndex
        ' The supplier code is read from the active row; only a positive code opens the ledger.
        n업체 = util.drVAL(LstItem.Cells(i행, fpu품목.pos("매입거래처", True, True)).Text, True)

        If n업체 > 0 Then
            Dim g As New GURMAN
            g.mCust = n업체
            g.is모달폼 = True
            g.MinimizeBox = False
            g.ShowDialog()
        Else
            util.SIGN("지점고정", 2, "선택한 품목의 매입처가 없습니다.", True, False, True)
        End If


    End Sub

    '거래처 최근거래
    Private Sub ctm거래처최근거래_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm거래처최근거래.Click
        Call 선택한품번(LstItem.ActiveRowIndex)

    End Sub
    '거래처 수정
    Private Sub ctm거래처수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm거래처수정.Click
        Dim i행 As Integer
        Dim n업체 As Integer
        Dim F As Form

        i행 = LstItem.ActiveRowIndex
        n업체 = util.drVAL(LstItem.Cells(i행, fpu품목.pos("매입거래처", True, True)).Text, True)

        If n업체 = 0 Then MsgBox("선택한 품목의 매입처가 없습니다") : Exit Sub

        ' MainUt.F거래처화면 builds the customer form in edit mode; it is shown modally, so this window
        ' waits until it closes.
        F = MainUt.F거래처화면("수정", n업체, 0, 0)
        F.MinimizeBox = False
        F.ShowDialog()


    End Sub
    '거래처 상세조회
    Private Sub ctm거래처조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm거래처조회.Click
        Dim i행 As Integer
        Dim n업체 As Integer
        Dim F As Form

        i행 = LstItem.ActiveRowIndex
        n업체 = util.drVAL(LstItem.Cells(i행, fpu품목.pos("매입거래처", True, True)).Text, True)

        If n업체 = 0 Then MsgBox("선택한 품목의 매입처가 없습니다") : Exit Sub

        F = MainUt.F거래처화면("상세조회", n업체, 0, 0)
        F.MinimizeBox = False
        F.ShowDialog()


    End Sub

    Private Sub ctm전표수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm전표수정.Click
        ' Needs at least one row, because the slip key comes from the active row.
        If LstItem.RowCount = 0 Then util.SIGN("지점고정", 2, "품목 조회 후 수정하십시요", True, False, True) : Exit Sub
        Dim TIOSHEET As TIOSHEET

        Dim i행 As Integer
        Dim s분류 As String
        Dim n순번 As Integer

        i행 = LstItem.ActiveRowIndex
        s분류 = LstItem.Cells(i행, fpu품목.pos("매출여부", True, True)).Text
        n순번 = util.drVAL(LstItem.Cells(i행, fpu품목.pos("번호", True, True)).Text, True)

        If n순번 = 0 Then util.SIGN("지점고정", 2, "매출여부를 확인 하시요" & Chr(13) & "검색조건※거래처이동에서 반품/직매출을 포함 하시요.", True, False, True) : Exit Sub

        ' The slip is opened from the row's 매출여부 text and 번호.
        TIOSHEET = New TIOSHEET(s분류, n순번)
        ' When SalesModal reads 0, the slip window becomes a child of the main MDI form; either
        ' way it opens non-modally, so this window stays usable.
        If util.cfg숫자("", "SalesModal", "") = 0 Then
            TIOSHEET.MdiParent = config.n메인폼
        End If
        TIOSHEET.WindowState = FormWindowState.Normal
        TIOSHEET.Show()
        TIOSHEET.Focus()

    End Sub

End Class
