Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports VelnoLia.util
Imports VelnoLia.fp유틸
Imports BarcodeLib


Partial Public Class J_CustTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created from the open connection in btn경비일괄_Click and passed to every save call for that
    ''' click.
    ''' </summary>
    Dim moledb As OleDb.OleDbCommand
    Dim mClerk, mDsgn As Integer
    Dim mstartdp As Date
    Dim mfp유틸 As fp유틸
    Dim mFindField() As String
    Dim mFindItem() As Object
    Dim mOrder번호 As String
    Dim mDtl송장번호 As String
    ''' <summary>
    ''' Lets the header insert run at most once; the save clears it after its first pass.
    ''' </summary>
    Dim mInsertHead As Boolean
    ''' <summary>
    ''' Set after the first ticked row fetches a new number, so all later rows reuse that same
    ''' number.
    ''' </summary>
    Dim mDanval As Boolean
    ''' <summary>
    ''' Set only for the last ticked row, so the voucher sheet opens once, after every line is
    ''' booked.
    ''' </summary>
    Dim mSocket As Boolean
    Dim x마지막 As String
    ''' <summary>
    ''' Holds the summed amount of all ticked rows, which becomes the tax-inclusive total of the
    ''' voucher.
    ''' </summary>
    Dim mPara금액 As Integer
    ''' <summary>
    ''' Holds the ticked-row count, lowered by one before saving, so it means how many rows follow
    ''' the first.
    ''' </summary>
    Dim mPara건수 As Integer
    Dim mJunNo As Integer

    ''' <summary>
    ''' Books grid row i (passed as text and converted with CInt) under new_num, then finds the
    ''' SALBUN record named by the row's STACKER cell and writes back its issuer and memo.
    ''' </summary>
    Private Sub 경비전표저장(ByVal i As String,
                    ByVal new_num As Integer,
                    ByVal db As OleDb.OleDbConnection,
                    ByVal cmddb As OleDb.OleDbCommand)

        ' With no clerk code, mOrder번호 becomes "0", so the CInt below gives a clerk of 0.
        If lb사원코드1.Text = "" Then
            mDtl송장번호 = ""
            mOrder번호 = CStr(0)
        End If

        Dim adapter As OleDb.OleDbDataAdapter
        Dim ssl As String
        Dim builder As OleDb.OleDbCommandBuilder
        Dim ds As DataTable
        Dim mdSqty, mdSamt As Decimal
        Dim j_change As String = fpS.Cells(CInt(i), mfp유틸.pos(STACKER, True, True)).Text
        Dim skd As String
        Dim mItem, mCust As Integer
        Dim spc As String
        Dim mSawon As Integer
        Dim mCheck As IL91_BIGO2
        Dim mdPrice As Decimal
        Dim sql As String
        Dim mdNamt As Decimal
        Dim sqt As String

        Dim st적색 As String = fpS.Cells(CInt(i), mfp유틸.pos(NAM, True, True)).Text
        Dim iSize As Integer = CInt(drVAL(fpS.Cells(CInt(i), mfp유틸.pos(사이즈, True, True)).Text, True))

        ' Takes characters 3 to 8 of column B, and its first two characters pick the table: a code
        ' starting "AB" writes to SALBUNSDAB.
        spc = SUBS(fpS.Cells(CInt(i), mfp유틸.pos(B, True, True)).Text, 3, 8)

        mCust = CInt(drVAL(lb거래처코드.Text, True))
        mItem = CInt(drVAL(lb품목코드.Text, True))

        skd = "SD" & drLEFT(spc, 2)

        ' Replaces only the local reference; the caller's command variable is left as it was
        ' because the parameter is ByVal.
        cmddb = db.CreateCommand

        ' OleDb binds parameters by position and not by name, so the order of these Add calls must
        ' follow the placeholder order in the SQL.
        cmddb.Parameters.Clear()
        cmddb.Parameters.Add("@m번호", OleDb.OleDbType.Integer)
        cmddb.Parameters.Add("@m라인비번", OleDb.OleDbType.Integer)
        cmddb.Parameters.Add("@m전표번호", OleDb.OleDbType.VarWChar, 8)
        cmddb.Parameters.Add("@m번호2", OleDb.OleDbType.Integer)

        cmddb.Parameters.Add("@m규격잠시", OleDb.OleDbType.Integer)
        cmddb.Parameters.Add("@m분류잠시", OleDb.OleDbType.Integer)
        cmddb.Parameters.Add("@m명칭", OleDb.OleDbType.VarWChar, 255)

        cmddb.Parameters.Add("@m수량단가", OleDb.OleDbType.Decimal)
        cmddb.Parameters.Add("@m수량", OleDb.OleDbType.Decimal)
        cmddb.Parameters.Add("@m금액", OleDb.OleDbType.Decimal)
        cmddb.Parameters.Add("@m부가세", OleDb.OleDbType.Decimal)

        cmddb.Parameters.Add("@m출고단가", OleDb.OleDbType.Integer)
        cmddb.Parameters.Add("@m출고금액", OleDb.OleDbType.Integer)
        cmddb.Parameters.Add("@m반품수량", OleDb.OleDbType.Decimal)

        cmddb.Parameters.Add("@m담당자", OleDb.OleDbType.Integer)
        cmddb.Parameters.Add("@m메모", OleDb.OleDbType.VarWChar, 255)
        cmddb.Parameters.Add("@m메모번호", OleDb.OleDbType.VarWChar, 255)
        cmddb.Parameters.Add("@m매출구분", OleDb.OleDbType.Integer)
        cmddb.Parameters.Add("@m입력자", OleDb.OleDbType.Integer)
        cmddb.Parameters.Add("@m입력일시", OleDb.OleDbType.Integer)
        cmddb.Parameters.Add("@m변경자", OleDb.OleDbType.Integer)
        cmddb.Parameters.Add("@m변경일시", OleDb.OleDbType.Integer)
        cmddb.Parameters.Add("@m선택", OleDb.OleDbType.Integer)


        sql = "INSERT INTO SALBUN" & skd & " (번호,순번,DT_date,SCODE,CUST,분류,명칭,수량단가,수량,금액,부가세,출고단가,출고금액,반품수량,담당자,메모1,메모번호,매출구분,입력자,입력일시,변경자,변경일시,선택) VALUES (@m번호,@m라인비번,@m전표번호,@m번호2,@m규격잠시,@m분류잠시,@m명칭,@m수량단가,@m수량,@m금액,@m부가세,@m출고단가,@m출고금액,@m반품수량,@m담당자,@m메모,@m메모번호,@m매출구분,@m입력자,@m입력일시,@m변경자,@m변경일시,@m선택)"


        cmddb.CommandText = sql


        cmddb.Parameters("@m번호").Value = new_num
        cmddb.Parameters("@m라인비번").Value = mJunNo
        cmddb.Parameters("@m전표번호").Value = spc
        cmddb.Parameters("@m번호2").Value = mItem
        cmddb.Parameters("@m규격잠시").Value = mCust
        cmddb.Parameters("@m분류잠시").Value = 4

        ' Names the voucher after the first row and counts the rest, so three ticked rows give a
        ' count of 2 and a name of "<name> 외 2건".
        If mPara건수 = 0 Then
            cmddb.Parameters("@m명칭").Value = st적색
        Else
            cmddb.Parameters("@m명칭").Value = st적색 & " 외 " & mPara건수.ToString() & "건"
        End If

        mSawon = CInt(mOrder번호)

        Dim fr_사원 As TIOSHEET
        Dim fr_TIOSHEET As TIOSHEET

        ' Under this setting, TIOSHEET may supply a fixed clerk for the customer and replace
        ' mSawon; the helper form is disposed either way.
        If config.cfgFJUNINP17 = 2 Then
            fr_사원 = New TIOSHEET
            fr_사원.mCust = mCust
            If fr_사원.F사원고정처리(db) Then
                mSawon = fr_사원.mSa
            End If
            fr_사원.Dispose()
        End If

        ' Treats the total as including 10% tax, so 11,000 becomes a price and amount of 10,000
        ' and a tax of 1,000.
        mdSqty = 1
        mdPrice = mPara금액 / 1.1
        mdSamt = mdPrice

        mdNamt = mdSamt * 0.1

        cmddb.Parameters("@m수량단가").Value = mdPrice
        cmddb.Parameters("@m수량").Value = mdSqty
        cmddb.Parameters("@m금액").Value = mdSamt
        cmddb.Parameters("@m부가세").Value = mdNamt
        cmddb.Parameters("@m출고단가").Value = 0
        cmddb.Parameters("@m출고금액").Value = 0
        cmddb.Parameters("@m반품수량").Value = 0
        cmddb.Parameters("@m담당자").Value = mSawon

        ' Builds the memo by decoding an empty memo, stamping the current time and encoding the
        ' result.
        mCheck = New IL91_BIGO2
        mCheck = New IL91_BIGO2
        mCheck.Decoding("")
        mCheck.TimeStamp = TimeStamp()

        cmddb.Parameters("@m메모").Value = mCheck.Encoding()
        cmddb.Parameters("@m메모번호").Value = ""

        ' The header row is written only if the item code is above zero, but the flag is cleared
        ' in either case.
        If mInsertHead = True Then
            If mItem > 0 Then cmddb.ExecuteNonQuery()
            mInsertHead = False
        End If
        cmddb.Parameters("@m메모번호").Value = 0


        cmddb.Parameters("@m매출구분").Value = config.xKIND.대체

        cmddb.Parameters("@m입력자").Value = mDsgn
        cmddb.Parameters("@m입력일시").Value = 126

        cmddb.Parameters("@m변경자").Value = mClerk
        cmddb.Parameters("@m변경일시").Value = iSize

        cmddb.Parameters("@m선택").Value = 0
        cmddb.Parameters("@m명칭").Value = st적색

        ' Writes the line row under the same new number.
        cmddb.ExecuteNonQuery()

        'UPDATE

        sql = "SELECT * From SALBUN Where 번호=? order by DT_date desc, UNIQ desc"

        ' Uses the row's STACKER value as the record number; with newest first by DT_date and then
        ' UNIQ, only the first match is edited.
        Dim selectCmd As New OleDb.OleDbCommand(sql, db)
        selectCmd.Parameters.Add("@j_change", OleDb.OleDbType.Integer).Value = CInt(j_change)

        adapter = New OleDb.OleDbDataAdapter(selectCmd)
        builder = New OleDb.OleDbCommandBuilder(adapter)


        ds = New DataTable
        adapter.Fill(ds)

        ' The first search field and its value go into the memo, and the value is left blank when
        ' there is no item code.
        sql = mFindField(1)

        sqt = CStr(mFindItem(1))

        If mItem = 0 Then sqt = ""


        If ds.Rows.Count > 0 Then

            With ds.Rows(0)
                .Item("발행처") = new_num

                ' Joins with spaces the code, date, time, search field and value, size, user ID
                ' and invoice number.
                .Item("메모1") = spc & " " & DTOC(config.x가상시계, False, 0) & " " & Format(config.x가상시계, "HH:mm:ss") & " " & sql & " " & sqt & " " & CStr(iSize) & " " & config.xID & " " & mDtl송장번호

                adapter.Update(ds)

                ' Shows the new number in the grid, resets the colour and stores the record's UNIQ
                ' on the row.
                fpS.Cells(CInt(i), mfp유틸.pos(NUM, True, True)).Text = CStr(new_num)

                fpS.Cells(CInt(i), mfp유틸.pos(POSULL, True, True)).ForeColor = SystemColors.ControlText
                ssl = CStr(.Item("UNIQ"))

                ssetULL(fpS, CInt(i), ssl)
            End With

        End If

        메모둥록(db)

        ' Runs only after the last ticked row, then clears the flag.
        If mSocket = True Then


            fr_TIOSHEET = New TIOSHEET(spc, new_num)
            fr_TIOSHEET.ShowDialog()
            fr_TIOSHEET.Dispose()
            mSocket = False

        End If

    End Sub


    Private Sub btn경비일괄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn경비일괄.Click

        Dim iccnt, iidx, i As Integer

        Dim mdb As OleDb.OleDbConnection
        Dim sCust As String
        Dim drok As Boolean


        Dim iDating As Integer


        ' Resets all per-click state so that totals and counters from an earlier click don't carry
        ' over.
        mstartdp = Now()
        mDanval = False
        mSocket = False

        mPara금액 = 0
        mPara건수 = 0
        x마지막 = ""
        mJunNo = 0

        If fpS.RowCount = 0 Then Exit Sub



        ' First pass: checks every ticked row before any connection opens, so one failing row
        ' stops the whole batch with nothing written.
        For i = 0 To fpS.RowCount - 1 Step 1
            If fpS.Cells(i, mfp유틸.pos("", True, True)).Value = True Then
                sCust = SUBS(fpS.Cells(i, mfp유틸.pos(B, True, True)).Text, 3, 8)

                mPara금액 = CInt(mPara금액 + drVAL(fpS.Cells(i, mfp유틸.pos(금액, True, True)).Text, True))

                ' Every ticked row must have the same column-B code as the row before it, because
                ' the whole batch is booked under one number.
                If x마지막 <> sCust And x마지막 <> "" Then
                    MsgBox("발행처의 코드가 일정하지 않습니다")
                    Exit Sub
                End If

                ' A size of 1, a tax of zero, an existing CHOICE value above zero, no clerk or no
                ' account code each block the batch.
                If drVAL(fpS.Cells(i, mfp유틸.pos(사이즈, True, True)).Text, True) = 1 Then
                    MsgBox("같은 내역 및 잠시적으로 취소된 경우 발행이 되지 않습니다")
                    Exit Sub
                End If
                If mClerk = 0 Then
                    MsgBox("본인의 정보가 아닙니다")
                    Exit Sub
                End If
                If drVAL(fpS.Cells(i, mfp유틸.pos(LOCA, True, True)).Text, True) = 0 Then
                    MsgBox("반드시 소비세를 기입하십시요")
                    Exit Sub
                End If

                If drVAL(fpS.Cells(i, mfp유틸.pos(CHOICE, True, True)).Text, True) > 0 Then
                    MsgBox("이전에 매출전표가 존재합니다" & CStr(iDating))
                    Exit Sub
                End If

                If drVAL(lb계정코드.Text, True) = 0 Then
                    MsgBox("계정의 분류가 명확하지 않습니다")
                    Exit Sub
                End If


                drok = True
                iccnt = iccnt + 1

                mPara건수 = mPara건수 + 1
                x마지막 = sCust

            End If
        Next i

        ' Set only by a ticked row that passes every check.
        If drok = False Then
            MsgBox("선택한 자료가 없습니다.")
            Exit Sub
        End If

        mdb = New OleDb.OleDbConnection(config.ConnStr)
        mdb.Open()
        Try

        moledb = mdb.CreateCommand

        mPara건수 = mPara건수 - 1 ' 0 베이스

        For i = 0 To fpS.RowCount - 1 Step 1
            If fpS.Cells(i, mfp유틸.pos("", True, True)).Value = True Then
                iidx = iidx + 1

                ' The row whose running index equals the ticked count is the last one, and only
                ' that row opens the sheet.
                If iccnt = iidx Then
                    mSocket = True
                End If
                sCust = SUBS(fpS.Cells(i, mfp유틸.pos(B, True, True)).Text, 3, 8)


                ' Fetches one new number for the first ticked row and reuses it for every later
                ' row.
                If mDanval = False Then
                    iDating = J_config.J_F신규번호(mdb, sCust, moledb)
                    mDanval = True
                End If

                mJunNo = mJunNo + 1

                경비전표저장(CStr(i), iDating, mdb, moledb)
            End If
        Next i

        Finally
            mdb.Close()
        End Try

        ' Clears every tick after saving, then 자료조회 reloads the grid.
        For i = 0 To fpS.RowCount - 1 Step 1
            fpS.Cells(i, mfp유틸.pos("", True, True)).Value = False
        Next i

        자료조회()

    End Sub
End Class
