Option Strict Off
Option Explicit On
Imports dzNet
Imports System.Data.OleDb
Partial Public Class GURMAN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a multi-partner report in two passes. The first pass queries each checked partner's
    ''' transactions into its own DataTable in xa거래일 and records the partner in 순서배열. The second
    ''' pass gives each kept partner one sheet of fpPRINT, with a title entry and the body that
    ''' matches the chosen form. A table is removed whenever its partner is skipped, so xa거래일(N),
    ''' 순서배열(N), sheet N and a복수쉬트Title(N) always refer to the same partner.
    ''' </summary>
    Private Sub 복수거래처출력()
        Dim da As OleDbDataAdapter
        Dim MaxYY As Integer
        Dim MM, 일자YY As Integer
        Dim i As Int32
        Dim N As Integer
        Dim For_N_1 As Integer
        Dim Temp_i1 As Integer
        Dim Tmp As String

        ' 호표시 is the shared filter fragment appended to every partner query; this checkbox picks
        ' rows with 자료내림 > 0 or rows with 자료내림 = 0, so the two choices never overlap.
        If ck현금거래내역표시.Checked = True Then
            호표시 = " and 거래.자료내림 > 0 "
        Else
            호표시 = " and 거래.자료내림 = 0 "
        End If

        ' For these two MAINWORK settings, rows whose grp is empty are excluded.
        If config.MAINWORK = "생산판지" Or config.MAINWORK = "상자제조업" Then
            호표시 = 호표시 + " AND grp <> ''"
        End If

        ' Each unchecked option adds one more exclusion; every fragment begins with " AND", so
        ' they can be appended in any combination and still form a valid WHERE tail.
        If ck견적내역.Checked = False Then
            호표시 = 호표시 + " AND grp <> 'EA'"
        End If
        If ck발수주내역.Checked = False Then
            호표시 = 호표시 + " AND vat>0 "
        End If
        If ckAS내역인쇄.Checked = False Then
            호표시 = 호표시 & " AND substring(거래.제조사,1,2)<>'AS'"
        End If

        호표시 = 호표시 & " "


        ' 순서배열 is emptied so that the Length = 0 check after the loop can tell that no partner
        ' produced data; xa거래일 also starts as a new list.
        ReDim 순서배열(-1)
        Dim weoKon As New OleDbConnection(config.ConnStr)
        xa거래일 = New Collections.ArrayList
        weoKon.Open()

        '  전표조합
        MaxYY = config.x서버시계.Year
        ' When 거래 for the year after the server clock's year is listed in x전체테이블, MaxYY is raised
        ' by one so that later table is included when the query is expanded.
        If StrASCAN(config.x전체테이블, "거래" & cYY(MaxYY + 1)) > -1 Then MaxYY = MaxYY + 1
        Dim strSql As String

        ' Column 1 of each checked list item holds the partner key as text; CInt throws if that
        ' text is not numeric.
        For Each index As Int32 In lv복수거래처.CheckedIndices
            Dim 거래처ptr = CInt(lv복수거래처.Items(index).SubItems(1).Text)

            i = 0
            ' A fresh table is appended and nLastIdxDT points at it, so Fill and the removal below
            ' both act on this partner's table.
            xa거래일.Add(New System.Data.DataTable)
            nLastIdxDT = xa거래일.Count - 1
            ' By default a row belongs to the partner when either 거래처ptr or lngoodsno_OLD equals
            ' its key.
            Dim 조건 As String = "거래처ptr=" & 거래처ptr & " OR lngoodsno_OLD=" & 거래처ptr

            ' Under cfgFWORK = 8, the sender and receiver checkboxes also bring in pbyunpum. In
            ' SQL, AND binds tighter than OR, so in the receiver-only case "pbyunpum=0 AND
            ' 거래처ptr=x" is one term; the whole condition is wrapped in parentheses when added to
            ' the WHERE.
            If config.cfgFWORK = 8 Then
                If ck발신처검색.Checked = True And ck수신처검색.Checked = True Then
                    조건 = "거래처ptr=" & 거래처ptr & " OR lngoodsno_OLD=" & 거래처ptr & " OR pbyunpum=" & 거래처ptr
                ElseIf ck수신처검색.Checked = True Then
                    조건 = "거래처ptr=" & 거래처ptr & " OR lngoodsno_OLD=" & 거래처ptr & " OR pbyunpum=0 AND 거래처ptr=" & 거래처ptr
                ElseIf ck발신처검색.Checked = True Then
                    조건 = "lngoodsno_OLD=" & 거래처ptr & " OR pbyunpum=" & 거래처ptr
                Else
                    조건 = "(거래처ptr=" & 거래처ptr & " OR lngoodsno_OLD=" & 거래처ptr & ")"
                End If

            End If


            ' The inner derived table left-joins 거래 to _Pre_거래 only where fbaljucode is non-empty.
            ' It exposes _ptr, which is pbyunpum when that is non-zero and 거래처ptr otherwise, and
            ' it is aliased back to 거래 so the outer select can keep qualifying columns with 거래.
            strSql = " from (SELECT 거래.*,substring(거래.품명,1,1) as grp2,iif(거래.pbyunpum=0,거래.거래처ptr,거래.pbyunpum) as _ptr,_Pre_거래.규격,_Pre_거래.수량 as pbasu,_Pre_거래.단가 as pbdanga,_Pre_거래.바코드 as 바코드_서브 " _
                & " from (거래 left join _Pre_거래 on (거래.fno=_Pre_거래.fbaljucode and _Pre_거래.fbaljucode>'')) ) as 거래 "
            ' 바코드 becomes 전표번호 + nds*0.0001 when a joined sub-barcode is positive, so nds 3 on
            ' slip 100 gives 100.0003; otherwise it is 품명. 전표월 is 전표번호 DIV 10000, and 전표번호 gets a
            ' "-" prefix when the 7th character of 일자 is "-". 연체금 is 0 or 부가세보정 for 품명 starting
            ' with 해약정정, and characters 11–19 of 품명 otherwise. A 규격 of "-" is blanked.
            strSql = "select iif(바코드_서브>0,전표번호+nds*0.0001,품명) as 바코드 ,전표번호 DIV 10000 as 전표월,iif(substring(일자,7,1)='-','-','') & 전표번호 as 전표번호 , 거래.fno as 전표보기키 ,지업사 as 담당,제조사 as 관리번호, " _
                & "cy1 as nds, " _
                & " 거래.ckvat as 마감여부, " _
                & " iif(substring(거래.품명,1,4)='해약정정',if(혜택=0,0,부가세보정),substring(거래.품명,11,9)) as 연체금,품명,단위,수량,옵션,일자,대리점,현장,vat as 공급가액,상담자 as 거래상태,수량단가,거래.pbdanga as 매입수량단가 " _
                & ",IIf([_Pre_거래.규격 | 거래.규격]='-', '', [_Pre_거래.규격 | 거래.규격]) AS 규격 " & strSql
            ' Only undeleted rows at or after yymmdd전표시 are read (a string comparison), and there
            ' is no upper bound here.
            strSql = strSql & " where 거래.삭제=0 " & 호표시 & " AND (" & 조건 & ") AND 거래.전표번호>='" & yymmdd전표시 & "'"
            ' ORDER BY 품명 is appended after whatever util.UNION_ALL_전표 returns, so the sort
            ' applies to the statement as a whole.
            strSql = util.UNION_ALL_전표(a전표테이블, MaxYY, strSql, 1) & " ORDER BY 품명 "
            da = New OleDbDataAdapter(strSql, weoKon)

            ' If any query fails, the cursor and controls are restored and the whole print is
            ' abandoned, leaving the tables already filled in xa거래일.
            Try
                da.Fill(xa거래일(nLastIdxDT))
            Catch ex As Exception
                Cursor = Cursors.Arrow
                Call F실행상태설정(False)
                MsgBox(ex.Message)
                Exit Sub
            End Try

            WheDT = xa거래일(nLastIdxDT)
            ' This temporary filter only decides whether the partner has rows at or after yymmdd전표
            ' when "거래있는곳만" is checked.
            WheDT.DefaultView.RowFilter = "전표번호>='" & yymmdd전표 & "'"
            ' A kept partner adds its key to 순서배열; a dropped partner's table is removed, which
            ' keeps the two lists index-aligned.
            If ck거래있는곳만.Checked = False Or WheDT.DefaultView.Count > 0 Then
                WheDT.DefaultView.RowFilter = Nothing
                i = i + WheDT.Rows.Count * 2
                AADD(순서배열, 거래처ptr)
            Else
                xa거래일.RemoveAt(nLastIdxDT)
            End If
            ' The filter is cleared on both paths so later readers of the table see every row.
            WheDT.DefaultView.RowFilter = Nothing
        Next


        ' A second query loads every 거래 row between the four-digit forms of the start and end
        ' dates into a전표. The ? placeholders are positional under OLE DB, so the order in which
        ' parameters are added matters, not their names.
        strSql = "Select 전표번호,당일,거래처ptr As ptr,품명,규격,수량,수량단가 From 거래  " _
            & "Where 전표번호 Between ? AND ?"
        da = New OleDbDataAdapter(strSql, weoKon)
        da.SelectCommand.Parameters.AddWithValue("@from", YEAR4(yymmdd전표시))
        da.SelectCommand.Parameters.AddWithValue("@to", YEAR4(yymmdd전표))
        a전표 = New System.Data.DataTable
        da.Fill(a전표)


        weoKon.Close()

        ' l_i holds the row counter that becomes the progress bar maximum.
        Dim l_i As Int32 = i
        ' If no partner was kept, the user is told there is no data and nothing is printed.
        If 순서배열.Length = 0 Then
            Cursor = Cursors.Arrow
            Call F실행상태설정(False)
            MsgBox("거래자료가 없습니다." & vbCrLf)
            Exit Sub
        End If


        ' The previous two months are found by stepping back one month at a time and wrapping to
        ' 12 with a year decrement. For month 02, 전월 is 01 of the same year and 전전월 is 12 of the
        ' prior year; for month 01 they are 12 and 11 of the prior year.
        nowYYMM1 = drLEFT(yymmdd전표, 5)
        일자YY = nYY4(nowYYMM1)
        MM = CInt(Val(SUBS(nowYYMM1, 4, 2)))
        MM = MM - 1
        If MM < 1 Then
            MM = 12
            일자YY = 일자YY - 1
        End If
        전월YYMM = cYY(일자YY) & "년" & STRZERO(MM, 2)

        MM = MM - 1
        If MM < 1 Then
            MM = 12
            일자YY = 일자YY - 1
        End If
        전전월YYMM = cYY(일자YY) & "년" & STRZERO(MM, 2)

        ' Rows 1–3 of a월 take 전전월's month label, rows 4–6 take 전월's, and rows 7–9 take fixed
        ' labels; column 2 of every row holds zero formatted with xxPICGUM.
        a월(1, 1) = SUBS(전전월YYMM, 4, 2) & "월"
        a월(2, 1) = SUBS(전전월YYMM, 4, 2) & "월"
        a월(3, 1) = SUBS(전전월YYMM, 4, 2) & "월"

        a월(4, 1) = SUBS(전월YYMM, 4, 2) & "월"
        a월(5, 1) = SUBS(전월YYMM, 4, 2) & "월"
        a월(6, 1) = SUBS(전월YYMM, 4, 2) & "월"
        a월(7, 1) = "제품"
        a월(8, 1) = "덕지"
        a월(9, 1) = "합계"
        For N = 1 To 9
            a월(N, 2) = TRG(0, xxPICGUM, "")
        Next


        fpPRINT.Title = "거래처별 명단"


        ' nPRN폼 is the 1-based combo index. With several partners, ntmp is -1, so the
        ' automatic-accounting override here and at the sheet loop can apply only when exactly one
        ' partner is printed and its 거래처分類 is 10 or more; in that case form 5 is forced.
        nPRN폼 = cb출력양식.SelectedIndex + 1
        If 순서배열.Length > 1 Then

            fpPRINT.is일반멀티쉬트 = True
            ntmp = -1
        Else
            fpPRINT.is일반멀티쉬트 = False
            ntmp = DBUtil.GuraeRead("select 거래처分類 from 생산거래처 where lngoodsno=?", 순서배열(0), False, False)

            If ck회계거래처자동회계용.Checked = True And ntmp >= 10 Then
                nPRN폼 = 5
            End If

        End If


        ' A new list receives one title entry per sheet in the loop below.
        fpPRINT.a복수쉬트Title = New Collections.ArrayList
        ' Forms 1, 4 and 6 take their columns from a saved layout string, while forms 2, 3 and 5
        ' use fixed column sets.
        Select Case nPRN폼
            Case 1, 4, 6
                Select Case nPRN폼
                    Case 1
                        fpPRINT.c환경폭디폴트 = "환경폭_양식1"
                        fpPRINT.c환경폰트디폴트 = "환경폰트_양식1"
                        fpPRINT.Text = "거래처별 원장서식"
                        Temp_aU = FreeFormUtil.F037_거래처원장세부(37)
                        Temp_KEY = "환경폭_양식1"
                        Temp_SUBKEY = ""
                    Case 4
                        fpPRINT.c환경폭디폴트 = "환경폭_양식4"
                        fpPRINT.c환경폰트디폴트 = "환경폰트_양식4"
                        fpPRINT.Text = "제품별 단가서식"
                        Temp_aU = FreeFormUtil.F037_거래처원장세부(38)
                        Temp_KEY = "환경폭_양식4"
                        Temp_SUBKEY = ""
                    Case 6
                        fpPRINT.c환경폭디폴트 = "환경폭_양식6"
                        fpPRINT.c환경폰트디폴트 = "환경폰트_양식6"
                        fpPRINT.Text = "거래처별 수익서식"
                        Temp_aU = FreeFormUtil.F037_거래처원장세부(39)
                        Temp_KEY = "환경폭_양식6"
                        Temp_SUBKEY = ""
                End Select

                ' The saved layout under Temp_KEY is used unless MAINWORK is 농산물 or its leading
                ' count is 0; in those cases the default in Temp_aU(0, 0) is used.
                Tmp = cfgRead(Temp_KEY, CStr(Temp_aU(0, 0)), "")
                If config.MAINWORK = "농산물" OrElse (Val(SUBS(Tmp, 1, 2)) = 0) Then
                    Tmp = CStr(Temp_aU(0, 0))
                End If
                ' The count is read from characters 1–2. The N-th column index comes from the two
                ' characters at 4N−1, so the entries sit at 3–4, 7–8, 11–12 and so on.
                For_N_1 = CInt(Val(SUBS(Tmp, 1, 2)))
                ' An invalid layout ends the print with only the cursor restored.
                If CHK_FORM(For_N_1, Temp_aU.GetUpperBound(0), Tmp, "") = False Then
                    Cursor = Cursors.Arrow
                    Exit Sub
                End If
                ' Each column takes its name from column 1 of its Temp_aU row, its format from
                ' column 2 (except the first column, which is always unformatted) and column 3's
                ' value. Slot 4 holds the row index minus one, and slot 3 is left unset.
                ReDim fpPRINT.spFIELD(For_N_1 - 1, 4)
                For N = 1 To For_N_1
                    Temp_i1 = CInt(Val(SUBS(Tmp, 4 * N - 1, 2)))
                    fpPRINT.spFIELD(N - 1, 0) = Temp_aU(Temp_i1, 1)
                    If N = 1 Then
                        fpPRINT.spFIELD(N - 1, 1) = ""
                    Else
                        fpPRINT.spFIELD(N - 1, 1) = Temp_aU(Temp_i1, 2)
                    End If
                    fpPRINT.spFIELD(N - 1, 2) = Temp_aU(Temp_i1, 3)
                    fpPRINT.spFIELD(N - 1, 4) = Temp_i1 - 1
                Next
                fpPRINT.F항목변경값불러오기(Temp_KEY, 0)
            Case 2, 3
                fpPRINT.c환경폭디폴트 = "환경폭_양식2"
                fpPRINT.c환경폰트디폴트 = "환경폰트_양식2"
                If nPRN폼 = 2 Then
                    fpPRINT.Text = "거래처별 원장요약서식"
                Else
                    fpPRINT.Text = "계정별 명단"
                End If
                With fpPRINT
                    ' Forms 2 and 3 share seven fixed columns; only the code, name and amount
                    ' columns get a number format.
                    ReDim .spFIELD(6, 2)
                    .spFIELD(0, 0) = "번호" : .spFIELD(0, 1) = "" : .spFIELD(0, 2) = ""
                    .spFIELD(1, 0) = "계정코드" : .spFIELD(1, 1) = "" : .spFIELD(1, 2) = ""
                    .spFIELD(2, 0) = "계정명" : .spFIELD(2, 1) = "" : .spFIELD(2, 2) = ""
                    .spFIELD(3, 0) = "거래처코드" : .spFIELD(3, 1) = xxPICEA : .spFIELD(3, 2) = ""
                    .spFIELD(4, 0) = "거래처명" : .spFIELD(4, 1) = xxPICGUM : .spFIELD(4, 2) = ""
                    .spFIELD(5, 0) = "금액" : .spFIELD(5, 1) = xxPICGUM : .spFIELD(5, 2) = ""
                    .spFIELD(6, 0) = "총계" : .spFIELD(6, 1) = xxPICGUM : .spFIELD(6, 2) = ""
                End With


            Case 5
                fpPRINT.c환경폭디폴트 = "환경폭_양식5"
                fpPRINT.c환경폰트디폴트 = "환경폰트_양식1"
                fpPRINT.Text = "거래처분개 요약서식"
                With fpPRINT
                    ' Form 5 has three 금액 columns, each marked 합계 in its third field.
                    ReDim .spFIELD(5, 2)
                    .spFIELD(0, 0) = "적요" : .spFIELD(0, 1) = "" : .spFIELD(0, 2) = ""
                    .spFIELD(1, 0) = "계정과목" : .spFIELD(1, 1) = "" : .spFIELD(1, 2) = ""
                    .spFIELD(2, 0) = "거래처" : .spFIELD(2, 1) = "" : .spFIELD(2, 2) = ""
                    .spFIELD(3, 0) = "금액" : .spFIELD(3, 1) = xxPICGUM : .spFIELD(3, 2) = "합계"
                    .spFIELD(4, 0) = "금액" : .spFIELD(4, 1) = xxPICGUM : .spFIELD(4, 2) = "합계"
                    .spFIELD(5, 0) = "금액" : .spFIELD(5, 1) = xxPICGUM : .spFIELD(5, 2) = "합계"
                End With


        End Select

        With fpPRINT
            ' spEXTEND lists 64 extra field names (indices 0–63); only entries 3 and 5–8 carry a
            ' second-column name.
            ReDim .spEXTEND(63, 1)
            .spEXTEND(0, 0) = "거래처코드" : .spEXTEND(0, 1) = ""
            .spEXTEND(1, 0) = "거래처명" : .spEXTEND(1, 1) = ""
            .spEXTEND(2, 0) = "-" : .spEXTEND(2, 1) = ""
            .spEXTEND(3, 0) = "전화번호" : .spEXTEND(3, 1) = "전화번호"
            .spEXTEND(4, 0) = "담당" : .spEXTEND(4, 1) = ""
            .spEXTEND(5, 0) = "대표자" : .spEXTEND(5, 1) = "대표자"
            .spEXTEND(6, 0) = "대표전번" : .spEXTEND(6, 1) = "대표전번"
            .spEXTEND(7, 0) = "대표휴대폰" : .spEXTEND(7, 1) = "대표휴대폰"
            .spEXTEND(8, 0) = "대표회사명" : .spEXTEND(8, 1) = "대표회사"
            .spEXTEND(9, 0) = "수신자명" : .spEXTEND(9, 1) = ""
            .spEXTEND(10, 0) = "까이만" : .spEXTEND(10, 1) = ""
            .spEXTEND(11, 0) = "가나다" : .spEXTEND(11, 1) = ""
            .spEXTEND(12, 0) = "첫글자" : .spEXTEND(12, 1) = ""
            .spEXTEND(13, 0) = "거래처번호" : .spEXTEND(13, 1) = ""
            .spEXTEND(14, 0) = "수신자구분" : .spEXTEND(14, 1) = ""
            .spEXTEND(15, 0) = "수신자부서" : .spEXTEND(15, 1) = ""
            .spEXTEND(16, 0) = "수신자직위" : .spEXTEND(16, 1) = ""
            .spEXTEND(17, 0) = "통화번호" : .spEXTEND(17, 1) = ""
            .spEXTEND(18, 0) = "내선번호" : .spEXTEND(18, 1) = ""
            .spEXTEND(19, 0) = "phoneno" : .spEXTEND(19, 1) = ""
            .spEXTEND(20, 0) = "문자" : .spEXTEND(20, 1) = ""
            .spEXTEND(21, 0) = "주소" : .spEXTEND(21, 1) = ""
            .spEXTEND(22, 0) = "컴온호" : .spEXTEND(22, 1) = ""

            .spEXTEND(23, 0) = "자동문자" : .spEXTEND(23, 1) = ""
            .spEXTEND(24, 0) = "짧은날짜" : .spEXTEND(24, 1) = ""
            .spEXTEND(25, 0) = "짧은날짜2" : .spEXTEND(25, 1) = ""
            .spEXTEND(26, 0) = "출고금액" : .spEXTEND(26, 1) = ""
            .spEXTEND(27, 0) = "반품금액" : .spEXTEND(27, 1) = ""
            .spEXTEND(28, 0) = "자기금액" : .spEXTEND(28, 1) = ""


            .spEXTEND(29, 0) = "계산서번호" : .spEXTEND(29, 1) = ""
            .spEXTEND(30, 0) = "계산서금액" : .spEXTEND(30, 1) = ""
            .spEXTEND(31, 0) = "보정금액" : .spEXTEND(31, 1) = ""

            .spEXTEND(32, 0) = "이월금액" : .spEXTEND(32, 1) = ""
            .spEXTEND(33, 0) = "전월합계(최초해야 할 거래처수)" : .spEXTEND(33, 1) = ""
            .spEXTEND(34, 0) = "정산_전월합계_일자" : .spEXTEND(34, 1) = ""
            .spEXTEND(35, 0) = "정산_전월합계_일자" : .spEXTEND(35, 1) = ""
            .spEXTEND(36, 0) = "제품_전월합계 | 입금_전월합계" : .spEXTEND(36, 1) = ""
            .spEXTEND(37, 0) = "제품_전월합계_일자 | 입금_전월합계_일자" : .spEXTEND(37, 1) = ""
            .spEXTEND(38, 0) = "제품_전월합계_일자 | 입금_전월합계_일자" : .spEXTEND(38, 1) = ""

            .spEXTEND(39, 0) = "조정_전월합계_이월" : .spEXTEND(39, 1) = ""
            .spEXTEND(40, 0) = "조정_전월합계_이월" : .spEXTEND(40, 1) = ""

            .spEXTEND(41, 0) = "당월발생합계(최초해야 할 거래처수)" : .spEXTEND(41, 1) = ""
            .spEXTEND(42, 0) = "정산_당월발생합계_일자" : .spEXTEND(42, 1) = ""

            .spEXTEND(43, 0) = "제품_당월발생합계 | 입금_당월합계" : .spEXTEND(43, 1) = ""
            .spEXTEND(44, 0) = "제품_당월발생합계_일자 | 입금_당월합계_일자" : .spEXTEND(44, 1) = ""

            .spEXTEND(45, 0) = "F" : .spEXTEND(45, 1) = ""
            .spEXTEND(46, 0) = "G" : .spEXTEND(46, 1) = ""
            .spEXTEND(47, 0) = "N" : .spEXTEND(47, 1) = ""


            .spEXTEND(48, 0) = "조정_전월합계_일자" : .spEXTEND(48, 1) = ""
            .spEXTEND(49, 0) = "조정_당월발생합계_일자" : .spEXTEND(49, 1) = ""
            .spEXTEND(50, 0) = "정산_전월합계_이월" : .spEXTEND(50, 1) = ""
            .spEXTEND(51, 0) = "정산_당월발생합계_이월" : .spEXTEND(51, 1) = ""
            .spEXTEND(52, 0) = "조정_전월합계_발주" : .spEXTEND(52, 1) = ""

            .spEXTEND(53, 0) = "조정_당월발생합계_발주" : .spEXTEND(53, 1) = ""

            .spEXTEND(54, 0) = "정산_전월합계_발주" : .spEXTEND(54, 1) = ""
            .spEXTEND(55, 0) = "전월합계(최초해야 할 거래처수)" : .spEXTEND(55, 1) = ""
            .spEXTEND(56, 0) = "조정_전월합계_발주s" : .spEXTEND(56, 1) = ""
            .spEXTEND(57, 0) = "조정_전월합계_발주k" : .spEXTEND(57, 1) = ""

            .spEXTEND(58, 0) = "정산_전월합계_발주" : .spEXTEND(58, 1) = ""
            .spEXTEND(59, 0) = "전월합계(최초해야 할 거래처수)" : .spEXTEND(59, 1) = ""


            .spEXTEND(60, 0) = "번호" : .spEXTEND(60, 1) = ""
            .spEXTEND(61, 0) = "발신처" : .spEXTEND(61, 1) = ""
            .spEXTEND(62, 0) = "수신처" : .spEXTEND(62, 1) = ""
            .spEXTEND(63, 0) = "품목" : .spEXTEND(63, 1) = ""
        End With

        ' When unit printing is checked, both print forms are defined with False as the first
        ' argument, so fpPRINT and fpPRINT3 are always defined alike.
        If ck단위인쇄.Checked = True Then
            fpPRINT.fp정의(False, True)
        Else
            fpPRINT.fp정의(True, True)
        End If

        ' fpPRINT3 is registered in al독립폼 and given the same spFIELD and spEXTEND arrays. These
        ' are array references, so both forms share one set of definitions; its fpS is later
        ' passed to fp원장서식.
        fpPRINT3 = New frmPRINT
        config.al독립폼.Add(New Object() {fpPRINT3, ""})
        fpPRINT3.spFIELD = fpPRINT.spFIELD
        fpPRINT3.spEXTEND = fpPRINT.spEXTEND

        If ck단위인쇄.Checked = True Then
            fpPRINT3.fp정의(False, True)
        Else
            fpPRINT3.fp정의(True, True)
        End If

        PBar1.Maximum = l_i
        PBar1_Variable = 0
        Cursor = Cursors.Arrow
        ' The e-mail partner, company name and mobile are always taken from the first partner,
        ' even when several sheets are printed.
        fpPRINT.is복수공급자로표시 = True
        fpPRINT.p이메일거래처 = 순서배열(0)
        fpPRINT.p상호 = CStr(DBUtil.GuraeRead("select 상호 from 생산거래처 where lngoodsno=?", 순서배열(0), False, False))
        fpPRINT.p휴대폰 = CStr(DBUtil.GuraeRead("select 휴대폰 from 생산거래처 where lngoodsno=?", 순서배열(0), False, False))

        ' The per-partner supplier setting is read only for a single partner with a positive key,
        ' a positive svRCOMP and VIP유료(False) true.
        If 순서배열.Length = 1 Then
            mCust = 순서배열(0)
            If mCust > 0 And (config.svRCOMP > 0 And VIP유료(False)) Then
                fpPRINT.n거래처별_복수공급자 = DBUtil.GuraeRead("select 회사日誌 from 생산거래처 where lngoodsno=?", 순서배열(0), False, False)
            End If
        End If
        ' The ledger partner is set only when the "회사명표시" pass check succeeds, the form is 1, 4 or
        ' 6, and one partner is printed.
        If ChkPass("회사명표시", 69, "") = True Then
            If nPRN폼 = 1 Or nPRN폼 = 4 Or nPRN폼 = 6 Then
                If 순서배열.Length = 1 Then
                    fpPRINT.n거래처원장거래처 = 순서배열(0)
                End If
            End If
        End If

        ' s지난거래처 remembers the last plain sheet name, so two adjacent partners with the same name
        ' can be told apart.
        Dim s전화번호항목 As String = ""
        Dim s지난거래처 As String = ""
        For N = 0 To 순서배열.Length - 1
            mCust = 순서배열(N)
            mCustName = CStr(DBUtil.GuraeRead("select 상호 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
            ' A False from PRT for any partner stops the loop, leaving any sheets already built in
            ' place.
            If PRT(N, 순서배열(N)) = False Then
                Call F실행상태설정(False)
                Exit Sub
            End If

            ' Sheet 0 already exists, so a clone of fpS is added only from the second partner on;
            ' this keeps fp.Sheets(N) in step with N.
            If N > 0 Then
                fpPRINT.fp.Sheets.Add(fpUTIL.fpClone(fpPRINT.fpS))
            End If
            ' Only the first partner's details set fpPRINT's main Title and SubTitle; every sheet
            ' gets its own title entry further down.
            If N = 0 Then
                fpPRINT.c팩스번호 = CStr(DBUtil.GuraeRead("select 팩스 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
                사업번호 = CStr(DBUtil.GuraeRead("select 사업번호 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
                관리번호 = CStr(DBUtil.GuraeRead("select 제조사 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
                전화번호 = CStr(DBUtil.GuraeRead("select 전화번호 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
                팩스번호 = CStr(DBUtil.GuraeRead("select 팩스 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
                주소 = CStr(DBUtil.GuraeRead("select 인터넷주소 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
                담당 = CStr(DBUtil.GuraeRead("select 지업사 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
                EMAIL = CStr(DBUtil.GuraeRead("select EMAIL from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
                휴대폰 = CStr(DBUtil.GuraeRead("select 휴대폰 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))

                ' The contact line is built in a fixed order, and each part appears only when its
                ' box is checked and its value is not blank. For example, with Tel and Fax
                ' checked, 전화번호 "123" and a blank fax, the line is "Tel:123 , ".
                s전화번호항목 = ""

                If ck사업번호.Checked = True AndAlso 사업번호.Trim <> "" Then
                    s전화번호항목 = s전화번호항목 & "사업번호:" & 사업번호 & ", "
                End If

                If ck전화번호.Checked = True AndAlso 전화번호.Trim <> "" Then
                    s전화번호항목 = s전화번호항목 & "Tel:" & 전화번호 & " , "
                End If
                If ck팩스.Checked = True AndAlso 팩스번호.Trim <> "" Then
                    s전화번호항목 = s전화번호항목 & "Fax:" & 팩스번호 & " , "
                End If
                If ck관리코드.Checked = True AndAlso 관리번호.Trim <> "" Then
                    s전화번호항목 = s전화번호항목 & "ID:" & 관리번호 & ", "
                End If
                If ck담당.Checked = True AndAlso 담당.Trim <> "" Then
                    s전화번호항목 = s전화번호항목 & 담당 & "/ "
                End If

                If ck주소.Checked = True AndAlso 주소.Trim <> "" Then
                    s전화번호항목 = s전화번호항목 & 주소 & "/ "
                End If

                If ck이메일.Checked = True AndAlso EMAIL.Trim <> "" Then
                    s전화번호항목 = s전화번호항목 & EMAIL & "/ "
                End If

                If ck휴대폰.Checked = True AndAlso 휴대폰.Trim <> "" Then
                    s전화번호항목 = s전화번호항목 & 휴대폰 & "/ "
                End If

                If ck내부코드.Checked = True Then
                    s전화번호항목 = s전화번호항목 & "내부코드:" & CStr(mCust) & vbCrLf
                End If

                ' With 사업번호표시 = 0 and a non-blank number, the suffix is " (number)". A setting of
                ' 1 gives " (key)" even when the number is blank, and any other case gives an
                ' empty suffix, including 0 with a blank number.
                If 사업번호.Trim <> "" AndAlso cfg숫자("사업번호표시", "", "") = 0 Then
                    사업번호 = " (" & 사업번호 & ")"
                ElseIf cfg숫자("사업번호표시", "", "") = 1 Then
                    사업번호 = " (" & mCust & ")"
                Else
                    사업번호 = ""
                End If


                ' Ledger forms use the partner name or Temp_Title as the Title, depending on
                ' ck상호타이틀; the other forms keep "거래처별 명단" and show the key in parentheses instead
                ' of the 사업번호 suffix.
                If nPRN폼 = 1 Or nPRN폼 = 4 Or nPRN폼 = 6 Then

                    If ck상호타이틀.Checked = True Then
                        fpPRINT.Title = mCustName
                        fpPRINT.SubTitle = New String() {mCustName & 사업번호, YEAR4(yymmdd전표시) & "부터" & YEAR4(yymmdd전표), s전화번호항목}
                    Else
                        fpPRINT.Title = Temp_Title
                        fpPRINT.SubTitle = New String() {mCustName & 사업번호, YEAR4(yymmdd전표시) & "부터" & YEAR4(yymmdd전표), s전화번호항목}
                    End If
                Else
                    fpPRINT.SubTitle = New String() {mCustName & "(" & mCust & ")", YEAR4(yymmdd전표시) & "부터" & YEAR4(yymmdd전표), s전화번호항목}
                End If
            End If

            ' The per-sheet title falls back to "서식" when no 바코드Title is configured.
            Temp_Title = cfgRead("환경기본", "바코드Title", "")
            If Temp_Title.Trim.Length = 0 Then
                Temp_Title = "서식"
            End If

            Dim TBCS As FarPoint.Win.Spread.SheetView = fpPRINT.fp.Sheets(N)
            ' Only the previous sheet is compared. Names A, A, B, A give sheets "A", "A(key)",
            ' "B", "A".
            If N <> 0 AndAlso s지난거래처 = mCustName Then
                TBCS.SheetName = mCustName & "(" & CStr(mCust) & ")"
            Else
                TBCS.SheetName = mCustName
                s지난거래처 = mCustName
            End If

            사업번호 = CStr(DBUtil.GuraeRead("select 사업번호 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
            관리번호 = CStr(DBUtil.GuraeRead("select 제조사 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
            전화번호 = CStr(DBUtil.GuraeRead("select 전화번호 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
            팩스번호 = CStr(DBUtil.GuraeRead("select 팩스 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
            담당 = CStr(DBUtil.GuraeRead("select 지업사 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
            주소 = CStr(DBUtil.GuraeRead("select 인터넷주소 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
            EMAIL = CStr(DBUtil.GuraeRead("select EMAIL from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))
            휴대폰 = CStr(DBUtil.GuraeRead("select 휴대폰 from 생산거래처 where lngoodsno=?", 순서배열(N), False, False))

            ' The contact line and suffix are rebuilt from the current partner's own details,
            ' using the same rules as above.
            s전화번호항목 = ""

            If ck사업번호.Checked = True AndAlso 사업번호.Trim <> "" Then
                s전화번호항목 = s전화번호항목 & "사업번호:" & 사업번호 & ", "
            End If

            If ck전화번호.Checked = True AndAlso 전화번호.Trim <> "" Then
                s전화번호항목 = s전화번호항목 & "Tel:" & 전화번호 & " , "
            End If
            If ck팩스.Checked = True AndAlso 팩스번호.Trim <> "" Then
                s전화번호항목 = s전화번호항목 & "Fax:" & 팩스번호 & " , "
            End If
            If ck관리코드.Checked = True AndAlso 관리번호.Trim <> "" Then
                s전화번호항목 = s전화번호항목 & "ID:" & 관리번호 & ", "
            End If
            If ck담당.Checked = True AndAlso 담당.Trim <> "" Then
                s전화번호항목 = s전화번호항목 & 담당 & "/ "
            End If
            If ck주소.Checked = True AndAlso 주소.Trim <> "" Then
                s전화번호항목 = s전화번호항목 & 주소 & "/ "
            End If
            If ck이메일.Checked = True AndAlso EMAIL.Trim <> "" Then
                s전화번호항목 = s전화번호항목 & EMAIL & "/ "
            End If
            If ck휴대폰.Checked = True AndAlso 휴대폰.Trim <> "" Then
                s전화번호항목 = s전화번호항목 & 휴대폰 & "/ "
            End If
            If ck내부코드.Checked = True Then
                s전화번호항목 = s전화번호항목 & "내부코드:" & CStr(mCust) & vbCrLf
            End If

            If 사업번호.Trim <> "" AndAlso cfg숫자("사업번호표시", "", "") = 0 Then
                사업번호 = " (" & 사업번호 & ")"
            ElseIf cfg숫자("사업번호표시", "", "") = 1 Then
                사업번호 = " (" & mCust & ")"
            Else
                사업번호 = ""
            End If

            ' Each entry holds four strings: the title, the sheet name plus suffix, the period and
            ' the contact line. Its position matches sheet N.
            If nPRN폼 = 1 Or nPRN폼 = 4 Or nPRN폼 = 6 Then
                If ck상호타이틀.Checked = True Then
                    fpPRINT.a복수쉬트Title.Add(New String() {mCustName, TBCS.SheetName & 사업번호, YEAR4(yymmdd전표시) & "부터" & YEAR4(yymmdd전표), s전화번호항목})
                Else
                    fpPRINT.a복수쉬트Title.Add(New String() {Temp_Title, TBCS.SheetName & 사업번호, YEAR4(yymmdd전표시) & "부터" & YEAR4(yymmdd전표), s전화번호항목})
                End If
            Else
                fpPRINT.a복수쉬트Title.Add(New String() {Temp_Title, TBCS.SheetName & 사업번호, YEAR4(yymmdd전표시) & "부터" & YEAR4(yymmdd전표), s전화번호항목})
            End If

            TBCS = Nothing

            ' The override only applies for a single partner whose ntmp is 10 or more; otherwise
            ' the body is chosen by form number.
            If ck회계거래처자동회계용.Checked = True And ntmp >= 10 Then
                fp합계출력(fpPRINT.fp.Sheets(N))
            Else
                Select Case nPRN폼
                    Case 1, 4, 6
                        fp원장서식(fpPRINT.fp.Sheets(N), fpPRINT3.fpS)
                    Case 2, 3
                        Call fp요약서식(fpPRINT.fp.Sheets(N))
                    Case 5
                        Call fp합계출력(fpPRINT.fp.Sheets(N))
                End Select
            End If

        Next
        ' The flag is set only after every sheet is filled; any earlier exit leaves it unchanged.
        bl_복수거래처Flag = True


    End Sub

End Class
