Imports System.Data.OleDb
Imports System.IO '파일억세스



Partial Public Class PDA
    Inherits System.Windows.Forms.Form

#Region " Windows 폼 디자이너에서 생성된 코드 "

#End Region


    ''' <summary>
    ''' These tables are shared by the methods below: airn holds the shipment headers read by
    ''' F거래내역_기간기준, airu and airo receive the rows those methods build, and airq and airt are only
    ''' searched with DefaultView.Find, apart from the price written into airq in F최종매입단가만들기.
    ''' </summary>
    Dim airl, airm, airn, airo, airp, airq, airr, airs, airt, airu As DataTable

#Region "최종매입단가로 단가 생성"
#Region "도매방식 단가"
    ''' <summary>
    ''' Reads every yearly shipment table, newest year first, and for each customer number found in
    ''' airq writes the first positive purchase price seen into that airq row. Later rows for the
    ''' same customer are skipped, so the year loop order decides which price is kept.
    ''' </summary>
    Sub F최종매입단가만들기(ByVal c진행안내서문 As String)
        Dim sql As String
        Dim da As OleDbDataAdapter
        Dim cn As OleDbConnection

        Dim Pos, i As Integer
        Dim dtMain As DataTable
        Dim ar거래처코드거래처번호 As ArrayList
        Dim cYY As Integer
        Dim cDD As Integer
        Dim iNowYY As Integer
        Dim iStartYY As Integer

        Dim iCS지점번호 As Integer


        If rd지점.Checked Then
            If ck지점고정.Checked = False OrElse cb지점.Items.Count = 0 Then
                MsgBox(":-) 대상 지점번호를 선택하지 않으셨습니다.")
                Return
            End If

            ' The combo index is shifted by one into config.OUTARR, so the first combo item maps
            ' to OUTARR(1).
            iCS지점번호 = config.OUTARR(cb지점.SelectedIndex + 1)

        End If


        cn = New OleDbConnection(config.ConnStr)
        iNowYY = config.x가상시계.Year

        '단가를 생성하기 시작할 연도
        If config.cfgPRICE_YEAR > 0 Then
            ' With cfgPRICE_YEAR = 3 the start is iNowYY - 2, so three yearly tables are read. If
            ' cfgPRICE_YEAR is 0 or less, iStartYY stays 0 and the clamp below raises it to
            ' svSTARTYEAR.
            iStartYY = iNowYY - (config.cfgPRICE_YEAR) + 1
        End If
        If iStartYY < config.svSTARTYEAR Then
            iStartYY = config.svSTARTYEAR
        End If

        cn.Open()
        Try

        dtMain = New DataTable()
        Dim Sql_BASE As String
        ' The inner joins keep only rows whose header matches a 거래처TBL row on both customer number
        ' and code, and that customer must also have a 유통사TBL row.
        Sql_BASE = " INNER JOIN (거래처TBL INNER JOIN 유통사TBL ON 거래처TBL.거래처번호 = 유통사TBL.거래처번호) ON (출고전표.거래처번호 = 거래처TBL.거래처번호) AND (출고전표.거래처코드 = 거래처TBL.거래처코드) ON 출고자료.출고전표번호 = 출고전표.출고전표번호 " &
                   " WHERE 출고자료.매입단가 > 0 "
        If Me.ck최종매출반품생략.Checked Then
            ' When the checkbox is set, headers whose 출고TYPE is 3960 or 3950 are left out.
            Sql_BASE &= " AND (출고전표.출고TYPE <> 3960 AND 출고전표.출고TYPE <> 3950) "
        End If

        For cYY = iNowYY To iStartYY Step -1
            sql = "SELECT 유통사TBL.최소마진, 유통사TBL.최소판매마진, 출고전표.출고년월일, 출고자료.* FROM (출고" + util.cYY(cYY) + "년M월_자료TBL AS 출고자료 inner join 출고년M월_전표TBL AS 출고전표 ON (출고자료.출고년월일 = 출고전표.출고년월일) and (출고자료.출고전표번호 = 출고전표.출고전표번호)) " + Sql_BASE + " "
            da = New OleDbDataAdapter(sql, cn)
            ' Fill appends to the same dtMain on every pass, so all years end up in one table in
            ' the order the years were read.
            da.Fill(dtMain)
        Next

        Finally
            cn.Close()
        End Try

        ar거래처코드거래처번호 = New ArrayList

        PBar1.Maximum = dtMain.Rows.Count
        aisa = 0

        For cDD = 0 To dtMain.DefaultView.Count - 1
            aisb = c진행안내서문 + "..." + (cDD + 1).ToString + "/" + dtMain.Rows.Count.ToString + "번째 완료됨..:-)"
            aisa += 1
            Dim row As DataRowView = dtMain.DefaultView.Item(cDD)
            Dim rpt거래처번호 As Integer

            rpt거래처번호 = row.Item("거래처번호")

            ' Find returns -1 when no row in airq's view matches, and those rows are ignored. The
            ' search uses whatever sort key airq's DefaultView currently has.
            Pos = airq.DefaultView.Find(rpt거래처번호)

            If Pos > -1 Then
                i = ar거래처코드거래처번호.IndexOf(rpt거래처번호)
                ' A customer is taken only once, only with a positive number and only with a
                ' positive purchase price. Rows failing the price test do not mark the customer,
                ' so a later row can still supply its price.
                If i = -1 AndAlso
                    rpt거래처번호 > 0 AndAlso
                    row.Item("매입단가") > 0 Then

                    ar거래처코드거래처번호.Add(rpt거래처번호)
                    ' Writing through the DataRowView changes the airq row itself; no new row is
                    ' added.
                    airq.DefaultView.Item(Pos).Item("매입단가") = row.Item("매입단가")
                End If

            End If

            row = Nothing

        Next

    End Sub
#End Region
#Region "도매방식 단가"
    ''' <summary>
    ''' Builds one 매출단가 row in airo for each customer and item pair. Pairs come from the yearly
    ''' shipment tables, newest year first, and are kept only when the customer is in airt and the
    ''' item is in airq.
    ''' </summary>
    Sub F최종매출단가만들기(ByVal c진행안내서문 As String)
        Dim sql As String
        Dim da As OleDbDataAdapter
        Dim cn As OleDbConnection

        Dim i As Integer
        Dim dtMain As DataTable
        Dim ar거래처번호거품번 As ArrayList
        Dim cYY As Integer
        Dim cDD As Integer
        Dim iNowYY As Integer
        Dim iStartYY As Integer

        Dim iCS지점번호 As Integer

        Dim row As DataRow
        Dim Pos매출처, Pos매출처품번 As Integer

        Dim rpt거래처번호, rpt품번 As Integer

        If rd지점.Checked Then
            If ck지점고정.Checked = False OrElse cb지점.Items.Count = 0 Then
                MsgBox(":-) 대상 지점번호를 선택하지 않으셨습니다.")
                Return
            End If

            iCS지점번호 = config.OUTARR(cb지점.SelectedIndex + 1)

        End If

        cn = New OleDbConnection(config.ConnStr)


        iNowYY = config.x가상시계.Year

        '단가를 생성하기 시작할 연도
        If config.cfgPRICE_YEAR > 0 Then
            iStartYY = iNowYY - (config.cfgPRICE_YEAR) + 1
        End If
        If iStartYY < config.svSTARTYEAR Then
            iStartYY = config.svSTARTYEAR
        End If

        cn.Open()
        Try


        '1.매출처지정 = > 매출처별 거래처매출품번이 복수개의 거래처에 적용됨, 가장 최근 거래처번호의 매출단가
        '순서 = 매출처별 거래처매출품번(품번, 매출단가) => 거래처번호/품번
        '2. 매출처지정풀림 => 거래처번호 / 품번
        dtMain = New DataTable()
        Dim Sql_BASE As String
        If Me.rd본사.Checked Then
            ' Head-office mode keeps customer numbers above 500000000 with a positive item number,
            ' and only 단가방식 0 or 2, or 1 when the header's 매출처번호 is 1. In branch mode the only
            ' filter is a positive 매출단가, and there is no join to the customer tables.
            Sql_BASE = " INNER JOIN (거래처TBL INNER JOIN 유통사TBL ON 거래처TBL.거래처번호 = 유통사TBL.거래처번호) ON (출고전표.거래처번호 = 거래처TBL.거래처번호) AND (출고전표.거래처코드 = 거래처TBL.거래처코드) ON 출고자료.출고전표번호 = 출고전표.출고전표번호 " &
                       " WHERE (출고자료.거래처번호 >500000000 AND 출고자료.품번 >0) AND ((출고자료.단가방식=1 and 출고전표.매출처번호=1 ) OR 출고자료.단가방식 = 2 OR 출고자료.단가방식 = 0) " & vbCrLf


        Else
            Sql_BASE = " WHERE 출고자료.매출단가 > 0 " & vbCrLf
        End If
        If Me.ck최종매출반품생략.Checked Then
            Sql_BASE &= " AND (출고전표.출고TYPE <> 3960 AND 출고전표.출고TYPE <> 3950) "
        End If

        For cYY = iNowYY To iStartYY Step -1
            sql = "SELECT 출고자료.출고전표번호, 출고자료.거래처번호, 출고자료.거래처명, 출고자료.출고일자, 출고자료.품번, 출고자료.상품명, 출고자료.규격, 출고자료.매입단가, 출고자료.매출단가, 출고자료.단가방식, 출고전표.매출처번호 FROM (출고" + util.cYY(cYY) + "년M월_전표TBL AS 출고전표 inner join 출고년M월_자료TBL AS 출고자료 ON 출고전표.출고전표번호 = 출고자료.출고전표번호) " & Sql_BASE & " "
            da = New OleDbDataAdapter(sql, cn)
            da.Fill(dtMain)
        Next
        ' sql is overwritten on each pass of the year loop, so only the oldest year's query is
        ' logged.
        util.DebugToFile("ck최종매출반품생략 " & ck최종매출반품생략.Checked.ToString & vbCrLf & sql, False)

        Finally
            cn.Close()
        End Try

        ar거래처번호거품번 = New ArrayList

        Me.Invoke(New MethodInvoker(Sub() PBar1.Maximum = dtMain.Rows.Count))
        aisa = 0

        For cDD = 0 To dtMain.DefaultView.Count - 1
            aisb = c진행안내서문 & "..." & (cDD + 1).ToString & "/" & dtMain.Rows.Count.ToString & "번째 완료됨..:-)"
            aisa += 1
            Dim rowView As DataRowView = dtMain.DefaultView.Item(cDD)

            ' For 단가방식 22 or 23 the price is keyed to the header's 매출처번호, not to the row's own
            ' customer number.
            If rowView.Item("단가방식") = 22 OrElse rowView.Item("단가방식") = 23 Then
                rpt거래처번호 = rowView.Item("매출처번호")
            Else
                rpt거래처번호 = rowView.Item("거래처번호")
            End If

            rpt품번 = rowView.Item("품번")
            Pos매출처 = airt.DefaultView.Find(rpt거래처번호)
            Pos매출처품번 = airq.DefaultView.Find(rpt품번)
            If Pos매출처 > -1 And Pos매출처품번 > -1 Then

                ' The key joins both numbers with a hyphen; customer 500000123 with item 45 gives
                ' "500000123-45". Only the first row for a key adds a price.
                i = ar거래처번호거품번.IndexOf(rpt거래처번호 & "-" & rpt품번)

                If i = -1 AndAlso
                       rpt거래처번호 > 0 AndAlso rpt품번 > 0 AndAlso
                       rowView.Item("매출단가") > 0 Then

                    ar거래처번호거품번.Add(rpt거래처번호 & "-" & rpt품번)
                    row = airo.NewRow
                    row("거래처번호") = rpt거래처번호
                    row("품번") = rowView.Item("품번")
                    row("매출단가") = rowView.Item("매출단가")
                    airo.Rows.Add(row)

                End If
            End If
            rowView = Nothing

        Next

    End Sub
#End Region
#End Region

#Region "거래처특별단가"
    ''' <summary>
    ''' Copies every row of 거래처특가TBL whose customer is in airt and whose item is in airq into airo,
    ''' using 개별매출단가 as the 매출단가. There is no duplicate check here, so airo may also hold a row for
    ''' the same pair from F최종매출단가만들기.
    ''' </summary>
    Sub F거래처특별단가(ByVal c진행안내서문 As String)

        Dim da As OleDbDataAdapter
        Dim cn As OleDbConnection
        Dim sql As String

        cn = New OleDbConnection(config.ConnStr)
        sql = "SELECT  * FROM 거래처특가TBL "
        ' The connection is never opened here; Fill opens a closed connection itself and closes it
        ' again afterwards.
        da = New OleDbDataAdapter(sql, cn)

        Dim dtMain As DataTable
        Dim row, rowN As DataRow
        Dim Pos매출처, Pos매출처품번 As Integer
        Dim i As Integer

        dtMain = New DataTable
        da.Fill(dtMain)

        '거래처번호추적을 위해서는 BINARY SEARCH를 사용한다.
        airt.DefaultView.Sort = "거래처번호"
        '품번추적을 위해서는 BINARY SEARCH를 사용한다.
        airq.DefaultView.Sort = "품번"

        PBar1.Maximum = dtMain.Rows.Count
        aisa = 0
        For i = 0 To dtMain.Rows.Count - 1
            aisb = c진행안내서문 + "..." + (i + 1).ToString + "/" + dtMain.Rows.Count.ToString + "번째 완료됨..:-)"
            aisa += 1
            row = dtMain.Rows(i)
            Pos매출처 = airt.DefaultView.Find(row.Item("거래처번호"))
            Pos매출처품번 = airq.DefaultView.Find(row.Item("품번"))

            If Pos매출처 > -1 And Pos매출처품번 > -1 Then
                rowN = airo.NewRow
                rowN.Item("거래처번호") = row.Item("거래처번호")
                rowN.Item("품번") = row.Item("품번")
                rowN.Item("매출단가") = row.Item("개별매출단가")
                airo.Rows.Add(rowN)
            End If

            row = Nothing
        Next

    End Sub

#End Region

#Region "거래처별단가등급"
    Sub F거래처별단가등급(ByVal c진행안내서문 As String)

    End Sub
#End Region

    ''' <summary>
    ''' Collects shipment headers whose 출고일자 falls between dt1 and dt2, from each yearly header
    ''' table between those two years, and copies selected columns of each into a new airu row.
    ''' </summary>
    Sub F거래내역_기간기준(ByVal c진행안내서문 As String)
        Dim sql As String
        Dim da As OleDbDataAdapter
        Dim cn As OleDbConnection

        Dim iNowYY As Integer
        Dim iStartYY As Integer
        Dim iCS지점번호 As Integer
        Dim cYY As Integer

        Dim rowN As DataRow

        Dim cDD As Integer

        If rd지점.Checked Then
            If ck지점고정.Checked = False OrElse cb지점.Items.Count = 0 Then
                MsgBox(":-) 대상 지점번호를 선택하지 않으셨습니다.")
                Return
            End If

            ' The branch number is only used in the branch-mode query below.
            iCS지점번호 = config.OUTARR(cb지점.SelectedIndex + 1)

        End If

        cn = New OleDbConnection(config.ConnStr)
        ' The loop runs upward from dt1's year to dt2's year, so it reads nothing when dt1 falls
        ' in a later year than dt2.
        iNowYY = dt1.Value.Year
        iStartYY = dt2.Value.Year

        cn.Open()
        Try


        ' airn is replaced on every call, so headers from an earlier run are dropped, while airu
        ' keeps the rows it already has.
        airn = New DataTable()

        '기간별쿼리 : WHERE 출고일자 BETWEEN #2009-04-01# AND #2010-09-30#
        For cYY = iNowYY To iStartYY
            If rd본사.Checked Then
                ' Every yearly table is filtered by the full date range; 지출합계금액 is computed in the
                ' query as 지출금액 plus 지출부가세.
                sql = "SELECT *, (지출금액 + 지출부가세) As 지출합계금액 FROM 출고전표TBL_" & util.cYY(cYY) & "년 WHERE 출고일자 BETWEEN #" & util.DTOC(dt1.Value, False, 0) & "# AND #" & util.DTOC(dt2.Value, False, 0) & "#"
            Else
                sql = "SELECT *, (지출금액 + 지출부가세) As 지출합계금액 FROM 출고전표TBL_" & util.cYY(cYY) & "년 WHERE 출고처지점번호=" & iCS지점번호 & " AND 출고일자 BETWEEN #" & util.DTOC(dt1.Value, False, 0) & "# AND #" & util.DTOC(dt2.Value, False, 0) & "#"
            End If
            da = New OleDbDataAdapter(sql, cn)
            da.Fill(airn)
        Next
        Finally
            cn.Close()
        End Try

        PBar1.Maximum = airn.Rows.Count
        aisa = 0
        For cDD = 0 To airn.DefaultView.Count - 1
            aisb = c진행안내서문 + "..." + (cDD + 1).ToString + "/" + airn.Rows.Count.ToString + "번째 완료됨..:-)"
            aisa += 1
            Dim oCurRowView As DataRowView = airn.DefaultView.Item(cDD)

            rowN = airu.NewRow
            rowN.Item("출고전표번호") = oCurRowView.Item("출고전표번호")
            rowN.Item("출고일자") = oCurRowView.Item("출고일자")
            rowN.Item("거래처명") = oCurRowView.Item("거래처명")
            rowN.Item("거래처번호") = oCurRowView.Item("거래처번호")

            rowN.Item("거래처전화") = oCurRowView.Item("거래처전화")
            rowN.Item("거래처FAX") = oCurRowView.Item("거래처FAX")

            ' When 지출금액 is zero or negative, both the amount and the total are stored as 0, and
            ' the VAT-inclusive total from the query is not used.
            If oCurRowView.Item("지출금액") > 0 Then
                rowN.Item("지출금액") = oCurRowView.Item("지출금액")
                rowN.Item("지출합계금액") = oCurRowView.Item("지출합계금액")
            Else
                rowN.Item("지출금액") = 0
                rowN.Item("지출합계금액") = 0
            End If

            rowN.Item("D타입") = oCurRowView.Item("출고TYPE") 'D타입
            rowN.Item("출고처지점번호") = oCurRowView.Item("출고처지점번호") '출고처지점번호
            rowN.Item("출고사원번호") = oCurRowView.Item("출고사원번호") '출고사원번호
            rowN.Item("담당") = util.drLEFT(oCurRowView.Item("사원핸드폰").ToString, 16)
            airu.Rows.Add(rowN)
            oCurRowView = Nothing
        Next

    End Sub

End Class
