Imports System.Data.OleDb
Imports ADOX
Imports VelnoLia.ed6Ijd6V48tSg9p6EG
Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

#Region " ■■■■■■  전표 읽기  ■■■■■■ "
    ''' <summary>
    ''' Rebuilt only when cfgFJUNINP5 = 2, with mDate as both bounds. Otherwise any earlier instance
    ''' stays as it was.
    ''' </summary>
    Private wmp As CDatePrice

    ''' <summary>
    ''' conn must already be open. The method resets the sums and the grid, streams the query rows
    ''' into the sheet line pairs, then sets m매입전일액 and m미수전일액 and calls F합계표시. It returns True; when the
    ''' row query throws, the message is shown and End stops the application.
    ''' </summary>
    Private Function F전표읽기(ByVal conn As OleDbConnection, Optional ByVal arg As String = "") As Boolean
        ' The cursor goes back to Arrow only at the end of the normal path.
        Me.Cursor = Cursors.WaitCursor

        '또한 처방시 단가등은 해당일로 소급(최신상태일 경우)한다...최신단가로 적용하려면 항상 당일로로 한다
        If config.cfgFJUNINP5 = 2 Then
            '처방데이타 최종갱신일 이후로 한다...그래야 소급시 별아이템들 영향을 안 받지
            wmp = New CDatePrice(conn, mDate, mDate)
        End If
        Dim wsq As String
        ' The query prefix is assembled from two fixed parts around the first two characters of
        ' mDate.
        Dim wss As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1858756) & util.drLEFT(mDate, 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1858770)
        wss = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1859160) & wss

        Dim dtCust As New DataTable
        ' A config value of 0 loads the customer-detail table and its view. Any other value skips
        ' them, and the AndAlso in the loop then keeps dvCust from ever being touched.
        Dim wcust As Integer = Convert.ToInt32(util.cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1859878), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1859908), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860902)))
        Dim da2 As OleDbDataAdapter
        Dim dvCust As DataView

        If wcust = 0 Then
            da2 = New OleDbDataAdapter(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1859914) & mDate & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1859994), conn)
            da2.Fill(dtCust)
            dvCust = New DataView(dtCust)
            dvCust.RowStateFilter = DataViewRowState.CurrentRows
            ' DataView.Find searches only the Sort key and returns -1 when there is no match, so
            ' Sort must be set before the loop.
            dvCust.Sort = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860026)

        End If

        '선택정렬은 선택값 순으로
        Dim ORDERBY As String
        ' The sort base depends on MAINWORK. A suffix is then added for cfgFJUNINP14 = 0, for 1,
        ' or for any other value.
        If config.MAINWORK = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860042) Or config.MAINWORK = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860048) Then
            ORDERBY = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860054) & mDate & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860350)
        Else
            ORDERBY = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860356) & mDate & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860492)
        End If
        Select Case config.cfgFJUNINP14
            Case 0
                ORDERBY &= enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860498)
            Case 1
                ORDERBY &= enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860534)
            Case Else
                ORDERBY &= enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860540)
        End Select

        Dim wsa As String
        ' wsa ends every one of the four queries.
        If config.cfgFJUNINP8 = 2 Then  '정렬방식
            wsa = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860670)
        Else
            wsa = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860718)
        End If

        ' The four keys splice in nothing, mJunNo, mCust, or both, in that order. Each is placed
        ' between ORDERBY and wsa.
        Select Case mCustKey
            Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860742)
                wsq = wss & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860752) & ORDERBY & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860770) & wsa
            Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860794)
                wsq = wss & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860810) & ORDERBY & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860828) & mJunNo & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860856) & wsa
            Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860880)
                wsq = wss & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860886) & ORDERBY & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860904) & mCust & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860934) & wsa
            Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860958)
                wsq = wss & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860972) & ORDERBY & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1860990) & mJunNo & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861018) & mCust & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861048) & wsa
        End Select
        wmq = conn.CreateCommand
        wmq.CommandText = wsq

        Try
            ' A failed query shows its message and End terminates the whole application.
            wmr = wmq.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.Message)
            End
        End Try
        ' The totals are reset and the whole sheet is cleared before any row is written. The final
        ' True of ClearRange clears data only, so cell colours stay.
        m전표시트.initSum(False)
        fpS.ClearRange(0, 0, fpS.RowCount, fpS.ColumnCount, True)

        Dim wx As Integer = 0
        ' Records are added in reader order, so index wx matches grid pair wx.
        m전표시트.al원본전표 = New ArrayList
        While wmr.Read
            '상단 도말 2개는 승계이월 년이월
            If wx >= F줄수() - 2 Then
                F줄추가(m거래처키강제, False)
            End If

            ' pos is called with True, True for every column. Text cells use NullToStr where a
            ' database null would otherwise reach the grid.
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861074), True, True)).Text = util.NullToStr(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861084)))  '출고
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861102), True, True)).Text = util.NullToStr(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861110)))  '입고
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861128), True, True)).Text = util.NullToStr(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861136)))  '구분
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861154), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861162))   '일자
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861174), True, True)).Text = util.NullToStr(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861192)))  '순번
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861206), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861216))

            fpS.Cells(ILUTIL.L2(wx), f2.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861226), True, True)).Text = util.NullToStr(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861234)))  '선택
            fpS.Cells(ILUTIL.L2(wx), f2.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861246), True, True)).Text = util.NullToStr(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861254)))
            fpS.Cells(ILUTIL.L2(wx), f2.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861264), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861272))   '순번
            fpS.Cells(ILUTIL.L2(wx), f2.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861280), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861288))  '담당자
            fpS.Cells(ILUTIL.L2(wx), f2.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861302), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861310))  '첨부
            fpS.Cells(ILUTIL.L2(wx), f2.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861320), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861330))

            '전표입력부속내역에 있는지
            If wcust = 0 AndAlso dvCust.Find(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861346))) > -1 Then '첫번째 거래처KEY로 MATCH
                fpS.Cells(ILUTIL.L2(wx), f2.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861364), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861376)) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861386) & wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861392))  '거래처명
                fpS.Cells(ILUTIL.L2(wx), f2.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861410), True, True)).ForeColor = Color.Red
            Else
                fpS.Cells(ILUTIL.L2(wx), f2.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861422), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861434))  '거래처명
                fpS.Cells(ILUTIL.L2(wx), f2.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861444), True, True)).ForeColor = Color.Black
            End If

            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861456), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861474))  '구분
            ' Value keeps the reader's own type for this cell, while Text cells receive strings.
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861492), True, True)).Value = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861502))  '원장번호

            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861512), True, True)).Text = ""     '거래구분
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861524), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861540))          '수금일
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861556), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861568))          '지입차량
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861586), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861598))          '선불금액
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861610), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861618))       '제품
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861626), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861636))       '배송일

            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861652), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861664))     '거래
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861684), True, True)).Value = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861692))     '전잔고
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861700), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861710))    '담당자
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861720), True, True)).Value = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861734))    '메모
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861748), True, True)).Value = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861758))    '캐시
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861768), True, True)).Value = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861778))     '등록번호

            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861794), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861806))      '약속어음
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861818), True, True)).Text = wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861832))     '적요
            ' Numeric columns pass through NullToNum, so a database null arrives as a number
            ' before F행계산 and the sums see it.
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861846), True, True)).Text = util.NullToNum(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861858)))    '수량
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861878), True, True)).Text = util.NullToNum(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861886)))    '기본단가
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861898), True, True)).Text = util.NullToNum(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861918)))   '녹즙수량
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861936), True, True)).Text = util.NullToNum(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861954)))    '비율
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861970), True, True)).Text = util.NullToNum(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1861984)))    '문혼
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862000), True, True)).Text = util.NullToNum(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862014)))   '단가
            fpS.Cells(ILUTIL.L1(wx), f.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862028), True, True)).Text = util.NullToStr(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862046)))  '비고

            ' Eighteen reader fields in a fixed order. Positions 6 and 17 go through NullToNum and
            ' position 18 through NullToStr; the rest are stored as read.
            m전표시트.al원본전표.Add(New Object() {wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862060)), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862078)), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862096)), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862108)), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862124)), util.NullToNum(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862144))), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862164)), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862172)), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862186)), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862198)), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862206)), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862216)), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862226)), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862236)), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862252)), wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862268)), util.NullToNum(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862282))), util.NullToStr(wmr(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862296)))})

            ' Runs once both lines of record wx are filled and before SCR_SUM adds that record.
            F행계산(wx, False)  '화면작성

            ' wx is advanced only after the record has been added to the sums.
            m전표시트.SCR_SUM(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862310), wx)
            wx += 1
        End While

        ' After the streaming sums, one full recalculation runs over all loaded records, then the
        ' reader is closed.
        m전표시트.SCR_SUM전체재계산()
        wmr.Close()
        '근거없는 결산잔고 부여....그래서 근거를 찾다가 그날 일마감을 한 도중에 6대9조정확인을 빠뜨렸어도 월계후에 결산금액을 변경하면
        '년이월 금액을 변경시키는 문제(전구거래처메뉴로 대체)

        If mCustKey = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862316) Or mCustKey = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862326) Then
            wmq.CommandText = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862342) & util.YEAR4(mDate) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862420)
            ' ExecuteScalar returns Nothing when the query yields no row, so the result goes
            ' through NullToNum before being stored in the Decimal.
            m매입전일액 = util.NullToNum(wmq.ExecuteScalar)
        Else
            m매입전일액 = 0
        End If

        '전구거래처는 전잔고 없음..직전잔고 READ 해준 것임..그래서 취소하고
        If mCust > 0 AndAlso (mCustKey = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862426) Or mCustKey = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862440)) AndAlso DBUtil.GuraeRead(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862446), mCust, False, False) = 0 Then
            ' One key passes the day before the CTOD date built from mDate's year, with -1 as the
            ' entry argument. The other passes that date itself with mJunNo - 1.
            If mCustKey = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1862464) Then
                m미수전일액 = MainUt.CUSTJAN_DATE(conn, util.DTOC(util.CTOD(util.YEAR4(mDate)).AddDays(-1), False, 0), -1, mCust, 0D, 0D, False)
            Else
                m미수전일액 = MainUt.CUSTJAN_DATE(conn, util.DTOC(util.CTOD(util.YEAR4(mDate)), False, 0), mJunNo - 1, mCust, 0D, 0D, False)
            End If
        Else
            m미수전일액 = 0
        End If

        ' Called only after m매입전일액 and m미수전일액 are both set for this load.
        F합계표시() '가시화

        Me.Cursor = Cursors.Arrow

        Return True
    End Function
#End Region
End Class
