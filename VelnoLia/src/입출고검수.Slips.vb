Imports System.Data.OleDb
Imports FarPoint.Win.Spread

Partial Public Class 입출고검수
    Inherits ucMain

    Private mContentChanged As Boolean
    Private mTBCap As String
    ''' <summary>
    ''' One DataTable per order index r, read by F전표검수가감, which sorts its default view on autokey발주
    ''' so that order lines can be found by the autokey held in grid column 7.
    ''' </summary>
    Private mOBJ() As DataTable
    Private pb입고 As Boolean
    ''' <summary>
    ''' The command object is shared by all methods; F전표검수가감 uses it without creating it, so a
    ''' command must already exist on the open connection, from an earlier call to one of the other
    ''' two database methods, before that method runs.
    ''' </summary>
    Private cmd As OleDbCommand
    Private dr As OleDbDataReader
    Private boolFormLoadFinished As Boolean
    ''' <summary>
    ''' Parallel arrays are indexed by the order index r, and each database method reads only slot
    ''' r; Vals3inout_sno(r) is the exno key of the TIOSHEET_BIGO2 row.
    ''' </summary>
    Private Vals3_주문번호() As String
    Private Vals3inout_no() As String
    Private Vals3_3050_sno() As Integer
    Private Vals3_3050_cust() As Integer
    Private Vals3_3050_sa() As Integer
    Private Vals3_3050_xno() As Integer
    Private Vals3inout_sno() As Integer

    ''' <summary>
    ''' Makes sure order r has a TIOSHEET_BIGO2 row, creating one if needed, then stamps the
    ''' inspection date, time, status and notes on it; on any error it shows the message, reports
    ''' the query and returns False.
    ''' </summary>
    Private Function F전표상세보기_F주문보기(ByVal arg_cn As OleDbConnection, Optional ByVal r As Integer = 0) As Boolean

        Dim mSQL As String = "초기값"
        Try
            cmd = arg_cn.CreateCommand
            ' The key is concatenated in as a number, so slot r must hold the exno of the row
            ' wanted.
            cmd.CommandText = "select * from [TIOSHEET_BIGO2] where EXNO=" & Vals3inout_sno(r)
            dr = cmd.ExecuteReader
            Dim mBigo As String = ""
            ' When the row exists, only its 검증 text is kept for decoding below; the insert path
            ' leaves mBigo empty, so decoding then starts from nothing.
            If dr.Read Then
                mBigo = NullToStr(dr.Item("검증"))
                dr.Close()
            Else
                dr.Close()
                Dim mBio1trDate As String = ""
                Dim mBio1trTime As String = ""
                Dim mTRDIV As String = tb거래비고.Text
                Dim mDRDIV As String = tb검수비고.Text
                ' OLE DB binds the three ? markers by position, in the order the parameters are
                ' added below, not by the names given to them.
                cmd.CommandText = "INSERT INTO TIOSHEET_BIGO2(xno,sno,sdate,custno,sano,trdiv,drdiv,bio1trdate,bio1trtime,intline,WorkKind)" _
                    & " VALUES(" _
                    & "" & YEAR4(Vals3inout_no(r)) & "," _
                    & "" & Vals3_3050_xno(r) & "," _
                    & "" & Vals3_3050_sno(r) & "," _
                    & "" & Vals3_3050_cust(r) & "," _
                    & "" & Vals3_3050_sa(r) & "," _
                    & "?," _
                    & "?," _
                    & "'" & mBio1trDate & "'," _
                    & "'" & mBio1trTime & "'," _
                    & "?," _
                    & "0" _
                    & ")"
                cmd.Parameters.AddWithValue("@trdiv", mTRDIV)
                cmd.Parameters.AddWithValue("@drdiv", mDRDIV)
                cmd.Parameters.AddWithValue("@주문번호", Vals3_주문번호(r))

                mSQL = cmd.CommandText
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                ' Parameters are cleared first because this scalar query has no markers; the
                ' identity of the new row is stored in Vals3inout_sno(r), so the update below and
                ' any later calls for r target it.
                cmd.CommandText = "select @@identity"
                Vals3inout_sno(r) = CInt(cmd.ExecuteScalar)
            End If

            Dim dta As New GTIT_BIGO
            dta.Decoding(mBigo)
            ' The decoded notes get 거래사실확인 blanked and 아이디 set to the current user before they are
            ' encoded again into 검증.
            dta.거래사실확인 = ""
            dta.아이디 = config.xID

            Dim 검수상태 As String = ""
            ' The status comes from the button caption: "검수완료" stores "입고", and any other caption
            ' stores "검수중".
            If bt검수완료.Text = "검수완료" Then
                검수상태 = "입고"
            Else
                검수상태 = "검수중"
            End If

            ' Date and time are formatted into the text; for example, 14:30:05 becomes 143005. The
            ' two markers take 검증 and 검수비고, in that order.
            cmd.CommandText = "update tiosheet_bigo2 set 검수일자='" & DTOC4(Now, False) & "', 검수시각='" & Format(Now, "HHmmss") & "', 검수상태='" & 검수상태 & "', 검증=?,검수비고=? where exno=" & Vals3inout_sno(r)
            cmd.Parameters.AddWithValue("@검증", dta.Encoding())
            ' Single quotes are stripped from the note even though it is passed as a parameter.
            cmd.Parameters.AddWithValue("@검수비고", STRT(tb검수비고.Text, "'", ""))
            mSQL = cmd.CommandText & ":" & r
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message & ",-001")
            F에러리포트(ex.Message & ".쿼리문:" & mSQL, "", False)
            F전표상세보기_F주문보기 = False
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Writes one TIOSHEET_3 line for each grid row of order r under a new document number dated
    ''' today, then reloads that document, sets its order number, saves it and calls F전표보호 on it.
    ''' </summary>
    Private Sub F전표상세입력(ByVal arg_cn As OleDbConnection, Optional ByVal r As Integer = 0)

        Dim mSQL As String = "프로시져"
        Try
            Dim r1 As Integer
            Dim qty검수량 As Decimal
            Dim dblQty2 As Integer
            Dim dblQty4 As Integer
            Dim dbl단가 As Decimal
            Dim int세액 As Integer
            Dim 상품코드 As Integer

            Dim dtaInput As New TIOSHEET
            ' The document number comes from F신규번호 for today's date and is shared by every line
            ' inserted below.
            dtaInput.mDate = DTOC(Today, False, 0) : dtaInput.mJunNo = dtaInput.F신규번호(arg_cn, dtaInput.mDate, "", "", True)
            dtaInput.mCust = Vals3_3050_cust(r) '거래처
            dtaInput.mSa = Vals3_3050_sa(r) '거래처의 사업자번호
            If pb입고 Then
                dtaInput.InWorkKind = WorkKind.검수입고
            Else
                dtaInput.InWorkKind = WorkKind.매출
            End If

            ' The entry document takes the barcode text as its order number, but the reloaded
            ' document later gets Vals3_주문번호(r).
            dtaInput.tb주문번호.Text = tb바코드.Text


            ' Choosing a branch other than index 0 takes 상품코드 from config.OUTARR and replaces the
            ' work kind chosen from pb입고 with 반품입력; index 0 leaves 상품코드 at 0.
            If cb지점.SelectedIndex > 0 Then
                상품코드 = config.OUTARR(cb지점.SelectedIndex)
                dtaInput.InWorkKind = WorkKind.반품입력
            End If

            '(출고)반품입력
            cmd = arg_cn.CreateCommand
            ' Parameters are created once with their types and refilled for each row; they bind by
            ' position, so this order must match the VALUES list of the insert.
            cmd.Parameters.Add("@xno", OleDbType.Integer)   '번호
            cmd.Parameters.Add("@pno", OleDbType.Integer)
            cmd.Parameters.Add("@sdate", OleDbType.VarChar, 8)
            cmd.Parameters.Add("@stock", OleDbType.Integer)
            cmd.Parameters.Add("@custno", OleDbType.Integer)
            cmd.Parameters.Add("@workkind", OleDbType.Integer)
            cmd.Parameters.Add("@remark", OleDbType.VarChar, 255)
            cmd.Parameters.Add("@sprice", OleDbType.Decimal)
            cmd.Parameters.Add("@tqty", OleDbType.Decimal)
            cmd.Parameters.Add("@totprice", OleDbType.Decimal)
            cmd.Parameters.Add("@ioprice", OleDbType.Decimal)
            cmd.Parameters.Add("@sano", OleDbType.Integer)   '사업자번호
            cmd.Parameters.Add("@bigo1", OleDbType.Integer)
            cmd.Parameters.Add("@iotax", OleDbType.Decimal)
            cmd.Parameters.Add("@bigo2", OleDbType.VarChar, 255)
            cmd.Parameters.Add("@intline", OleDbType.Integer)


            Dim dta비고 As New IL91_BIGO2


            ' The last grid row is never read; column 13 holds the order index, and only rows
            ' equal to r are used.
            For r1 = 0 To lstItem.RowCount - 2
                If r <> drVAL(lstItem.Cells(r1, 13).Text, True) Then Continue For

                ' Grid columns: 4 is the inspected quantity, 7 the order-line autokey, 8 the
                ' stock, 9 the unit price, and 10 the tax value.
                qty검수량 = drVAL(lstItem.Cells(r1, 4).Text, True)  '수량
                dblQty2 = drVAL(lstItem.Cells(r1, 7).Text, True)
                dblQty4 = drVAL(lstItem.Cells(r1, 8).Text, True)
                dbl단가 = drVAL(lstItem.Cells(r1, 9).Text, True)
                int세액 = drVAL(lstItem.Cells(r1, 10).Text, True)

                dta비고.autokey발주 = dblQty2
                dta비고.검수량 = qty검수량
                dta비고.TimeStamp = TimeStamp()

                cmd.Parameters("@xno").Value = dtaInput.mJunNo
                ' pno is the grid row index, so line numbers keep gaps wherever rows were skipped.
                cmd.Parameters("@pno").Value = r1
                cmd.Parameters("@sdate").Value = dtaInput.mDate
                cmd.Parameters("@stock").Value = dblQty4
                ' With a branch chosen, custno gets 상품코드 and the real customer moves to bigo1;
                ' otherwise custno is the customer and bigo1 is 0.
                cmd.Parameters("@custno").Value = IntIF(상품코드 > 0, 상품코드, dtaInput.mCust) '거래처
                cmd.Parameters("@workkind").Value = dtaInput.InWorkKind
                cmd.Parameters("@remark").Value = ""
                cmd.Parameters("@sprice").Value = dbl단가
                cmd.Parameters("@tqty").Value = qty검수량
                cmd.Parameters("@totprice").Value = qty검수량 * dbl단가
                ' Ten percent tax is added only when column 10 is zero: for example, 3 × 1,500
                ' gives a total of 4,500 and an ioprice of 450; any other value gives 0.
                If int세액 = 0 Then
                    cmd.Parameters("@ioprice").Value = (qty검수량 * dbl단가) * 0.1
                Else
                    cmd.Parameters("@ioprice").Value = 0
                End If
                cmd.Parameters("@sano").Value = Vals3_3050_sa(r)
                cmd.Parameters("@bigo1").Value = IntIF(상품코드 > 0, dtaInput.mCust, 0)
                cmd.Parameters("@iotax").Value = 0
                cmd.Parameters("@bigo2").Value = dta비고.Encoding()
                cmd.Parameters("@intline").Value = 0
                ' fday2 gets cYY of the current year and fday1 gets the result of REPL("", 15);
                ' every other value comes from the bound parameters or constants.
                cmd.CommandText = "INSERT INTO TIOSHEET_3(
xno,pno,sdate,
stock,
custno,workkind,remark,
sprice,petcno,petno,payed,tqty,totprice,ioprice,sano,bigo1,iotax,bigo2,intline,fday2,fday1
)" _
& " VALUES(@xno,@pno,@sdate,@stock,@custno,@workkind,@remark,@sprice,0,0,0,@tqty,@totprice,@ioprice,@sano,@bigo1,@iotax,@bigo2,@intline,'" _
& cYY(Today.Year) & "','" & REPL("", 15) & "')"
                mSQL = cmd.CommandText & ":" & r1 & "," & r
                ' Rows with a zero or negative quantity still have their parameters set but are
                ' not inserted.
                If qty검수량 > 0 Then cmd.ExecuteNonQuery()

            Next

            ' The saved lines are loaded back through a TIOSHEET built on the same date and number
            ' so that SaveData and F전표보호 act on the whole document.
            Dim dtaTiosheet As New TIOSHEET(dtaInput.mDate, dtaInput.mJunNo)
            dtaTiosheet.FormLoad()
            dtaTiosheet.tb주문번호.Text = Vals3_주문번호(r)
            dtaTiosheet.mUpdate = True
            dtaTiosheet.SaveData(False, True)
            dtaTiosheet.F전표보호(arg_cn, True)

            dtaInput.Dispose()
            dtaTiosheet.Dispose()

        Catch ex As Exception
            ' Lines inserted before the failure stay in the table, which the message warns about.
            MsgBox(ex.Message & "자료를 일부 반영하지 못하였슴,-003")
            F에러리포트(ex.Message & ".쿼리문:" & mSQL, "", False)
        End Try

    End Sub

    '검수가감
    Private Sub F전표검수가감(ByVal arg_cn As OleDbConnection, Optional ByVal r As Integer = 0)

        '==============================================================
        Dim mSQL As String = "초기값"

        ' F전표검수가감 adds each grid row's inspected quantity to the 검수량 kept in bigo2 of the matching
        ' TIOSHEET_2 order line of order r.
        Dim IF주문 As Integer
        Dim dr주문비교 As Integer
        Dim dta비고 As New IL91_BIGO2
        Dim 검수량 As Decimal

        Try

            '전표에서 검수완료시 만나는 부분
            mOBJ(r).DefaultView.Sort = "autokey발주"

            For i As Integer = 0 To lstItem.RowCount - 2
                If r <> drVAL(lstItem.Cells(i, 13).Text, True) Then Continue For

                검수량 = drVAL(lstItem.Cells(i, 4).Text, True)  '수량
                dr주문비교 = drVAL(lstItem.Cells(i, 7).Text, True)
                ' The view must already be sorted on autokey발주 for Find to work; Find returns -1
                ' when no line has that autokey.
                IF주문 = mOBJ(r).DefaultView.Find(dr주문비교)
                ' Rows with no quantity or no matching order line are skipped without any update.
                If (검수량 > 0) And (IF주문 > -1) Then
                    Dim dr As DataRow = mOBJ(r).DefaultView(IF주문).Row
                    dta비고.Decoding(NullToStr(dr("bigo2")))
                    ' The quantity builds up across inspections: 5 already recorded plus 3 now
                    ' stores 8.
                    dta비고.검수량 = dta비고.검수량 + 검수량

                    ' Only lines with ioFlag=0 are updated; intline gets the first two characters
                    ' of Vals3inout_no(r).
                    cmd.CommandText = "update TIOSHEET_2 set intline=?,bigo2=? where ioFlag=0 And autokey=" & dr주문비교
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@intline", drLEFT(Vals3inout_no(r), 2))
                    cmd.Parameters.AddWithValue("@bigo2", dta비고.Encoding())
                    mSQL = cmd.CommandText & ":" & i & ":" & r
                    cmd.ExecuteNonQuery()
                    dr = Nothing
                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message & ",-001")
            F에러리포트(ex.Message & ".쿼리문:" & mSQL, "", False)
        End Try
    End Sub

    Public Delegate Sub SetTextCallback(ByVal txt As String)

    ''' <summary>
    ''' Focus changes requested through mTBCap run on the next timer tick, and the request is
    ''' cleared so it happens only once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Select Case mTBCap
            Case "S"
                tb바코드.Focus()
                tb바코드.SelectAll()
            Case "L"
                tb검수비고.Focus()
        End Select
        mTBCap = ""
    End Sub

    Private Sub tb검수비고_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tb검수비고.GotFocus
        mTBCap = "L"
    End Sub

    Private Sub tb검수비고_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tb검수비고.KeyUp
        ' Pressing Enter in the note box sends focus back to the barcode box on the next tick.
        If (e.KeyCode = Keys.Enter) Then mTBCap = "S"
    End Sub

    Private Sub FpItem_CellClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles FpItem.CellClick
        mTBCap = "S"
    End Sub

    Private Sub tb검수비고_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tb검수비고.TextChanged
        mContentChanged = True
    End Sub

    '지점별 입출고
    Private Sub cb전표지점선택_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb지점.SelectedIndexChanged
        ' Changes made while the form is still loading are ignored.
        If Not boolFormLoadFinished Then Return
        If (cb지점.SelectedIndex > 0) Then
            Dim 상품코드 As Integer = config.OUTARR(cb지점.SelectedIndex)
            ' A branch whose OUTARR code is 0 is refused and the selection reset to 0; that reset
            ' raises this handler again, which then passes because index 0 is not checked.
            If (상품코드 = 0) Then
                SIGN("상품코드(매입가)가 0으로 지정되어잇습니다. 해당상품을 선택할 수 없습니다.", 2, "변경불가", True, False, True)
                cb지점.SelectedIndex = 0 : Return
            End If
        End If

    End Sub

    Private Sub bt0_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles bt0.MouseDown, _
            bt1.MouseDown, bt2.MouseDown, bt3.MouseDown, bt4.MouseDown, _
            bt5.MouseDown, bt6.MouseDown, bt7.MouseDown, bt8.MouseDown, _
            bt9.MouseDown

        ' The digit is taken from the button name, so "bt7" appends "7".
        tb바코드.Text = tb바코드.Text & CType(sender, crystalButton).Name.Replace("bt", "").Replace("b", "")

        SendKey("{END}")
    End Sub

    '수량곱창'
    Private Sub bt100_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt100.MouseDown, _
            bt1000.MouseDown

        ' Numeric entries shorter than 10 characters are multiplied: "25" with bt100 becomes
        ' "2500"; anything longer or non-numeric gets "100" or "1000" appended instead.
        If IsNumeric(tb바코드.Text.Trim) And tb바코드.Text.Trim.Length < 10 Then
            tb바코드.Text = (CType(tb바코드.Text, Decimal) * CType(CType(sender, crystalButton).Name.Replace("bt", ""), Decimal)).ToString()

        Else
            tb바코드.Text = tb바코드.Text & CType(sender, crystalButton).Name.Replace("bt", "")
        End If

        SendKey("{END}")
    End Sub


    Private Sub btBS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btBS.MouseDown
        ' Keeps the text from position 1 up to one character short of its length, removing the
        ' last character typed.
        tb바코드.Text = SUBS(tb바코드.Text, 1, tb바코드.Text.Length - 1)
    End Sub

    Private Sub btCls_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCls.MouseDown
        tb바코드.Text = ""
    End Sub

    Private Sub btnFind_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFind.MouseDown

        ' A search runs only when something has been entered.
        If tb바코드.Text.Length > 0 Then
            바코드인식()
        End If

    End Sub

    Private Sub btExit_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btExit.MouseDown
        F종료()
    End Sub

    Private Sub F종료()
        Me.Close()
    End Sub

    Private Sub btMinimize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btMinimize.MouseDown
        F최소화()
    End Sub

    Private Sub F최소화()
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub ck검수완료숨기기_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ck검수완료숨기기.CheckedChanged
        Dim rc As Integer
        For rc = 0 To lstItem.RowCount - 1
            ' When checked, rows whose column 6 reads "검수중" are hidden and all others shown;
            ' unchecking shows every row, and the totals are recalculated afterwards.
            If (ck검수완료숨기기.Checked) And (lstItem.Cells(rc, 6).Text = "검수중") Then
                lstItem.Rows(rc).Visible = False
            Else
                lstItem.Rows(rc).Visible = True

            End If
        Next
        F합계()

    End Sub


End Class
