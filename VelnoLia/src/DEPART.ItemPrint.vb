Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class DEPART
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code " 
#End Region

    ''' <summary>
    ''' The ck오늘 handler exits at once while this is False, so date pickers keep their values until
    ''' it is set.
    ''' </summary>
    Dim dzl As Boolean 'AUTO FILLING CHECK

    ''' <summary>
    ''' Holds only the most recent background thread; each fast-print click starts a new one running
    ''' ebn.
    ''' </summary>
    Dim dzm As System.Threading.Thread

    ''' <summary>
    ''' Filled from the year table 재고auto_ for the current 업무; only row 0's 잔고 column is read, as
    ''' the opening overall balance.
    ''' </summary>
    Dim dzr As DataTable
    ''' <summary>
    ''' One row per branch of summed 매장재고 quantity (S) and amount (K); K becomes that branch's
    ''' starting balance.
    ''' </summary>
    Dim dzs As DataTable

    ''' <summary>
    ''' dzt is set by JIGARR만들기 and -1 aborts the report; dzu holds the chosen branch codes.
    ''' </summary>
    Dim dzt As Integer, dzu() As Integer
    Dim dzv As String '시작일
    Dim dzw As String '종료일
    ''' <summary>
    ''' Both are passed to DemoCheck with the dates; dzy later picks the 지점전표 table through cYY.
    ''' </summary>
    Dim dzx As Integer
    Dim dzy As Integer
    Dim eab As frmPRINT
    Private eac As C지점고정

    ''' <summary>
    ''' Comma-joined branch codes, e.g. codes 3 and 7 give "3,7".
    ''' </summary>
    Dim eag As String '지점조건

    ''' <summary>
    ''' Every query here filters on 업무 equal to this value.
    ''' </summary>
    Dim eah As Integer


    ''' <summary>
    ''' Builds four parallel lists (branch, balance, shipped, received) where slot 0 is the overall
    ''' total and slot i+1 is dzu(i), seeds balances from stock snapshots, adjusts them with every
    ''' voucher up to the end date by its 구분 code, then writes one grid row per slot.
    ''' </summary>
    Private Sub bt품목별현황인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품목별현황인쇄.Click

        Dim 지점전표시작일자 As String

        dzv = util.DTOC(dt1.Value, False, 0)
        dzw = util.DTOC(dt2.Value, False, 0)

        ' A failed date check stops here, before the cursor or any form is touched.
        If Not config.DemoCheck(dzv, dzw, dzx, dzy, True) Then Exit Sub
        ' An empty branch list is reported to the user rather than producing an empty report.
        dzu = eac.JIGARR만들기(lst지점, dzt, rd본사.Checked, rd지점.Checked, False)
        If dzt = -1 Then Exit Sub
        If dzu.Length = 0 Then
            util.SIGN("조회할 지점이 없습니다.", 2, "입력확인", True, False, True)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor


        Dim 입고목록, 지점목록, 잔고목록, 출고목록 As ArrayList
        Dim 어댑터 As System.Data.OleDb.OleDbDataAdapter
        Dim 연결 As System.Data.OleDb.OleDbConnection
        Dim 테이블명 As String
        Dim 지점 As Integer
        Dim 지점조건 As String, 년도 As String
        Dim 거래처 As Integer
        Dim 매출표 As DataTable
        Dim 금액 As Decimal
        Dim 순번 As Integer, 구분 As Integer, 월 As Integer, 행번호 As Integer, 위치 As Integer
        Dim 잔고 As Decimal
        Dim sql As String

        ' Day 1 of the end date's month minus one day is the previous month's last day; an end
        ' date in May gives April 30.
        Dim 이달1일 As Date = util.CTOD(util.YEAR4(util.drLEFT(dzw, 8) & "01")) '이달 1일
        지점전표시작일자 = util.DTOC(이달1일.AddDays(-1), False, 0) '지난달 마지막일

        If Not MainUt.JEGOCHECK(Nothing, Nothing) Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' The print form is registered in al독립폼 before it is filled.
        eab = New frmPRINT()
        config.al독립폼.Add(New Object() {eab, ""})
        eab.Text = "재고 현황"
        eab.Title = eab.Text

        eab.SubTitle = New String() {Me.tb품명.Text & " " & Me.tb규격.Text, util.YEAR4(dzv) & "년부터" & util.YEAR4(dzw)}
        ' Each row is caption, number format and unit for one grid column.
        eab.spFIELD = New String(3, 2) _
           {{"품목", "", ""}, _
            {"입고", config.xxPICEA, "건"}, _
            {"출고", config.xxPICEA, "건"}, _
            {"잔고", config.xxPICEA, "건"}}

        eab.spEXTEND = New String(0, 1) {{"분류1", "품목그룹"}}

        eab.fp정의(True, True)
        연결 = New System.Data.OleDb.OleDbConnection(config.ConnStr)

        지점목록 = New ArrayList
        잔고목록 = New ArrayList
        출고목록 = New ArrayList
        입고목록 = New ArrayList
        지점목록.Add(0) : 잔고목록.Add(0) : 출고목록.Add(0) : 입고목록.Add(0)
        ' Slot order follows dzu, so IndexOf on 지점목록 maps a branch code to its slot in the other
        ' three lists.
        For 순번 = 0 To dzu.Length - 1
            지점목록.Add(dzu(순번))
            잔고목록.Add(0) : 출고목록.Add(0) : 입고목록.Add(0)
        Next

        년도 = util.drLEFT(dzw, 2)
        테이블명 = "재고auto_" & 년도
        월 = CInt(Val(util.SUBS(dzw, 4, 2)))

        어댑터 = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM " & 테이블명 & " WHERE 업무=" & CStr(eah), 연결)
        ' The table name takes the first two characters of the end date as its year suffix.
        dzr = New DataTable
        어댑터.Fill(dzr)

        '금액&수량 지점별로 모아오기
        지점조건 = ""
        If dzu.Length > 0 Then
            For 순번 = 0 To dzu.Length - 1
                지점조건 = 지점조건 & CStr(dzu(순번)) & ","
            Next
            지점조건 = util.drLEFT(지점조건, 지점조건.Length - 1)
            ' LIKE on the year prefix takes the whole year; grouping by 거래처 and 업무 with HAVING
            ' gives one row per branch for this 업무.
            sql = "SELECT SUM(수량) AS S,SUM(금액) AS K,거래처 FROM 매장재고 WHERE 년월일 LIKE '" & 년도 & "%' AND 거래처 IN(" & 지점조건 & ") GROUP BY 거래처,업무 HAVING 업무=" & CStr(eah)
            어댑터 = New System.Data.OleDb.OleDbDataAdapter(sql, 연결)
            dzs = New DataTable
            어댑터.Fill(dzs)
            C매장재고.ADD지점검색컬럼(dzs)
        End If

        Dim 재고행 As DataRow
        ' With no snapshot row the overall balance starts at 0.
        If Me.dzr.Rows.Count > 0 Then
            잔고 = 0
            재고행 = dzr.Rows(0)
            '전체
            잔고 = CDec(재고행("잔고"))
            잔고목록(0) = 잔고
            재고행 = Nothing
        End If

        '지점별
        For 순번 = 0 To dzu.Length - 1
            잔고 = 0
            ' The filter narrows the view to one branch; a branch with no stock row keeps a
            ' starting balance of 0.
            Me.dzs.DefaultView.RowFilter = "거래처=" & CStr(dzu(순번))
            If dzs.DefaultView.Count > 0 Then 잔고 = CDec(dzs.DefaultView(0)("K")) '금액
            위치 = 지점목록.IndexOf(dzu(순번))
            If 위치 > -1 Then 잔고목록(위치) = 잔고 '잔고
        Next

        매출표 = New DataTable
        ' There is no lower date bound, so every voucher up to the end date adjusts the balances;
        ' 구분 comes from the joined 거래처 row of the issuing branch.
        sql = "SELECT Z.거래처전화 AS 구분,Z.거래처 AS 지점,S.거래처,S.금액 AS [금액] FROM 지점" & util.cYY(dzy) & "전표 S ,거래처 Z WHERE S.거래처=Z.거래처 AND S.년월일<='" & dzw & "' AND S.업무=" & CStr(eah)
        어댑터 = New System.Data.OleDb.OleDbDataAdapter(sql, 연결)
        어댑터.Fill(매출표)


        Dim 본사포함부분 As Boolean = rd본사.Checked Or rd본지점.Checked
        Dim 매출행 As DataRow

        ' One voucher can change the overall balance, the issuing branch, the receiving branch and
        ' the in/out totals; a 구분 19 row of 100 from branch 3 lowers branch 3's balance by 100 and
        ' adds 100 to its shipped total.
        For 순번 = 0 To 매출표.Rows.Count - 1
            매출행 = 매출표.Rows(순번)

            구분 = CInt(매출행("구분"))
            지점 = CInt(매출행("지점"))
            거래처 = CInt(매출행("거래처"))
            금액 = CDec(매출행("금액"))
            ' Codes outside both lists leave the overall balance unchanged.
            Select Case 구분
                Case 1, 3, 9, 17, 99
                    잔고목록(0) -= 금액
                Case 2, 4, 10, 15, 16, 18
                    잔고목록(0) += 금액
            End Select

            위치 = 지점목록.IndexOf(지점) '출고 지점
            If 위치 > -1 Then
                ' Keyed on the issuing branch (지점); 17 raises it while lowering the overall
                ' balance.
                Select Case 구분
                    Case 18, 19, 22, 26, 98
                        잔고목록(위치) -= 금액
                    Case 17, 23, 27
                        잔고목록(위치) += 금액
                End Select
            End If
            위치 = 지점목록.IndexOf(거래처) '입고 지점
            If 위치 > -1 Then
                ' Code 26 also lowers the issuing branch above, so it moves the amount from one
                ' listed branch to the other.
                If 구분 = 20 OrElse 구분 = 26 Then '지점반품
                    잔고목록(위치) += 금액
                End If
            End If
            ' Slot 0 totals use codes 1-4 only; branch totals use 19, 22 and 23.
            Select Case 구분
                Case 1, 3 : 출고목록(0) += 금액 ' 출고금액

                Case 2, 4 : 입고목록(0) += 금액 ' 입고금액

                Case 19, 22
                    위치 = 지점목록.IndexOf(지점)
                    If 위치 > -1 Then
                        출고목록(위치) += 금액
                    End If
                Case 23 ' 매출반품
                    위치 = 지점목록.IndexOf(지점)
                    If 위치 > -1 Then
                        입고목록(위치) += 금액
                    End If

            End Select
            매출행 = Nothing
        Next


        ' Rows are rebuilt from zero so the grid has exactly one row per list slot, total row
        ' first.
        eab.fpS.RowCount = 0
        For 순번 = 0 To 지점목록.Count - 1
            eab.fpS.RowCount += 1
            행번호 = eab.fpS.RowCount - 1

            ' Slot 0 was seeded with code 0, which marks the total row.
            If 지점목록(순번) = 0 Then

                eab.fpS.Cells(행번호, eab.pos("품목", True)).Text = "총계"
                eab.fpS.Cells(행번호, eab.pos("입고", True)).Text = util.TRA(CDec(입고목록(0)), config.xxPICEA)
                eab.fpS.Cells(행번호, eab.pos("출고", True)).Text = util.TRA(CDec(출고목록(0)), config.xxPICEA)
                eab.fpS.Cells(행번호, eab.pos("잔고", True)).Text = util.TRA(CDec(잔고목록(0)), config.xxPICEA)

                ' The branch column carries the code, 0 for the total row.
                eab.fpS.Cells(행번호, eab.pos("branch", True)).Text = CStr(0)
            Else

                eab.fpS.Cells(행번호, eab.pos("품목", True)).Text = CStr(DBUtil.GuraeRead("거래처", CInt(지점목록(순번)), False, False))
                eab.fpS.Cells(행번호, eab.pos("입고", True)).Text = util.TRA(CDec(입고목록(순번)), config.xxPICEA)
                eab.fpS.Cells(행번호, eab.pos("출고", True)).Text = util.TRA(CDec(출고목록(순번)), config.xxPICEA)
                eab.fpS.Cells(행번호, eab.pos("잔고", True)).Text = util.TRA(CDec(잔고목록(순번)), config.xxPICEA)
                eab.fpS.Cells(행번호, eab.pos("branch", True)).Text = CStr(지점목록(순번))
            End If
        Next
        eab.P합계출력(eab.fpS, 0)

        Me.Cursor = Cursors.Arrow
        ' A setting of 0 docks the report inside the main MDI window; any other value leaves it a
        ' separate window.
        If util.cfg숫자("인쇄", "독립창", "") = 0 Then eab.MdiParent = config.n메인폼
        eab.Show()
    End Sub


    ''' <summary>
    ''' Full output turns off all the narrowing options while checked and turns them back on when
    ''' cleared.
    ''' </summary>
    Private Sub ck전체출력_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck전체출력.CheckedChanged
        If ck전체출력.Checked Then
            ck판매재고있는품목만.Enabled = False
            ck판매재고있는지점만.Enabled = False
            ck자유품목제외.Enabled = False
            ck이름없는.Enabled = False
            ck제외.Enabled = False
        Else
            ck판매재고있는품목만.Enabled = True
            ck판매재고있는지점만.Enabled = True
            ck자유품목제외.Enabled = True
            ck이름없는.Enabled = True
            ck제외.Enabled = True
        End If
    End Sub

    Private Sub ck오늘_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        ' Skips the reset while the form is filling controls, so loaded dates are not overwritten.
        If Not dzl Then Exit Sub '오토필링

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy년 MM월 dd일  ddd"

        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy년 MM월 dd일  ddd"

        ' Both pickers reject dates before January 1 of the configured start year.
        dt1.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) & "-01-01")
        dt2.MinDate = dt1.MinDate

        If ck오늘.Checked Then
            dt1.Value = Today
            dt2.Value = Today

        Else
            ' Unchecked, the range is the first to the last day of the 가상시계 month.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 8) & "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))
        End If
    End Sub

    Private Sub btSQL고속인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSQL고속인쇄.Click
        ' Only the SQL_AGENT database mode can run this report; others get a notice and stop.
        If config.XDB <> "SQL_AGENT" Then
            MsgBox("지점전표를 기준으로 조회 됩니다. 검색 속도를 원하시면 전산담당과 상의해 보세요.", MsgBoxStyle.Information, "부정확한 매출조회")
            Exit Sub
        End If

        dzv = util.DTOC(dt1.Value, False, 0)
        dzw = util.DTOC(dt2.Value, False, 0)


        '매장재고/지점매출현황의 조회기준에서는 기간을 제외했다
        If rd지점재고현황.Checked Then
            ' The branch stock view passes False so the period is not checked, per the note above.
            If Not config.DemoCheck(dzv, dzw, dzx, dzy, False) Then Exit Sub
        Else
            If Not config.DemoCheck(dzv, dzw, dzx, dzy, True) Then Exit Sub
        End If

        dzu = eac.JIGARR만들기(lst지점, dzt, rd본사.Checked, rd지점.Checked, False)
        If dzt = -1 Then Exit Sub

        Dim 순번 As Integer
        ' Trailing comma is trimmed after the loop, e.g. "3,7," becomes "3,7".
        eag = "" : For 순번 = 0 To dzu.Length - 1
            eag = eag & CStr(dzu(순번)) & ","
        Next : eag = util.drLEFT(eag, eag.Length - 1)


        Me.Cursor = Cursors.WaitCursor
        ' Subtotal-only output needs subtotals, so that box is forced on.
        If ck소계만출력.Checked Then ck소계.Checked = True
        eax(True)
        eab = New frmPRINT()
        config.al독립폼.Add(New Object() {eab, ""})

        Me.Cursor = Cursors.WaitCursor
        ' The dates, branch list, eag and eab are all set before ebn starts on the new thread.
        dzm = New System.Threading.Thread(AddressOf ebn)
        dzm.Start()
    End Sub

End Class
