Imports System.Data.OleDb

Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

#Region "리스트뷰"

    ''' <summary>
    ''' Holds the mode of the most recent call to F목록읽기, with the same -1 default.
    ''' </summary>
    Dim 최근조회모드 As Integer
    ''' <summary>
    ''' When False, F목록읽기 compares the new rows with the previous snapshot and skips the redraw if
    ''' nothing differs; when True, the comparison is bypassed and the grid is always rebuilt. F목록읽기
    ''' resets it to False after every rebuild.
    ''' </summary>
    Dim is강제갱신 As Boolean
    ''' <summary>
    ''' Copy of the table from the last rebuild, kept only so the next load can be compared against
    ''' it.
    ''' </summary>
    Dim 이전조회표 As DataTable
    ''' <summary>
    ''' Table filled by the latest query; the grid is built from its DefaultView.
    ''' </summary>
    Dim 조회표 As DataTable

    ''' <summary>
    ''' Loads the rows and redraws the grid. A mode of 0 or -2 searches by customer name, -4 builds
    ''' the condition with util.SQL대표자_상호, and any other mode, or an empty search box, filters by
    ''' date. Only mode -1 runs the duplicate call-number check.
    ''' </summary>
    Private Sub F목록읽기(Optional ByVal mode As Integer = -1)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        최근조회모드 = mode

        Dim paChangeRow As Integer
        Dim z1 As Integer
        Dim jaPrintButton3 As Boolean
        Dim paDateBorder As Boolean
        Dim paFind As Boolean
        Dim sSql As String
        Dim inCount As Integer
        Dim chk As Boolean

        Dim sDate, sDate_2 As String

        sDate = util.DTOC4(dt1.Value)
        ' Start of a window running from seven days before the picker date up to the picker date
        ' itself, both ends inclusive.
        sDate_2 = util.DTOC4(Me.dt1.Value.AddDays(-7))

        '조건절은
        If (mode = 0 OrElse mode = -2) AndAlso Me.tb검색.Text.Trim <> "" Then
            ' Single quotes in the search text are doubled so that a name with an apostrophe
            ' cannot close the SQL literal.
            sSql = " AND (B.CUSTNAME LIKE '%" & Me.tb검색.Text.Trim.Replace("'", "''") & "%')"
        ElseIf mode = -4 AndAlso Me.tb검색.Text.Trim <> "" Then
            sSql = "" & util.SQL대표자_상호("  AND (B.", Me.tb검색.Text.Trim) & "" & util.SQL대표자_상호("", Me.tb검색.Text.Trim) & ""
        Else
            sSql = " AND ((TO_CHAR(D.XrayDate, 'YYYY-MM-DD')='" & sDate & "" & sDate & "' AND D.InOut IN ('1','2'))"
            sSql = sSql & " OR (TO_CHAR(N.C_DATETIME, 'YYYY-MM-DD')>='" & sDate_2 & "' AND TO_CHAR(N.C_DATETIME, 'YYYY-MM-DD')<='" & sDate & "'))"
        End If

        Dim sSql_제외 As String = ""
        ' Unless the menu item is checked, only rows with TRANSFERED=0 are loaded.
        If ctm제외보기.Checked = False Then
            sSql_제외 = sSql_제외 & " AND N.TRANSFERED=0 "
        End If

        Dim sql_top_Tag As Integer = 200
        sSql = "" & sql_top_Tag & "" & 답변처리DB & _
               " SELECT N.*,B.CUSTNAME,D.Outdate,D.XrayDate,D.InOut FROM TS_CALL_CENTER N,Customer B,DailyOut D" & _
               " WHERE N.C_IPADDR<>'050-' AND N.CUSTNO=B.CUSTNO AND N.PCHARTNO = D.PCHARTNO(+)" & _
               sSql & "" & sSql_제외 & ""

        Dim ad As OleDbDataAdapter
        Dim conn As New OleDbConnection(config.HostConnStr)

        ' The connection is closed in Finally whether or not Fill succeeds; on an error the
        ' message is reported and the method carries on.
        Try
            ad = New OleDbDataAdapter(sSql, conn)
            조회표 = New DataTable()
            ad.Fill(조회표)
        Catch e As Exception
            util.F에러리포트("Lookup_Pchartno테이블오류" & e.Message, "", False)
        Finally
            conn.Close()
        End Try

        ' An empty result clears the grid and jumps to the end, so 이전조회표 keeps the earlier snapshot.
        If 조회표.Rows.Count = 0 Then
            fpS.RowCount = 0
            GoTo continue5
        End If

        조회표.DefaultView.RowFilter = Nothing
        ' Rows are shown newest first by AA02; any filter left on the view is removed beforehand.
        조회표.DefaultView.Sort = "AA02 DESC"

        '기존 데이터와 새데이터를 비교해서 달라진것이 있으면 진행, 없으면 그대로.
        'db는 겹칠수 있지만 내용은 다를수 없다.
        '변경 할 필요 없는 데이터는 제외.
        If is강제갱신 = False AndAlso 조회표.Rows.Count > 0 AndAlso _
               조회표.Rows.Count = 이전조회표.Rows.Count Then
            For kk As Integer = 0 To 조회표.Rows.Count - 1
                For jj As Integer = 0 To 조회표.Columns.Count - 1
                    Dim col1 As String = 조회표.Columns(jj).ColumnName.ToLower
                    Dim tctc As Object
                    Dim tctc2 As Object

                    '-----------------------------------------------------
                    If col1 = "적요1" OrElse col1 = "적요2" OrElse col1 = "acording" OrElse _
                        col1 = "receive_yn" OrElse col1 = "transfered" OrElse col1 = "c_dateep" OrElse _
                        col1 = "c_timeep" OrElse col1 = "c_yn_saved" Then

                        tctc = util.NullToStr(조회표.Rows(kk).Item(jj))
                        tctc2 = util.NullToStr(이전조회표.Rows(kk).Item(jj))

                    ElseIf col1 = "c_no" OrElse col1 = "custno" Then
                        tctc = util.NullToNum(조회표.Rows(kk).Item(jj))
                        tctc2 = util.NullToNum(이전조회표.Rows(kk).Item(jj))
                    ElseIf col1 = "dr_memo" Then
                        tctc = ""
                        tctc2 = ""

                    Else
                        tctc = util.NullToStr(조회표.Rows(kk).Item(jj))
                        tctc2 = util.NullToStr(이전조회표.Rows(kk).Item(jj))
                    End If

                    '------------------------------------------------
                    If tctc <> tctc2 Then
                        paFind = True
                        Exit For
                    End If
                Next jj

                If paFind = True Then
                    Exit For
                End If

            Next kk

            ' Identical data leaves the grid untouched and skips the title update and the calls to
            ' F답변버튼표시 and F화면초기화.
            If paFind = False Then
                GoTo continue5
            End If
        End If

        is강제갱신 = False  '추가나 수정시 True됨.

        chk = False
        Dim jaChangeDataFlag As Boolean = False
        Dim sChangeText As String = "변경"
        inCount = -1
        Dim j_listNewCallNo As New ArrayList
        Dim j_listNewCallNo_hour As New ArrayList
        Dim j_listBookChangeNo As New ArrayList
        ' Snapshot for the next load's comparison.
        이전조회표 = 조회표.Copy


        '버그로 인한 스크롤 막기 delete후에 행숫자 0으로 만들어준다.
        If fpS.RowCount <> 조회표.DefaultView.Count Then
            fpS.RowCount = 0
        End If
        fpS.RowCount = 조회표.DefaultView.Count

        Dim td_count As Integer

        ' First pass: only rows whose call_in_yn is N or D are written. inCount gives each written
        ' row the next grid index, starting from 0, and the second pass continues from where this
        ' one stops.
        For k As Integer = 0 To 조회표.DefaultView.Count - 1
            Dim row As DataRowView = 조회표.DefaultView(k)

            현재주문순번 = row("XX22") 'C_No 시퀀스키
            질문qid = util.NullToStr(row("XX02")) 'Pchartno
            질문jid = util.NullToStr(row("AA03")) 'callno
            답변at = util.NullToStr(row("AA05")) 'call_in_yn
            질문자 = util.NullToStr(row("AA07")) '메모 Dr_memo 진료실 메모
            질문입력시간 = util.NullToStr(row("AA09")) '응답 Receive_yn
            답변입력시간 = util.NullToStr(row("AA14")) '전화오는시간 c_datetime
            질문업체 = util.NullToStr(row("AA17")) '상태 acording
            결과정보 = util.NullToStr(row("CUSTNAME"))
            답변업체정보 = util.NullToStr(row("OutDate"))
            ipd = util.NullToStr(row("XrayDate"))
            답변자 = util.NullToStr(row("CUSTNO"))
            iow = util.NullToStr(row("AA03"))
            답변업체 = util.NullToStr(row("BK31"))
            답변am = util.NullToStr(row("XX02"))
            납품일시 = util.NullToStr(row("적요1"))

            시리얼번호 = Convert.ToInt32(util.NullToNum(row("XX08")))


            If util.drLEFT(row("Call_time"), 10) = util.DTOC4(config.x서버시계) Then
                td_count = td_count + 1
            End If

            If 답변at = "N" Or 답변at = "D" Then

                inCount = inCount + 1
                ' For rows with this particular Acording value, z1 is incremented. The loop then
                ' looks for another row whose Pm_Empid equals this row's XX02 and whose Acording
                ' is different and not blank. With Acording "Kim", 답변업체 becomes "[Kim]님이 담당".
                If row("Acording") = "홍길동" Then
                    z1 = z1 + 1
                    chk = True
                    For kk As Integer = 0 To 조회표.DefaultView.Count - 1
                        Dim row2 As DataRowView = 조회표.DefaultView(kk)

                        If 질문qid = util.NullToStr(row2("Pm_Empid")) AndAlso _
                            util.NullToStr(row2("Acording")) <> "홍길동" AndAlso util.NullToStr(row2("Acording")) <> "" Then

                            답변업체 = "[" & util.NullToStr(row2("Acording")) & "]님이 담당"

                            Exit For
                        End If

                        row2 = Nothing
                    Next kk

                ElseIf 답변at = "D" Then
                    jaChangeDataFlag = True
                End If
                ' In mode -1 the slice Util.SUBS(iow, 8, 10) of each call number is collected. The
                ' first repeat raises a Util.SIGN notice, and jaPrintButton3 stops any further
                ' checks during this load.
                If mode = -1 AndAlso Not jaPrintButton3 Then

                    paChangeRow = j_listBookChangeNo.IndexOf(Util.SUBS(iow, 8, 10))
                    If paChangeRow = -1 Then
                        j_listBookChangeNo.Add(Util.SUBS(iow, 8, 10))
                    Else
                        Util.SIGN("수신NO=" & j_listBookChangeNo(paChangeRow) & vbCrLf & "전화번호=" & 질문qid & vbCrLf & "환자명=" & vbCrLf & "콜누적=" & inCount + 1 & "", 5, "", False, False, True)
                        jaPrintButton3 = True
                    End If

                End If
                ' Called only after every scratch field holds this row's values.
                F행채우기(inCount, True)
            End If

            row = Nothing
        Next

        ' Second pass: appends rows whose call_in_yn is neither Y nor D. Rows marked Y are written
        ' by neither pass.
        For kk As Integer = 0 To 조회표.DefaultView.Count - 1

            Dim row As DataRowView = 조회표.DefaultView(kk)
            현재주문순번 = row("XX22") 'C_No 시퀀스키
            질문qid = util.NullToStr(row("XX02")) 'Pchartno
            질문jid = util.NullToStr(row("AA03")) 'callno
            답변at = util.NullToStr(row("AA05")) 'call_in_yn
            질문자 = util.NullToStr(row("AA07")) '메모 Dr_memo 진료실 메모

            질문입력시간 = util.NullToStr(row("AA09")) '응답 Receive_yn

            답변입력시간 = util.NullToStr(row("AA14")) '전화오는시간 c_datetime
            질문업체 = util.NullToStr(row("AA17")) '상태 acording

            결과정보 = util.NullToStr(row("CUSTNAME"))
            답변업체정보 = util.NullToStr(row("OutDate"))
            ipd = util.NullToStr(row("XrayDate"))
            답변자 = util.NullToStr(row("CUSTNO"))
            iow = util.NullToStr(row("AA03"))
            답변업체 = util.NullToStr(row("BK31"))
            답변am = util.NullToStr(row("XX02"))
            납품일시 = util.NullToStr(row("적요1"))

            시리얼번호 = Convert.ToInt32(util.NullToNum(row("XX08")))

            If 답변at <> "Y" And 답변at <> "D" Then
                inCount = inCount + 1
                F행채우기(inCount, True)

                ' The first row in this pass whose c_datetime date is not today gets a thick black
                ' top border across all columns. This marks where older calls begin, and
                ' paDateBorder keeps it to a single row.
                If paDateBorder = False And util.drLEFT(답변입력시간, 10) <> util.DTOC4(Today) Then
                    fpS.Cells(inCount, 0, inCount, fpS.ColumnCount - 1).Border = _
                           New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 2, False, True, False, False)

                    paDateBorder = True
                End If
            End If
            row = Nothing
        Next

        With Me
            ' The title shows z1, then the grid row count over the number of loaded rows.
            .Text = "전체 건수:" & z1 & "   조회된 건수:" & fpS.RowCount & "/" & 조회표.Rows.Count & ""
        End With

        ' Runs only after a full rebuild.
        F답변버튼표시(True)
        F화면초기화()
' Every path through the method ends here, so the wait cursor is always restored.
continue5:
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

#End Region

End Class
