Partial Public Class CustTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the text most recently copied to the clipboard by a cell click; it is set only when
    ''' the clicked cell is not empty.
    ''' </summary>
    Dim cpn As String
    ''' <summary>
    ''' Set by fp_EnterCell and read once by fp_EditModeOn, which then resets it to 0; the order is
    ''' enter cell, then edit mode on.
    ''' </summary>
    Dim cqb As Integer

    ''' <summary>
    ''' Receives four lookup results in slots 0 to 3 on a cell click, so it must already hold at
    ''' least four elements before the first click with a positive quantity.
    ''' </summary>
    Dim cqf() As String
    ''' <summary>
    ''' cqi, cqj and cqk are per-row scratch values; the loops overwrite them on every row, so after
    ''' a fill they hold the last row's values.
    ''' </summary>
    Dim cqi As String
    Dim cqj As String
    Dim cqk As String
    ''' <summary>
    ''' Customer key bound to the query parameter; Nothing is sent as an empty string.
    ''' </summary>
    Dim cqm As String

#Region "나의작업"

    '가수금 클릭
    Private Sub Show가수금(ByVal dt As DataTable)

        ' Filtering and sorting the passed table's DefaultView also changes the view that the
        ' caller sees; rows are shown newest bID first.
        dt.DefaultView.RowFilter = "AldavelYN='효성바로'"
        dt.DefaultView.Sort = "bID DESC"

        ' Setting the count to zero first clears every old row, so no values from an earlier
        ' customer survive into the new fill.
        fp가수금S.RowCount = 0
        fp가수금S.RowCount = dt.DefaultView.Count

        Dim i As Integer
        For i = 0 To dt.DefaultView.Count - 1

            Dim drv As DataRowView = dt.DefaultView.Item(i)

            fp가수금S.Cells(i, cpv.pos("계산서번호", True, True)).Text = drv("bID")
            fp가수금S.Cells(i, cpv.pos("거래처코드", True, True)).Text = NullToStr(drv("Cust_ID"))
            fp가수금S.Cells(i, cpv.pos("매장", True, True)).Text = NullToStr(drv("Cust_name"))
            fp가수금S.Cells(i, cpv.pos("fpMall", True, True)).Text = NullToStr(drv("recvName"))
            fp가수금S.Cells(i, cpv.pos("전화번호1", True, True)).Text = NullToStr(drv("recvTel"))
            fp가수금S.Cells(i, cpv.pos("전화번호2", True, True)).Text = NullToStr(drv("recvTel2"))
            Dim 금액 As Decimal = NullToNum(drv("Amount"))
            ' chk금액 and fp금액 both receive the same Amount, formatted through TRA in the same way.
            fp가수금S.Cells(i, cpv.pos("chk금액", True, True)).Text = TRA(금액, "22", "", 0, enCalc.added)
            fp가수금S.Cells(i, cpv.pos("fp금액", True, True)).Text = TRA(NullToNum(drv("Amount")), "22", "", 0, enCalc.added)
            fp가수금S.Cells(i, cpv.pos("fp금액2", True, True)).Text = TRA(NullToNum(drv("Amount2")), "22", "", 0, enCalc.added)

            fp가수금S.Cells(i, cpv.pos("fp비고", True, True)).Text = ""

            'AldavelSend Cust_drNum recvName address recvTel orderNum code
            '########################################################
            cqi = NullToStr(drv("Cust_Drnum"))
            cqj = NullToStr(drv("recvName"))
            cqk = NullToStr(drv("address"))
            '########################################################
            guSetBtn(fp가수금S, i, cqi)
            fp가수금S.Cells(i, cpv.pos("특이", True, True)).Text = cqj

            'copy 배열
            fp가수금S.Cells(i, cpv.pos("fpSCustCode", True, True)).Value = NullToNum(drv("Order_drNum"))
            fp가수금S.Cells(i, cpv.pos("fpSaddress", True, True)).Value = NullToNum(drv("code"))
            '--------------------------------------------------------

            'view
            fp가수금S.Cells(i, cpv.pos("fp뷰CustCode", True, True)).Text = cqi
            fp가수금S.Cells(i, cpv.pos("fp뷰RecvName", True, True)).Text = cqj
            fp가수금S.Cells(i, cpv.pos("fp뷰address", True, True)).Text = cqk

            fp가수금S.Cells(i, cpv.pos("Order_drNum", True, True)).Value = NullToNum(drv("Order_drNum"))
            fp가수금S.Cells(i, cpv.pos("code", True, True)).Value = NullToNum(drv("code"))

        Next


    End Sub
    '가수금 클릭
    '########################### sql query ##############################
    Private Sub Show가수금(ByVal conn As OleDb.OleDbConnection)

        '거래처별 고객가수금 뿌려주기 

        Dim queryS As String = ""
        ' Only rows for one Cust_drNum with the fixed AldavelYN value and that exact rDate are
        ' selected.
        queryS = _
        " SELECT * FROM teltaDex " & " " & _
        " WHERE Cust_drNum=?" & _
        " and BAROYN='효성바로'" & _
         " and rDate=#1970-01-02#" '전송이 안된것만 

        Dim da As New OleDb.OleDbDataAdapter(queryS, conn)
        ' OleDb binds parameters by position, so this single AddWithValue fills the lone question
        ' mark whatever name it is given.
        da.SelectCommand.Parameters.AddWithValue("?", If(cqm, ""))
        Dim dt As New DataTable
        Try
            ' If the fill throws, the sheet is cleared, the error is shown in red in the guide
            ' label and the method returns.
            da.Fill(dt)
        Catch ex As Exception
            fp가수금S.RowCount = 0
            lb안내.Text = "조회 오류: " + ex.Message
            lb안내.ForeColor = Color.Red
            Exit Sub
        End Try
        dt.DefaultView.Sort = "bID DESC"

        fp가수금S.RowCount = 0
        ' No RowFilter is set on this table, so Rows.Count equals the view count that the loop
        ' uses.
        fp가수금S.RowCount = dt.Rows.Count
        Dim i As Integer
        For i = 0 To dt.DefaultView.Count - 1

            Dim drv As DataRowView = dt.DefaultView.Item(i)

            fp가수금S.Cells(i, cpv.pos("계산서번호", True, True)).Text = drv("bID")
            fp가수금S.Cells(i, cpv.pos("거래처코드", True, True)).Text = NullToStr(drv("Cust_ID"))
            fp가수금S.Cells(i, cpv.pos("매장", True, True)).Text = NullToStr(drv("Cust_name"))
            fp가수금S.Cells(i, cpv.pos("fpMall", True, True)).Text = NullToStr(drv("recvName"))
            fp가수금S.Cells(i, cpv.pos("전화번호1", True, True)).Text = NullToStr(drv("recvTel"))
            fp가수금S.Cells(i, cpv.pos("전화번호2", True, True)).Text = NullToStr(drv("recvTel2"))
            Dim 금액 As Decimal = NullToNum(drv("Amount"))
            fp가수금S.Cells(i, cpv.pos("chk금액", True, True)).Text = TRA(금액, "22", "", 0, enCalc.added)
            fp가수금S.Cells(i, cpv.pos("fp금액", True, True)).Text = TRA(NullToNum(drv("Amount")), "22", "", 0, enCalc.added)
            fp가수금S.Cells(i, cpv.pos("fp금액2", True, True)).Text = TRA(NullToNum(drv("Amount2")), "22", "", 0, enCalc.added)

            fp가수금S.Cells(i, cpv.pos("fp비고", True, True)).Text = ""


            'AldavelSend Cust_drNum recvName address recvTel orderNum code
            '########################################################
            cqi = NullToStr(drv("Cust_Drnum"))
            cqj = NullToStr(drv("recvName"))
            cqk = NullToStr(drv("address"))
            '########################################################
            guSetBtn(fp가수금S, i, cqi)
            fp가수금S.Cells(i, cpv.pos("특이", True, True)).Text = cqj


            'copy 배열
            fp가수금S.Cells(i, cpv.pos("fpSCustCode", True, True)).Value = NullToNum(drv("Order_drNum"))
            fp가수금S.Cells(i, cpv.pos("fpSaddress", True, True)).Value = NullToNum(drv("code"))
            '--------------------------------------------------------

            'view
            fp가수금S.Cells(i, cpv.pos("fp뷰CustCode", True, True)).Text = cqi
            fp가수금S.Cells(i, cpv.pos("fp뷰RecvName", True, True)).Text = cqj
            fp가수금S.Cells(i, cpv.pos("fp뷰address", True, True)).Text = cqk

            fp가수금S.Cells(i, cpv.pos("Order_drNum", True, True)).Value = NullToNum(drv("Order_drNum"))
            fp가수금S.Cells(i, cpv.pos("code", True, True)).Value = NullToNum(drv("code"))

        Next


    End Sub
    '########################### sql query ##############################
    '가수금 클릭

#End Region

    ''' <summary>
    ''' Compares every row with each later row, so each pair is checked once and the cost grows with
    ''' the square of the row count.
    ''' </summary>
    Private Sub SetAldavel()

        Dim j As Integer
        Dim JJ As Integer

        Dim IntBamt As Integer
        Dim IntBamt1 As Integer

        Dim DegiCode As String = ""
        Dim DegiCode1 As String = ""
        Dim CustCode As String
        Dim CustCode1 As String
        Dim CUR_prodCode As String = ""
        Dim prodCode As String = ""


        '업체명스트립
        lst안내.Items.Clear()

        ' Amount, customer code, 운송장 and 품명 are read from row j once and then held fixed while the
        ' inner loop scans the later rows.
        For j = 0 To fpS.RowCount - 1
            '판매수량

            IntBamt = drVAL(fpS.Cells(j, cpv.pos("금액", True, True)).Text, True)

            ' Customer codes are compared as drLEFT(…, 10) of the cell text, on both sides of the
            ' comparison.
            CustCode = drLEFT(fpS.Cells(j, cpv.pos("거래처코드", True, True)).Text, 10)
            DegiCode = drLEFT(fpS.Cells(j, cpv.pos("운송장", True, True)).Text, 10)
            CUR_prodCode = fpS.Cells(j, cpv.pos("품명", True, True)).Text

            For JJ = j + 1 To fpS.RowCount - 1

                IntBamt1 = drVAL(fpS.Cells(JJ, cpv.pos("금액", True, True)).Text, True)
                prodCode = fpS.Cells(JJ, cpv.pos("품명", True, True)).Text
                CustCode1 = drLEFT(fpS.Cells(JJ, cpv.pos("거래처코드", True, True)).Text, 10)

                ' A pair is flagged only when the first row's amount is positive and its 운송장 value
                ' is not "OP". The two rows must also share a customer code and amount but differ
                ' in 품명. For example, rows 3 and 7 for the same customer, both at 5000 with
                ' different items, add " - 3번째 ★★★ 7번째" to the list.
                If (IntBamt > 0) AndAlso (CUR_prodCode <> prodCode) AndAlso (DegiCode <> "OP") AndAlso (CustCode = CustCode1) AndAlso (IntBamt = IntBamt1) Then

                    lst안내.Items.Add("★★★중복: " & CustCode & " // " & IntBamt)
                    ' Row numbers are shown one-based, so sheet index j appears as j + 1.
                    lst안내.Items.Add(" - " & j + 1 & "번째 ★★★ " & JJ + 1 & "번째  : " & CUR_prodCode & "  ★★★  " & prodCode)
                    lst안내.Items.Add("")

                End If
            Next
        Next


    End Sub
    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick

        cpo = Now

        ' An empty sheet returns here, after the click time has been recorded and before any cell
        ' is read.
        If fpS.RowCount = 0 Then Exit Sub

        Dim i As Integer = e.Row

        Dim CurrCol As String = fpS.Cells(i, e.Column).Text

        Dim CustCode As String = fpS.Cells(i, cpv.pos("거래처코드", True, True)).Text
        Dim DegiCode As String = fpS.Cells(i, cpv.pos("운송장", True, True)).Text

        ' The 판매수량 value decides whether the database lookup runs; a value of 0 or less skips it.
        Dim IntBamt As Integer = drVAL(fpS.Cells(i, cpv.pos("판매수량", True, True)).Text, True)
        Dim IntBamt1 As Integer = drVAL(fpS.Cells(i, cpv.pos("금액", True, True)).Text, True)
        '클립보드
        '############################################################################

        If CurrCol.Length > 0 Then
            ' Only non-empty cell text is copied, so clicking a blank cell leaves the clipboard
            ' and cpn as they were.
            Clipboard.SetText(CurrCol)
            '에이에스 발생시  주석
            cpn = CurrCol

            lb안내.Text = "클립보드에 복사되었습니다.: " & CurrCol
            lb안내.ForeColor = Color.Green
        End If
        '############################################################################
        '클립보드

        'Check수가 0이면 구래처코드 찾지않느다
        '진열 + 판매 + 교환 + 폐기 + 반품 + 기타(특이)
        If IntBamt > 0 Then
            Try
                Using conn As New OleDb.OleDbConnection(config.ConnStr)
                conn.Open()
                ' All four lookups use the same key; only the first call passes True as its first
                ' flag.
                cqf(0) = GuraeReadFast(conn, "Cust_ID", IntBamt, True, False).ToString()
                cqf(1) = GuraeReadFast(conn, "bID", IntBamt, False, False).ToString()
                cqf(2) = GuraeReadFast(conn, "Order_drNum", IntBamt, False, False).ToString()
                cqf(3) = GuraeReadFast(conn, "code", IntBamt, False, False).ToString()
                conn.Close()
                End Using

                ' The text box shows the bID result, and the label shows code padded through
                ' ASPACE to 12, then "]" and the bID.
                tb거래처.Text = cqf(1)
                lb거래처코드.Text = ASPACE(cqf(3), 12) + "]" + cqf(1)
            Catch ex As Exception
                ' Any failure, whether in opening the connection or in a lookup, is shown in red
                ' in the guide label instead of being raised.
                lb안내.Text = "보험경고: " + ex.Message
                lb안내.ForeColor = Color.Red
            End Try
        End If

    End Sub

    Private Sub fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell

        cqb = e.Column

        ' Turning on edit mode here raises EditModeOn, which reads the column stored in cqb just
        ' above.
        fp.EditMode = True

    End Sub

    Private Sub fp_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fp.LeaveCell
        ' SaveS(True) runs on every move between cells as well as when the grid loses focus.
        SaveS(True)
    End Sub

    Private Sub fp_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp.Leave
        SaveS(True)
    End Sub

    Private Sub fp_EditModeOn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp.EditModeOn

        Select Case cqb

            ' The editor of a 품명 or 거래처코드 cell is highlighted, and its cursor position is set to
            ' Smart.
            Case cpv.pos("품명", True, True), cpv.pos("거래처코드", True, True)

                Dim txt As FarPoint.Win.Spread.CellType.GeneralEditor = CType(fp.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)

                txt.BackColor = Color.GreenYellow
                txt.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.Smart

        End Select

        ' Resetting cqb to 0 keeps a later edit-mode change from reusing a column that was
        ' recorded for an earlier cell.
        cqb = 0

    End Sub

    Private Sub fp_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange

        ' The active cell, not the event arguments, decides which column was edited.
        Dim CurrRow As Integer = fpS.ActiveRowIndex

        Dim CurrCol As Integer = fpS.ActiveColumnIndex

        Select Case CurrCol

            Case cpv.pos("품명", True, True), cpv.pos("거래처코드", True, True)
                ' The ※ mark goes in the 정보 column of the edited row, and cqc records that an edit
                ' happened.
                fpS.Cells(CurrRow, cpv.pos("정보", True, True)).Text = "※"
                cqc = True

        End Select

    End Sub
End Class
