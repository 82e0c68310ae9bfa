Imports System.Data.OleDb
Imports System.IO
Imports System.Media
Imports FarPoint.Win.Spread

Partial Public Class 입출고검수
    Inherits ucMain

    '검수수정됨 - 추가/증가시 체크
    '검수수정됨 - 취소시 체크
    '검수완료

    Private 검수수정됨 As Boolean
    Private 전송바코드 As String
    ''' <summary>
    ''' Holds one DataTable per loaded order, filled by 제품화면표시 at index n; the arrays below
    ''' are parallel to it and are all indexed by the same order number n.
    ''' </summary>
    Private tt() As DataTable
    Private i거래전표자동입출고의뢰 As Boolean
    Private is위탁여부 As Boolean
    Private sSQL As String
    ''' <summary>
    ''' The upper bound of sLoadCustomer sets how many orders bt검수완료_Click processes, so every
    ''' parallel array must have at least that many slots.
    ''' </summary>
    Private sLoadCustomer() As String
    Private sLoadSMCode() As String
    Private iLoadSMCode() As Integer
    Private iLoadSMSetQty() As Integer
    Private iLoadSMQty() As Integer
    Private iLoadSMSetRel() As Integer
    Private iIsSMOut() As Integer

    ''' <summary>
    ''' Loads the items of order n into the grid; n = 0 starts a fresh list, and any higher n
    ''' appends its rows below the rows already shown.
    ''' </summary>
    Private Sub 제품화면표시(ByVal i입출검수 As OleDbConnection, ByVal n As Integer)
        sSQL = "SELECT Prounit, PROCode,SMCode, prono,MDQty, MD.SCCODE, SCGUBUN  " & _
               "FROM IL88_MASTER AS MA INNER JOIN IL89_MODEL AS MD ON " & _
            "(MA.RECCOUNT = MD.RECCOUNT AND MA.WRECNO = MD.WRECNO " & _
            "AND PROCODE=?) "
        sSQL = sSQL & "WHERE MA.DR_OK='0' AND SM_OK='1' AND PRONO=? AND SMCODE=?"
        ' Builds the product-code parameter from the first two characters of the order code plus
        ' four zeros, so "AB1234" becomes "AB0000".
        Dim sProCode As String = drLEFT(sLoadSMCode(n), 2) & "0000"
        Try
            Dim da As New OleDbDataAdapter(sSQL, i입출검수)
            ' OleDb binds ? markers by position, not by name, so these three values must be added
            ' in the order PROCODE, PRONO, SMCODE to match the SQL text.
            da.SelectCommand.Parameters.AddWithValue("@PROCODE", sProCode)
            da.SelectCommand.Parameters.AddWithValue("@PRONO", If(sLoadSMCode(n), ""))
            da.SelectCommand.Parameters.AddWithValue("@SMCODE", iLoadSMCode(n))
            ' A new table replaces any earlier result for this order index, so reloading order n
            ' does not mix in stale rows.
            tt(n) = New DataTable()
            da.Fill(tt(n))
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' An empty first order resets the screen through bt신규_Click, which asks for confirmation
        ' if counts were changed; an empty later order just adds nothing.
        If n = 0 Then
            If tt(n).Rows.Count = 0 Then
                ' If the user answers No to the cancel prompt, the old grid stays as it was.
                bt신규_Click(New Object(), New EventArgs())
                Exit Sub
            End If
        Else
            If tt(n).Rows.Count = 0 Then Exit Sub
        End If

        Dim itemCODE As String = ""

        Dim 적재수량 As Decimal

        Dim voCode As New IL91_BIGO2

        ' Only the first order clears the grid, so orders 1..n accumulate beneath it.
        If n = 0 Then lstItem.RowCount = 0

        For i As Integer = 0 To tt(n).Rows.Count - 1
            '입고량 - 출고량 - 검수량/기검수량 - 검수누락량 

            Dim rr As DataRow = tt(n).Rows(i)

            iLoadSMSetQty(n) = rr("SetQty")
            iLoadSMSetRel(n) = rr("SetRelease")
            iLoadSMQty(n) = rr("ReleaseNoQty")
            iIsSMOut(n) = rr("SMOut")

            적재수량 = rr("SetPrice")

            voCode.Decoding(NullToStr(rr("bigo")))

            ' A row is listed only when the recorded inspected amount differs from the loaded
            ' amount, so fully inspected items are left out.
            If voCode.검수량 <> 적재수량 Then
                '출하량 =검수량 ! -  이미 검수한 수량을 빼준다. !
                '검수량 = 입고 - 출고(순수입고) - 기검수량 - 검수누락량
                '(입력, 출력량 = 검수량)
                '실제입고량과 실제출고량은 없다 - 그래서 현재 검수량을 구한다는 것은 기검수량과 동일한것을 의미한다. 

                '실제의 검수누락량도 없으며... 기검수량 - (검수량 : 입고량 - 출고(순수입고) )  
                '그러니 검수량 = 미검수량 .... 아래와 같이 계산하면
                '이것이 곧 입고량 - 출고(순수입고 - 검수량 - 검수누락량 ) 가 되는것이다.

                lstItem.RowCount += 1
                Dim jValue As Integer = lstItem.RowCount - 1


                lstItem.Cells(jValue, 0).Text = rr("PromdID")
                lstItem.Cells(jValue, 1).Text = rr("ModelNO")

                lstItem.Cells(jValue, 2).Text = rr("ProductNO")


                ' Column 3 holds the expected quantity still to inspect: with a loaded amount of
                ' 10 and 4 already inspected, it shows 6.
                lstItem.Cells(jValue, 3).Text = TRA(적재수량 - voCode.검수량, xxPICEA) ' 적재수량 - 검수량
                ' For product-type rows with auto-inspect on, the count is pre-filled to the
                ' expected amount, the remainder is set to zero, and the row is marked "V".
                If ck제품자동검수.Checked = True AndAlso rr("SCGUBUN") = xSUBYES.제품 Then
                    lstItem.Cells(jValue, 4).Text = TRA(적재수량 - voCode.검수량, xxPICEA) ' 적재수량 - 검수량
                    lstItem.Cells(jValue, 5).Text = TRA(0, xxPICEA) '검수잔량
                    lstItem.Cells(jValue, 6).Text = "V"

                End If
                lstItem.Cells(jValue, 7).Text = rr("Pro_Num")
                lstItem.Cells(jValue, 8).Text = rr("INPUT_D") '시작일일자

                lstItem.Cells(jValue, 9).Text = 0 ' 보관일수

                lstItem.Cells(jValue, 10).Text = rr("SMCODE")
                lstItem.Cells(jValue, 11).Text = rr("INPUT_BARCODE") '기존입력바코드


                lstItem.Cells(jValue, 12).Text = rr("OUTPUT_GOJIP") '반출고정수치

                ' Column 13 keeps the order index, so each row can be traced back to its entry in
                ' the parallel arrays.
                lstItem.Cells(jValue, 13).Text = n.ToString
                lstItem.Cells(jValue, 14).Text = sLoadCustomer(n)
                ' Auto-inspected rows are hidden straight away when the hide-completed box is
                ' checked.
                If ck검수완료숨기기.Checked = True And lstItem.Cells(jValue, 6).Text = "V" Then
                    lstItem.Rows(jValue).Visible = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Matches the scanned text against the product barcode (column 2) or the cart barcode (column
    ''' 11), then adds to that row's count and recalculates the totals.
    ''' </summary>
    Private Sub 주문검색()
        If lstItem.RowCount = 0 Then Exit Sub

        Dim iRecNo As Integer = -1
        Dim ckCart As Boolean = False
        For i As Integer = 0 To lstItem.RowCount - 1
            ' The first pass skips rows marked "V", so a barcode that is shared with an
            ' auto-inspected row lands on a row that is still open.
            If Not lstItem.Cells(i, 6).Text = "V" Then
                If tb바코드.Text = lstItem.Cells(i, 2).Text Then
                    iRecNo = i
                    Exit For
                ElseIf tb바코드.Text = lstItem.Cells(i, 11).Text Then
                    iRecNo = i
                    ckCart = True
                    Exit For
                End If
            End If
        Next

        ' If no open row matches, a second pass searches every row, including the ones marked "V".
        If iRecNo = -1 Then
            For i As Integer = 0 To lstItem.RowCount - 1
                If tb바코드.Text = lstItem.Cells(i, 2).Text Then
                    iRecNo = i
                    Exit For
                ElseIf tb바코드.Text = lstItem.Cells(i, 11).Text Then
                    iRecNo = i
                    ckCart = True
                    Exit For
                End If
            Next

        End If
        Dim ckFind As Boolean = False

        If iRecNo > -1 Then
            lstItem.SetActiveCell(iRecNo, 0)
            lstItem.AddSelection(iRecNo, 0, 1, 1)
            FpItem.ShowRow(0, iRecNo, VerticalPosition.Center)

            ' Compares the new count against the expected amount in column 3 and warns on a
            ' surplus, but the surplus is still written.
            Dim 제품기출고수량 As Decimal = drVAL(lstItem.Cells(iRecNo, 3).Text, True)
            '카트증가
            Dim 바코드카트수량 As Decimal = 1

            ' A cart barcode adds the cart quantity from column 12 instead of 1. For example, a
            ' cart of 10 onto a count of 5 with 12 expected gives 15, so R = 3 and a warning
            ' sounds.
            If ckCart = True Then 바코드카트수량 = drVAL(lstItem.Cells(iRecNo, 12).Text, True)

            Dim 제품기검수량 As Decimal = drVAL(lstItem.Cells(iRecNo, 4).Text, True) + 바코드카트수량
            ' R above zero means the count would now exceed what is expected.
            Dim R As Decimal = 제품기검수량 - 제품기출고수량
            '1개씩 제품을 증가 한다. 현재 제품기출고량과 제품기검수량이 같아졌을때 추가증가 불가 경고

            If R > 0 Then
                SoundWarn(xxMsg.공간)
            End If
            ' The count is written before the totals are recalculated, so SearchBarcodeTo2 sees
            ' the new value.
            lstItem.Cells(iRecNo, 4).Text = TRA(제품기검수량, xxPICEA)
            ckFind = True
            검수수정됨 = True
            SearchBarcodeTo2()
        End If

        If ckFind = False Then
            SoundWarn(xxMsg.미포함제품)
        End If

        tb바코드.Focus()
        tb바코드.SelectAll()
        전송바코드 = ""
    End Sub
    ''' <summary>
    ''' 등록되지 않은 제품바코드 경고 빔
    ''' </summary>
    Private Sub SoundWarn(ByVal ERR_MSG As String)
        ' Plays Warning.wav from the XDIR\Sound folder if it exists, otherwise the system asterisk
        ' sound, then shows the message through SIGN.
        Dim player As SoundPlayer = Nothing

        If File.Exists(XDIR & "\Sound\Warning.wav") Then
            player = New SoundPlayer(XDIR & "\Sound\Warning.wav")
            player.Play()
        Else
            SystemSounds.Asterisk.Play()
        End If

        ' When stop-on-error is checked, SIGN gets mode 0 with the scanned text; otherwise it gets
        ' mode 1 with the 미포함제품 text, whatever ERR_MSG holds.
        If ck오류체크정지.Checked = True Then
            SIGN(ERR_MSG, 0, tb바코드.Text, True, False, False)
        Else
            SIGN(ERR_MSG, 1, xxMsg.미포함제품, True, False, True)
        End If

        ' SoundPlayer.Play is asynchronous, so Stop only runs after SIGN returns and then cuts off
        ' any sound still playing.
        If player IsNot Nothing Then
            player.Stop()
        End If
    End Sub
    ''' <summary>
    ''' Treats the text in the barcode box as a typed quantity and sets it as the active row's
    ''' count, replacing the old count rather than adding to it.
    ''' </summary>
    Private Sub 제품취소()
        Dim cIdx As Integer = lstItem.ActiveRowIndex

        If lstItem.RowCount = 0 Then Exit Sub

        ' With 8 expected and 10 typed, R = 2 and a warning sounds, but column 4 still becomes 10.
        Dim 제품기출고수량 As Decimal = drVAL(lstItem.Cells(cIdx, 3).Text, True)
        Dim 제품기검수수량 As Decimal = drVAL(tb바코드.Text, True)
        Dim R As Decimal = 제품기검수수량 - 제품기출고수량
        '1개씩 제품을 증가 한다. 현재 제품기출고량과 제품기검수량이 같아졌을때 추가증가 불가 경고

        If R > 0 Then
            SoundWarn(xxMsg.공간)
        End If
        ' Text that drVAL cannot parse presumably ends up as zero here.
        lstItem.Cells(cIdx, 4).Text = TRA(drVAL(tb바코드.Text, True), xxPICEA)

        검수수정됨 = True

        SearchBarcodeTo2()

        tb바코드.Focus()
        tb바코드.SelectAll()

    End Sub
    ''' <summary>
    ''' 전체검수 합계 산출
    ''' </summary>
    Private Sub SearchBarcodeTo2()
        ' Recomputes every row's remainder and status mark, enables or disables completion, and
        ' rebuilds the grey total row at the bottom.
        Dim i As Integer
        Dim mydfOut As Decimal = Decimal.Zero
        Dim ckOutOver As Boolean = False
        Dim ckOut2Over As Boolean = False
        Dim mydfIn As Decimal = Decimal.Zero
        Dim mydfJan As Decimal = Decimal.Zero
        If lstItem.RowCount = 0 Then Exit Sub

        ' Drops the last row before summing; this method re-adds a total row at the end, and every
        ' other handler calls it after changing a count.
        lstItem.RowCount -= 1
        For i = 0 To lstItem.RowCount - 1
            mydfOut += drVAL(lstItem.Cells(i, 3).Text, True)
            mydfIn += drVAL(lstItem.Cells(i, 4).Text, True)
            ' The remainder is inspected minus expected: 7 inspected against 10 expected gives -3,
            ' which is marked "▽" in orange.
            lstItem.Cells(i, 5).Text = TRA(drVAL(lstItem.Cells(i, 4).Text, True) - drVAL(lstItem.Cells(i, 3).Text, True), xxPICEA)
            mydfJan += drVAL(lstItem.Cells(i, 5).Text, True)

            lstItem.Rows(i).Visible = True

            ' A zero remainder clears the mark, which also removes any "V" set at load time;
            ' negative means a shortage and positive means a surplus.
            Select Case drVAL(lstItem.Cells(i, 5).Text, True)
                Case 0 : lstItem.Cells(i, 6).Text = "" : lstItem.Cells(i, 6).ForeColor = Color.Black
                    If ck검수완료숨기기.Checked = True Then
                        lstItem.Rows(i).Visible = False
                    End If
                Case Is < 0 : lstItem.Cells(i, 6).Text = "▽" : lstItem.Cells(i, 6).ForeColor = Color.Orange : ckOutOver = True
                Case Is > 0 : lstItem.Cells(i, 6).Text = "△" : lstItem.Cells(i, 6).ForeColor = Color.Blue : ckOut2Over = True
            End Select

        Next

        bt검수완료.Text = "검수완료"
        ' Completion needs at least one inspected unit and no row with a surplus; shortages are
        ' still allowed.
        bt검수완료.Enabled = If(ckOut2Over = False And mydfIn > Decimal.Zero, True, False)
        tb거래비고.Enabled = bt검수완료.Enabled
        tb검수비고.Enabled = bt검수완료.Enabled

        ' With a shortage present, the button text becomes 부족검수완료 so the user sees they are
        ' completing a partial inspection.
        If bt검수완료.Enabled = True And ckOutOver = True Then bt검수완료.Text = "부족검수완료"

        ' The total row takes its status mark from total inspected minus total expected, using the
        ' same signs as the item rows.
        lstItem.RowCount += 1

        Dim ig As Integer = lstItem.RowCount - 1

        lstItem.Cells(ig, 0).Text = "전체검수"
        lstItem.Cells(ig, 3).Text = TRA(mydfOut, xxPICEA)
        lstItem.Cells(ig, 4).Text = TRA(mydfIn, xxPICEA)
        lstItem.Cells(ig, 5).Text = TRA(mydfJan, xxPICEA)

        Select Case (mydfIn - mydfOut)
            Case 0
                lstItem.Cells(ig, 6).Text = "○"
                lstItem.Cells(ig, 6).ForeColor = Color.Black
            Case Is < 0

                lstItem.Cells(ig, 6).Text = "▽"
                lstItem.Cells(ig, 6).ForeColor = Color.Orange
            Case Is > 0
                lstItem.Cells(ig, 6).Text = "△"
                lstItem.Cells(ig, 6).ForeColor = Color.Blue
        End Select

        ' Grid layout and alignment are reapplied on every recalculation, and the total row is
        ' painted light grey.
        FpItem.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        FpItem.HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded
        FpItem.VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded
        lstItem.Rows.Default.Resizable = False
        lstItem.Columns(0, 2).HorizontalAlignment = CellHorizontalAlignment.Left
        lstItem.Columns(3, 5).HorizontalAlignment = CellHorizontalAlignment.Right
        lstItem.Columns(6).HorizontalAlignment = CellHorizontalAlignment.Left

        lstItem.Columns(0, lstItem.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Center
        lstItem.Rows(ig).BackColor = Color.LightGray

        tb바코드.Focus()
        전송바코드 = ""
    End Sub


    Private Sub lstUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUP.Click
        Dim cIdx As Integer = lstItem.ActiveRowIndex
        If lstItem.RowCount = 0 Then Exit Sub
        If cIdx - 1 >= 0 Then
            lstItem.SetActiveCell(cIdx - 1, 0)
            lstItem.AddSelection(cIdx - 1, 0, 1, lstItem.ColumnCount)
            FpItem.ShowRow(0, cIdx - 1, VerticalPosition.Center)
        End If
        tb바코드.Focus()
    End Sub
    Private Sub lstDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDown.Click
        Dim cIdx As Integer = lstItem.ActiveRowIndex
        If lstItem.RowCount = 0 Then Exit Sub
        ' The upper bound is RowCount - 2, so moving down never selects the total row.
        If cIdx + 1 <= lstItem.RowCount - 2 Then
            lstItem.SetActiveCell(cIdx + 1, 0)
            lstItem.AddSelection(cIdx + 1, 0, 1, lstItem.ColumnCount)
            FpItem.ShowRow(0, cIdx + 1, VerticalPosition.Center)
        End If
        tb바코드.Focus()
    End Sub

    ''' <summary>
    ''' Adds one to the active row with no upper limit; any surplus shows as "△" and disables
    ''' completion.
    ''' </summary>
    Private Sub btPLUS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPLUS.Click
        Dim cRow As Integer = lstItem.ActiveRowIndex

        If lstItem.RowCount = 0 Then Exit Sub

        Dim mystock As Decimal = drVAL(lstItem.Cells(cRow, 4).Text, True)
        lstItem.Cells(cRow, 4).Text = TRA(mystock + 1, xxPICEA)
        SearchBarcodeTo2() '토탈산출
        검수수정됨 = True
    End Sub

    Private Sub btMINUS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMINUS.Click
        Dim cRow As Integer = lstItem.ActiveRowIndex

        If lstItem.RowCount = 0 Then Exit Sub

        Dim mystock As Decimal = drVAL(lstItem.Cells(cRow, 4).Text, True)
        ' Counts never go below zero; at zero the click does nothing and the modified flag is left
        ' alone.
        If mystock >= 1 Then
            lstItem.Cells(cRow, 4).Text = TRA(mystock - 1, xxPICEA)
            SearchBarcodeTo2() '토탈산출
            검수수정됨 = True
        End If
    End Sub
    Private Sub bt신규_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt신규.Click
        ' Asks before discarding only when counts were changed since the last load, reset or
        ' completion.
        If 검수수정됨 = True Then
            Dim result As MsgBoxResult
            result = MsgBox(xxMsg.검수취소, MsgBoxStyle.YesNo)
            If result = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ' Clearing the rows also removes the total row, and completion stays disabled until
        ' SearchBarcodeTo2 runs again.
        lstItem.RowCount = 0
        bt검수완료.Enabled = False
        tb거래비고.Enabled = bt검수완료.Enabled
        tb검수비고.Enabled = bt검수완료.Enabled
        검수수정됨 = False
        tb바코드.Focus()
    End Sub

    Private Sub bt검수량초기화_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검수량초기화.Click

        If 검수수정됨 = True Then
            Dim result As MsgBoxResult
            result = MsgBox(xxMsg.검수취소, MsgBoxStyle.YesNo)
            If result = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ' Zeroes every count, including the total row's cells; after that SearchBarcodeTo2
        ' recomputes column 5 and the total row from the zeroed counts.
        For i As Integer = 0 To lstItem.RowCount - 1
            lstItem.Cells(i, 4).Text = TRA(0, xxPICEA)
            lstItem.Cells(i, 5).Text = lstItem.Cells(i, 3).Text
        Next
        ' The modified flag is not cleared here, so the next reset or new load will still ask for
        ' confirmation.
        SearchBarcodeTo2()
        tb바코드.Focus()
    End Sub

    ''' <summary>
    ''' 검수 - 입력모드를 취소하고 검수 실행
    ''' </summary>
    Private Sub bt검수완료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검수완료.Click
        Dim conn As New OleDbConnection(ConnStr)
        Try
        conn.Open()
        ' Runs the check and then the save for each loaded order, in order, over one shared open
        ' connection.
        For i As Integer = 0 To sLoadCustomer.GetUpperBound(0)
            F전표상세보기_F주문보기(conn, i)
            ' Auto transfer requests or consignment orders take the consignment path; all other
            ' orders use the normal inspection path.
            If i거래전표자동입출고의뢰 Or is위탁여부 Then
                F전표검수가감(conn, i)
            Else
                F전표상세입력(conn, i)
            End If
        Next
        Finally
        conn.Close()
        End Try
        검수수정됨 = False
        SIGN("검수완료", 2, "검수가 완료되었습니다.", True, False, True)
        ' 검수수정됨 was cleared just before this call, so the reset skips the cancel prompt and
        ' empties the grid.
        bt신규_Click(sender, e)
    End Sub
End Class
