Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' hyw keeps the 발송_대상 value of the most recent load; this method only writes it.
    ''' </summary>
    Dim hyw As Integer
    ''' <summary>
    ''' hzv is a copy of the table last drawn into the grid, kept as the baseline that the next load
    ''' is compared against cell by cell.
    ''' </summary>
    Dim hzv As DataTable
    Dim hzw As DataTable
    ''' <summary>
    ''' These shared per-row fields are overwritten for every row in both passes, so they only hold
    ''' the current row's values at the moment F행갱신 is called.
    ''' </summary>
    Dim iai As String
    Dim iak As String
    Dim iau As String
    Dim iaw As String
    Dim iax As String

    ''' <summary>
    ''' 발송_대상 picks the filter: 0 or -2 searches by printIDX, -4 by name, -5 takes the last 30 days,
    ''' and anything else, including -1, takes the chosen day. Rows are then drawn in two passes
    ''' that share one running row index.
    ''' </summary>
    Private Sub F주문목록읽기(ByVal CN As System.Data.OleDb.OleDbConnection, Optional ByVal 발송_대상 As Integer = -1)

        Dim 주문입력_문류_변경중 As Boolean = False
        Dim 처리_미완료건있음 As Boolean = False
        Dim q As Integer

        Me.Cursor = Cursors.WaitCursor
        hyw = 발송_대상

        Dim DD As String = DTOC4(dt1.Value, False)
        ' DD_Start is seven days before the chosen day; for example, if dt1 is the 10th, rows
        ' printed from the 3rd on are also included.
        Dim DD_Start As String = DTOC4(dt1.Value.AddDays(-7), False)

        Dim dataAdapter As OleDbDataAdapter

        Dim SQL As String
        ' A non-empty search term replaces the date filter entirely and jumps past it, with quotes
        ' doubled so the term stays literal. An empty term falls through to the date filters.
        If (발송_대상 = 0 OrElse 발송_대상 = -2) Then
            If tb검색.Text.Trim <> "" Then
                SQL = " copy_state<>'주문입력중' and (printIDX='" & tb검색.Text.Trim.Replace("'", "''") & "') "
                GoTo 도달
            End If
        End If

        If 발송_대상 = -4 Then
            If tb검색.Text.Trim <> "" Then
                SQL = " copy_state<>'주문입력중' and (" & SQL대표자_상호("b.", tb검색.Text.Trim) & " OR " & SQL대표자_상호("a.", tb검색.Text.Trim) & ")"
                GoTo 도달
            End If
        End If


        Dim 제외_사양 As String

        If 발송_대상 = -5 Then
            ' Mode -5 drops 요청 and 소량대기 rows and keeps anything printed in the 30 days before the
            ' chosen day.
            SQL = " (copy_state<>'요청' AND copy_state<>'소량대기') and printDate>='" & DTOC4(dt1.Value.AddDays(-30), False) & "'"
        Else
            ' The default filter takes rows sent on the chosen day, from midnight to 23:59:59,
            ' plus rows printed in the week before it.
            SQL = "((sendDate BETWEEN '" & DD & "' AND '" & DD & " 23:59:59')"
            SQL &= " OR (printDate>='" & DD_Start & "'))"
        End If

도달:

        제외_사양 = ""

        ' The exclusions are appended after whichever filter was chosen, search filters included.
        ' An unchecked menu item hides PageDivideSmall rows or 주문입력중 rows.
        If ctm제외보기.Checked = False Then
            제외_사양 &= " and (a.PageDivideSmall<>True)"
        End If
        If ctm맞춤제작보기.Checked = False Then
            제외_사양 &= " and (a.print_state<>'주문입력중')"
        End If

        Dim myLimit As Integer = 1000

        ' With more than 1000 matches, ORDER BY a.id DESC keeps the newest ids and drops the
        ' oldest.
        SQL = "select TOP " & myLimit & " " & ibc & " FROM 출고주문 a LEFT OUTER JOIN dr1 b ON a.printIDX = b.id WHERE " & SQL & "" & 제외_사양 & " ORDER BY a.id DESC"
        Try
            dataAdapter = New OleDbDataAdapter(SQL, CN)
            hzw = New DataTable
            dataAdapter.Fill(hzw)
        Catch ex As Exception
            F에러리포트("recordSearch :" & ex.Message, "Query", False)
        End Try

        ' An empty result clears the grid and makes the empty table the baseline, so a later load
        ' is compared against what the grid now shows.
        If hzw.Rows.Count = 0 Then
            fpS.RowCount = 0
            hzv = hzw.Copy
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        ' The sort applies only to the view used for drawing. The change check compares hzw.Rows,
        ' which stay in id-descending query order.
        hzw.DefaultView.RowFilter = Nothing
        hzw.DefaultView.Sort = " sendDate DESC"

        ' The redraw is skipped only when row counts match and every cell compares equal. The 사이즈
        ' column is always treated as equal, so a change that touches only 사이즈 does not redraw the
        ' grid.
        If (hzr = False AndAlso hzw.Rows.Count > 0 AndAlso hzw.Rows.Count = hzv.Rows.Count) Then
            Dim 데이터_변경 As Boolean = False
            For x As Integer = 0 To hzw.Rows.Count - 1
                For y As Integer = 0 To hzw.Columns.Count - 1
                    Dim col_typename As String = hzw.Columns(y).ColumnName.ToLower
                    Dim LHS As Object, RHS As Object
                    If (col_typename = "id") OrElse (col_typename = "매출처에디션_idx") OrElse (col_typename = "사양") OrElse (col_typename = "광고액") OrElse (col_typename = "양수") OrElse (col_typename = "p제본수") OrElse (col_typename = "출고품목") OrElse (col_typename = "user_id") Then
                        LHS = NullToStr(hzw.Rows(x)(y)) : RHS = NullToStr(hzv.Rows(x)(y))
                    ElseIf (col_typename = "printcopycnt") OrElse (col_typename = "printpagecnt") Then
                        LHS = NullToNum(hzw.Rows(x)(y)) : RHS = NullToNum(hzv.Rows(x)(y))
                    ElseIf (col_typename = "사이즈") Then
                        LHS = "" : RHS = ""
                    Else
                        LHS = NullToStr(hzw.Rows(x)(y)) : RHS = NullToStr(hzv.Rows(x)(y))
                    End If
                    ' The first differing cell ends both loops.
                    If LHS <> RHS Then
                        데이터_변경 = True
                        Exit For
                    End If
                Next
                If 데이터_변경 = True Then Exit For
            Next
            If 데이터_변경 = False Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
        End If

        hzr = False

        Dim 요청있음 As Boolean = False
        Dim 소량있음 As Boolean = False

        Dim 작업지시번호 As String = "출력번호"
        Dim 지시번호 As Integer = -1

        Dim 미리st As New ArrayList
        Dim 미리st2 As New ArrayList
        Dim 날짜st As New ArrayList

        ' The copy is taken before drawing and becomes the baseline for the next call.
        hzv = hzw.Copy

        ' When the count changes, the grid is emptied first so no stale rows survive. When it is
        ' the same, the existing rows are overwritten in place.
        If fpS.RowCount <> hzw.DefaultView.Count Then fpS.RowCount = 0

        fpS.RowCount = hzw.DefaultView.Count

        ' 금액소계 counts request rows in 출력준비 and is shown as 요청건수 in the title. 금일건수 counts rows
        ' printed on the server's date and is not displayed.
        Dim 금액소계 As Integer = 0
        Dim 금일건수 As Integer = 0

        ' The first pass draws only 요청 and 확인중 rows, so open requests fill the top grid rows
        ' starting at 0, because 지시번호 starts at -1.
        For i = 0 To hzw.DefaultView.Count - 1

            Dim dr As DataRowView
            dr = hzw.DefaultView.Item(i)

            m_작업번호 = CInt(dr.Item("id"))
            iaj = NullToStr(dr.Item("print_state"))
            iak = NullToStr(dr.Item("주문상태"))
            iap = NullToStr(dr.Item("copy_state"))
            iam = NullToStr(dr.Item("user_id"))
            iah = NullToStr(dr.Item("공급업체"))
            iai = NullToStr(dr.Item("sendDate"))
            ial = NullToStr(dr.Item("주문방법"))
            iaw = NullToStr(dr.Item("sendFrom"))
            iat = NullToStr(dr.Item("매출처"))
            iau = NullToStr(dr.Item("주문자"))
            iaq = NullToStr(dr.Item("미리보기"))
            ian = NullToStr(dr.Item("printDate"))
            iar = NullToStr(dr.Item("사양"))
            iao = NullToStr(dr.Item("id"))    '   id
            iax = NullToStr(dr.Item("user_sabun"))    '   sabun
            iaf = Convert.ToInt32(NullToNum(dr.Item("printIDX")))     '    작업번호
            If drLEFT(dr.Item("printDate"), 10) = DTOC4(config.x서버시계, False) Then
                금일건수 += 1
            End If
            If (CStr(iap) = "요청") Or (CStr(iap) = "확인중") Then
                지시번호 += 1
                If dr.Item("print_state") = "출력준비" Then
                    금액소계 += 1
                    요청있음 = True
                    ' This scans every row for the first one whose sendDate equals this row's
                    ' sendDate and whose 주문상태 is non-empty and not 맞춤제작-미승인, and puts that 주문상태
                    ' into iar.
                    For j = 0 To hzw.DefaultView.Count - 1
                        Dim drj As DataRowView
                        drj = hzw.DefaultView.Item(j)
                        If (iai = NullToStr(drj.Item("sendDate"))) Then
                            If (NullToStr(drj.Item("주문상태"))) <> "맞춤제작-미승인" _
                                AndAlso NullToStr(drj.Item("주문상태")) <> "" Then
                                iar = "주문내역:" & NullToStr(drj.Item("주문상태")) & "<"
                                Exit For
                            End If
                        End If
                        drj = Nothing
                    Next
                ElseIf CStr(iap) = "소량대기" Then
                    소량있음 = True
                End If
                ' In mode -1 only, SUBS(ian, 8, 10) of each request is recorded. The first
                ' repeated value raises one SIGN message with the row number, and checking then
                ' stops for the rest of this load.
                If 발송_대상 = -1 Then
                    If (Not 주문입력_문류_변경중) Then
                        q = 날짜st.IndexOf(SUBS(ian, 8, 10))
                        If q = -1 Then
                            날짜st.Add(SUBS(ian, 8, 10))
                        Else
                            SIGN("주문입력 문류 선택" & 날짜st(q) & "(" & iaj & ")" & " | " & (지시번호 + 1) & " 번째 중복", 5, "Error", False, False, True)
                            주문입력_문류_변경중 = True
                        End If
                    End If

                End If

                ' F행갱신 receives the grid row index after all shared fields for this row are set.
                F행갱신(지시번호, True)
            End If
            dr = Nothing
        Next

        ' The second pass numbers the remaining rows after the requests; for example, with two
        ' requests at rows 0 and 1, the others start at row 2.
        For i = 0 To hzw.DefaultView.Count - 1

            Dim dr As DataRowView
            dr = hzw.DefaultView.Item(i)
            m_작업번호 = CInt(dr.Item("id"))
            iaj = NullToStr(dr.Item("print_state"))
            iak = NullToStr(dr.Item("주문상태"))
            iap = NullToStr(dr.Item("copy_state"))
            iam = NullToStr(dr.Item("user_id"))
            iah = NullToStr(dr.Item("공급업체"))
            iai = NullToStr(dr.Item("sendDate"))
            ial = NullToStr(dr.Item("주문방법"))
            iaw = NullToStr(dr.Item("sendFrom"))
            iat = NullToStr(dr.Item("매출처"))
            iau = NullToStr(dr.Item("주문자"))
            iaq = NullToStr(dr.Item("미리보기"))
            ian = NullToStr(dr.Item("printDate"))
            iar = NullToStr(dr.Item("사양"))
            iao = NullToStr(dr.Item("id"))    '   id
            iax = NullToStr(dr.Item("user_sabun"))    '   sabun
            iaf = Convert.ToInt32(NullToNum(dr.Item("printIDX")))     '    작업번호
            If (iap <> "요청") And (iap <> "확인중") Then

                지시번호 += 1
                F행갱신(지시번호, True)

                If Not 처리_미완료건있음 And Not (drLEFT(iai, 10) = DTOC4(Today, False)) Then
                    ' Only the first non-request row whose sendDate is not today gets a 2-point
                    ' black top border, separating today's rows from older ones.
                    fpS.Cells(지시번호, 0, 지시번호, fpS.ColumnCount - 1).Border = New LineBorder(Color.Black, 2, False, True, False, False)
                    처리_미완료건있음 = True
                End If

            End If
            dr = Nothing
        Next
        ' Both counts in the title match because RowCount was set to the unfiltered view's count.
        Text = "주문관리 | " & "요청건수:" & 금액소계 & "건   | 총건수:" & fpS.RowCount & "/" & hzw.Rows.Count & "   |  "
        icf(True)
        ico()

        Me.Cursor = Cursors.Arrow

    End Sub

End Class
