Imports System.Data.OleDb

Partial Public Class XORDER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from the 순번 of each selection during sales booking and used in the COD filter of the 매출
    ''' lookup.
    ''' </summary>
    Private iNO As Integer
    ''' <summary>
    ''' Reset to 0 for each selection, then left holding the 순번 of the last 발주품목 row read by
    ''' FpGTITS_전표.
    ''' </summary>
    Private xSEQ As Integer
    ''' <summary>
    ''' Date range passed through YEAR4 as the two parameters of the timer's company query.
    ''' </summary>
    Private sFromDate As String
    Private sToDate As String
    ''' <summary>
    ''' Guards ck건별조회_CheckedChanged so checkbox changes made before this flag is set neither toggle
    ''' the panel nor requery.
    ''' </summary>
    Private nowFormLoaded As Boolean
    Private fG As fp유틸
    Private fS As fp유틸
    ''' <summary>
    ''' Item rows filled by F주문내역읽기 and summed by F주문품목요약.
    ''' </summary>
    Private tbl품목 As DataTable
    ''' <summary>
    ''' Orders already shown; the timer treats any company name missing from this table's view as a
    ''' new online order.
    ''' </summary>
    Private tbl주문 As DataTable
    Private xCMD As OleDbCommand
    Private xRS As OleDbDataReader
    Private xDate As String
    ''' <summary>
    ''' Quantity of the selection being booked, converted to Integer and matched exactly against QTY
    ''' in the 매출 table.
    ''' </summary>
    Private xQTY As Integer
    Private xDECI As Integer
    ''' <summary>
    ''' Rows of the per-year 발주품목 table for the current selection, shared between bt매출등록_Click and
    ''' FpGTITS_전표.
    ''' </summary>
    Private xTbl As DataTable
    ''' <summary>
    ''' Code entered in the sales-booking dialog; its first two characters must name a known table
    ''' with the "MT" prefix.
    ''' </summary>
    Private xMisu As String
    Private bOpt1 As Boolean
    Private bOpt2 As Boolean

    Private Sub bt발주등록_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt발주등록.Click
        Dim F As New BALJU_AUTO
        Dim X As Integer
        Dim L As Integer
        Dim QTY As Decimal
        ' The target dialog's grid has to be defined before rows are added and cells are addressed
        ' by column name.
        F.fp정의()
        F.fps.RowCount = 0
        ' Only ticked rows with a positive quantity are copied, so a ticked row whose QTY reads 0
        ' is skipped.
        For X = 0 To fpS.RowCount - 1
            QTY = drVAL(fpS.Cells(X, fS.pos("QTY", True, True)).Text, True)
            ' Column positions come from lookups by header name, so both grids need matching
            ' column names.
            If fpS.Cells(X, fS.pos("선택", True, True)).Value = True Then
                If QTY > 0 Then
                    F.fps.RowCount += 1
                    L = F.fps.RowCount - 1
                    F.fps.Cells(L, F.f.pos("발주번호", True, True)).Text = fpS.Cells(X, fS.pos("발주번호", True, True)).Text
                    F.fps.Cells(L, F.f.pos("코드", True, True)).Text = fpS.Cells(X, fS.pos("코드", True, True)).Text
                    F.fps.Cells(L, F.f.pos("품명", True, True)).Text = fpS.Cells(X, fS.pos("품명", True, True)).Text
                    F.fps.Cells(L, F.f.pos("이동수량", True, True)).Text = fpS.Cells(X, fS.pos("이동수량", True, True)).Text
                    F.fps.Cells(L, F.f.pos("QTY", True, True)).Text = fpS.Cells(X, fS.pos("QTY", True, True)).Text
                    F.fps.Cells(L, F.f.pos("단가", True, True)).Text = fpS.Cells(X, fS.pos("단가", True, True)).Text
                    F.fps.Cells(L, F.f.pos("세액", True, True)).Text = fpS.Cells(X, fS.pos("세액", True, True)).Text
                    F.fps.Cells(L, F.f.pos("합계", True, True)).Text = fpS.Cells(X, fS.pos("합계", True, True)).Text
                End If
            End If
        Next
        ' Modal: this handler returns only after the purchase-order dialog closes.
        F.ShowDialog()
    End Sub

    Private Sub ck건별조회_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck건별조회.CheckedChanged
        If Not nowFormLoaded Then Return
        ' Per-item mode shows the detail panel and is the only mode in which sales booking is
        ' enabled.
        Panel1.Visible = ck건별조회.Checked
        bt매출등록.Enabled = ck건별조회.Checked
        ' Keeps the panel at least 50 pixels high, so a collapsed panel becomes visible again.
        If Panel1.Height < 50 Then Panel1.Height = 50
        bt검색_Click(sender, e)
    End Sub

    Private Sub FpGTIT_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpGTIT.ButtonClicked
        Dim R, L As Integer
        R = FpGTITS.ActiveRowIndex
        ' Only in mode 2 does ticking a header row disable the detail grid and clear its 순번조회
        ' flags; unticking re-enables it.
        If WORK = 2 Then
            '전체선택
            If FpGTITS.Cells(R, fG.pos("선택", True, True)).Value = True Then
                fp.Enabled = False
                For L = 0 To fpS.RowCount - 1
                    fpS.Cells(L, fS.pos("순번조회", True, True)).Value = False
                Next

            Else
                fp.Enabled = True

            End If
        End If
    End Sub

    Private Sub FpGTIT_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpGTIT.CellClick

        ' A click on the 선택 column header sets every row to the opposite of row 0's current value
        ' instead of flipping each row separately.
        If FpGTITS.RowCount > 0 And e.ColumnHeader = True And e.Column = fG.pos("선택", True, True) Then
            Dim L As Integer
            Dim Q As Boolean
            '전체선택
            Q = Not FpGTITS.Cells(0, fG.pos("선택", True, True)).Value
            For L = 0 To FpGTITS.RowCount - 1
                FpGTITS.Cells(L, fG.pos("선택", True, True)).Value = Q
            Next
            ' With every header row selected, the detail grid is locked and its 순번조회 flags are
            ' cleared.
            If Q = True Then
                fp.Enabled = False
                For L = 0 To fpS.RowCount - 1
                    fpS.Cells(L, fS.pos("순번조회", True, True)).Value = False
                Next
            Else
                fp.Enabled = True
            End If
            Return
        End If
        ' The poll is paused so no new-order prompt appears while this row is processed; it
        ' restarts at the end of the handler.
        tm온라인주문신청.Stop()
        Dim misu As Integer
        Dim aK As String
        Dim R1 As Integer
        R1 = e.Row
        aK = drLEFT(FpGTITS.Cells(R1, fG.pos("출하번호", True, True)).Text, 1)
        ' The 발주번호 text is converted to Integer, so it must be numeric; the number is pasted
        ' directly into the query as the key.
        misu = FpGTITS.Cells(R1, fG.pos("발주번호", True, True)).Text
        ' Only rows whose 출하번호 begins with "O" are looked up and passed on to F주문상태표시.
        If aK = "O" Then
            Dim conn As New System.Data.OleDb.OleDbConnection(ConnStr)
            Dim sSql As String
            sSql = " SELECT 발주현황,NO,미수 FROM 발주현황 WHERE NO=" & misu

            Dim mda As OleDbDataAdapter
            Dim mcb As OleDbCommandBuilder
            mda = New OleDbDataAdapter(sSql, conn)
            ' The command builder generates the UPDATE statement that mda.Update runs against
            ' 발주현황.
            mcb = New OleDbCommandBuilder(mda)
            Dim mTbl As New DataTable

            mda.Fill(mTbl)
            If mTbl.Rows.Count > 0 Then
                Dim mRow As DataRow
                mRow = mTbl.Rows(0)
                If mRow.Item("미수") = "Y" Then
                    mRow.Item("미수") = "Y"
                    mda.Update(mTbl)
                End If
                Call F주문상태표시(R1, NullToStr(mRow.Item("발주현황")))
                mRow = Nothing
            End If

        End If
        tm온라인주문신청.Start()
    End Sub

    Private Sub FpGTIT_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpGTIT.EnterCell
        Call F주문품목요약()
    End Sub
    ''' <summary>
    ''' Loads the items of the active row's order and writes their summary back into that row.
    ''' </summary>
    Private Sub F주문품목요약()
        If FpGTITS.RowCount = 0 Then Exit Sub
        Dim sNo, nRow As String
        Dim nEnqty, nQty, nSales As Decimal
        Dim R, R1 As Integer
        R = FpGTITS.ActiveRowIndex
        sNo = FpGTITS.Cells(R, fG.pos("발주번호", True, True)).Text
        F주문내역읽기(sNo)
        ' Example: three items with EnQty 2, 3 and 5 give 10. The first item's name followed by "
        ' 외" becomes the row label.
        For R1 = 0 To tbl품목.DefaultView.Count - 1
            Dim mRow As DataRowView
            mRow = tbl품목.DefaultView.Item(R1)
            If R1 = 0 Then nRow = NullToStr(mRow.Item("품목명")) & " 외"
            nEnqty += mRow.Item("EnQty")
            nQty += mRow.Item("QTY")
            nSales += mRow.Item("Sales")
            mRow = Nothing
        Next
        ' When the order has no items, the label is empty and all three totals are written as 0.
        FpGTITS.Cells(R, fG.pos("품목명", True, True)).Text = nRow
        FpGTITS.Cells(R, fG.pos("수량", True, True)).Text = TRG(nEnqty, xxPICEA, "")
        FpGTITS.Cells(R, fG.pos("매출", True, True)).Text = TRG(nQty, xxPICEA, "")
        FpGTITS.Cells(R, fG.pos("단가", True, True)).Text = TRG(nSales, xxPICEA, "")


    End Sub

    Private Sub tm온라인주문신청_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm온라인주문신청.Tick
        ' When this menu item is checked, the tick returns at once and the timer keeps running, so
        ' polling resumes as soon as it is cleared.
        If ctm온라인주문신청알림0.Checked = True Then Exit Sub


        Dim WAT As Integer
        WAT = IntIF(WORK = 1, 13, 21)
        ' The timer stays stopped during the query and any message box, so ticks cannot stack up
        ' while the prompt is waiting.
        tm온라인주문신청.Stop()

        Dim conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        Dim sSql As String
        Dim mda As OleDbDataAdapter
        Dim mTbl As DataTable

        Dim R, R1 As Integer

        ' Companies with the mode's code whose 처분일자 lies in the screen's date range are treated as
        ' online orders.
        sSql = "SELECT NO,회사코드,회사명 FROM 회사기초 WHERE 회사코드=" & WAT & " AND 처분일자>=? AND 처분일자<=? ORDER BY 회사명"

        mda = New OleDbDataAdapter(sSql, conn)
        mda.SelectCommand.Parameters.AddWithValue("@FROMDATE", YEAR4(sFromDate))
        mda.SelectCommand.Parameters.AddWithValue("@TODATE", YEAR4(sToDate))
        mTbl = New DataTable
        mda.Fill(mTbl)
        ' DataView.Find searches the view's Sort column, so the view has to be sorted by 회사명
        ' before the lookups below.
        If tbl주문.DefaultView.Count > 0 Then tbl주문.DefaultView.Sort = "회사명"
        For R = 0 To mTbl.Rows.Count - 1
            ' Starts at -1, so when tbl주문 is empty any returned company counts as new.
            R1 = -1
            If tbl주문.DefaultView.Count > 0 Then
                R1 = tbl주문.DefaultView.Find(mTbl.Rows(R).Item("회사명"))
            End If
            If R1 = -1 Then
                If ctm온라인주문신청알림2.Checked = True Then
                    System.Media.SystemSounds.Asterisk.Play()
                End If


                If MsgBox("온라인 신착건이 발생했습니다. 조회하시겠습니까?", vbYesNo, "알림") = vbYes Then
                    F주문목록읽기()
                    F주문내역읽기("")
                End If
                ' Shows at most one prompt per tick, for the first unmatched company in name
                ' order.
                Exit For
            End If
        Next

        tm온라인주문신청.Start()

    End Sub

    Private Sub ctm온라인주문신청알림_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm온라인주문신청알림.Click
        ctm온라인주문신청알림.Checked = Not ctm온라인주문신청알림.Checked
    End Sub

    Private Sub bt매출등록_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt매출등록.Click

        Dim sDate, sDate1, sCode As New ArrayList
        Dim sQTY As New ArrayList
        Dim sSTOCK As New ArrayList

        Dim R, L, CNT, nOK As Integer
        Dim nV As Boolean
        Dim 성공 As Boolean
        Dim iREC As Integer
        Dim 거래처, 주문처 As String
        Dim Adate, QTY, sMISU, aQTY, NOTE As String

        If FpGTITS.RowCount = 0 Then Exit Sub
        For R = 0 To FpGTITS.RowCount - 1
            ' Column 0 holds each row's tick. Selections come from the header grid first, and the
            ' detail grid is read only when no header row is ticked.
            If FpGTITS.Cells(R, 0).Value = True Then

                CNT = FpGTITS.Cells(R, fG.pos("순번", True, True)).Text
                Adate = FpGTITS.Cells(R, fG.pos("출하일", True, True)).Text
                NOTE = FpGTITS.Cells(R, fG.pos("비고", True, True)).Text
                QTY = FpGTITS.Cells(R, fG.pos("수량", True, True)).Text
                sDate.Add(Adate)
                sDate1.Add(NOTE)
                sQTY.Add(QTY)
                sSTOCK.Add(CNT)
            End If
        Next
        If sDate.Count = 0 Then
            For L = 0 To fpS.RowCount - 1
                If fpS.Cells(L, 0).Value = True Then
                    CNT = fpS.Cells(L, fS.pos("순번", True, True)).Text
                    Adate = fpS.Cells(L, fS.pos("출하일", True, True)).Text
                    NOTE = fpS.Cells(L, fS.pos("비고", True, True)).Text
                    QTY = fpS.Cells(L, fS.pos("QTY", True, True)).Text
                    sDate.Add(Adate)
                    sDate1.Add(NOTE)
                    sQTY.Add(QTY)
                    sSTOCK.Add(CNT)
                    ' Only detail-grid selections record item codes, and those codes send the
                    ' selection to F온라인수주적용 further down.
                    sCode.Add(fpS.Cells(L, fS.pos("코드", True, True)).Text)
                End If
            Next
            If sDate.Count = 0 Then
                MsgBox("매출 대상 순번이 없습니다.", MsgBoxStyle.Critical, "")
                Exit Sub
            End If
        End If

        '매출등록--------------------------------------------------------------------------------------------
        If F매출등록("", "", sDate.Count & " 건을 등록하시겠습니까?", "", bOpt1, sMISU, nV, bOpt2) = False Then
            Exit Sub
        End If
        xMisu = sMISU
        ' When StrASCAN returns 0 for "MT" plus the first two characters of the code, the code is
        ' reported as unknown and nothing is booked.
        If StrASCAN(x전체테이블, "MT" & drLEFT(xMisu, 2)) = 0 Then
            MsgBox(drLEFT(xMisu, 2) & "는 존재하지 않는 회사코드입니다.", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        If sCode.Count > 0 Then
            ' The flag is True when only some of the detail rows are ticked, for example 3 of 5,
            ' and False when every row is ticked.
            F온라인수주적용(sDate, sDate1, sQTY, sSTOCK, sCode, BooIF(fpS.RowCount <> sCode.Count, True, False), nV)
            Exit Sub
        End If

        '전표생성
        Me.Cursor = Cursors.WaitCursor
        Dim conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        Dim sSql, sWhere As String
        Dim mda As OleDbDataAdapter

        Try
        conn.Open()

        For L = 0 To sDate.Count - 1
            Adate = sDate.Item(L)
            ' Spaces are removed from the 비고 text and reading starts at its third character; xDate
            ' joins three two-character pieces of the result with hyphens.
            NOTE = SUBS(STRT(sDate1.Item(L), " ", ""), 3, 10000000)
            aQTY = sQTY.Item(L)
            iNO = sSTOCK.Item(L)

            xDate = SUBS(NOTE, 1, 2) & "-" & SUBS(NOTE, 3, 2) & "-" & SUBS(NOTE, 5, 2)
            xQTY = CInt(drVAL(aQTY, True))
            sWhere = "WHERE A1=?"
            ' The first two characters of xDate choose the 발주품목t table suffix, and A1 is matched
            ' against the 출하일 text.
            sSql = "SELECT * FROM 발주품목t" & SUBS(xDate, 1, 2) & " " & sWhere

            mda = New OleDbDataAdapter(sSql, conn)
            mda.SelectCommand.Parameters.AddWithValue("@A1", Adate)
            xTbl = New DataTable
            mda.Fill(xTbl)

            xDECI = 0
            xSEQ = 0
            If xTbl.Rows.Count > 0 Then
                FpGTITS_전표(conn)
                xCMD = conn.CreateCommand
                ' Looks for an existing 매출 entry in the year table for xDate, with 일번 21, this 순번
                ' as COD and the same quantity; only a match is booked.
                xCMD.CommandText = " SELECT * FROM 매출" & YEAR4(xDate) & " WHERE 일번=" & CByte(21) & " AND COD='" & iNO & "' AND QTY=" & xQTY
                xRS = xCMD.ExecuteReader
                If xRS.Read = True Then
                    iREC = NullToStr(xRS.Item("일번"))
                    거래처 = NullToStr(xRS.Item("매입처"))
                    주문처 = NullToStr(xRS.Item("주문처"))
                    성공 = False
                    '---------------------------------------------------------------------------------------------
                    F입고전표생성(conn, Adate, iREC, 성공, 거래처, 주문처, False, nV)
                    ' nOK counts only the bookings that F입고전표생성 reports as successful, and this count
                    ' appears in the final message.
                    If 성공 Then
                        nOK += 1
                    End If
                End If
                xRS.Close()
            End If
        Next
        conn.Close()
        MsgBox(nOK & " 건 등록했습니다.")

        ' Re-runs the mode handler, which requeries both grids once the form has loaded.
        ck건별조회_CheckedChanged(sender, e)
        Finally
            If xRS IsNot Nothing AndAlso Not xRS.IsClosed Then xRS.Close()
            conn.Close()
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub
    ''' <summary>
    ''' Walks the rows loaded into xTbl by bt매출등록_Click and leaves xSEQ set to the 순번 of the last
    ''' row, or 0 when a 순번 is null.
    ''' </summary>
    Private Sub FpGTITS_전표(ByVal iCONN As System.Data.OleDb.OleDbConnection)
        Dim R As Integer
        Dim S재고, S원가, S금액 As Decimal
        For R = 0 To xTbl.Rows.Count - 1
            Dim xREC As DataRow
            xREC = xTbl.Rows(R)
            xSEQ = Convert.ToInt32(NullToNum(xREC.Item("순번")))
            S재고 = xREC.Item("수량")
            S원가 = xREC.Item("단가")
            S금액 = xREC.Item("단가1")
            xREC = Nothing
        Next
    End Sub
End Class
