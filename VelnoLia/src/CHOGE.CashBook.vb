Imports System.Data.OleDb

Partial Public Class CHOGE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills o's spread with the ledger. It checks WOLGEMAGAM, then defines the columns and
    ''' computes the carried-forward balance. It loads the vouchers, then writes one row per
    ''' voucher, or one row per merged group when ck건별합산 is checked. It adds a totals row last,
    ''' and then either shows the preview or copies every cell's text into al일계표용리턴.
    ''' </summary>
    Public Sub F자금출납부()
        Dim DV_CUSTA As DataView
        Dim DCMD As OleDbDataAdapter
        Dim DT_CUSTA As DataTable
        Dim C건번호 As Integer
        Dim conn As OleDbConnection = New OleDbConnection(ConnStr)
        Dim 결의일자 As String, 건결의일자 As String
        Dim 거SEQ As Integer, 건SEQ As Integer
        Dim 건번호 As Integer, 거취소 As Integer
        Dim dt_내자전표 As DataTable
        Dim dv_내자전표 As DataView
        Dim 거차AX코드 As Decimal, 건차AX코드 As Decimal
        Dim 거대AX코드 As Decimal, 건대AX코드 As Decimal
        Dim 거외화금액 As Decimal, 건외화금액 As Decimal
        Dim 거환율 As Decimal, 건환율 As Decimal
        Dim 거적요1 As String, 건적요1 As String
        Dim 거부서명 As String, 건부서명 As String
        Dim 부가세대상구분 As String, 건부가세대상구분 As String
        Dim 거지출방법구분 As Integer, 건지출방법구분 As Integer
        Dim 처리명 As String, 처리구분 As Integer, 처리SEQ As Integer
        Dim 적요1 As String
        Dim 건별금액합산 As Decimal, 현금잔액 As Decimal
        Dim s As Decimal
        Dim i_2 As Integer
        Dim 최초1 As Boolean, 최초2 As Boolean
        Dim 거결의일자 As String

        ' One connection serves every query below. Each early exit closes it itself, and the
        ' normal path closes it only after the last Fill.
        conn.Open()
        ' When WOLGEMAGAM returns False for MDAY1, the routine closes the connection and
        ' leaves before o or its spread is touched.
        If Not WOLGEMAGAM(conn, MDAY1, False) Then
            conn.Close()
            Exit Sub
        End If
        o.c환경폭디폴트 = ""
        o.c환경폰트디폴트 = ""
        o.Title = o.Text '업무명 출력

        With o
            ' Each entry is a column caption, a format picture and an empty third field. The
            ' captions are the keys that .pos looks up when cells are written, and the
            ' xxPICGUM entries are the amount columns.
            Dim FIELD_NAME(,) As String = {
               {"결의번호", "", ""},
                {"적", "", ""},
                {"차변계정", "", ""},
                {"건    명", "", ""},
                {"주  요  경  비", "", ""},
                {"수입금액", xxPICGUM, ""},
                {"집행금액", xxPICGUM, ""},
                {"잔   액", xxPICGUM, ""},
                {SaName("거 래 처"), "", ""}
                        }
            ' spFIELD is assigned before fp정의 is called, so the column definition is in place
            ' when the spread is built.
            .spFIELD = FIELD_NAME
            .fp정의(False, True)                   'False: 화면 모양대로 출력. 필드에 선굿기
        End With

        ' The subtitle joins the YEAR4 values of MDAY1 and MDAY2.
        o.SubTitle = New String() {YEAR4(MDAY1) & "년 " & YEAR4(MDAY2)}

        '이월잔액 구하기
        CMD = conn.CreateCommand()
        ' Sums 합계 over every voucher dated before January 1 of MDAY1's year. SUM over no rows
        ' returns DBNull, which is why the scalar goes through NullToNum.
        CMD.CommandText = "SELECT SUM(합계) FROM 내자전표 WHERE 결의일자<#" & YEAR4(MDAY1) & "年01月01日#"
        전일까지합계 = NullToNum(CMD.ExecuteScalar())        '이월까지 마감액
        ' The date literals are built by string concatenation from prefixes of MDAY1 taken
        ' with drLEFT, and the rows come back ordered by 결의일자.
        QRY = "SELECT * FROM 내자전표 WHERE 결의일자>=#" & drLEFT(MDAY1, 2) & "月01日# AND 결의일자<#" & drLEFT(MDAY1, 5) & "日# AND 결의일자<#" & MDAY1 & "# ORDER BY 결의일자"

        DCMD = New OleDbDataAdapter(QRY, conn)
        dt_내자전표 = New DataTable
        ' A failed Fill closes the connection, restores the cursor, shows the error text and
        ' leaves, so no partial ledger is drawn.
        Try
            DCMD.Fill(dt_내자전표)
        Catch ex As Exception
            conn.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' This view holds only current rows sorted by date, and it is passed to
        ' CUSTJAN_DATE_DV below.
        dv_내자전표 = New DataView(dt_내자전표)
        dv_내자전표.RowStateFilter = DataViewRowState.CurrentRows
        dv_내자전표.Sort = "결의일자"
        Dim 정렬 As Integer()

        정렬 = SUCHO_CHOGE_TSG(conn)

        '고유수입금액구하기
        QRY = "SELECT 수입부서코드, 건번호 FROM 수입원장 WHERE 결의일자>=#" & drLEFT(MDAY1, 2) & "月01日#"

        DCMD = New OleDbDataAdapter(QRY, conn)
        DT_CUSTA = New DataTable
        ' Unlike the Fill above, an error here closes the connection and propagates to the
        ' caller.
        Try
            DCMD.Fill(DT_CUSTA)
        Catch ex As Exception
            conn.Close()
            Throw
        End Try
        DV_CUSTA = New DataView(DT_CUSTA)
        DV_CUSTA.RowStateFilter = DataViewRowState.CurrentRows
        ' Sorted by 건번호 for CUSTJAN_DATE_DV.
        DV_CUSTA.Sort = "건번호"
        Dim al건번호 As New ArrayList
        Dim al결의일자 As New ArrayList

        거결의일자 = ""
        ' Collects the positive entries into al건번호 and builds a comma-separated list from
        ' them. For example, {3, 0, 7} gives al건번호 = [3, 7] and the string "3,7".
        For JJ As Integer = 0 To 정렬.Length - 1
            If 정렬(JJ) > 0 Then
                al건번호.Add(정렬(JJ))
                If al건번호.Count = 1 Then
                    거결의일자 &= 정렬(JJ)
                Else
                    거결의일자 = 거결의일자 & "," & 정렬(JJ)
                End If
            End If
        Next
        ' With no entries the list becomes "0", so the IN clauses below still form valid SQL.
        If al건번호.Count = 0 Then
            거결의일자 = "0"
        Else
            '고유수입금액구하기
            al결의일자 = CUSTJAN_DATE_DV(dv_내자전표, DV_CUSTA, MDAY1, al건번호, -1, Nothing, Nothing, True)
            For JJ As Integer = 0 To al결의일자.Count - 1
                현금잔액 += al결의일자.Item(JJ)
            Next

            전일까지합계 += 현금잔액
        End If

        '결의건별사업자번호, 거래처상호
        dt_내자전표 = New DataTable
        ' Runs one query per year from MYEAR1 to MYEAR2. Every Fill appends to the same table,
        ' so rows are grouped by year in query order.
        For YY As Integer = MYEAR1 To MYEAR2
            ' The query is built inside out: this line holds the tail of the joined subquery
            ' over cYY(YY), and the next line puts the outer SELECT in front of it.
            QRY = "SELECT 건번호, 결의건별사업자번호, 결의건별거래처명 FROM " & cYY(YY) & ") AS 결의 ON 내자전표.건번호 = 결의.건번호"
            QRY = "SELECT 내자전표.*, 결의.결의건별사업자번호, 결의.결의건별거래처명 FROM 내자전표 LEFT JOIN (" & QRY
            조건절 = "(내자전표.건번호 IN (" & 거결의일자 & ") OR 내자전표.수입부서코드 IN (" & 거결의일자 & "))"
            ' Both 건번호 and 수입부서코드 are matched against the same comma list.
            QRY = QRY & " WHERE " & 조건절 & " AND 내자전표.결의일자>=#" & MDAY1 & "# AND 내자전표.결의일자<=#" & MDAY2 & "#"
            DCMD = New OleDbDataAdapter(QRY, conn)
            Try
                DCMD.Fill(dt_내자전표)
            Catch ex As Exception
                conn.Close()
                Throw
            End Try
        Next
        ' The connection is closed before any drawing, so the loops below work only on the
        ' filled tables.
        conn.Close()

        '출력건수0
        If is일계표용 = False And dt_내자전표.Rows.Count = 0 Then
            Me.Cursor = Cursors.Arrow
            '데이타가 없습니다.
            SIGN("데이타가 없습니다.", 2, "확인", True, False, True)
            Exit Sub
        End If

        '루프돌리기전 초기화부분
        일계 = 0
        일누계 = 0
        ' Clears the spread and writes the carried-forward row first. 전일까지금액 then serves as
        ' the running balance for every later row.
        With o
            .fpS.RowCount = 0
            .fpS.RowCount += 1
            출력행 = .fpS.RowCount - 1
            전일까지금액 = 전일까지합계
            .fpS.Cells(출력행, .pos("잔   액", True)).Text = "전월이월"
            .fpS.Cells(출력행, .pos("차 변 금 액", True)).Text = TRG(전일까지금액, xxPICGUM, "")
            ' The carried-forward amount cell spans three columns and is centred.
            .fpS.Cells(출력행, .pos("차 변 금 액", True)).ColumnSpan = 3
            .fpS.Cells(출력행, .pos("차 변 금 액", True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        End With

        거계정코드 = ""
        ' Copies each row's fields into the 거 variables. The branches below read only these
        ' copies.
        For N As Integer = 0 To dt_내자전표.Rows.Count - 1
            With dt_내자전표.Rows(N)
                결의일자 = .Item("결의일자")
                거지출방법구분 = NullToNum(.Item("지출방법구분"))
                거금융기관코드 = NullToNum(.Item("금융기관코드"))
                거예금구분 = NullToNum(.Item("예금구분"))
                거현금계정코드 = NullToNum(.Item("현금계정코드"))
                거입력순번 = NullToNum(.Item("월별입력순번"))
                거거래처CODE = NullToStr(.Item("거래처CODE"))
                거건명 = NullToStr(.Item("건명"))
                거거래처명 = NullToStr(.Item("결의건별거래처명"))
                거차AX코드 = .Item("차AX코드")
                거대AX코드 = .Item("대AX코드구분")
                거외화금액 = .Item("외화금액")
                거환율 = .Item("환율")
                거적요1 = NullToStr(.Item("거래건별적요"))
                거부서명 = NullToStr(.Item("부서명"))
                부가세대상구분 = NullToStr(.Item("부가세대상구분"))
                거SEQ = .Item("SEQ")
                건번호 = .Item("건번호")
                거취소 = .Item("취소")
            End With

            '적요출력용
            적요1 = ""

            ' When entries are not merged, the memo text depends on the 지출방법구분 code.
            If ck건별합산.Checked = False Then
                ' Codes 1 and 2 combine the department name, the formatted 대AX and 차AX codes
                ' and the row's own memo.
                If 거지출방법구분 = 1 Or 거지출방법구분 = 2 Then
                    적요1 = 거부서명.Trim & "번호(" & TRA(거대AX코드, xxPICPR, "", -1, -1).Trim & ")-" & TRA(거차AX코드, xxPICEA, "", -1, -1).Trim & "-" & 거적요1
                Else
                    ' The other codes build a bracketed label from account names given by
                    ' GURSTR, taking SUBS from character 6 onward. An account code is used
                    ' only when it lies between 10 and x계정최대인덱스; otherwise a fixed index is
                    ' used. Codes 29 and 30 leave the label unchanged.
                    Select Case 거지출방법구분
                        Case 29, 30
                        ' Code 11 appends the counter account: 현금계정코드 first, then 대AX, else
                        ' index 16. It then adds "반납=>" and the 차AX account when 차AX is in
                        ' range.
                        Case 11
                            '인수금의 경우 상대계정
                            If 거현금계정코드 >= 10 And 거현금계정코드 <= x계정최대인덱스 Then
                                거부서명 &= SUBS(GURSTR(거현금계정코드), 6, 10000000)
                            ElseIf 거대AX코드 >= 10 And 거대AX코드 <= x계정최대인덱스 Then
                                거부서명 &= SUBS(GURSTR(CInt(거대AX코드)), 6, 10000000)
                            Else
                                'fp전도금
                                거부서명 &= SUBS(GURSTR(16), 6, 10000000)
                            End If

                            If 거차AX코드 >= 10 And 거차AX코드 <= x계정최대인덱스 Then
                                거부서명 = 거부서명 & "반납=>" & SUBS(GURSTR(CInt(거차AX코드)), 6, 10000000)
                            End If

                        ' Code 12 mirrors code 11: 차AX is tried before 대AX, the fallback is
                        ' index 126, and the 대AX account is appended after "=>".
                        Case 12
                            '수입취소의 경우 상대계정
                            If 거현금계정코드 >= 10 And 거현금계정코드 <= x계정최대인덱스 Then
                                거부서명 &= SUBS(GURSTR(거현금계정코드), 6, 10000000)
                            ElseIf 거차AX코드 >= 10 And 거차AX코드 <= x계정최대인덱스 Then
                                거부서명 &= SUBS(GURSTR(CInt(거차AX코드)), 6, 10000000)
                            Else
                                '선급인수금상환
                                거부서명 &= SUBS(GURSTR(126), 6, 10000000)
                            End If

                            If 거대AX코드 >= 10 And 거대AX코드 <= x계정최대인덱스 Then
                                거부서명 = 거부서명 & "=>" & SUBS(GURSTR(CInt(거대AX코드)), 6, 10000000)
                            End If
                        ' Codes 7 and 8 replace the label outright.
                        Case 7, 8
                            거부서명 = "[당좌예금]"
                        ' Code 6 replaces the label rather than appending, trying 현금계정코드, then
                        ' 차AX, then index 126.
                        Case 6
                            If 거현금계정코드 >= 10 And 거현금계정코드 <= x계정최대인덱스 Then
                                거부서명 = SUBS(GURSTR(거현금계정코드), 6, 10000000)
                            ElseIf 거차AX코드 >= 10 And 거차AX코드 <= x계정최대인덱스 Then
                                거부서명 = SUBS(GURSTR(CInt(거차AX코드)), 6, 10000000)
                            Else
                                '전도금
                                거부서명 = SUBS(GURSTR(126), 6, 10000000)
                            End If

                        ' Code 5 replaces the label, trying 현금계정코드, then 대AX, then index 16.
                        Case 5
                            If 거현금계정코드 >= 10 And 거현금계정코드 <= x계정최대인덱스 Then
                                거부서명 = SUBS(GURSTR(거현금계정코드), 6, 10000000)
                            ElseIf 거대AX코드 >= 10 And 거대AX코드 <= x계정최대인덱스 Then
                                거부서명 = SUBS(GURSTR(CInt(거대AX코드)), 6, 10000000)
                            Else
                                거부서명 = SUBS(GURSTR(16), 6, 10000000)    'fp전도금
                            End If

                    End Select
                    적요1 = StrIF(EMPTY(거부서명), STRT(거부서명, "[", ""), "[" & STRT(거부서명, "[", "") & "]") & 거적요1

                End If
            Else
                ' In merged mode, codes 1 and 2 scan forward from the current row for as long
                ' as the date, the code and the SEQ all equal those of the first row.
                If 거지출방법구분 = 1 Or 거지출방법구분 = 2 Then
                    처리명 = 결의일자
                    처리SEQ = 거SEQ
                    처리구분 = 거지출방법구분
                    i_2 = 0
                    건별금액합산 = 0
                    ' The scan starts at N itself, so the first row is always counted in the
                    ' group.
                    For NN As Integer = N To dt_내자전표.Rows.Count - 1
                        With dt_내자전표.Rows(NN)
                            건결의일자 = .Item("결의일자")
                            건지출방법구분 = NullToNum(.Item("지출방법구분"))
                            건금융기관코드 = NullToNum(.Item("금융기관코드"))
                            건예금구분 = NullToNum(.Item("예금구분"))
                            건차AX코드 = .Item("차AX코드")
                            건대AX코드 = .Item("대AX코드구분")
                            건외화금액 = .Item("외화금액")
                            건환율 = .Item("환율")
                            건적요1 = NullToStr(.Item("거래건별적요"))
                            건부서명 = NullToStr(.Item("부서명"))
                            건부가세대상구분 = NullToStr(.Item("부가세대상구분"))
                            건SEQ = .Item("SEQ")
                        End With
                        ' At the first row that differs, N is set to the last matching index.
                        ' Because N is the outer For variable, the outer Next resumes just
                        ' after the group. For example, if rows 4 to 6 match and row 7
                        ' differs, N becomes 6 and the next pass handles row 7.
                        If 건결의일자 <> 처리명 Or 처리구분 <> 건지출방법구분 Or 처리SEQ <> 건SEQ Then
                            N = C건번호
                            Exit For
                        End If
                        ' Records the index of the last row that matched.
                        C건번호 = NN
                        i_2 += 1
                        ' The memo text is taken only from the group's first row.
                        If i_2 = 1 Then
                            적요1 = "인수=>" & PSTR(처리SEQ) & "번호(" & 건부서명.Trim & ")-" & TRA(건대AX코드, xxPICPR, "", -1, -1).Trim & "-" & TRA(건차AX코드, xxPICEA, "", -1, -1).Trim
                        End If
                        건별금액합산 += 건외화금액 + 건환율
                    Next
                    ' N also moves to C건번호 when C건번호 equals the last index of al건별합산.
                    If C건번호 = al건별합산.Count - 1 Then
                        N = C건번호
                    End If
                    ' A group of three rows gets "외2건" added to its memo.
                    If i_2 > 1 Then
                        적요1 = 적요1 & "외" & PSTR(i_2 - 1) & "건"
                    End If
                Else
                    적요1 = 거적요1
                End If
            End If
            '▶내역 FP에 출력
            With o
                ' Each voucher, or each merged group, adds one spread row.
                .fpS.RowCount += 1
                출력행 = .fpS.RowCount - 1
                .fpS.Cells(출력행, .pos("결의번호", True)).Text = 결의일자
                .fpS.Cells(출력행, .pos("적", True)).Text = KSTR2(거지출방법구분, 0)
                .fpS.Cells(출력행, .pos("차변계정", True)).Text = 거거래처CODE
                .fpS.Cells(출력행, .pos("건    명", True)).Text = 거건명
                .fpS.Cells(출력행, .pos(SaName("거 래 처"), True)).Text = 거거래처명
                ' Codes 7 and 8 put the 차AX label from BISTR, with "(" removed, in front of
                ' the memo.
                If 거지출방법구분 = 7 Or 거지출방법구분 = 8 Then
                    .fpS.Cells(출력행, .pos("주  요  경  비", True)).Text = "[" & STRT(BISTR(CInt(거차AX코드), 5, 12, ""), "(", "") & "]" & 적요1.Trim
                Else
                    .fpS.Cells(출력행, .pos("주  요  경  비", True)).Text = 적요1.Trim
                End If
                최초1 = BooIF(al건번호.IndexOf(거금융기관코드) > -1, True, False)
                최초2 = BooIF(al건번호.IndexOf(거예금구분) > -1, True, False)
                ' The branches are tested in order and only the first match runs. A merged
                ' code 1 group adds its sum to the balance and to 일계, the income total.
                If ck건별합산.Checked = True And 거지출방법구분 = 1 Then
                    전일까지금액 = 전일까지금액 + 건별금액합산
                    일계 = 일계 + 건별금액합산
                    .fpS.Cells(출력행, .pos("수입금액", True)).Text = TRG(건별금액합산, xxPICGUM, "")
                    .fpS.Cells(출력행, .pos("잔   액", True)).Text = TRG(전일까지금액, xxPICGUM, "")
                ElseIf ck건별합산.Checked = True And 거지출방법구분 = 2 Then
                    전일까지금액 = 전일까지금액 + 건별금액합산 * -1
                    일누계 = 일누계 + 건별금액합산
                    .fpS.Cells(출력행, .pos("집행금액", True)).Text = TRG(건별금액합산, xxPICGUM, "")
                    .fpS.Cells(출력행, .pos("잔   액", True)).Text = TRG(전일까지금액, xxPICGUM, "")
                ElseIf (거지출방법구분 = 5 Or 거지출방법구분 = 6 Or 거지출방법구분 = 11 Or 거지출방법구분 = 12) And (거차AX코드 = 10 And 거대AX코드 = 10) Then
                    If 거지출방법구분 = 11 Or 거지출방법구분 = 12 Then
                        s = 거외화금액  '일수입
                    Else
                        s = 거외화금액 + 거환율 '일수입+어음금액
                    End If
                    일계 = 일계 + s
                    일누계 = 일누계 + s
                    .fpS.Cells(출력행, .pos("수입금액", True)).Text = TRG(s, xxPICGUM, "")
                    .fpS.Cells(출력행, .pos("집행금액", True)).Text = TRG(s, xxPICGUM, "")
                    .fpS.Cells(출력행, .pos("잔   액", True)).Text = TRG(전일까지금액, xxPICGUM, "")
                ElseIf (거지출방법구분 = 5 Or 거지출방법구분 = 6) And 최초1 Then
                    s = 거외화금액
                    일계 = 일계 + s
                    일누계 = 일누계 + s
                    .fpS.Cells(출력행, .pos("수입금액", True)).Text = TRG(s, xxPICGUM, "")
                    .fpS.Cells(출력행, .pos("집행금액", True)).Text = TRG(s, xxPICGUM, "")
                    .fpS.Cells(출력행, .pos("잔   액", True)).Text = TRG(전일까지금액, xxPICGUM, "")
                ElseIf (거지출방법구분 = 11 Or 거지출방법구분 = 12) And (최초1 And 최초2) Then
                    s = 거외화금액
                    전일까지금액 = 전일까지금액 - 거환율 '일어음금액
                    일계 = 일계 + s
                    일누계 = 일누계 + (s + 거환율)
                    .fpS.Cells(출력행, .pos("수입금액", True)).Text = TRG(s, xxPICGUM, "")
                    .fpS.Cells(출력행, .pos("집행금액", True)).Text = TRG(s + 거환율, xxPICGUM, "")
                    .fpS.Cells(출력행, .pos("잔   액", True)).Text = TRG(전일까지금액, xxPICGUM, "")
                ElseIf 거지출방법구분 = 11 And 최초1 Or 거지출방법구분 = 12 And 최초2 Then
                    s = 거외화금액 + 거환율
                    전일까지금액 = 전일까지금액 + s * -1
                    일누계 = 일누계 + s
                    .fpS.Cells(출력행, .pos("집행금액", True)).Text = TRG(s, xxPICGUM, "")
                    .fpS.Cells(출력행, .pos("잔   액", True)).Text = TRG(전일까지금액, xxPICGUM, "")
                ElseIf 거지출방법구분 = 12 And 최초1 Or 거지출방법구분 = 11 And 최초2 Then
                    s = 거외화금액
                    전일까지금액 = 전일까지금액 + s
                    일계 = 일계 + s
                    .fpS.Cells(출력행, .pos("수입금액", True)).Text = TRG(s, xxPICGUM, "")
                    .fpS.Cells(출력행, .pos("잔   액", True)).Text = TRG(전일까지금액, xxPICGUM, "")
                ElseIf 거지출방법구분 = 1 Or 거지출방법구분 = 5 Or 거지출방법구분 = 11 And 거차AX코드 = 10 Or 거지출방법구분 = 12 And 거차AX코드 = 10 Or 거지출방법구분 = 29 Then
                    s = 거외화금액 + 거환율
                    전일까지금액 = 전일까지금액 + s
                    일계 = 일계 + s
                    .fpS.Cells(출력행, .pos("수입금액", True)).Text = TRG(s, xxPICGUM, "")
                    .fpS.Cells(출력행, .pos("잔   액", True)).Text = TRG(전일까지금액, xxPICGUM, "")
                ElseIf 거지출방법구분 = 2 Or 거지출방법구분 = 6 Or 거지출방법구분 = 7 Or 거지출방법구분 = 8 Or 거지출방법구분 = 11 And 거대AX코드 = 10 Or 거지출방법구분 = 12 And 거대AX코드 = 10 Or 거지출방법구분 = 30 Then
                    s = 거외화금액 + 거환율
                    전일까지금액 = 전일까지금액 + s * -1
                    일누계 = 일누계 + s
                    .fpS.Cells(출력행, .pos("집행금액", True)).Text = TRG(s, xxPICGUM, "")
                    .fpS.Cells(출력행, .pos("잔   액", True)).Text = TRG(전일까지금액, xxPICGUM, "")
                End If
            End With
        Next

        ' The totals row has a top border across every column and shows 일계 as income and 일누계
        ' as expense.
        With o
            .fpS.RowCount += 1
            출력행 = .fpS.RowCount - 1
            .fpS.Cells(출력행, 0, 출력행, .fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)

            .fpS.Cells(출력행, 0).Text = "총             계"
            .fpS.Cells(출력행, .pos("수입금액", True)).Text = TRG(일계, xxPICGUM, "")
            .fpS.Cells(출력행, .pos("집행금액", True)).Text = TRG(일누계, xxPICGUM, "")
        End With
        Me.Cursor = Cursors.Arrow
        ' In 일계표 mode o is never shown. The first entry is the array of column-header
        ' texts, followed by one array of cell texts per spread row, carried-forward and
        ' totals rows included.
        If is일계표용 Then
            al일계표용리턴 = New ArrayList

            Dim arr As String() = New String() {}

            For FF As Integer = 0 To o.fpS.ColumnCount - 1
                arrStrADD(arr, o.fpS.ColumnHeader.Cells(0, FF).Text)
            Next

            al일계표용리턴.Add(arr)
            For MM As Integer = 0 To o.fpS.RowCount - 1

                arr = New String() {}

                For FF As Integer = 0 To o.fpS.ColumnCount - 1
                    arrStrADD(arr, o.fpS.Cells(MM, FF).Text)
                Next

                al일계표용리턴.Add(arr)
            Next
        Else
            ' When the setting is 0, the preview opens as an MDI child of n메인폼; otherwise it
            ' opens as its own window.
            If cfg숫자("고정사출력폼수정", "설정", "") = 0 Then
                o.MdiParent = n메인폼
            End If
            o.Show()
        End If
    End Sub

End Class
