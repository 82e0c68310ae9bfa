Option Strict Off
Option Explicit On
Partial Public Class MISULIST
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Builds the whole report in one pass over a single open connection. It chooses a layout and
    ''' maps its items to sheet columns, assembles the partner filter and the SQL texts, and fills
    ''' the partner, transaction and optional lookup tables. Then, for each partner row, it adds
    ''' figures into form-level fields, writes the cells and moves kept rows up. The finished rows
    ''' go to the text-message list, the external partner list or the totals view. ahai is set True
    ''' only when the end is reached. Each failure after the connection opens closes it, restores
    ''' the cursor and calls Thread시작버튼처리(False).
    ''' </summary>
    Private Sub 프린트_준비()
        Dim dt최근거래 As DataTable
        Dim dv전월, dv전전월 As DataView
        Dim 원가계산 As CDatePrice
        Dim 접두 As String
        Dim 값 As Object
        Dim List_거래처코드 As ArrayList
        Dim da As OleDb.OleDbDataAdapter
        Dim 전월월, 자릿수 As Integer
        Dim 필드식, S기초마감 As String
        Dim cn As OleDb.OleDbConnection
        Dim S정렬, S범위, S조건, S기간 As String
        Dim dt거래처, dt월별, dt참조C, dt거래내역, dt전월거래, dt전전월거래, dt미결, dt참조A, dt참조B As DataTable
        Dim dv거래 As DataView
        Dim 필드목록() As String
        Dim S필드 As String
        Dim 출력행, ii, rr, kk, jj As Integer
        Dim STR_Z As String
        Dim 거래구분, 분류코드, 거래처코드 As Integer
        Dim 당월잔액 As Decimal
        Dim 전월_out, 전전_out As String
        Dim 거래행, 시작월, 끝월, 당월마감월, 전월마감월 As Integer
        Dim 건너뛰기 As Boolean
        Dim 행번호, 찾은행, 시작행, 시작년, 끝년 As Integer
        Dim 전월잔액 As Decimal
        Dim F항목갯수 As Integer
        Dim STR_P, S필드목록, S컬럼 As String
        Dim 진행최대 As Integer
        Dim STR_BASE() As String
        Dim S추가조건 As String
        Dim S시작월 As String
        Dim 열번호 As Integer
        Dim S전표 As String
        Dim S접두 As String

        Me.Cursor = Cursors.WaitCursor
        lb안내.Text = ""
        ' a필드정의 is the layout table used everywhere below. Row 0, column 0 holds the default item
        ' string. Each further row describes one selectable item: column 1 its name, 2 its field
        ' expression, 4 its number format and 5 a setting copied into spFIELD. Dropdown index 4
        ' loads table 56; any other choice loads table 0.
        If cb양식.SelectedIndex = 4 Then
            a필드정의 = FreeFormUtil.F002_미수미지급현황(56) '양식번호
        Else
            a필드정의 = FreeFormUtil.F002_미수미지급현황(0) '양식번호
        End If
        ' Sized from the layout so that any layout index can be addressed. Row 0 stays unused,
        ' rows 1 to F항목갯수 each receive one chosen item, and column 3 is never written.
        Dim s프로파일(a필드정의.GetUpperBound(0), 5) As Object

        ' A fresh print form is created on every run and registered in config.al독립폼 before any of
        ' the checks below.
        frm출력 = New frmPRINT
        config.al독립폼.Add(New Object() {frm출력, ""})

        ' ahaf is a one-shot switch. When set, it replaces the layout just chosen with table 61
        ' together with the config section names c열변경설정키 and c제목설정키, then clears itself so the next run
        ' goes back to the dropdown choice.
        If ahaf Then
            a필드정의 = FreeFormUtil.F002_미수미지급현황(61) '양식번호 - 단수
            c열변경설정키 = "미수금현황(단수) - 열%변경항목"
            c제목설정키 = "미수금현황(단수)"
            ahaf = False
        End If
        ' The user's item string is stored under section c열변경설정키, keyed by the layout's default
        ' string. It falls back to that default under one MAINWORK setting, or when its first two
        ' characters do not give a non-zero count, so an entry without a count is never decoded.
        STR_P = util.cfgRead(c열변경설정키, a필드정의(0, 0), "")
        If config.MAINWORK = "ixravo" Or Val(util.SUBS(STR_P, 1, 2)) = 0 Then
            STR_P = a필드정의(0, 0)
        End If

        If util.cfgRead(c제목설정키, "", "") <> "" Then
            frm출력.Text = util.TRIM(util.cfgRead(c제목설정키, "", ""))
        ElseIf rd미수미지급.Checked Then
            frm출력.Text = "미수미지급현황"
        ElseIf rd미수.Checked Then
            frm출력.Text = "미수금현황"
        Else
            frm출력.Text = "미지급금현황"
        End If

        ' STR_P is positional: characters 1–2 hold the item count, and item ii is a three-digit
        ' layout index starting at character (ii-1)*3+4. For ii = 3 that is characters 10–12; if
        ' they read 005, s프로파일(3, …) copies layout row 5 and stores 4 as its zero-based index.
        F항목갯수 = CInt(util.drVAL(util.SUBS(STR_P, 1, 2), True))
        ' CHK_FORM checks the count against the layout size before any index is read. NewFreeForm
        ' may rewrite STR_P, so the loop below decodes the returned string, not the stored one.
        If Not FreeFormUtil.CHK_FORM(F항목갯수, a필드정의.GetUpperBound(0), STR_P, "") Then
            frm출력.Dispose()
            Me.Cursor = Cursors.Arrow
            Thread시작버튼처리(False)
            Exit Sub
        End If
        STR_P = FreeFormUtil.NewFreeForm(F항목갯수, STR_P)
        For ii = 1 To F항목갯수
            jj = CInt(util.drVAL(util.SUBS(STR_P, (ii - 1) * 3 + 4, 3), True))
            s프로파일(ii, 0) = jj - 1
            s프로파일(ii, 1) = a필드정의(jj, 1)
            s프로파일(ii, 2) = a필드정의(jj, 2)
            s프로파일(ii, 4) = a필드정의(jj, 4)
            s프로파일(ii, 5) = a필드정의(jj, 5)
        Next ii

        ' spFIELD is zero-based with one row per chosen item: column 0 the item name, 1 its number
        ' format, 2 the layout's column-5 setting and 4 the zero-based layout index. Column 3 is
        ' left empty, and the first item never gets a format here.
        frm출력.spFIELD = New String(F항목갯수 - 1, 4) {}
        For ii = 1 To F항목갯수
            frm출력.spFIELD(ii - 1, 0) = s프로파일(ii, 1)
            If ii = 1 Then
                frm출력.spFIELD(ii - 1, 1) = ""
            Else
                frm출력.spFIELD(ii - 1, 1) = s프로파일(ii, 4)
            End If
            frm출력.spFIELD(ii - 1, 2) = s프로파일(ii, 5)
            frm출력.spFIELD(ii - 1, 4) = s프로파일(ii, 0)
        Next ii

        ' Saved per-user column changes are applied from section c열변경설정키. The title, automatic column
        ' width and a 1000-row limit are then set before fp정의 builds the sheet. Below, pos and
        ' pos체크 look columns up by item name on this sheet, and a result of -1 from pos체크 is
        ' treated as an item the user did not choose.
        frm출력.F항목변경값불러오기(c열변경설정키, 0)
        frm출력.spEXTEND = New String(,) {{"제목", ""}, {"항목폭자동조절", "YES"}, {"제한줄수", "1000"}}
        frm출력.Title = frm출력.Text
        frm출력.c환경폭디폴트 = ahas
        frm출력.c환경폰트디폴트 = ahat
        frm출력.fp정의(True, True)

        ' Only a warning, shown when one item is on the layout but the sales total item ending in
        ' 합계 is not; the run continues either way.
        If util.HSCAN(frm출력.spFIELD, "") > -1 AndAlso util.HSCAN(frm출력.spFIELD, FreeFormUtil.FPANVAT매출판매() & "합계") = -1 Then
            MsgBox(FreeFormUtil.FPANVAT매출판매() & "금액을 배열주기 합계과 배열주기 금액으로 변경해야합니다", MsgBoxStyle.OkOnly)
        End If

        ' NTXSEL returns three strings: the WHERE text, the ORDER BY column and a range
        ' description for the subtitle. When the sort column is NTXCODE, it is swapped for JEJCODE
        ' and the token 거래처 in the condition is replaced with CUST_CODE, so both name the same
        ' column.
        STR_BASE = MainUt.NTXSEL("거래처", cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)
        S조건 = STR_BASE(0)
        S정렬 = STR_BASE(1)
        If S정렬 = "NTXCODE" Then
            S정렬 = "JEJCODE"
            S조건 = util.STRT(S조건, "거래처", "CUST_CODE")
        End If
        S범위 = STR_BASE(2)
        ' STR_Z is the grouping key written into the first column. It starts as the sort column
        ' and is forced to JEJCODE for the first sort choice. It is then cut before the first
        ' "CODE1,", so a multi-column sort keeps only its leading part.
        STR_Z = S정렬
        If cb거래처정렬.SelectedIndex + 1 = 1 Then STR_Z = "JEJCODE"
        jj = util.drAT("CODE1,", STR_Z, False)
        If jj > 0 Then STR_Z = util.SUBS(STR_Z, 1, jj - 1)
        ' tb소계 holds how many leading key characters are shown, with 0 meaning the whole key.
        ' Sorting by name turns subtotals off and sets it to 0; sorting by location only sets it
        ' to 0.
        If STR_Z = "CUST_NAME" Then
            STR_Z = "거래처명"
            ck소계.Checked = False
            tb소계.Text = CStr(0)
        ElseIf STR_Z = "LOCA_NAME" Then
            tb소계.Text = CStr(0)
        End If

        ' Picks the subtitle period text. Equal start and end dates print one date. A start on day
        ' 01 (characters 7–8 of ahal) gives one of two fixed texts: one when the end is the last
        ' day of ahal's month, the other when the end is the last day of its own month. Anything
        ' else prints both dates.
        If ahal = aham Then
            S기간 = util.YEAR4(ahal)
        ElseIf util.SUBS(ahal, 7, 2) = "01" And aham = util.ENDDAY(ahal) Then
            S기간 = util.YEAR4(util.drLEFT(ahal, 5)) & "년 03월까지"
        ElseIf util.SUBS(ahal, 7, 2) = "01" And aham = util.ENDDAY(aham) Then
            S기간 = util.YEAR4(util.drLEFT(ahal, 5)) & "년 03월~" & util.YEAR4(util.drLEFT(aham, 5)) & "년 10월"
        Else
            S기간 = ahal & "일자~" & aham & "자기준"
        End If

        ' Partner codes come from the free-range text when it is non-blank, otherwise from the
        ' kind range controls. A non-empty list later becomes one more AND clause.
        List_거래처코드 = New ArrayList
        If tb자유범위.Text.Trim.Length > 0 Then
            List_거래처코드 = util.F거래처자유범위(tb자유범위.Text, "")
        Else
            List_거래처코드 = util.F거래처자유범위(kind시작.Value, kind끝.Value)
        End If
        frm출력.SubTitle = New String() {S기간, "", MainUt.P정렬범위(S범위, tb거래처시작범위.Text, tb거래처끝범위.Text, True, False)}

        시작월 = util.MONTH(util.CTOD(util.YEAR4(ahal)))
        끝월 = util.MONTH(util.CTOD(util.YEAR4(aham)))
        자릿수 = util.nYY4(ahal)
        전월월 = CInt(Val(util.SUBS(ahal, 4, 2)))
        전월월 = 전월월 - 1
        ' Steps one month back from ahal, wrapping the year. With ahal in January, 전월월 goes 1 → 0
        ' → 12 and 자릿수 drops by one, so 전월_out is December of the previous year; the next step
        ' back then gives November of that year.
        If 전월월 < 1 Then
            전월월 = 12
            자릿수 = 자릿수 - 1
        End If
        전월_out = util.cYY4(자릿수) & "-" & util.STRZERO(전월월, 2)

        전월월 = 전월월 - 1
        ' The second step starts from the already decremented month, so 전전_out is always two
        ' months before ahal. The months read back from 전월_out and 전전_out become 당월마감월 and 전월마감월,
        ' which bound the cumulative month columns used for the previous-month figures.
        If 전월월 < 1 Then
            전월월 = 12
            자릿수 = 자릿수 - 1
        End If
        전전_out = util.cYY4(자릿수) & "-" & util.STRZERO(전월월, 2)

        당월마감월 = CInt(Val(util.SUBS(전월_out, 4, 2)))
        전월마감월 = CInt(Val(util.SUBS(전전_out, 4, 2)))

        ' S기초마감 is six days before the end date. With an end on the 31st, rows from the 25th
        ' through the 31st fall into ahde, because both bounds of that test are inclusive.
        S기초마감 = util.DTOC(util.CTOD(util.YEAR4(aham)).AddDays(-6), False, 0)

        ' Each filter below follows the same rule: it becomes the whole condition while S조건 is
        ' empty, otherwise it is appended with " And ". Their order therefore does not change the
        ' result, apart from the override that follows.
        If Not ck제외거래처포함.Checked Then
            If S조건 = "" Then
                S조건 = "(거래구분 <> 0) "
            Else
                S조건 = S조건 & " And (거래구분 <> 0)"
            End If
        End If

        ' Replaces everything assembled so far, including the sort range and the exclusion clause,
        ' with a single 거래구분 test. The list, exclusion, branch and staff clauses after it are
        ' still appended.
        If ck간이자산평가검증용.Checked Then
            S조건 = "거래구분 <> 0"
        End If

        ' sql조회 is the shared scratch buffer for SQL text and is reused many times below. Here it
        ' holds the joined partner codes, with the final character trimmed, before being ANDed to
        ' the condition.
        If List_거래처코드.Count > 0 Then
            sql조회 = ""
            For ii = 0 To List_거래처코드.Count - 1
                sql조회 &= List_거래처코드(ii) & ""
            Next ii
            sql조회 = "" & util.SUBS(sql조회, 1, sql조회.Length - 1) & ""
            If S조건 = "" Then
                S조건 = sql조회
            Else
                S조건 = S조건 & " And " & sql조회
            End If
        End If

        ' Partners with 거래구분 8, and below those with 9, can each be left out by their own
        ' checkbox. Both clauses are independent of the 거래구분 0 exclusion above.
        If ck가거래처제외.Checked Then
            If S조건 = "" Then
                S조건 = "(거래구분 <> 8) "
            Else
                S조건 = S조건 & " And (거래구분 <> 8)"
            End If
        End If

        If ck공란거래처제외.Checked Then
            If S조건 = "" Then
                S조건 = "(거래구분 <> 9) "
            Else
                S조건 = S조건 & " And (거래구분 <> 9)"
            End If
        End If

        ' A fixed branch narrows the list. So does a fixed staff member, but only when the
        ' configured number is 0. Both clauses repeat the 거래구분 <> 0 test, so they remove those
        ' partners even when the include option above is ticked.
        If config.x지점고정 Then
            If S조건 = "" Then
                S조건 = "(거래구분 <> 0) And (지점구분 = " & config.x지점고정 & ")"
            Else
                S조건 = S조건 & " And (거래구분 <> 0) And (지점구분 = " & config.x지점고정 & ")"
            End If
        End If
        If config.x사원고정 <> 0 And util.cfg숫자("", "", "") = 0 Then
            If S조건 = "" Then
                S조건 = "(거래구분 <> 0) And (사원구분 = " & config.x사원고정 & ")"
            Else
                S조건 = S조건 & " And (거래구분 <> 0) And (사원구분 = " & config.x사원고정 & ")"
            End If
        End If

        ' S컬럼 lists columns of DRP_DealMonth거래: the key columns and, for each month before 시작월, a
        ' 월NN/수량NN pair. With 시작월 = 4 it adds months 01 to 03, the same months the opening balance
        ' sums for each partner.
        S컬럼 = "DRP_DealMonth거래(거래구분, 거래처코드, 거래월"
        For ii = 1 To 시작월 - 1
            S컬럼 = S컬럼 & ", 월" & util.STRZERO(ii, 2) & ", 수량" & util.STRZERO(ii, 2)
        Next ii
        ' S필드목록 collects each needed column once: the upper-cased grouping key first, then every
        ' token of every item's field expression after its prefix is cut off. A drAT result of 0
        ' means the token is not yet listed, so a column used by several items is added only once.
        S필드목록 = ""
        S필드 = "" & STR_Z.ToUpper & ""
        If util.drAT(S필드, S필드목록, False) = 0 Then S필드목록 &= S필드
        For jj = 1 To F항목갯수
            필드식 = s프로파일(jj, 2)
            If 필드식.Length > 0 Then
                필드목록 = util.drSPLIT(필드식, "", 5, 1000)
                For kk = 0 To 필드목록.Length - 1
                    If 필드목록(kk).Length > 0 Then
                        S필드 = "" & util.SUBS(필드목록(kk), CInt(CDbl(접두) + 1), 10000000) & ""
                        If util.drAT(S필드, S필드목록, False) = 0 Then S필드목록 &= S필드
                    End If
                Next kk
            End If
        Next jj

        ' The previous-month columns need the prior year's table when 전월_out or 전전_out falls in a
        ' different year than the period dates. For a period starting in January, 전월_out is last
        ' December and its two-character year differs from ahal's. All twelve month columns are
        ' then added and the tables for cYY(ahan) and cYY(ahan - 1) are both named; otherwise only
        ' the current year's table is used. And binds tighter than Or, so each half of the test
        ' also requires the item to be present.
        If util.HSCAN(frm출력.spFIELD, "") > -1 And Not (util.drLEFT(전월_out, 2) = util.drLEFT(ahal, 2)) Or util.HSCAN(frm출력.spFIELD, "") > -1 And Not (util.drLEFT(전전_out, 2) = util.drLEFT(aham, 2)) Then
            S컬럼 &= ""
            For ii = 1 To 12
                S컬럼 = S컬럼 & "" & util.STRZERO(ii, 2) & "" & util.STRZERO(ii, 2)
            Next ii
            sql조회 = "" & S필드목록 & S컬럼 & "" & util.cYY(ahan) & "" & util.cYY(ahan - 1) & "" & S조건 & "" & S정렬
        Else
            sql조회 = "" & S필드목록 & S컬럼 & "" & util.cYY(ahan) & "" & S조건 & "" & S정렬
        End If

        ' One connection serves every query in this method, as well as CDatePrice and
        ' CUSTJAN_DATE. It is closed on each error exit and after the row loop.
        lb안내.Text = "대상을 추출하고 있습니다"
        cn = New OleDb.OleDbConnection(config.ConnStr)
        dt월별 = New DataTable
        dt미결 = New DataTable
        cn.Open()
        da = New OleDb.OleDbDataAdapter(sql조회, cn)
        dt거래처 = New DataTable
        ' A failed partner query shows the database message and stops before any row is written.
        Try
            da.Fill(dt거래처)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            cn.Close()
            Thread시작버튼처리(False)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' The three lookup tables are filled only when their item is on the layout. Setting
        ' DefaultView.Sort is required because DataView.Find searches the sort key. The later
        ' lookups also check Rows.Count, so an unfilled table is skipped and the party's class is
        ' treated as 0.
        dt참조A = New DataTable
        dt참조B = New DataTable
        dt참조C = New DataTable
        If frm출력.pos체크("", True) > -1 Then
            da = New OleDb.OleDbDataAdapter("", cn)
            da.Fill(dt참조A)
            dt참조A.DefaultView.Sort = ""
        End If
        If frm출력.pos체크("", True) > -1 Then
            da = New OleDb.OleDbDataAdapter("", cn)
            da.Fill(dt참조B)
            dt참조B.DefaultView.Sort = ""
        End If
        If frm출력.pos체크("", True) > -1 Then
            da = New OleDb.OleDbDataAdapter("", cn)
            da.Fill(dt참조C)
            dt참조C.DefaultView.Sort = ""
        End If

        ' The aging columns are labelled by month: the current month of dt2, then one, two and
        ' three months back, and four months back marked as the analysis base. Each label is the
        ' first five characters of DTOC for the shifted date; the same strings are later compared
        ' with transaction dates. ahev and c전월 both hold the month one back.
        If frm출력.pos체크("당월미수금", True) > -1 Then
            frm출력.fpS.Columns(frm출력.pos("당월미수금", True)).Visible = Not ck월별미수당월제외.Checked
            ahev = util.drLEFT(util.DTOC(dt2.Value.AddMonths(-1), False, 0), 5)
            c당월 = util.drLEFT(util.DTOC(dt2.Value.AddMonths(0), False, 0), 5)
            c전월 = util.drLEFT(util.DTOC(dt2.Value.AddMonths(-1), False, 0), 5)
            c전전월 = util.drLEFT(util.DTOC(dt2.Value.AddMonths(-2), False, 0), 5)
            c3개월전월 = util.drLEFT(util.DTOC(dt2.Value.AddMonths(-3), False, 0), 5)
            c4개월전월 = util.drLEFT(util.DTOC(dt2.Value.AddMonths(-4), False, 0), 5)
            열번호 = frm출력.pos체크("당월미수금", True)
            If 열번호 > -1 Then frm출력.fpS.ColumnHeader.Cells(0, 열번호).Text = c당월
            열번호 = frm출력.pos체크("전월미수금", True)
            If 열번호 > -1 Then frm출력.fpS.ColumnHeader.Cells(0, 열번호).Text = c전월
            열번호 = frm출력.pos체크("전전월미수금", True)
            If 열번호 > -1 Then frm출력.fpS.ColumnHeader.Cells(0, 열번호).Text = c전전월
            열번호 = frm출력.pos체크("전전전월미수금", True)
            If 열번호 > -1 Then frm출력.fpS.ColumnHeader.Cells(0, 열번호).Text = c3개월전월
            열번호 = frm출력.pos체크("당월기준미수금", True)
            If 열번호 > -1 Then frm출력.fpS.ColumnHeader.Cells(0, 열번호).Text = c4개월전월 & "분석대상"
            열번호 = frm출력.pos체크("제목코드", True)
            If 열번호 > -1 Then frm출력.fpS.ColumnHeader.Cells(0, 열번호).Text = "제목코드"

            ' The monthly sales rows start four months before dt2 and cover dt2's year and the
            ' previous one, so a dt2 in February still reaches back into last October.
            S시작월 = util.drLEFT(util.DTOC(dt2.Value.AddMonths(-4), False, 0), 5) & "-01-01"
            sql조회 = "" & S시작월 & ""
            sql조회 = util.UNION_ALL_전표(dt2.Value.Year - 1, dt2.Value.Year, sql조회, 1)
            da = New OleDb.OleDbDataAdapter(sql조회, cn)
            lb안내.Text = "월별 미수금 조회중"
            da.Fill(dt월별)
        End If

        Me.Cursor = Cursors.Arrow
        진행최대 = dt거래처.Rows.Count * 10
        PBar1.Maximum = 진행최대
        ahah = 0
        출력행 = -1
        ' S추가조건 limits the first half of each transaction query to rows with 용도참고 = '매출', unless
        ' the configured number is 1.
        S추가조건 = " 용도참고 = '매출' "
        If util.cfg숫자("", "", "") = 1 Then
            S추가조건 = ""
        End If

        dt거래내역 = New DataTable
        lb안내.Text = "지난주 시작일 전 잔고자료 추출중"
        ' For the SQL backend only the date limits are set. Otherwise dt최근거래 is also fetched and
        ' sorted for Find; its per-partner dates seed the latest-date fields before the row loop
        ' raises them. When the balance-related item is present, the form-level ahan is moved back
        ' by a configured number of years, but never below svSTARTYEAR, and the queries run up to
        ' aham without a lower bound. Otherwise they start at ahal's month.
        If config.XDB = "SQL" Then
            If util.HSCAN(frm출력.spFIELD, "") > -1 Then
                ahan = ahan - util.cfg숫자("", "", "")
                If ahan < config.svSTARTYEAR Then ahan = config.svSTARTYEAR
                ahba = "" & aham & "" & S추가조건
                ahbb = "" & aham & ""
            Else
                ahba = "" & util.drLEFT(ahal, 5) & "" & aham & "" & S추가조건
                ahbb = "" & util.drLEFT(ahal, 5) & "" & aham & ""
            End If
        Else
            dt최근거래 = New DataTable
            If util.HSCAN(frm출력.spFIELD, "") > -1 Then
                ahan = ahan - util.cfg숫자("", "", "")
                If ahan < config.svSTARTYEAR Then ahan = config.svSTARTYEAR
                S전표 = ""
                S전표 = util.UNION_ALL_전표(ahan, ahao, "DRP_DealMonth거래", 1)
                sql조회 = "" & S전표.ToString & "" & aham & "" & S전표.ToString & "" & aham & "" & S전표.ToString & "" & aham & "" & S전표.ToString & "" & aham & ""
                Try
                    dt최근거래 = New DataTable
                    da = New OleDb.OleDbDataAdapter(sql조회, cn)
                    da.Fill(dt최근거래)
                    dt최근거래.DefaultView.Sort = ""
                Catch ex As Exception
                    Me.Cursor = Cursors.Arrow
                    cn.Close()
                    Thread시작버튼처리(False)
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                ahba = "" & aham & "" & S추가조건
                ahbb = "" & aham & ""
            Else
                ahba = "" & util.drLEFT(ahal, 5) & "" & aham & "" & S추가조건
                ahbb = "" & util.drLEFT(ahal, 5) & "" & aham & ""
            End If
        End If

        ahah = ahah + dt거래처.Rows.Count * 2
        ' Both halves are expanded over the year tables from ahan to ahao and sent as one
        ' statement, so a period that spans a year end is read in one fill.
        ahba = util.UNION_ALL_전표(ahan, ahao, ahba, 1)
        ahbb = util.UNION_ALL_전표(ahan, ahao, ahbb, 1)
        sql조회 = ahba & "" & ahbb
        Try
            dt거래내역 = New DataTable
            da = New OleDb.OleDbDataAdapter(sql조회, cn)
            da.Fill(dt거래내역)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            cn.Close()
            Thread시작버튼처리(False)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' The view's sort key has to be the partner code. Find(거래처코드) returns the first matching
        ' row, and the loops stop at the first row of another partner; any other order would split
        ' a partner's rows.
        dv거래 = New DataView(dt거래내역)
        dv거래.RowStateFilter = DataViewRowState.CurrentRows
        dv거래.Sort = ""

        ' The rows of month 당월마감월 in 전월_out's year are read here, and the month before that just
        ' below. Both are read only when their items are on the layout, so dv전월 and dv전전월 exist
        ' only in that case.
        If util.HSCAN(frm출력.spFIELD, "") > -1 Then
            lb안내.Text = ""
            ahba = "" & util.drLEFT(전월_out, 2) & "" & util.drLEFT(전월_out, 2) & "" & util.STRZERO(당월마감월, 2) & "" & S추가조건
            ahbb = "" & util.drLEFT(전월_out, 2) & "" & util.drLEFT(전월_out, 2) & "" & util.STRZERO(당월마감월, 2) & ""
            sql조회 = ahba & "" & ahbb
            Try
                dt전월거래 = New DataTable
                da = New OleDb.OleDbDataAdapter(sql조회, cn)
                da.Fill(dt전월거래)
                dv전월 = New DataView(dt전월거래)
                dv전월.RowStateFilter = DataViewRowState.CurrentRows
                dv전월.Sort = ""
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                cn.Close()
                Thread시작버튼처리(False)
                MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If
        If util.HSCAN(frm출력.spFIELD, "") > -1 Then
            lb안내.Text = ""
            ahba = "" & util.drLEFT(전전_out, 2) & "" & util.drLEFT(전전_out, 2) & "" & util.STRZERO(전월마감월, 2) & "" & S추가조건
            ahbb = "" & util.drLEFT(전전_out, 2) & "" & util.drLEFT(전전_out, 2) & "" & util.STRZERO(전월마감월, 2) & ""
            sql조회 = ahba & "" & ahbb
            Try
                dt전전월거래 = New DataTable
                da = New OleDb.OleDbDataAdapter(sql조회, cn)
                da.Fill(dt전전월거래)
                dv전전월 = New DataView(dt전전월거래)
                dv전전월.RowStateFilter = DataViewRowState.CurrentRows
                dv전전월.Sort = ""
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                cn.Close()
                Thread시작버튼처리(False)
                MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If

        lb안내.Text = ""
        ' CDatePrice is built only when a sales margin or staff column is shown. The margin block
        ' in the row loop checks the same two items before using it.
        If util.HSCAN(frm출력.spFIELD, FreeFormUtil.FPANVAT매출판매() & "") > -1 Or util.HSCAN(frm출력.spFIELD, config.SaName("") & "") > -1 Then
            원가계산 = New CDatePrice(cn, ahal, aham)
        End If
        ahah = ahah + dt거래처.Rows.Count
        lb안내.Text = ""
        ' The sheet gets one row per partner up front. Later kept rows overwrite rows that fail
        ' the balance filter, and the count is cut at the end.
        frm출력.fpS.RowCount = dt거래처.Rows.Count

        For 행번호 = 0 To dt거래처.Rows.Count - 1
            ahah = ahah + 7
            With dt거래처.Rows(행번호)
                ' Runs at the start of each partner, before anything below adds to the form-level
                ' figures.
                F변수초기화()
                거래처코드 = CInt(.Item(""))
                거래구분 = CInt(.Item(""))
                ' The first column shows the grouping key. A numeric code is turned into text by
                ' GURSTR. Text keys are cut to their first tb소계 characters when that value is
                ' above 0, so with tb소계 = 3 a key of ABCDE is shown as ABC.
                Select Case STR_Z
                    Case ""
                        frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = MainUt.GURSTR(CInt(.Item(STR_Z)))
                    Case "", "", "", "", "", "", "", ""
                        frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = util.StrIF(CDbl(tb소계.Text) <= 0, util.NullToStr(.Item(STR_Z)), util.drLEFT(util.NullToStr(.Item(STR_Z)), CInt(tb소계.Text)))
                    Case Else
                        frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = util.StrIF(CDbl(tb소계.Text) <= 0, CStr(.Item(STR_Z)), util.drLEFT(CStr(.Item(STR_Z)), CInt(tb소계.Text)))
                End Select
                전월잔액 = util.NullToNum(.Item(""))
                ' Opening balance: the base balance column plus one monthly column per month
                ' before 시작월. With 시작월 = 4 it adds months 01, 02 and 03.
                For ii = 1 To 시작월 - 1
                    전월잔액 = 전월잔액 + util.NullToNum(.Item("" & util.STRZERO(ii, 2)))
                Next ii
            End With
            ahdd = ahcc - ahdc

            ' Under this backend setting, the latest-date fields start from dt최근거래 when it has a
            ' row for the partner; the transaction loop then only raises them.
            If config.XDB = "" AndAlso util.HSCAN(frm출력.spFIELD, "") > -1 AndAlso dt최근거래.Rows.Count > 0 Then
                찾은행 = dt최근거래.DefaultView.Find(거래처코드)
                If 찾은행 > -1 Then
                    ahcu = CStr(dt최근거래.DefaultView(찾은행)(""))
                    ahcy = CStr(dt최근거래.DefaultView(찾은행)(""))
                    ahcv = CStr(dt최근거래.DefaultView(찾은행)(""))
                    ahcw = CStr(dt최근거래.DefaultView(찾은행)(""))
                    ahcx = CStr(dt최근거래.DefaultView(찾은행)(""))
                End If
            End If

            시작행 = dv거래.Find(거래처코드)
            ' When the partner has no transactions, Find returns -1; the loop then starts at -1
            ' and leaves at once, before any row is read. Otherwise it walks the partner's
            ' contiguous rows and stops at the next partner.
            For 거래행 = 시작행 To dv거래.Count - 1
                If 시작행 = -1 Then Exit For
                With dv거래(거래행)
                    ' Each row's fields are copied into form-level fields, which the blocks below
                    ' read. Each row overwrites the previous row's values.
                    If .Item("") <> 거래처코드 Then Exit For
                    agzz = CInt(.Item(""))
                    agzo = CInt(.Item(""))
                    agze = CStr(.Item(""))
                    agzm = CInt(.Item(""))
                    agzp = CInt(.Item(""))
                    agzl = CInt(.Item(""))
                    agzq = CInt(.Item(""))
                    agzs = CDec(.Item(""))
                    agzu = CDec(.Item(""))
                    agzv = CDec(.Item(""))
                    agzw = CDec(.Item(""))
                    agzj = CStr(.Item(""))
                    agzk = util.NullToStr(.Item(""))
                    ' ahfi is loaded from agzk here. ahfi.사원수수료 is read afterwards for the
                    ' commission totals, so this call has to stay before them.
                    ahfi.Decoding(agzk)
                    ahac = CInt(util.NullToNum(.Item("")))
                End With

                ' Dates are compared as strings, so the latest-date fields rely on a date format
                ' that sorts as text. ahcu takes the latest of all rows; ahcx and ahcy take the
                ' latest of two kind groups, and ahcv and ahcw of two others. The second pass
                ' further down sums the values posted on exactly these dates.
                If config.XDB = "" Then
                    If ahcu < agze Then ahcu = agze
                    Select Case agzo
                        Case 1, 3, 19, 22
                            If ahcx < agze Then ahcx = agze
                        Case 2, 4, 23
                            If ahcy < agze Then ahcy = agze
                    End Select
                    Select Case agzo
                        Case 1, 5, 8, 11, 28, 30
                            If ahcv < agze Then ahcv = agze
                        Case 2, 6, 12, 29, 31
                            If ahcw < agze Then ahcw = agze
                    End Select
                End If

                ' A row in ahal's month but dated before ahal belongs to the opening balance. With
                ' ahal on the 15th, a row on the 2nd of that month is added here, while a row on
                ' the 20th counts in the period. Both side tests can apply, so a row whose two
                ' party codes are the same partner adds both DAECHAF and DAECHAF2.
                If util.drLEFT(agze, 5) = util.drLEFT(ahal, 5) And util.YEAR4(agze) < util.YEAR4(ahal) Then
                    If 거래처코드 = agzp Then
                        전월잔액 = 전월잔액 + MainUt.DAECHAF(agzo, agzq, agzv, agzw)
                    End If
                    If 거래처코드 = agzq Then
                        전월잔액 = 전월잔액 + MainUt.DAECHAF2(agzo, agzv, agzw)
                    End If
                ElseIf util.YEAR4(agze) >= util.YEAR4(ahal) And util.YEAR4(agze) <= util.YEAR4(aham) Then
                    ' Kinds 5 and 9 are split into ahbt or ahbu by the first three characters of
                    ' agzj. Kind 11 rows with 205 in agzs or agzu go to ahcp, and kind 12 rows
                    ' with 186 go to ahcq.
                    If agzo = 5 Or agzo = 9 Then
                        Select Case util.drLEFT(agzj, 3)
                            Case ""
                                ahbt = ahbt + agzv
                            Case ""
                                ahbu = ahbu + agzv
                        End Select
                    ElseIf agzo = 11 And (agzs = 205 Or agzu = 205) Then
                        ahcp = ahcp + agzv
                    ElseIf agzo = 12 And (agzs = 186 Or agzu = 186) Then
                        ahcq = ahcq + agzv
                    End If

                    If 거래처코드 = agzp Then
                        ' A kind 22 row whose two party codes are equal is left to the agzq side
                        ' below, so it is counted once rather than twice.
                        If agzp <> agzq OrElse agzo <> 22 Then
                            ' ahbv is the period movement; the closing balance is the opening
                            ' balance plus ahbv.
                            ahbv = ahbv + MainUt.DAECHAF(agzo, agzq, agzv, agzw)
                            ' ahcb collects kinds 1, 5, 8, 11, 30 and 31, ahbz collects kinds 2,
                            ' 6, 12, 28 and 29, and ahcr collects kind 9. Kinds 1, 8 and 11 add
                            ' agzv + agzw to ahcb, while the others add agzv only; for ahbz, only
                            ' kind 2 adds both.
                            Select Case agzo
                                Case 1, 5, 8, 11, 30, 31
                                    If agzo = 1 Or agzo = 11 Or agzo = 8 Then
                                        ahcb = ahcb + (agzv + agzw)
                                    Else
                                        ahcb = ahcb + agzv
                                    End If
                                    ' The trailing-week figure ahde takes the same kinds, but here
                                    ' only kinds 1 and 11 include agzw; kind 8 adds agzv alone.
                                    If util.YEAR4(agze) >= util.YEAR4(S기초마감) And util.YEAR4(agze) <= util.YEAR4(aham) Then
                                        If agzo = 1 Or agzo = 11 Then
                                            ahde = ahde + (agzv + agzw)
                                        Else
                                            ahde = ahde + agzv
                                        End If
                                    End If
                                Case 2, 6, 12, 28, 29
                                    If agzo = 2 Then
                                        ahbz = ahbz + (agzv + agzw)
                                    Else
                                        ahbz = ahbz + agzv
                                    End If
                                Case 9
                                    ahcr = ahcr + agzv
                            End Select

                            ' Kinds 1, 3 and 22 feed the sales figures. A positive agzv goes to
                            ' ahcd, any other to ahce as an absolute value. Items listed in
                            ' x특수목적_매출할인품목코드 go to neither and are collected in ahcp further down.
                            ' ahby always takes agzv alone, while ahbw also takes agzw when
                            ' svFPANVAT is 2. Example: agzv 1000, agzw 100, svFPANVAT 2, ahac 1,
                            ' unlisted item. ahbw +1100, ahby +1000, ahbr +100, ahds +1100, ahee
                            ' +1100 and ahcd +1100.
                            Select Case agzo
                                Case 1, 3, 22
                                    If agzv > 0 And Array.IndexOf(config.x특수목적_매출할인품목코드, agzl) = -1 Then
                                        ahcd = ahcd + agzv
                                    ElseIf Array.IndexOf(config.x특수목적_매출할인품목코드, agzl) = -1 Then
                                        ahce = ahce + util.ABS(agzv)
                                    End If
                                    ahbw = ahbw + agzv
                                    ahby = ahby + agzv
                                    ahbr = ahbr + agzw
                                    ahds = ahds + (agzv + agzw)
                                    ahcs = ahcs + agzs
                                    ' ahfg adds ahfi.사원수수료 times agzs. An ahac value other than 0,
                                    ' 1 or 3 adds to none of the three splits.
                                    ahfg = ahfg + ahfi.사원수수료 * agzs
                                    Select Case ahac
                                        Case 0
                                            ahed = ahed + agzv
                                        Case 1
                                            ahee = ahee + agzv
                                        Case 3
                                            ahef = ahef + agzv
                                    End Select
                                    If config.svFPANVAT = 2 Then
                                        ahbw = ahbw + agzw
                                        Select Case ahac
                                            Case 0
                                                ahed = ahed + agzw
                                            Case 1
                                                ahee = ahee + agzw
                                            Case 3
                                                ahef = ahef + agzw
                                        End Select
                                        If agzw > 0 And Array.IndexOf(config.x특수목적_매출할인품목코드, agzl) = -1 Then
                                            ahcd = ahcd + agzw
                                        ElseIf Array.IndexOf(config.x특수목적_매출할인품목코드, agzl) = -1 Then
                                            ahce = ahce + util.ABS(agzw)
                                        End If
                                    End If
                                    ' ahcz adds the numeric value of the first six characters of
                                    ' agzj.
                                    ahcz = ahcz + util.drVAL(util.drLEFT(agzj, 6), True)
                                    ' When MainUt.F특수업종(55) holds and the item list is non-empty,
                                    ' four configured item codes add PANVAT(agzv, agzw) to ahdx
                                    ' through ahea, and two more add agzv to aheb and ahec. Select
                                    ' Case takes the first match, so a code listed twice counts
                                    ' only in its first slot.
                                    If MainUt.F특수업종(55) AndAlso config.x코사마트필수품목코드.Length > 0 Then
                                        Select Case agzl
                                            Case config.x코사마트필수품목코드(0)
                                                ahdx = ahdx + MainUt.PANVAT(agzv, agzw)
                                            Case config.x코사마트필수품목코드(1)
                                                ahdy = ahdy + MainUt.PANVAT(agzv, agzw)
                                            Case config.x코사마트필수품목코드(2)
                                                ahdz = ahdz + MainUt.PANVAT(agzv, agzw)
                                            Case config.x코사마트필수품목코드(3)
                                                ahea = ahea + MainUt.PANVAT(agzv, agzw)
                                            Case config.x코사마트보증금품목코드(0)
                                                aheb = aheb + agzv
                                            Case config.x코사마트보증금품목코드(1)
                                                ahec = ahec + agzv
                                        End Select
                                    End If
                                Case 17
                                    ahdh = ahdh + agzv
                                Case 18
                                    ahdg = ahdg + agzv
                                ' Kind 19 counts like kind 1 but uses agzv alone. It adds nothing
                                ' to ahbr, no agzw under svFPANVAT 2, and nothing to ahcz.
                                Case 19
                                    If agzv > 0 And Array.IndexOf(config.x특수목적_매출할인품목코드, agzl) = -1 Then
                                        ahcd = ahcd + agzv
                                    ElseIf Array.IndexOf(config.x특수목적_매출할인품목코드, agzl) = -1 Then
                                        ahce = ahce + util.ABS(agzv)
                                    End If
                                    ahbw = ahbw + agzv
                                    ahby = ahby + agzv
                                    ahds = ahds + agzv
                                    ahcs = ahcs + agzs
                                    ahfg = ahfg + ahfi.사원수수료 * agzs
                                    Select Case ahac
                                        Case 0
                                            ahed = ahed + agzv
                                        Case 1
                                            ahee = ahee + agzv
                                        Case 3
                                            ahef = ahef + agzv
                                    End Select
                                Case 2, 4, 16
                                    ' And binds tighter than Or, so kinds 2 and 4 always pass and
                                    ' kind 16 only when svHAJO_JAN is 1. The purchase figures
                                    ' mirror the sales side: ahcf and ahcg split by sign outside
                                    ' x특수목적_매입할인품목코드, ahca, ahbs, ahdt, ahct, and the
                                    ' aheg/aheh/ahei split by ahac.
                                    If agzo = 2 Or agzo = 4 Or (agzo = 16 Or agzo = 20) And config.svHAJO_JAN = 1 Then
                                        If agzv > 0 And Array.IndexOf(config.x특수목적_매입할인품목코드, agzl) = -1 Then
                                            ahcf = ahcf + agzv
                                        ElseIf Array.IndexOf(config.x특수목적_매입할인품목코드, agzl) = -1 Then
                                            ahcg = ahcg + util.ABS(agzv)
                                        End If
                                        ahca = ahca + agzv
                                        ahbs = ahbs + agzw
                                        ahdt = ahdt + (agzv + agzw)
                                        ahct = ahct + agzs
                                        Select Case ahac
                                            Case 0
                                                aheg = aheg + agzv
                                            Case 1
                                                aheh = aheh + agzv
                                            Case 3
                                                ahei = ahei + agzv
                                        End Select
                                        If config.svFPANVAT = 2 Then
                                            If agzw > 0 And Array.IndexOf(config.x특수목적_매입할인품목코드, agzl) = -1 Then
                                                ahcf = ahcf + agzw
                                            ElseIf Array.IndexOf(config.x특수목적_매입할인품목코드, agzl) = -1 Then
                                                ahcg = ahcg + util.ABS(agzw)
                                            End If
                                            ahca = ahca + agzw
                                            Select Case ahac
                                                Case 0
                                                    aheg = aheg + agzw
                                                Case 1
                                                    aheh = aheh + agzw
                                                Case 3
                                                    ahei = ahei + agzw
                                            End Select
                                        End If
                                    End If
                            End Select

                            ' Only partners with 거래구분 of 9 or less get the breakdown below: listed
                            ' discount items into ahcp and ahcq, ahcj and ahck by kind, and the
                            ' class-based sums.
                            If 거래구분 <= 9 Then
                                If (agzo = 1 Or agzo = 3 Or agzo = 19) And Array.IndexOf(config.x특수목적_매출할인품목코드, agzl) > -1 Then
                                    ahcp = ahcp + (agzv + agzw)
                                End If
                                If (agzo = 2 Or agzo = 4) And Array.IndexOf(config.x특수목적_매입할인품목코드, agzl) > -1 Then
                                    ahcq = ahcq + (agzv + agzw)
                                End If
                                Select Case agzo
                                    Case 1, 5
                                        ahcj = ahcj + (agzv + agzw)
                                    Case 8, 11, 30
                                        ahck = ahck + (agzv + agzw)
                                        ' For kind 11, the other party agzq is looked up in each
                                        ' lookup table. Class 11 or 12 in dt참조B adds to ahcn,
                                        ' class 33 in dt참조A to ahcl, and class 18 in dt참조C to
                                        ' ahcm. A party that is not found gets class 0 and adds
                                        ' nothing.
                                        If agzo = 11 AndAlso dt참조B.Rows.Count > 0 Then
                                            찾은행 = dt참조B.DefaultView.Find(agzq)
                                            If 찾은행 > -1 Then
                                                분류코드 = CInt(dt참조B.DefaultView(찾은행)(""))
                                            Else
                                                분류코드 = 0
                                            End If
                                            If 분류코드 = 11 OrElse 분류코드 = 12 Then
                                                ahcn = ahcn + (agzv + agzw)
                                            End If
                                        End If
                                        If agzo = 11 AndAlso dt참조A.Rows.Count > 0 Then
                                            찾은행 = dt참조A.DefaultView.Find(agzq)
                                            If 찾은행 > -1 Then
                                                분류코드 = CInt(dt참조A.DefaultView(찾은행)(""))
                                            Else
                                                분류코드 = 0
                                            End If
                                            If 분류코드 = 33 Then
                                                ahcl = ahcl + (agzv + agzw)
                                            End If
                                        End If
                                        If agzo = 11 AndAlso dt참조C.Rows.Count > 0 Then
                                            찾은행 = dt참조C.DefaultView.Find(agzq)
                                            If 찾은행 > -1 Then
                                                분류코드 = CInt(dt참조C.DefaultView(찾은행)(""))
                                            Else
                                                분류코드 = 0
                                            End If
                                            If 분류코드 = 18 Then
                                                ahcm = ahcm + (agzv + agzw)
                                            End If
                                        End If
                                End Select
                                ' ahch and ahci split the sales kinds by whether PART_FOUND
                                ' accepts the item code.
                                If util.HSCAN(frm출력.spFIELD, FreeFormUtil.FPANVAT매출판매() & "") > -1 Or util.HSCAN(frm출력.spFIELD, FreeFormUtil.FPANVAT매출판매() & "") > -1 Then
                                    Select Case agzo
                                        Case 1, 3, 19
                                            If MainUt.PART_FOUND(agzl, -1) Then
                                                ahch = ahch + agzv
                                            Else
                                                ahci = ahci + agzv
                                            End If
                                    End Select
                                End If
                            End If
                        End If
                    End If

                    ' Partner on the agzq side, where DAECHAF2 gives the movement. Kinds 11 and 31
                    ' add to ahbz, kind 12 adds agzv + agzw to ahcb, and kind 28 adds agzv to both
                    ' ahcb and ahco. Kinds 22 and 23 are counted below the same way kinds 1 and 2
                    ' are counted on the other side.
                    If 거래처코드 = agzq Then
                        ahbv = ahbv + MainUt.DAECHAF2(agzo, agzv, agzw)
                        Select Case agzo
                            Case 11, 31
                                ahbz = ahbz + agzv
                            Case 12
                                ahcb = ahcb + (agzv + agzw)
                            Case 28
                                ahcb = ahcb + agzv
                                ahco = ahco + agzv
                        End Select
                        Select Case agzo
                            Case 22
                                If agzv > 0 And Array.IndexOf(config.x특수목적_매출할인품목코드, agzl) = -1 Then
                                    ahcd = ahcd + agzv
                                ElseIf Array.IndexOf(config.x특수목적_매출할인품목코드, agzl) = -1 Then
                                    ahce = ahce + util.ABS(agzv)
                                End If
                                ahbw = ahbw + agzv
                                ahby = ahby + agzv
                                ahbr = ahbr + agzw
                                ahds = ahds + (agzv + agzw)
                                ahcs = ahcs + agzs
                                ahfg = ahfg + ahfi.사원수수료 * agzs
                                Select Case ahac
                                    Case 0
                                        ahed = ahed + agzv
                                    Case 1
                                        ahee = ahee + agzv
                                    Case 3
                                        ahef = ahef + agzv
                                End Select
                                If config.svFPANVAT = 2 Then
                                    ahbw = ahbw + agzw
                                    Select Case ahac
                                        Case 0
                                            ahed = ahed + agzw
                                        Case 1
                                            ahee = ahee + agzw
                                        Case 3
                                            ahef = ahef + agzw
                                    End Select
                                End If
                                ahcz = ahcz + util.drVAL(util.drLEFT(agzj, 6), True)
                            Case 23
                                If agzv > 0 And Array.IndexOf(config.x특수목적_매입할인품목코드, agzl) = -1 Then
                                    ahcf = ahcf + agzv
                                ElseIf Array.IndexOf(config.x특수목적_매입할인품목코드, agzl) = -1 Then
                                    ahcg = ahcg + util.ABS(agzv)
                                End If
                                ahca = ahca + agzv
                                ahbs = ahbs + agzw
                                ahdt = ahdt + (agzv + agzw)
                                ahct = ahct + agzs
                                Select Case ahac
                                    Case 0
                                        aheg = aheg + agzv
                                    Case 1
                                        aheh = aheh + agzv
                                    Case 3
                                        ahei = ahei + agzv
                                End Select
                                If config.svFPANVAT = 2 Then
                                    If agzw > 0 And Array.IndexOf(config.x특수목적_매입할인품목코드, agzl) = -1 Then
                                        ahcf = ahcf + agzw
                                    ElseIf Array.IndexOf(config.x특수목적_매입할인품목코드, agzl) = -1 Then
                                        ahcg = ahcg + util.ABS(agzw)
                                    End If
                                    ahca = ahca + agzw
                                    Select Case ahac
                                        Case 0
                                            aheg = aheg + agzw
                                        Case 1
                                            aheh = aheh + agzw
                                        Case 3
                                            ahei = ahei + agzw
                                    End Select
                                End If
                        End Select

                        If 거래구분 <= 9 Then
                            If agzo = 22 And Array.IndexOf(config.x특수목적_매출할인품목코드, agzl) > -1 Then
                                ahcp = ahcp + (agzv + agzw)
                            End If
                            If agzo = 23 And Array.IndexOf(config.x특수목적_매입할인품목코드, agzl) > -1 Then
                                ahcq = ahcq + (agzv + agzw)
                            End If
                            ' For kind 12 the lookups use agzp, the other party as seen from this
                            ' side, with the same class rules as kind 11 above.
                            If agzo = 12 AndAlso dt참조B.Rows.Count > 0 Then
                                찾은행 = dt참조B.DefaultView.Find(agzp)
                                If 찾은행 > -1 Then
                                    분류코드 = CInt(dt참조B.DefaultView(찾은행)(""))
                                Else
                                    분류코드 = 0
                                End If
                                If 분류코드 = 11 OrElse 분류코드 = 12 Then
                                    ahcn = ahcn + (agzv + agzw)
                                End If
                            End If
                            If agzo = 12 AndAlso dt참조A.Rows.Count > 0 Then
                                찾은행 = dt참조A.DefaultView.Find(agzp)
                                If 찾은행 > -1 Then
                                    분류코드 = CInt(dt참조A.DefaultView(찾은행)(""))
                                Else
                                    분류코드 = 0
                                End If
                                If 분류코드 = 33 Then
                                    ahcl = ahcl + (agzv + agzw)
                                End If
                            End If
                            If agzo = 12 AndAlso dt참조C.Rows.Count > 0 Then
                                찾은행 = dt참조C.DefaultView.Find(agzp)
                                If 찾은행 > -1 Then
                                    분류코드 = CInt(dt참조C.DefaultView(찾은행)(""))
                                Else
                                    분류코드 = 0
                                End If
                                If 분류코드 = 18 Then
                                    ahcm = ahcm + (agzv + agzw)
                                End If
                            End If
                            If util.HSCAN(frm출력.spFIELD, FreeFormUtil.FPANVAT매출판매() & "") > -1 Or util.HSCAN(frm출력.spFIELD, FreeFormUtil.FPANVAT매출판매() & "") > -1 Then
                                Select Case agzo
                                    Case 22
                                        If MainUt.PART_FOUND(agzl, -1) Then
                                            ahch = ahch + agzv
                                        Else
                                            ahci = ahci + agzv
                                        End If
                                End Select
                            End If
                        End If
                    End If

                    ' This block sits outside both side checks, so every period row of kind 1, 3,
                    ' 19 or 22 adds its margin once. Q원가 gives the cost ahdf. ITEMMARG is added
                    ' when agzs is positive, subtracted when agzs is zero or negative and
                    ' svBANIB_SUN is 0, and ignored otherwise.
                    If (util.HSCAN(frm출력.spFIELD, FreeFormUtil.FPANVAT매출판매() & "") > -1 Or util.HSCAN(frm출력.spFIELD, config.SaName("") & "") > -1) And util.ASCAN(New Integer() {1, 3, 19, 22}, agzo) > -1 Then
                        ahdf = MainUt.Q원가(원가계산, agze, agzm, agzo, agzl, agzs, agzu, agzz, -1, "")
                        If agzs > 0 Then
                            ahcc = ahcc + MainUt.ITEMMARG(agzl, agzu, ahdf, agzs)
                        ElseIf config.svBANIB_SUN = 0 Then
                            ahcc = ahcc - MainUt.ITEMMARG(agzl, agzu, ahdf, agzs)
                        End If
                    End If
                End If
            Next 거래행

            ' These previous-month figures are cleared for every partner, because the blocks below
            ' fill them only when their items are on the layout.
            ahdi = 0
            ahdj = 0
            ahdk = 0
            ahdl = 0
            ahdm = 0
            ahdn = 0
            ahdo = 0
            ahdp = 0
            ahdq = 0
            ahdr = 0

            ' S접두 selects the column set according to whether 전월_out shares ahal's year. ahdi is
            ' the balance before the previous month and ahdj that month's column. With ahal in
            ' May, 당월마감월 is 4, so ahdi sums the base column and months 01 to 03, and ahdj reads
            ' month 04.
            If util.HSCAN(frm출력.spFIELD, "") > -1 Then
                If util.drLEFT(전월_out, 2) = util.drLEFT(ahal, 2) Then
                    S접두 = ""
                Else
                    S접두 = ""
                End If
                With dt거래처.Rows(행번호)
                    ahdi = util.NullToNum(.Item(S접두 & ""))
                    For jj = 1 To 당월마감월 - 1
                        ahdi = ahdi + util.NullToNum(.Item(S접두 & "" & util.STRZERO(jj, 2)))
                    Next jj
                    ahdj = util.NullToNum(.Item(S접두 & "" & util.STRZERO(당월마감월, 2)))
                End With
                찾은행 = dv전월.Find(거래처코드)
                If 찾은행 > -1 Then
                    For rr = 찾은행 To dv전월.Count - 1
                        With dv전월(rr)
                            If .Item("") <> 거래처코드 Then Exit For
                            ' And binds tighter than Or, so rows of kind 대입 or 대체 where the
                            ' partner is the named side are skipped. Every other row passes
                            ' through MISU가상 together with ahdk, ahdl and ahdm, which later fill
                            ' their own columns.
                            If .Item("") = config.xKIND.대입 And 거래처코드 = .Item("") Or .Item("") = config.xKIND.대체 And 거래처코드 = .Item("") Then
                            Else
                                MainUt.MISU가상(CInt(.Item("")), CInt(.Item("")), CInt(.Item("")), CDec(.Item("")), CDec(.Item("")), 0, ahdk, ahdl, 0, ahdm)
                            End If
                        End With
                    Next rr
                End If
            End If

            ' Same as the block above, one month further back: ahdn, ahdo and ahdp through ahdr
            ' come from 전월마감월, 전전_out and dv전전월.
            If util.HSCAN(frm출력.spFIELD, "") > -1 Then
                If util.drLEFT(전전_out, 2) = util.drLEFT(ahal, 2) Then
                    S접두 = ""
                Else
                    S접두 = ""
                End If
                With dt거래처.Rows(행번호)
                    ahdn = util.NullToNum(.Item(S접두 & ""))
                    For jj = 1 To 전월마감월 - 1
                        ahdn = ahdn + util.NullToNum(.Item(S접두 & "" & util.STRZERO(jj, 2)))
                    Next jj
                    ahdo = util.NullToNum(.Item(S접두 & "" & util.STRZERO(전월마감월, 2)))
                End With
                찾은행 = dv전전월.Find(거래처코드)
                If 찾은행 > -1 Then
                    For rr = 찾은행 To dv전전월.Count - 1
                        With dv전전월(rr)
                            If .Item("") <> 거래처코드 Then Exit For
                            If .Item("") = config.xKIND.대입 And 거래처코드 = .Item("") Or .Item("") = config.xKIND.대체 And 거래처코드 = .Item("") Then
                            Else
                                MainUt.MISU가상(CInt(.Item("")), CInt(.Item("")), CInt(.Item("")), CDec(.Item("")), CDec(.Item("")), 0, ahdp, ahdq, 0, ahdr)
                            End If
                        End With
                    Next rr
                End If
            End If

            ' ahdd is the final margin ahcc less ahdc; 당월잔액 is the closing balance the activity
            ' filter tests.
            ahdd = ahcc - ahdc
            당월잔액 = 전월잔액 + ahbv

            ' Runs one extra query per partner, from the date returned by GuraeRead up to year
            ' ahao. ahdu is the sum of two fields of the first result row; a blank date leaves
            ' ahdu at 0.
            If util.HSCAN(frm출력.spFIELD, "") > -1 AndAlso config.XDB = "" Then
                ahdu = 0
                agze = CStr(DBUtil.GuraeRead("", 거래처코드, False, False))
                If agze.Trim.Length > 0 Then
                    시작년 = util.CTOD(agze).Year
                    끝년 = ahao
                    sql조회 = "" & util.DTOC(util.CTOD(agze), False, 0) & ""
                    sql조회 = util.UNION_ALL_전표(시작년, 끝년, sql조회, 1)
                    ahba = "" & sql조회 & ""
                    ahba = ahba & "" & 거래처코드 & ""
                    ahbb = "" & sql조회 & ""
                    ahbb = ahbb & "" & 거래처코드 & ""
                    ahbd = "" & ahba & "" & ahbb & ""
                    da = New OleDb.OleDbDataAdapter(ahbd, cn)
                    dt미결 = New DataTable
                    da.Fill(dt미결)
                    If dt미결.Rows.Count > 0 Then
                        ahdu = dt미결.Rows(0)("") + dt미결.Rows(0)("")
                    End If
                End If
            End If

            ' Turnover divides ahds by the average of the balances at ahal and aham. With balances
            ' 400 and 600 the average is 500, so an ahds of 2000 gives 4. A zero average gives 0
            ' instead of a division error.
            If util.HSCAN(frm출력.spFIELD, "") > -1 Then
                ahdw = 0
                ahdw = ahdw + MainUt.CUSTJAN_DATE(cn, ahal, -1, 거래처코드, 0, 0, True)
                ahdw = ahdw + MainUt.CUSTJAN_DATE(cn, aham, -1, 거래처코드, 0, 0, False)
                If ahdw / 2 = 0 Then
                    ahdv = 0
                Else
                    ahdv = ahds / (ahdw / 2)
                End If
            End If

            ' A second pass over the partner's rows, made only when one of the four items is
            ' shown, sums the values posted on exactly the latest dates found in the first pass.
            ' aher and ahes take agzv + agzw, ahet takes agzv plus agzw for kind 11, and aheu
            ' takes agzv.
            If frm출력.pos체크("", True) > -1 OrElse frm출력.pos체크("", True) > -1 OrElse frm출력.pos체크("", True) > -1 OrElse frm출력.pos체크("", True) > -1 Then
                시작행 = dv거래.Find(거래처코드)
                For 거래행 = 시작행 To dv거래.Count - 1
                    If 시작행 = -1 Then Exit For
                    With dv거래(거래행)
                        If .Item("") <> 거래처코드 Then Exit For
                        agzo = CInt(.Item(""))
                        agze = CStr(.Item(""))
                        agzp = CInt(.Item(""))
                        agzq = CInt(.Item(""))
                        agzv = CDec(.Item(""))
                        agzw = CDec(.Item(""))
                        If 거래처코드 = agzp Then
                            If agzp <> agzq OrElse agzo <> 22 Then
                                Select Case agzo
                                    Case 1, 3, 19, 22
                                        If agze = ahcx Then aher = aher + (agzv + agzw)
                                    Case 2, 4, 23
                                        If agze = ahcy Then ahes = ahes + (agzv + agzw)
                                End Select
                                Select Case agzo
                                    Case 1, 5, 8, 11, 28, 30
                                        If ahcv = agze Then
                                            ahet = ahet + agzv
                                            If agzo = 11 Then ahet = ahet + agzw
                                        End If
                                    Case 2, 6, 12, 29, 31
                                        If ahcw = agze Then aheu = aheu + agzv
                                End Select
                            End If
                        End If
                        If 거래처코드 = agzq Then
                            Select Case agzo
                                Case 1, 3, 19, 22
                                    If agze = ahcx Then aher = aher + (agzv + agzw)
                                Case 2, 4, 23
                                    If agze = ahcy Then ahes = ahes + (agzv + agzw)
                            End Select
                            Select Case agzo
                                Case 1, 5, 8, 11, 28, 30
                                    If ahcv = agze Then
                                        ahet = ahet + agzv
                                        If agzo = 11 Then ahet = ahet + agzw
                                    End If
                                Case 2, 6, 12, 29, 31
                                    If ahcw = agze Then aheu = aheu + agzv
                            End Select
                        End If
                    End With
                Next 거래행
            End If

            ' The aging split runs when MainUt.VIPnew유료 passes and all six aging items are on the
            ' layout. ahff is the partner's cutoff day; when it is non-zero, its two digits are
            ' appended to each month string, so the buckets turn over on that day.
            If MainUt.VIPnew유료(False) AndAlso frm출력.pos체크("", True) > -1 AndAlso frm출력.pos체크("", True) > -1 AndAlso frm출력.pos체크("", True) > -1 AndAlso frm출력.pos체크("", True) > -1 AndAlso frm출력.pos체크("", True) > -1 AndAlso frm출력.pos체크("", True) > -1 Then
                ahff = CInt(util.NullToNum(dt거래처.Rows(행번호)("")))
                If ahff = 0 Then
                    ahfb = ""
                Else
                    ahfb = "" & util.STRZERO(ahff, 2)
                End If
                ahej = 0
                ahek = 0
                ahel = 0
                ahem = 0
                ahen = 0
                ahep = 0
                aheq = 0
                ' The monthly rows are scanned in full for each partner. Kinds 1 and 3 count when
                ' the partner is agzp, and kind 22 when it is agzq; And binds tighter than Or, so
                ' the test reads as two separate pairs.
                For 거래행 = 0 To dt월별.Rows.Count - 1
                    With dt월별.Rows(거래행)
                        agze = CStr(.Item(""))
                        agzo = CInt(.Item(""))
                        agzp = CInt(.Item(""))
                        agzq = CInt(.Item(""))
                        agzx = CDec(.Item(""))
                    End With
                    If 거래처코드 = agzp And (agzo = 1 Or agzo = 3) Or 거래처코드 = agzq And agzo = 22 Then
                        ' Date strings are compared as text. Each bucket is open at its lower
                        ' month bound and closed at its upper one, and the newest bucket ends at
                        ' dt2's day within the current month. Rows dated four or more months back
                        ' fall into no bucket.
                        If agze > c전월 & ahfb And agze <= c당월 & "" & util.STRZERO(dt2.Value.Day, 2) Then
                            ahej = ahej + agzx
                        ElseIf agze > c전전월 & ahfb And agze <= c전월 & ahfb Then
                            ahek = ahek + agzx
                        ElseIf agze > c3개월전월 & ahfb And agze <= c전전월 & ahfb Then
                            ahel = ahel + agzx
                        ElseIf agze > c4개월전월 & ahfb And agze <= c3개월전월 & ahfb Then
                            ahem = ahem + agzx
                        End If
                    End If
                Next 거래행
                ' The closing balance is spread over the buckets from newest to oldest. With a
                ' balance of 1500 and buckets of 800, 500, 400 and 300, the cells show 800, 500,
                ' 200 and 0, the remainder is 0 and aheq is 1500. A balance smaller than the
                ' newest bucket, even a negative one, is shown entirely there, and the later
                ' buckets get 0.
                ahep = 전월잔액 + ahbv
                If ahep >= ahej Then
                    ahep = ahep - ahej
                    aheq = aheq + ahej
                    frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = util.TRA(ahej, config.xxPICGUM, "", -1, -1)
                Else
                    aheq = aheq + ahep
                    frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = util.TRA(ahep, config.xxPICGUM, "", -1, -1)
                    ahep = 0
                End If
                If ahep >= ahek Then
                    ahep = ahep - ahek
                    aheq = aheq + ahek
                    frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = util.TRA(ahek, config.xxPICGUM, "", -1, -1)
                Else
                    aheq = aheq + ahep
                    frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = util.TRA(ahep, config.xxPICGUM, "", -1, -1)
                    ahep = 0
                End If
                If ahep >= ahel Then
                    ahep = ahep - ahel
                    aheq = aheq + ahel
                    frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = util.TRA(ahel, config.xxPICGUM, "", -1, -1)
                Else
                    aheq = aheq + ahep
                    frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = util.TRA(ahep, config.xxPICGUM, "", -1, -1)
                    ahep = 0
                End If
                If ahep >= ahem Then
                    ahep = ahep - ahem
                    aheq = aheq + ahem
                    frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = util.TRA(ahem, config.xxPICGUM, "", -1, -1)
                Else
                    aheq = aheq + ahep
                    frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = util.TRA(ahep, config.xxPICGUM, "", -1, -1)
                    ahep = 0
                End If
                ' Whatever is left after the four buckets is shown as the older remainder and also
                ' counted in aheq.
                aheq = aheq + ahep
                frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = util.TRA(ahep, config.xxPICGUM, "", -1, -1)
                ' With the current month excluded, the total leaves out the newest bucket: 1500 -
                ' 800 = 700 in the example above, matching the hidden current-month column.
                If ck월별미수당월제외.Checked Then
                    frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = util.TRA(aheq - ahej, config.xxPICGUM, "", -1, -1)
                Else
                    frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text = util.TRA(aheq, config.xxPICGUM, "", -1, -1)
                End If
            End If

            ' Each layout item is written to column jj - 1, in layout order.
            For jj = 1 To F항목갯수
                건너뛰기 = False
                필드식 = s프로파일(jj, 2)
                ' Items with no field expression, or matching the markers tested here, are
                ' computed values picked by item name. All other items read a partner-row column
                ' named by the expression after its prefix is cut.
                If 필드식.Length = 0 OrElse util.drAT("", 필드식, False) > 0 OrElse 필드식 = "" Then
                    Select Case s프로파일(jj, 1).ToString
                        Case ""
                            값 = 전월잔액
                        Case ""
                            값 = MainUt.GURSTR(CInt(dt거래처.Rows(행번호)("")))
                        Case ""
                            값 = util.TRA(util.NullToNum(dt거래처.Rows(행번호)("")), "", "", -1, -1)
                        Case ""
                            값 = util.TRA(util.NullToNum(dt거래처.Rows(행번호)("")), "", "", -1, -1)
                        Case ""
                            값 = dt거래처.Rows(행번호)("") + "" + dt거래처.Rows(행번호)("")
                        ' The partner value is multiplied by 10000 before display.
                        Case ""
                            값 = util.NullToNum(dt거래처.Rows(행번호)("")) * 10000
                        ' The grade value picks a name from config.a단가등급: 3 gives entry 2, while
                        ' anything below 1 or beyond the list length falls back to entry 5.
                        Case ""
                            값 = util.NullToNum(dt거래처.Rows(행번호)(""))
                            값 = config.a단가등급(util.IntIF(값 < 1 Or 값 > config.a단가등급.Length, 5, 값 - 1))
                        Case "" & FreeFormUtil.FPANVAT매출판매() & ""
                            값 = ahcd
                        Case FreeFormUtil.FPANVAT매출판매() & ""
                            값 = ahbw
                        Case FreeFormUtil.FPANVAT매출판매() & ""
                            값 = ahce
                        Case FreeFormUtil.FPANVAT매출판매() & ""
                            값 = ahds
                        Case FreeFormUtil.FPANVAT매출판매() & ""
                            값 = ahcc
                        Case FreeFormUtil.FPANVAT매출판매() & ""
                            값 = ahch
                        Case FreeFormUtil.FPANVAT매출판매() & ""
                            값 = ahci
                        Case FreeFormUtil.FPANVAT매출판매() & ""
                            값 = ahbr
                        Case FreeFormUtil.FPANVAT매출판매() & ""
                            값 = ahed
                        Case FreeFormUtil.FPANVAT매출판매() & ""
                            값 = ahee
                        Case FreeFormUtil.FPANVAT매출판매() & ""
                            값 = ahef
                        Case FreeFormUtil.FPANVAT매출판매() & ""
                            값 = ahcp
                        Case "" & FreeFormUtil.FPANVAT매입구매() & ""
                            값 = ahcf
                        Case FreeFormUtil.FPANVAT매입구매() & ""
                            값 = ahcg
                        Case FreeFormUtil.FPANVAT매입구매() & ""
                            값 = ahca
                        Case FreeFormUtil.FPANVAT매입구매() & ""
                            값 = ahdt
                        Case FreeFormUtil.FPANVAT매입구매() & ""
                            값 = ahbs
                        Case FreeFormUtil.FPANVAT매입구매() & ""
                            값 = aheg
                        Case FreeFormUtil.FPANVAT매입구매() & ""
                            값 = aheh
                        Case FreeFormUtil.FPANVAT매입구매() & ""
                            값 = ahei
                        Case FreeFormUtil.FPANVAT매입구매() & ""
                            값 = ahcq
                        Case ""
                            값 = ahcb
                        Case ""
                            값 = ahbz
                        Case ""
                            값 = ahbv
                        Case ""
                            값 = 전월잔액 + ahbv
                        Case ""
                            값 = ahdv
                        Case ""
                            값 = ahdu
                        Case ""
                            값 = ahcj
                        Case ""
                            값 = ahcl
                        Case ""
                            값 = ahcm
                        Case ""
                            값 = ahcn
                        Case ""
                            값 = ahck
                        Case ""
                            값 = ahco
                        Case ""
                            값 = ahcs
                        Case ""
                            값 = ahct
                        Case ""
                            값 = ahcu
                        Case ""
                            값 = ahcx
                        Case ""
                            값 = ahcy
                        Case ""
                            값 = ahcw
                        Case ""
                            값 = ahcv
                        Case ""
                            값 = aher
                        Case ""
                            값 = ahes
                        Case ""
                            값 = aheu
                        Case ""
                            값 = ahet
                        Case ""
                            값 = ahdn
                        Case ""
                            값 = ahdo
                        Case ""
                            값 = ahdj
                        Case "" & FreeFormUtil.FPANVAT매출판매()
                            값 = ahdp
                        Case "" & FreeFormUtil.FPANVAT매출판매()
                            값 = ahdk
                        Case "" & FreeFormUtil.FPANVAT매입구매()
                            값 = ahdq
                        Case "" & FreeFormUtil.FPANVAT매입구매()
                            값 = ahdl
                        Case ""
                            값 = ahcz
                        Case ""
                            값 = ahcj
                        Case ""
                            값 = ahda
                        Case ""
                            값 = ahdb
                        Case ""
                            값 = ahdc
                        Case config.SaName("") & ""
                            값 = ahdd
                        Case ""
                            값 = ahbn
                        Case ""
                            값 = ahbo
                        Case ""
                            값 = ahbp
                        ' Opening balance minus ahcb, plus ahbz and ahcr.
                        Case ""
                            값 = 전월잔액 - ahcb + ahbz + ahcr
                        Case ""
                            값 = ahde
                        Case ""
                            값 = ahdh
                        Case ""
                            값 = ahdg
                        Case ""
                            값 = ahbt
                        Case ""
                            값 = ahbu
                        Case ""
                            값 = ""
                        Case ""
                            값 = ahdm
                        Case ""
                            값 = ahdr
                        Case ""
                            값 = ahdi
                        Case ""
                            값 = ahcr
                        Case ""
                            값 = ahdx
                        Case ""
                            값 = ahdy
                        Case ""
                            값 = ahdz
                        Case ""
                            값 = ahea
                        Case ""
                            값 = aheb
                        Case ""
                            값 = ahec
                        Case ""
                            ' Margin rate against the absolute sales total: ahcc of 150 over ahbw
                            ' of -1000 gives 15. A zero sales total gives 0.
                            If ahbw = 0 Then
                                값 = 0
                            Else
                                값 = ahcc / util.ABS(ahbw) * 100
                            End If
                        Case ""
                            값 = ahfg
                        ' Sales less commission, and below it the matching rate. ahby 1000 and
                        ' ahfg 80 give 920 and 92; a zero ahby gives a rate of 0.
                        Case ""
                            값 = ahby - ahfg
                        Case ""
                            If ahby = 0 Then
                                값 = 0
                            Else
                                값 = (ahby - ahfg) / ahby * 100
                            End If
                        Case ""
                            값 = util.NullToNum(dt거래처.Rows(행번호)(""))
                        ' An unknown name sets 건너뛰기, so the cell is left as it is.
                        Case Else
                            건너뛰기 = True
                    End Select
                Else
                    Select Case s프로파일(jj, 1).ToString
                        Case "", "", "", "", "", ""
                            건너뛰기 = True
                        Case Else
                            With dt거래처.Rows(행번호)
                                ' With a number format, the column is read as a number with null
                                ' as 0; without one, it is read as text with null as blank.
                                If s프로파일(jj, 4) <> "" Then
                                    값 = util.NullToNum(.Item(util.SUBS(필드식, CInt(CDbl(접두) + 1), 10000000)))
                                Else
                                    값 = util.chkNull(.Item(util.SUBS(필드식, CInt(CDbl(접두) + 1), 10000000)), "")
                                End If
                            End With
                    End Select
                End If
                If 건너뛰기 Then Continue For
                ' Unformatted items are written as plain text. When drTYPE matches, f숫자소트변환
                ' produces the text; otherwise TRA applies the item's format.
                If s프로파일(jj, 4) = "" Then
                    frm출력.fpS.Cells(행번호, jj - 1).Text = CStr(값)
                ElseIf util.drTYPE(값) = "" Then
                    frm출력.fpS.Cells(행번호, jj - 1).Text = CStr(frm출력.f숫자소트변환(CDec(값), CStr(s프로파일(jj, 4))))
                Else
                    frm출력.fpS.Cells(행번호, jj - 1).Text = util.TRA(CDec(값), CStr(s프로파일(jj, 4)), "", -1, -1)
                End If
            Next jj

            ' Receivable mode drops rows whose closing balance is 0 or less, and payable mode
            ' drops those at 0 or more. Every remaining row must still pass the print-all option
            ' or have at least one ticked figure that is non-zero.
            ahbe = True
            If rd미수.Checked And 전월잔액 + ahbv <= 0 Then
                ahbe = False
            ElseIf rd미지급.Checked And 전월잔액 + ahbv >= 0 Then
                ahbe = False
            ElseIf Not (ck전체출력.Checked OrElse
                        ck당월매출.Checked And Not ahbw = 0 OrElse
                        ck당월입금.Checked And Not ahcb = 0 OrElse
                        ck당월매입.Checked And Not ahca = 0 OrElse
                        ck당월출금.Checked And Not ahbz = 0 OrElse
                        ck전월잔액.Checked And Not 전월잔액 = 0 OrElse
                        ck당월발생.Checked And Not ahbv = 0 OrElse
                        ck당월잔액.Checked And Not 당월잔액 = 0) Then
                ahbe = False
            End If
            ' Kept rows move up to 출력행. 출력행 never passes 행번호, so a copy only overwrites a row
            ' already handled; with partner 1 dropped, partner 2's cells are copied into row 1.
            If ahbe Then
                출력행 = 출력행 + 1
                If 출력행 <> 행번호 Then
                    For jj = 0 To frm출력.fpS.ColumnCount - 1
                        frm출력.fpS.Cells(출력행, jj).Value = frm출력.fpS.Cells(행번호, jj).Value
                    Next jj
                End If
            End If
        Next 행번호

        ' Cuts the sheet down to the kept rows; the connection is not needed after this.
        frm출력.fpS.RowCount = 출력행 + 1
        cn.Close()
        ' When no row is kept, the print form is disposed and ahai stays unset.
        If frm출력.fpS.RowCount = 0 Then
            frm출력.Dispose()
            Me.Cursor = Cursors.Arrow
            Thread시작버튼처리(False)
            MsgBox("", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Text-message mode needs one particular item as the first column and at least six
        ' columns. Each row's first six cell texts, plus two blanks, become one entry of
        ' config.xSMS메시지, and xSMS연동금지 stays raised while the list is filled.
        If 문자메시지출력 Then
            If util.HSCAN(frm출력.spFIELD, "") = -1 OrElse frm출력.pos("", True) <> 0 Then
                frm출력.Dispose()
                Me.Cursor = Cursors.Arrow
                Thread시작버튼처리(False)
                MsgBox("", MsgBoxStyle.Information, "")
                frm출력.Dispose()
                Exit Sub
            End If
            If frm출력.fpS.ColumnCount < 6 Then
                frm출력.Dispose()
                Me.Cursor = Cursors.Arrow
                Thread시작버튼처리(False)
                MsgBox("", MsgBoxStyle.Critical, "")
                frm출력.Dispose()
                Exit Sub
            End If
            config.xSMS연동금지 = True
            For 행번호 = 0 To frm출력.fpS.RowCount - 1
                config.xSMS메시지.Add(New String() {frm출력.fpS.Cells(행번호, 0).Text, frm출력.fpS.Cells(행번호, 1).Text, frm출력.fpS.Cells(행번호, 2).Text, frm출력.fpS.Cells(행번호, 3).Text, frm출력.fpS.Cells(행번호, 4).Text, frm출력.fpS.Cells(행번호, 5).Text, "", ""})
            Next 행번호
            config.xSMS연동금지 = False
        ElseIf 디엠라벨출력 Then
            config.x외부거래처연동금지 = True
            config.x외부거래처코드 = New ArrayList
            For 행번호 = 0 To frm출력.fpS.RowCount - 1
                config.x외부거래처코드.Add(frm출력.fpS.Cells(행번호, frm출력.pos("", True)).Text)
            Next 행번호
            config.x외부거래처연동금지 = False
        Else
            ' Normal mode shows the sheet with totals, driven by the subtotal options set above.
            frm출력.P합계표시(ck소계.Checked, False, "배열주기", 0, ck한건소계표시.Checked, 1, ck소계만출력.Checked)
        End If
        ' Reached only after the report has been built and handed on.
        ahai = True
    End Sub
End Class
