' Accepts delimited slip data from clients, opens a database connection resolved from a user key,
' and writes the slip rows and related records through OleDb. Each save web method splits its key
' on Chr(11), decodes the row block, turns every nonblank row into instance fields with ParseRow,
' and copies those fields into the Cfps grid mSheet; later steps read the grid back by the same
' Pos_ keys. GumSoo_SaveData then calls SaveNewConfirm or UpdateLotRows, followed by
' SaveConfirmRecord. IL_SaveData instead validates each grid row, inserts or updates it, updates
' payment rows and hands the grid to COrder_Web. The helpers share state through fields rather
' than arguments, so the header fields, mRows and mSheet must be filled before they run, and F신규번호
' and F전표보호 replace mCommand whenever they are called.
Imports System.Data.OleDb
Imports LormeLia
Imports System.Web.Services

<System.Web.Services.WebService(Namespace:="http://tempuri.org/")> _
<System.Web.Services.WebServiceBinding(ConformsTo:=WsiProfiles.BasicProfile1_1)> _
<System.ComponentModel.ToolboxItem(False)> _
Public Class WS_IL91
    Inherits System.Web.Services.WebService

    ''' <summary>
    ''' The web methods fill these fields from their own request and the private helpers read them
    ''' instead of taking arguments, so a helper only works after the fields it reads have been set.
    ''' </summary>
    Private mAdapter As OleDbDataAdapter
    Private mCommandBuilder As OleDbCommandBuilder
    ''' <summary>
    ''' Shared command object: SaveNewConfirm, UpdateLotRows, F신규번호, F전표보호, SaveConfirmRecord and
    ''' IL_SaveData each assign a fresh command here. Any call to one of them discards the command
    ''' and parameters the caller had built.
    ''' </summary>
    Private mCommand As OleDbCommand
    ''' <summary>
    ''' Reader shared by several helpers; each closes it before issuing the next command on the same
    ''' connection, and SaveNewConfirm also closes it in its Catch.
    ''' </summary>
    Private mReader As OleDbDataReader
    Private mItems() As String
    ''' <summary>
    ''' Serial numbers from the IL_SaveData payment list, split on Chr(16); a trailing blank element
    ''' is dropped before use.
    ''' </summary>
    Private mPaymentKeys() As String
    ''' <summary>
    ''' Raw row strings, one per nonblank row of the decoded payload; the grid gets exactly this
    ''' many rows and UpdateLotRows loops over this count.
    ''' </summary>
    Private mRows As System.Collections.ArrayList = New System.Collections.ArrayList
    ''' <summary>
    ''' Each entry is an Integer array {serial, autokey발주, 거래처코드}. A serial that was not matched by
    ''' exactly one database row is stored as {serial, 0, 0}.
    ''' </summary>
    Private mPaymentRows As System.Collections.ArrayList = New System.Collections.ArrayList
    ''' <summary>
    ''' Object arrays for the rows already stored under an existing slip number, filled only on the
    ''' update path of IL_SaveData and passed to COrder_Web.
    ''' </summary>
    Private mOldRows As System.Collections.ArrayList = New System.Collections.ArrayList
    ''' <summary>
    ''' Slip header values taken from the request key; ParseRow reads mSlipType and mCustCode to
    ''' rewrite rows for slip types 22 and 23.
    ''' </summary>
    Private mSlipDate As String
    Private mCustCode As Integer
    Private mDistCode As Integer
    Private mDeptCode As Integer
    Private mSlipType As Integer
    ''' <summary>
    ''' Replaced by F신규번호 when a new slip is saved, so the value returned to the client can differ
    ''' from the value received.
    ''' </summary>
    Private mSlipNo As Integer
    ''' <summary>
    ''' Current-row fields: ParseRow overwrites them for every row, and the save loops reload them
    ''' from the grid, so they hold only the row being processed.
    ''' </summary>
    Private mSerial As Integer
    Private mKind As Integer
    Private mItemCode As Integer
    Private mNo3 As Integer
    Private mCode As Integer
    Private mNo As Integer
    Private mNo2 As Integer
    Private mBillNo As Integer
    Private mSortNo As Integer

    Private mQty As Decimal
    Private mPrice As Decimal
    Private mAmount As Decimal
    Private mUnits As Decimal
    Private mPieces As Decimal

    Private mName As String
    Private mRemark As String
    Private mExtra As String
    Private mNote As String
    Private mErrorText As String
    ''' <summary>
    ''' Nothing in this class sets Checked, so it keeps the CheckBox default of False. The branch
    ''' test in F전표보호 therefore turns on oDr.x지점고정 alone.
    ''' </summary>
    Private mBranchFixCheck As System.Windows.Forms.CheckBox = New System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Resized in IL_SaveData with ReDim to RowCount, which gives RowCount+1 elements; index i
    ''' matches grid row i, and rows that are skipped keep 0.
    ''' </summary>
    Private mSavedIds() As Integer = New Integer(0) {}
    Private mTemp1 As Integer
    Private mTemp2 As Integer
    Private mTemp3 As Integer
    Private mResult As String
    Private mConfirmNo As Integer
    ''' <summary>
    ''' Set from the last query in SaveNewConfirm; SaveConfirmRecord updates this second record only
    ''' when the number is above 0.
    ''' </summary>
    Private mPrevConfirmNo As Integer
    Private mPrevConfirmData As String = ""
    Private mInfo1 As String = ""
    Private mInfo2 As String = ""
    Private mInfo3 As String = ""
    Private mInfo4 As String = ""
    ''' <summary>
    ''' True when the confirm number in the request is 0; it selects SaveNewConfirm over
    ''' UpdateLotRows and turns on the day-close check.
    ''' </summary>
    Private mIsNew As Boolean
    ''' <summary>
    ''' Grid built in each save method from the positions table; cells are written by Pos_ key and
    ''' read back through mSheet.Pos.
    ''' </summary>
    Private mSheet As Cfps

    ''' <summary>
    ''' Carries the connection string, credentials, opened connection and loaded configuration for
    ''' the current call; each web method reassigns all of them before use.
    ''' </summary>
    Public oDr As Dr_Web = New Dr_Web

    <WebMethod()> _
    Public Function HelloWorld() As String
        Return "Hello World"
    End Function

    <WebMethod()> _
    Public Function FreeJunpo(ByVal cUserKey As String) As String
        Dim rtn As String
        Dim xConnStr As String = ""
        Dim sSvcCode As String = "", xID As String = "", xPASSWORD As String = ""
        rtn = ""
        Dim wso As WS_EOrder = New WS_EOrder
        ' A result whose first five characters equal Msg_conn_error is an error message and is
        ' passed straight back to the client; anything else is used as a connection string.
        xConnStr = wso.UserKeyConStr(cUserKey, sSvcCode, xID, xPASSWORD)
        If util.drLEFT(xConnStr, 5) = Msg_conn_error Then
            Return xConnStr
        End If

        oDr.ConnStr = xConnStr
        oDr.xID = xID
        oDr.xPASSWORD = xPASSWORD
        oDr.ini = New Dr_ini_Web
        oDr.Conn = New OleDbConnection(oDr.ConnStr)
        ' The connection stays open for the life of this instance and is closed in Dispose.
        oDr.Conn.Open()
        ' A non-empty result from the common initialisation is an error text and aborts the call
        ' before any slip work.
        rtn = oDr.ini.F공통처리초기화읽기(oDr)
        If rtn <> "" Then
            Return rtn
        End If
        Try
            ' With EndWork True, F전표보호 ignores the date and number arguments and returns after its
            ' first statement.
            rtn = F전표보호("", 0, True)
            If rtn <> "" Then Return rtn
        Catch ex As Exception
            Return ex.Message
        End Try
        Return "본사전표 분류이동완료"
    End Function

    <WebMethod()> _
    Public Function GumSoo_SaveData(ByVal key As String) As String
        Dim arrRows() As String
        Dim rtn As String
        Dim rc As Integer
        Dim con As OleDbConnection
        Dim param_connstr As String
        Dim row_error_count As Integer
        Dim userID As String
        Dim param_svccode As String, param_id As String, param_password As String
        Dim wso As WS_EOrder
        Dim re As String
        Dim work_index As Integer
        Dim junpoText As String
        Dim rowIndex As Integer

        Dim k() As String = util.drSPLIT(key, Chr(11), 40, 1000)
        userID = k(0)
        Dim buff As String
        Dim data As String = k(1)
        mSlipDate = k(2)
        mSlipNo = util.drVAL(k(3), True)
        mSlipType = util.drVAL(k(4), True)
        mCustCode = util.drVAL(k(5), True)
        mDistCode = util.drVAL(k(6), True)
        mDeptCode = util.drVAL(k(7), True)
        mConfirmNo = util.drVAL(k(8), True)
        mInfo1 = k(9)
        mInfo2 = k(10)
        mInfo3 = k(11)
        mInfo4 = k(12)
        mIsNew = util.BooIF(mConfirmNo = 0, True, False) '신규저장이면 전표번호 0, 수정이면 전표번호.

        param_connstr = ""
        param_svccode = ""
        param_id = ""
        param_password = ""
        rtn = ""

        wso = New WS_EOrder
        ' Same connection lookup as FreeJunpo, but this variant also takes Msg_GumSoo_SaveData as
        ' the text to log.
        param_connstr = wso.UserKeyConStr_With_Log(userID, param_svccode, param_id, param_password, Msg_GumSoo_SaveData)
        If util.drLEFT(param_connstr, 5) = Msg_conn_error Then
            Return param_connstr
        End If

        oDr.ConnStr = param_connstr
        oDr.xID = param_id
        oDr.xPASSWORD = param_password
        oDr.ini = New Dr_ini_Web
        oDr.Conn = New OleDbConnection(oDr.ConnStr)
        oDr.Conn.Open()
        rtn = oDr.ini.F공통처리초기화읽기(oDr)
        If rtn <> "" Then
            Return rtn
        End If
        ' Loads configuration that later steps depend on, such as cfgFJUNINP5, which ParseRow
        ' reads.
        oDr.LoadCfg(False)

        junpoText = ""
        ' The row block is URL-decoded with the EUC-KR code page, then split into rows on Chr(21).
        buff = System.Web.HttpUtility.UrlDecode(data, System.Text.Encoding.GetEncoding("Euc-Kr"))
        arrRows = Split(buff, Chr(21))

        If Not arrRows Is Nothing AndAlso arrRows.Length > 0 Then
            ' A trailing Chr(21) leaves a blank last element, which is trimmed off: "A" Chr(21)
            ' "B" Chr(21) becomes {"A","B"}. A single blank element is kept, but the loop below
            ' skips it.
            If arrRows(arrRows.Length - 1) Is Nothing OrElse arrRows(arrRows.Length - 1).Trim() = "" Then
                If arrRows.Length >= 2 Then
                    ReDim Preserve arrRows(arrRows.Length - 2)
                End If
            End If

            For work_index = 0 To arrRows.Length - 1
                ' Rows that are blank after trimming are not added, so the grid row count can be
                ' lower than the number of split elements.
                If arrRows(work_index).Trim().Length > 0 Then
                    junpoText = junpoText + "(row " + (work_index + 1).ToString() + ") " + arrRows(work_index) + "{|}"
                    mRows.Add(arrRows(work_index))
                End If
            Next
            junpoText = junpoText + Msg_GumSoo_SaveData + buff + "{|}"
        Else
            junpoText = junpoText + Msg_GumSoo_SaveData + buff + "{|}"
        End If

        ' With no usable rows, nothing is written and an error text naming the slip date is
        ' returned.
        If mRows.Count = 0 Then
            Return Msg_GumSoo_SaveData + " - " + mSlipDate + " : 저장에러 - 전표자료 없음"
        End If

        rc = 0
        row_error_count = 0
        rowIndex = -1

        Try
            ' Column table for the grid: each pair is a Pos_ key and a second string handed to
            ' Cfps. The same table appears in IL_SaveData, and the cell writes and reads in both
            ' methods rely on these keys.
            Dim positions(,) As String = {{Pos_일련번호, ""},
                                          {Pos_참조일자, ""},
                                          {Pos_수정, ""},
                                          {Pos_구분, "구분"},
                                          {Pos_코드, "2"},
                                          {Pos_번호, ""},
                                          {Pos_번호2, ""},
                                          {Pos_거래처코드, "3"},
                                          {Pos_한글거래처명, "4"},
                                          {Pos_한글품명, "5"},
                                          {Pos_입수, "6"},
                                          {Pos_단위, "7"},
                                          {Pos_박스수, "8"},
                                          {Pos_낱수, "9"},
                                          {Pos_원수, ""},
                                          {Pos_단가, ""},
                                          {Pos_금액, ""},
                                          {Pos_세액, ""},
                                          {Pos_비고1, ""}}
            Me.mSheet = New Cfps(positions)

            ' The row count is set before filling so that every parsed row has a slot; rowIndex
            ' below runs in step with work_index.
            mSheet.RowCount = mRows.Count
            For work_index = 0 To mRows.Count - 1
                rc = work_index
                Try
                    ' ParseRow overwrites all row fields. An exception here ends the whole save
                    ' and returns the raw row text with the exception message, before anything has
                    ' been written.
                    ParseRow(CStr(mRows(work_index)))
                Catch ex As Exception
                    re = "품목 (" & mRows(rc) & ") 를 처리하는 중에 다음과 같은 에러가 발생하였습니다. " & ex.Message
                    Return re
                End Try
                If mErrorText <> "" Then row_error_count += 1

                rowIndex += 1
                ' Each field goes to the column it is later read back from, so the pairing matters
                ' more than the column name: mQty↔Pos_한글거래처명, mAmount↔Pos_한글품명, mUnits↔Pos_입수,
                ' mPieces↔Pos_단위, mCode↔Pos_박스수, mRemark↔Pos_낱수, mExtra↔Pos_원수, mNote↔Pos_단가,
                ' mPrice↔Pos_금액, mErrorText↔Pos_세액, mNo3↔Pos_비고1.
                mSheet.Cells(rowIndex, Pos_일련번호).Text = mSerial    '일련번호
                mSheet.Cells(rowIndex, Pos_참조일자).Text = mSlipDate
                mSheet.Cells(rowIndex, Pos_수정).Text = mSlipNo
                ' A 1-based row sequence; the first row gets 1.
                mSheet.Cells(rowIndex, Pos_구분).Text = rowIndex + 1
                mSheet.Cells(rowIndex, Pos_코드).Text = mKind
                mSheet.Cells(rowIndex, Pos_번호).Text = mNo
                mSheet.Cells(rowIndex, Pos_번호2).Text = mNo2
                mSheet.Cells(rowIndex, Pos_거래처코드).Text = mItemCode
                mSheet.Cells(rowIndex, Pos_한글거래처명).Text = mQty
                mSheet.Cells(rowIndex, Pos_한글품명).Text = mAmount
                mSheet.Cells(rowIndex, Pos_입수).Text = mUnits
                mSheet.Cells(rowIndex, Pos_단위).Text = mPieces
                mSheet.Cells(rowIndex, Pos_박스수).Text = mCode
                mSheet.Cells(rowIndex, Pos_낱수).Text = mRemark
                mSheet.Cells(rowIndex, Pos_원수).Text = mExtra
                mSheet.Cells(rowIndex, Pos_단가).Text = mNote
                mSheet.Cells(rowIndex, Pos_금액).Text = mPrice
                mSheet.Cells(rowIndex, Pos_세액).Text = mErrorText
                mSheet.Cells(rowIndex, Pos_비고1).Text = mNo3
            Next
        Catch ex As Exception
            re = "품목 (" & mRows(rc) & ") 를 처리하는 중에 다음과 같은 에러가 발생하였습니다. " & ex.Message
            Return re
        End Try

        con = oDr.Conn
        If mIsNew Then
            '본사 거래사실 확인 플레그 초기화
            mResult = ILUTIL.F일결산표시(con, mSlipDate, False)
            If util.drLEFT(mResult, 5) = Msg_해당일자마감 Then Return mResult
        End If

        ' Reset so that only SaveNewConfirm can set a previous confirm record; after
        ' UpdateLotRows, SaveConfirmRecord skips its second update.
        mPrevConfirmNo = 0
        mPrevConfirmData = ""
        If mIsNew Then
            mResult = SaveNewConfirm(con)
        Else
            mResult = UpdateLotRows(con)
        End If
        ' Only a result starting with Msg_conn_error stops the method here; any other result goes
        ' on to SaveConfirmRecord.
        If util.drLEFT(mResult, 5) = Msg_conn_error Then
            Return mResult
        End If
        mResult = SaveConfirmRecord(con)
        If mResult <> "" Then Return mResult
        ' For new saves, mSlipNo now holds the number issued by F신규번호 inside SaveNewConfirm.
        Return "전표번호 : " + mSlipNo.ToString()
    End Function

    ''' <summary>
    ''' Issues a new slip number, then walks the grid. For each row it binds header and row values
    ''' and runs the insert only when the value read into 구입단가 is positive, followed by an update of
    ''' the linked record when the row's extra text decodes to autokey발주 above 0. It ends with a
    ''' query that fills mPrevConfirmNo and mPrevConfirmData. Errors come back as "FUNC_ERROR!,"
    ''' plus the message; success returns an empty string.
    ''' </summary>
    Private Function SaveNewConfirm(ByVal p_Conn As OleDbConnection) As String
        Dim autoKey As Integer
        Dim errText As String
        Dim i As Integer
        Dim 구입단가 As Decimal
        Dim xIL91 As IL91_BIGO2

        Try
            ' F신규번호 replaces mCommand, which is why the command used below is created only after
            ' this call.
            mSlipNo = F신규번호(p_Conn, mSlipDate, "")
            mCommand = p_Conn.CreateCommand

            ' OleDb binds parameters by position, not by name, so the order of this array is the
            ' order the values are supplied in; the names only serve to address each parameter
            ' when setting values.
            Dim params() As OleDbParameter = New OleDbParameter() _
                    {New OleDbParameter(Pos_전표번호, OleDbType.Integer), New OleDbParameter(Pos_구분, OleDbType.Integer),
                     New OleDbParameter(Pos_거래처코드, OleDbType.VarChar, 8), New OleDbParameter(Pos_수량, OleDbType.Integer),
                     New OleDbParameter(Pos_중량, OleDbType.Integer), New OleDbParameter(Pos_물류, OleDbType.Integer),
                     New OleDbParameter(Pos_이동, OleDbType.VarChar, 255), New OleDbParameter(Pos_총량, OleDbType.Decimal),
                     New OleDbParameter(Pos_m2_2, OleDbType.Decimal), New OleDbParameter(Pos_m2_1, OleDbType.Decimal),
                     New OleDbParameter(Pos_m2, OleDbType.Decimal), New OleDbParameter(Pos_코드, OleDbType.Integer),
                     New OleDbParameter(Pos_번호, OleDbType.Integer), New OleDbParameter(Pos_단가, OleDbType.Decimal),
                     New OleDbParameter(Pos_비고, OleDbType.VarChar, 255), New OleDbParameter(Pos_비고1, OleDbType.Integer)}
            mCommand.Parameters.AddRange(params)

            xIL91 = New IL91_BIGO2

            For i = 0 To mSheet.RowCount() - 1

                ' Values are read back through mSheet.Pos with the same keys GumSoo_SaveData wrote
                ' them under, so mQty comes from the Pos_한글거래처명 column.
                mSerial = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_일련번호)).Value, True) '일련번호
                mItemCode = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_거래처코드)).Value, True)  '거래처코드 만이 Value가 Long값을 가지고, Text는 String값을 가진다.
                mQty = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_한글거래처명)).Value, True)
                구입단가 = mQty
                mAmount = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_한글품명)).Value, True)
                mUnits = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_입수)).Value, True)
                mPieces = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_단위)).Value, True)
                mNo2 = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_번호)).Value, True)
                mRemark = mSheet.Cells(i, mSheet.Pos(Pos_낱수)).Value
                mExtra = mSheet.Cells(i, mSheet.Pos(Pos_원수)).Value
                ' The extra text is decoded only to obtain autokey발주; the same undecoded text is
                ' bound as the Pos_비고 parameter.
                xIL91.Decoding(mExtra)
                autoKey = xIL91.autokey발주

                mCommand.Parameters(Pos_전표번호).Value = mSlipNo
                ' The row sequence is recomputed from the loop index, so a row gets its grid
                ' position plus one, whatever was stored in the grid.
                mCommand.Parameters(Pos_구분).Value = i + 1
                mCommand.Parameters(Pos_거래처코드).Value = mSlipDate
                mCommand.Parameters(Pos_수량).Value = mItemCode
                mCommand.Parameters(Pos_중량).Value = mCustCode
                mCommand.Parameters(Pos_물류).Value = mSlipType
                mCommand.Parameters(Pos_이동).Value = ""
                mCommand.Parameters(Pos_총량).Value = mAmount
                mCommand.Parameters(Pos_m2_2).Value = 구입단가
                mCommand.Parameters(Pos_m2_1).Value = mUnits
                mCommand.Parameters(Pos_m2).Value = mPieces
                mCommand.Parameters(Pos_코드).Value = mDeptCode
                mCommand.Parameters(Pos_번호).Value = mNo2
                mCommand.Parameters(Pos_단가).Value = 0
                mCommand.Parameters(Pos_비고).Value = mExtra
                mCommand.Parameters(Pos_비고1).Value = 0

                ' The statement text is rebuilt on every row from the current year through
                ' util.cYY and fifteen "0" characters through util.REPL.
                mCommand.CommandText = "INSERT INTO SALSEOB_PARSE2008 ([TimeStamp],참조월,실거래처,실제품,계산서번호,해당번호,SORT) VALUES (" + util.cYY(Today.Year) + util.REPL("0", 15) + ")"
                If 구입단가 > 0 Then
                    mCommand.ExecuteNonQuery()
                    If autoKey > 0 Then
                        ' A separate command in a Using block keeps mCommand and its parameter
                        ' list unchanged for the next row and disposes the update command at once.
                        ' The two ? placeholders are filled in the order added: mSlipDate, then
                        ' mRemark.
                        Using updCommand As OleDbCommand = p_Conn.CreateCommand()
                            updCommand.CommandText = "UPDATE 금액변환계산서2008 SET 사원번호 = ?,부서코드 = ?,단가 = " & mQty & ",단위수량 = " & mQty & ",계산서번호 = " & mAmount & " WHERE 참조전표번호 = " & autoKey
                            updCommand.Parameters.AddWithValue("사원번호", mSlipDate)
                            updCommand.Parameters.AddWithValue("부서코드", mRemark)
                            updCommand.ExecuteNonQuery()
                        End Using
                    End If
                End If
            Next
            ' Runs once after the loop on the same command. Only the first result row is read, and
            ' the reader is closed before the method returns.
            mCommand.CommandText = "SELECT COUNT(*) FROM SALSEOB_PARSE2008 WHERE " & mInfo4 & " GROUP BY [TimeStamp]" & CByte(13)
            mReader = mCommand.ExecuteReader
            mPrevConfirmNo = 0
            mPrevConfirmData = ""
            If mReader.Read() Then
                ' The first column becomes mPrevConfirmNo, and a value above 0 makes
                ' SaveConfirmRecord update that record too.
                mPrevConfirmNo = mReader.Item(0)
                mPrevConfirmData = util.NullToStr(mReader.Item("전표번호"))
            End If
            mReader.Close()
        Catch ex As Exception
            If mReader IsNot Nothing AndAlso Not mReader.IsClosed Then mReader.Close()
            errText = "FUNC_ERROR!," & ex.Message
            Return errText
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' For each grid row, reads a number from the Pos_번호 column and text from the Pos_송품장번호 column,
    ''' and updates LOT번호 to the first two characters of the slip date followed by that text. It
    ''' returns an empty string on success, or the failing SQL with the exception message.
    ''' </summary>
    Private Function UpdateLotRows(ByVal p_Conn As OleDbConnection) As String
        Dim lineNo As Integer
        Dim errText As String
        Dim i As Integer

        Try
            mCommand = p_Conn.CreateCommand

            For i = 0 To mRows.Count - 1
                lineNo = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_번호)).Value, True)
                mExtra = mSheet.Cells(i, mSheet.Pos(Pos_송품장번호)).Value

                mCommand.CommandText = "UPDATE LOT2008 SET LOT번호 = ? WHERE 해당번호 = " & lineNo
                ' Parameters are cleared on each pass because AddWithValue appends; without this
                ' the second row would carry two values for one placeholder.
                mCommand.Parameters.Clear()
                mCommand.Parameters.AddWithValue("LOT번호", util.drLEFT(mSlipDate, 2) + mExtra)
                mCommand.ExecuteNonQuery()
            Next
        Catch ex As Exception
            ' Rows updated before the failure keep their new values; the returned text includes
            ' the statement that failed.
            errText = "DB 에러가 발생하였습니다." & mCommand.CommandText & vbCrLf & ex.Message
            Return errText
        End Try
        Return ""
    End Function

    <WebMethod()> _
    Public Function IL_SaveData(ByVal key As String) As String
        Dim div사원수수료지급방식 As Integer
        Dim wk계산금액 As Decimal
        Dim wk사원수수료 As Integer
        Dim arrRows() As String
        Dim rtn As String
        Dim rc As Integer
        Dim con As OleDbConnection
        Dim param_connstr As String
        Dim row_error_count As Integer
        Dim cnt_save As Integer
        Dim userID As String
        Dim param_svccode As String, param_id As String, param_password As String
        Dim sJunjaja As String
        Dim bvalue As Byte()
        Dim sIL91 As String
        Dim wso As WS_EOrder
        Dim divGumSooS As String
        Dim work_index As Integer
        Dim re As String
        Dim isValid As Boolean, div사원수수료체크 As Boolean
        Dim commandLine As String
        Dim junpoText As String
        Dim rowIndex As Integer
        Dim es As IL91_BIGO2
        Dim out납품 As String, divDCR As String, divOUTDATEBEFORE As String
        Dim i As Integer
        Dim ds As DataTable
        Dim dr As DataRow

        Dim k() As String = util.drSPLIT(key, Chr(11), 40, 1000)
        userID = k(0)
        Dim strValue As String
        Dim data As String = k(1)
        sIL91 = k(2)
        mSlipDate = k(3)
        mSlipNo = util.drVAL(k(4), True)
        mSlipType = util.drVAL(k(5), True)
        mDeptCode = util.drVAL(k(6), True)
        mDistCode = util.drVAL(k(7), True)
        sJunjaja = k(8)
        mCustCode = util.drVAL(k(9), True)
        Dim out비고1, out비고2 As String
        Dim s송품장번호 As String = k(10)
        out비고1 = k(11)
        out비고2 = k(12)
        out납품 = util.SUBS(k(13), 3, 8)
        divDCR = k(14)
        divOUTDATEBEFORE = util.SUBS(k(15), 3, 8)
        Dim div사원수수료Enable As Integer
        Dim IL91_구분 As String = k(16)

        param_connstr = ""
        param_svccode = ""
        param_id = ""
        param_password = ""
        rtn = ""

        wso = New WS_EOrder
        param_connstr = wso.UserKeyConStr_With_Log(userID, param_svccode, param_id, param_password, Msg_IL_SaveData)
        If util.drLEFT(param_connstr, 5) = Msg_conn_error Then
            Return param_connstr
        End If

        oDr.ConnStr = param_connstr
        oDr.xID = param_id
        oDr.xPASSWORD = param_password
        ' The tag "S2" clears the password given to the common initialisation.
        If IL91_구분 = "S2" Then
            oDr.xPASSWORD = ""
        End If

        oDr.ini = New Dr_ini_Web
        oDr.Conn = New OleDbConnection(oDr.ConnStr)
        oDr.Conn.Open()
        rtn = oDr.ini.F공통처리초기화읽기(oDr)
        If rtn <> "" Then
            Return rtn
        End If

        oDr.LoadCfg(False)

        '암호해독.......
        If util.drRIGHT(data, 1) = "=" Or util.drRIGHT(data, 1) = "#" Then
            data = util.drLEFT(data, data.Length - 1)
        End If

        bvalue = Convert.FromBase64String(data)
        strValue = System.Text.Encoding.UTF8.GetString(bvalue)

        junpoText = ""
        ' Rows are split on Chr(21), then a trailing blank element is dropped and blank rows are
        ' skipped, as in GumSoo_SaveData.
        arrRows = Split(strValue, Chr(21))

        If Not arrRows Is Nothing AndAlso arrRows.Length > 0 Then
            If arrRows(arrRows.Length - 1) Is Nothing OrElse arrRows(arrRows.Length - 1).Trim() = "" Then
                If arrRows.Length >= 2 Then
                    ReDim Preserve arrRows(arrRows.Length - 2)
                End If
            End If

            For work_index = 0 To arrRows.Length - 1
                If arrRows(work_index).Trim().Length > 0 Then
                    junpoText = junpoText + "(row " + (work_index + 1).ToString() + ") " + arrRows(work_index) + "{|}"
                    mRows.Add(arrRows(work_index))
                End If
            Next
            junpoText = junpoText + Msg_IL_SaveData + strValue + "{|}"
        Else
            junpoText = junpoText + Msg_IL_SaveData + strValue + "{|}"
        End If

        ' divGumSooS is placed into the UPDATE and INSERT texts and bound as a query value. Slip
        ' types 88 and 89 replace it with Msg_수금제한이동, which also skips the day-close marker, slip
        ' protection, MISUCHECK and monthly stock closing further down.
        divGumSooS = util.drLEFT(mSlipDate, 2)
        If mSlipType = 88 Or mSlipType = 89 Then
            divGumSooS = Msg_수금제한이동
        End If

        '묶음전표 분해
        mPaymentKeys = Split(sIL91, Chr(16))
        es = New IL91_BIGO2

        If sIL91.Trim.Length > 0 _
        AndAlso Not mPaymentKeys Is Nothing _
        AndAlso mPaymentKeys.Length > 0 Then

            Dim xDataAdapter As OleDbDataAdapter
            ' All candidate rows are loaded once, and each serial is then matched in memory
            ' through DefaultView.RowFilter, avoiding one query per serial.
            xDataAdapter = New OleDbDataAdapter("SELECT 일련번호, 거래처코드, [TimeStamp] FROM NOTED2013 WHERE 참조일자 = ? AND 구분번호 = ? ORDER BY SORT", oDr.Conn)
            xDataAdapter.SelectCommand.Parameters.AddWithValue("참조일자", divGumSooS)
            xDataAdapter.SelectCommand.Parameters.AddWithValue("구분번호", sIL91)
            Dim xDataTable As New DataTable

            xDataAdapter.Fill(xDataTable)

            If mPaymentKeys(mPaymentKeys.Length - 1) Is Nothing OrElse mPaymentKeys(mPaymentKeys.Length - 1).Trim() = "" Then
                If mPaymentKeys.Length >= 2 Then
                    ReDim Preserve mPaymentKeys(mPaymentKeys.Length - 2)
                End If
            End If

            For work_index = 0 To mPaymentKeys.Length() - 1
                If mPaymentKeys(work_index).Trim().Length > 0 Then
                    '일련번호
                    mSerial = util.drVAL(mPaymentKeys(work_index), True)
                    junpoText = junpoText + "(row " + (work_index + 1).ToString() + ") 신용카드결제입력 일련번호 : " + mSerial.ToString()
                    xDataTable.DefaultView.RowFilter = "일련번호 = " + mSerial.ToString()
                    ' Exactly one match is required; zero or several matches both record the
                    ' serial with autokey and customer code set to 0.
                    If xDataTable.DefaultView.Count = 1 Then
                        mItemCode = xDataTable.DefaultView(0).Item("거래처코드")

                        es.Decoding(util.NullToStr(xDataTable.DefaultView(0).Item("TimeStamp")))
                        ' The element order {serial, autokey, customer} is relied on below, where
                        ' element 0 selects the row to update, and by COrder_Web.
                        mPaymentRows.Add(New Integer() {mSerial, es.autokey발주, mItemCode})
                        junpoText = junpoText + mSerial.ToString() + " / autokey발주 : " + es.autokey발주.ToString() + " / 거래처코드 : " + mItemCode.ToString()
                    Else
                        ' 신용카드 결제라인 찾지 못함.
                        mPaymentRows.Add(New Integer() {mSerial, 0, 0})
                    End If
                End If
            Next

            junpoText = junpoText + Msg_신용카드결제 + sIL91
        Else
            junpoText = junpoText + Msg_신용카드결제 + sIL91
        End If

        ' The method stops only when both lists are empty; a payload holding payment serials alone
        ' still goes on.
        If mRows.Count = 0 And mPaymentRows.Count = 0 Then
            Return Msg_IL_SaveData & " - " & mSlipDate & " : 저장에러 - 전표자료 없음"
        End If

        rc = 0
        row_error_count = 0
        rowIndex = -1

        Try
            Dim positions(,) As String = {{Pos_일련번호, ""},
                                          {Pos_참조일자, ""},
                                          {Pos_수정, ""},
                                          {Pos_구분, "구분"},
                                          {Pos_코드, "2"},
                                          {Pos_번호, ""},
                                          {Pos_번호2, ""},
                                          {Pos_거래처코드, "3"},
                                          {Pos_한글거래처명, "4"},
                                          {Pos_한글품명, "5"},
                                          {Pos_입수, "6"},
                                          {Pos_단위, "7"},
                                          {Pos_박스수, "8"},
                                          {Pos_낱수, "9"},
                                          {Pos_원수, ""},
                                          {Pos_단가, ""},
                                          {Pos_금액, ""},
                                          {Pos_세액, ""},
                                          {Pos_비고1, ""}}
            Me.mSheet = New Cfps(positions)

            mSheet.RowCount = mRows.Count
            For work_index = 0 To mRows.Count - 1
                rc = work_index
                Try
                    ParseRow(CStr(mRows(work_index)))
                Catch ex As Exception
                    re = "품목 (" & mRows(rc) & ") 를 처리하는 중에 다음과 같은 에러가 발생하였습니다. " & ex.Message
                    Return re
                End Try
                If mErrorText <> "" Then row_error_count += 1

                rowIndex += 1
                mSheet.Cells(rowIndex, Pos_일련번호).Text = mSerial    '일련번호
                mSheet.Cells(rowIndex, Pos_참조일자).Text = mSlipDate
                mSheet.Cells(rowIndex, Pos_수정).Text = mSlipNo
                mSheet.Cells(rowIndex, Pos_구분).Text = rowIndex + 1
                mSheet.Cells(rowIndex, Pos_코드).Text = mKind
                mSheet.Cells(rowIndex, Pos_번호).Text = mNo
                mSheet.Cells(rowIndex, Pos_번호2).Text = mNo2
                mSheet.Cells(rowIndex, Pos_거래처코드).Text = mItemCode
                mSheet.Cells(rowIndex, Pos_한글거래처명).Text = mQty
                mSheet.Cells(rowIndex, Pos_한글품명).Text = mAmount
                mSheet.Cells(rowIndex, Pos_입수).Text = mUnits
                mSheet.Cells(rowIndex, Pos_단위).Text = mPieces
                mSheet.Cells(rowIndex, Pos_박스수).Text = mCode
                mSheet.Cells(rowIndex, Pos_낱수).Text = mRemark
                mSheet.Cells(rowIndex, Pos_원수).Text = mExtra
                mSheet.Cells(rowIndex, Pos_단가).Text = mNote
                mSheet.Cells(rowIndex, Pos_금액).Text = mPrice
                mSheet.Cells(rowIndex, Pos_세액).Text = mErrorText
                mSheet.Cells(rowIndex, Pos_비고1).Text = mNo3
            Next
        Catch ex As Exception
            re = "품목 (" & mRows(rc) & ") 를 처리하는 중에 다음과 같은 에러가 발생하였습니다. " & ex.Message
            Return re
        End Try

        ' Trims the grid to the rows actually filled; since every entry of mRows gets a row, this
        ' equals mRows.Count.
        mSheet.RowCount = rowIndex + 1

        ' When there are no payment rows and no row carried error text in field 14, nothing is
        ' written: the app link is recorded only if sJunjaja equals Msg_End, and a fixed text is
        ' returned in place of a slip number.
        If mPaymentRows.Count = 0 And row_error_count = 0 Then

            If sJunjaja = Msg_End Then
                SaveAppLink()
            End If

            Return Msg_IL_SaveData + " - "
        End If

        con = oDr.Conn
        mCommand = con.CreateCommand

        If divGumSooS <> Msg_수금제한이동 Then
            ILUTIL.F일결산표시(con, mSlipDate, False)
        End If

        ' Slip number 0 means a new slip. Outside the restricted type, the new number is also
        ' passed to F전표보호, and its result aborts the save when it starts with Msg_conn_error.
        If mSlipNo = 0 Then
            mSlipNo = F신규번호(con, mSlipDate, divGumSooS)
            If divGumSooS <> Msg_수금제한이동 Then
                rtn = F전표보호(mSlipDate, mSlipNo, False)
                If util.drLEFT(rtn, 5) = Msg_conn_error Then Return rtn
            End If
        Else
            ' For an existing slip, its current rows are loaded into mOldRows before anything
            ' changes, so COrder_Web receives both the old and the new state; the single parameter
            ' is bound to mSlipDate.
            commandLine = Msg_UPDATE & divGumSooS & Msg_수정전표번호
            If mDistCode > 0 And (mSlipType = 22 Or mSlipType = 23) Then
                commandLine = commandLine & " AND 전표번호 <> ? AND " & mSlipNo & mCustCode & mDistCode
            Else
                commandLine = commandLine & " AND 전표번호 <> ? AND " & mSlipNo & mCustCode
            End If

            mAdapter = New OleDbDataAdapter(commandLine, oDr.Conn)
            mAdapter.SelectCommand.Parameters.AddWithValue("전표번호", mSlipDate)
            ds = New DataTable
            mAdapter.Fill(ds)
            For i = 0 To ds.Rows.Count - 1
                dr = ds.Rows(i)
                ' COrder_Web relies on this element order. 수량 and 정산 are turned from null into
                ' numbers, and 타임스탬프 from null into a string; the other columns pass through as
                ' stored.
                mOldRows.Add(New Object() {dr.Item("구분"), dr.Item("거래처코드"), dr.Item("일련번호"), dr.Item("물류"), dr.Item("코드"), util.NullToNum(dr.Item("수량")), dr.Item("단가"), dr.Item("금액"), dr.Item("세액"), dr.Item("비고"), dr.Item("비고1"), dr.Item("비고2"), dr.Item("대분류"), dr.Item("중분류"), dr.Item("소분류"), dr.Item("제조사"), util.NullToNum(dr.Item("정산")), util.NullToStr(dr.Item("타임스탬프"))})
                dr = Nothing
            Next i

        End If
        ' Every grid row gets the final slip number and a 1-based sequence, including rows the
        ' validation below will skip.
        For i = 0 To mSheet.RowCount() - 1
            mSheet.Cells(i, mSheet.Pos(Pos_수정)).Text = mSlipNo
            mSheet.Cells(i, mSheet.Pos(Pos_구분)).Text = i + 1
        Next
        ' Saved ids are indexed by grid row, so a skipped row leaves its slot at 0.
        ReDim mSavedIds(mSheet.RowCount())
        es = New IL91_BIGO2
        cnt_save = 0

        div사원수수료Enable = Convert.ToInt32(oDr.cfg숫자(Msg_IL91_사원수수료, Msg_RefreshData, ""))
        ' The commission step needs all three conditions: the setting at 1 or above, slip type 1,
        ' 3, 19 or 22, and cfgFWORK at 5 or above. The rate is read once per save, and only when a
        ' department code is present.
        div사원수수료체크 = div사원수수료Enable >= 1 And util.ASCAN(New Integer() {1, 3, 19, 22}, mSlipType) > -1 And oDr.cfgFWORK >= 5
        If div사원수수료체크 AndAlso mDeptCode > 0 Then
            wk사원수수료 = DBUtil.SaReadFast(con, "SALSEOB20130", mDeptCode, True)
            div사원수수료지급방식 = wk사원수수료
        End If

        For i = 0 To mSheet.RowCount() - 1
            mSerial = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_일련번호)).Value, True) '일련번호
            mKind = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_코드)).Value, True)
            mNo = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_번호)).Value, True) '번호
            mNo2 = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_번호2)).Value, True) '번호2
            mItemCode = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_거래처코드)).Value, True)  '거래처코드 만이 Value가 Long값을 가지고, Text는 String값을 가진다.
            mUnits = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_입수)).Value, True)
            mPieces = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_단위)).Value, True)
            mErrorText = mSheet.Cells(i, mSheet.Pos(Pos_세액)).Text.Trim()

            isValid = True
            ' Rows missing their required codes are skipped. Kind 20 with mNo2 = 0 is dropped.
            ' Kind 9 is dropped when both mUnits and mPieces are 0, or when mNo is 0, because And
            ' binds tighter than Or. Any kind not listed needs both mItemCode and mNo.
            Select Case mKind
                Case 15, 88, 99
                    If mItemCode = 0 Then
                        isValid = False
                    End If
                Case 10, 27, 89
                    If mItemCode = 0 And mNo = 0 Then
                        isValid = False
                    End If
                Case 20, 26
                    If mItemCode = 0 Or mNo = 0 Or mNo2 = 0 Then isValid = False
                Case 28, 31
                    If mNo = 0 Or mNo2 = 0 Then isValid = False
                Case 5, 6, 7, 8, 11, 12, 29, 30
                    If mUnits = 0 And mPieces = 0 Then isValid = False
                Case 9
                    If mUnits = 0 And mPieces = 0 Or mNo = 0 Then isValid = False
                Case Else
                    If mItemCode = 0 Or mNo = 0 Then isValid = False
            End Select

            If isValid = False Then
                ' A skipped row executes no SQL and does not count toward cnt_save.
                Continue For
            End If
            cnt_save += 1

            ' The parameter list is rebuilt for every row in this fixed order; because OleDb binds
            ' by position, it must match the placeholder order in the UPDATE and INSERT texts
            ' built below.
            mCommand.Parameters.Clear()
            mCommand.Parameters.Add(Pos_전표번호, OleDbType.Integer)
            mCommand.Parameters.Add(Pos_구분, OleDbType.Integer)
            mCommand.Parameters.Add(Pos_거래처코드, OleDbType.VarWChar, 8)
            mCommand.Parameters.Add(Pos_수량, OleDbType.Integer)
            mCommand.Parameters.Add(Pos_중량, OleDbType.Integer)
            mCommand.Parameters.Add(Pos_물류, OleDbType.Integer)
            mCommand.Parameters.Add(Pos_이동, OleDbType.VarWChar, 255)
            mCommand.Parameters.Add(Pos_총량, OleDbType.Decimal)
            mCommand.Parameters.Add(Pos_m2_2, OleDbType.Decimal)
            mCommand.Parameters.Add(Pos_m2_1, OleDbType.Decimal)
            mCommand.Parameters.Add(Pos_m2, OleDbType.Decimal)
            mCommand.Parameters.Add(Pos_코드, OleDbType.Integer)
            mCommand.Parameters.Add(Pos_번호, OleDbType.Integer)
            mCommand.Parameters.Add(Pos_단가, OleDbType.Decimal)
            mCommand.Parameters.Add(Pos_비고2, OleDbType.Integer)
            mCommand.Parameters.Add(Pos_비고, OleDbType.VarWChar, 255)
            mCommand.Parameters.Add(Pos_비고1, OleDbType.VarWChar, 255)

            mSerial = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_일련번호)).Value, True) '일련번호
            ' mBillNo comes from the Pos_수정 column, which now holds mSlipNo; mSortNo is the
            ' sequence written just above.
            mBillNo = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_수정)).Text, True) '계산서번호
            mSortNo = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_구분)).Value, True) '구분

            mQty = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_한글거래처명)).Value, True)
            mPrice = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_금액)).Text, True)
            mAmount = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_한글품명)).Value, True)
            mRemark = mSheet.Cells(i, mSheet.Pos(Pos_낱수)).Text
            mExtra = mSheet.Cells(i, mSheet.Pos(Pos_원수)).Text
            mNote = mSheet.Cells(i, mSheet.Pos(Pos_단가)).Text.Trim()
            mCode = util.drVAL(mSheet.Cells(i, mSheet.Pos(Pos_박스수)).Value, True)
            mCommand.Parameters(Pos_전표번호).Value = mBillNo
            mCommand.Parameters(Pos_구분).Value = mSortNo
            mCommand.Parameters(Pos_거래처코드).Value = mSlipDate
            mCommand.Parameters(Pos_수량).Value = mItemCode
            mCommand.Parameters(Pos_중량).Value = mNo
            mCommand.Parameters(Pos_물류).Value = mKind
            mCommand.Parameters(Pos_이동).Value = util.StrIF(mRemark = "", "", mRemark)
            mCommand.Parameters(Pos_총량).Value = mAmount
            mCommand.Parameters(Pos_m2_2).Value = mQty
            mCommand.Parameters(Pos_m2_1).Value = mUnits
            mCommand.Parameters(Pos_m2).Value = mPieces
            mCommand.Parameters(Pos_코드).Value = mCode
            mCommand.Parameters(Pos_번호).Value = mNo2
            mCommand.Parameters(Pos_단가).Value = mPrice
            mCommand.Parameters(Pos_비고2).Value = 0
            mCommand.Parameters(Pos_비고).Value = mNote

            '###################### 사원수수료 계산 로직 START ######################
            If div사원수수료체크 AndAlso mDeptCode > 0 AndAlso mItemCode > 0 Then
                If div사원수수료Enable = 2 Then
                    wk계산금액 = (mAmount * div사원수수료지급방식) / 1000
                Else
                    Select Case div사원수수료지급방식
                        Case 1 : wk계산금액 = ItemUT.ItemReadFast(con, "매입에누리", mItemCode, False, False)
                        Case 2 : wk계산금액 = ItemUT.ItemReadFast(con, "매입수수료", mItemCode, False, False) '매입수수료
                        Case 3 : wk계산금액 = ItemUT.ItemReadFast(con, "이익율", mItemCode, False, False) '이익율
                        Case 4 : wk계산금액 = ItemUT.ItemReadFast(con, "매입에누리구간", mItemCode, False, False)
                        Case 5 : wk계산금액 = ItemUT.ItemReadFast(con, "매입수수료구간", mItemCode, False, False)
                        Case 6 : wk계산금액 = ItemUT.ItemReadFast(con, "이익율구간", mItemCode, False, False)
                        Case 7 : wk계산금액 = ItemUT.ItemReadFast(con, "판매수수료", mItemCode, False, False) '판매수수료
                        Case 8 : wk계산금액 = ItemUT.ItemReadFast(con, "주문금액", mItemCode, False, False)
                        Case 9 : wk계산금액 = ItemUT.ItemReadFast(con, "단가할인", mItemCode, False, False) '단가할인
                        Case 10 : wk계산금액 = ItemUT.ItemReadFast(con, "매입할인율", mItemCode, False, False) '매입할인율
                        Case 11 : wk계산금액 = ItemUT.ItemReadFast(con, "", mItemCode, False, False)
                        Case 12 To 25
                            Dim wk출고JS As String = ItemUT.ItemReadFast(con, "출고JS", mItemCode, False, False)
                            wk계산금액 = MainUt.F출고JS변환값(wk출고JS, div사원수수료지급방식)
                        Case Else
                            wk계산금액 = ItemUT.ItemReadFast(con, "", mItemCode, False, False)
                    End Select
                End If
            End If
            '###################### 사원수수료 계산 로직 END ######################
            If mSerial > 0 Then
                If div사원수수료체크 AndAlso mDeptCode > 0 AndAlso mItemCode > 0 Then
                    es = New IL91_BIGO2
                    es.Decoding(mExtra)
                    ' CInt rounds half to even, so 1500.5 becomes 1500 and 1501.5 becomes 1502.
                    es.사원수수료 = CInt(wk계산금액)
                    mExtra = es.Encoding()
                End If

                mCommand.Parameters(Pos_비고1).Value = mExtra
                commandLine = Msg_UPDATE & divGumSooS & Msg_WHERE_일련번호 & mSerial
            Else
                es = New IL91_BIGO2
                es.Decoding(mExtra)
                es.TimeStamp = oDr.TimeStamp()
                es.PDA_엑셀변환표식 = "N"
                If div사원수수료체크 AndAlso mDeptCode > 0 AndAlso mItemCode > 0 Then
                    es.사원수수료 = CInt(wk계산금액)
                End If
                mExtra = es.Encoding()
                mCommand.Parameters(Pos_비고1).Value = mExtra
                mSheet.Cells(i, mSheet.Pos(Pos_비고1)).Text = mExtra
                commandLine = Msg_INSERT & divGumSooS & "(" & ColDefine.InsertColumnsNoPlus() & util.Mesg_Values & ColDefine.InsertColumnsOnlyPlus & ")"
            End If

            mCommand.CommandText = commandLine
            Try
                mCommand.ExecuteNonQuery()

                ' The prefix test only matches when Msg_INSERT is six characters long. On a match,
                ' the new identity is read on the same command right after the insert; an update
                ' stores the existing serial.
                If oDr.svFS_BALJU >= 1 Then
                    If util.drLEFT(commandLine, 6) = Msg_INSERT Then
                        mCommand.CommandText = Msg_SELECT_SCOPE_IDENTITY
                        mSavedIds(i) = mCommand.ExecuteScalar()
                    Else
                        mSavedIds(i) = mSerial
                    End If
                End If

            Catch ex As Exception
                re = "에러발생 : " & ex.Message & ", 실행SQL : " & commandLine
                Return re
            End Try
        Next

        Try
            '본사로 보내능 데이타 *************************************
            For i = 0 To mPaymentRows.Count - 1
                mCommand.CommandText = Msg_UPDATE & divGumSooS & Msg_각수금애이터 & mPaymentRows(i)(0)
                commandLine = mCommand.CommandText
                mCommand.ExecuteNonQuery()
            Next
            '*********************************************************
        Catch ex As Exception
            re = "에러발생 : " & ex.Message & ", 실행SQL : " & commandLine
            Return re
        End Try

        ' Slip types 13, 14 and 21 get an order number when none was given. It ends with the slip
        ' number padded to five digits, so slip 42 gives "00042"; for type 21 a non-blank tag is
        ' appended after it.
        If util.ASCAN(New Integer() {13, 14, 21}, mSlipType) > -1 And s송품장번호.Trim() = "" Then
            If mSlipType = 21 And IL91_구분.Trim() <> "" Then
                s송품장번호 = util.STRT(mSlipDate, Msg_POS6_2, "") + Msg_SPLIT_IL91 + util.STRZERO(mSlipNo, 5) + IL91_구분
            Else
                s송품장번호 = util.STRT(mSlipDate, Msg_POS6_2, "") + Msg_SPLIT_IL91 + util.STRZERO(mSlipNo, 5)
            End If
        End If

        ' COrder_Web receives the grid, the old rows, the saved ids and the payment rows. The
        ' history record is written before Execute전표저장 runs.
        Dim junpoSave As New COrder_Web(oDr, mSlipDate, mSlipNo, mCustCode, mDistCode, mDeptCode, mSlipType, oDr.Conn, mSheet, mOldRows, mSavedIds, mPaymentRows)
        junpoSave.is전체입력 = False
        junpoSave.tb주문번호 = s송품장번호
        junpoSave.tb비고1 = out비고1
        junpoSave.tb비고2 = out비고2
        junpoSave.dt납품예정일 = out납품
        junpoSave.lb출고액값 = divDCR
        junpoSave.old납품예정일 = divOUTDATEBEFORE
        junpoSave.주문번호TAG = IL91_구분

        junpoSave.F전표HIS기록()
        mResult = junpoSave.Execute전표저장()
        If util.drLEFT(mResult, 5) = Msg_conn_error Then
            Return mResult
        End If

        ' Outside the restricted type, the save is followed by MISUCHECK, monthly stock closing
        ' and F전표보호 in end-work mode; the result of that last call is not checked.
        If divGumSooS <> Msg_수금제한이동 Then
            MainUt.MISUCHECK(oDr, "", mSlipDate)
            junpoSave.F재고월결산()
            F전표보호("", 0, True)
        End If

        If sJunjaja = "S" Then
            SaveAppLink()
        End If

        Return mSlipNo.ToString()
    End Function

    ''' <summary>
    ''' Appends one row linking the slip date (in 전표번호) and slip number (in NOTED앱참조번호). The SELECT
    ''' gives OleDbCommandBuilder the table and columns, and Update then issues the generated INSERT
    ''' for the added row.
    ''' </summary>
    Private Sub SaveAppLink()
        Dim xDataModifyer As OleDbDataAdapter
        Dim xCommandBuilder As OleDbCommandBuilder
        Dim xDataTable As New DataTable
        xDataModifyer = New OleDbDataAdapter("SELECT 전표번호,NOTED앱참조번호 FROM NOTED앱 WHERE 전표번호 = ''", oDr.Conn)
        xCommandBuilder = New OleDbCommandBuilder(xDataModifyer)
        xDataTable = New DataTable
        xDataModifyer.Fill(xDataTable)

        Dim xDataRow As DataRow = xDataTable.NewRow()
        xDataRow.Item("전표번호") = mSlipDate
        xDataRow.Item("NOTED앱참조번호") = mSlipNo
        xDataTable.Rows.Add(xDataRow)

        xDataModifyer.Update(xDataTable)

    End Sub

    ''' <summary>
    ''' Splits one row on Chr(17) and assigns fields 0 to 16 to the row fields. Field 1 goes to
    ''' mName, which the grid never stores; fields 11 to 14 stay text, and the other fields go
    ''' through drVAL.
    ''' </summary>
    Private Sub ParseRow(ByVal rowText As String)
        Dim k() As String

        k = util.drSPLIT(rowText, Chr(17), 17, 1000)

        mSerial = util.drVAL(k(0), True) '일련번호
        mName = k(1)

        mKind = util.drVAL(k(2), True) '물류번호

        mNo = util.drVAL(k(3), True) '송품수량
        mNo2 = util.drVAL(k(4), True) '번호2
        mItemCode = util.drVAL(k(5), True) '업체코드
        mQty = util.drVAL(k(6), True) '품명

        mAmount = util.drVAL(k(7), True) '박스수
        mUnits = util.drVAL(k(8), True) '낱수

        mPieces = util.drVAL(k(9), True) '입수
        mCode = util.drVAL(k(10), True) '코드
        mRemark = k(11)
        mExtra = k(12)

        mNote = k(13)
        mErrorText = k(14)
        mPrice = util.drVAL(k(15), True) '반품/공급단가

        ' With cfgFJUNINP5 equal to 5, the price from field 15 is replaced by 1.
        If oDr.cfgFJUNINP5 = 5 Then mPrice = 1

        ' For slip type 22 a kind-5 row becomes kind 28, and for type 23 a kind-6 row becomes kind
        ' 31; the old mNo moves to mNo2 and mNo takes the customer code. Example: type 22, kind 5,
        ' mNo 7, customer 120 becomes kind 28, mNo2 7, mNo 120, which satisfies the kind-28 check
        ' in IL_SaveData.
        Select Case mSlipType
            Case 22
                '* IL91 입력 *
                If mKind = 5 Then
                    mKind = 28
                    mNo2 = mNo
                    mNo = mCustCode
                End If
            Case 23
                '* IL91 입력 *
                If mKind = 6 Then
                    mKind = 31
                    mNo2 = mNo
                    mNo = mCustCode
                End If
        End Select

        mNo3 = util.drVAL(k(16), True) '번호3

    End Sub

    ''' <summary>
    ''' Returns the next slip number and replaces mCommand. An empty IL91 defaults to the first two
    ''' characters of the date. When a valid configured range exists, the number starts at
    ''' cfgFCODE_JUNN, follows the highest one found, and is clamped to cfgFCODE_JUN2. Otherwise the
    ''' scope comes from svJUNNO, and the result is the highest found plus one, or 1.
    ''' </summary>
    Public Function F신규번호(ByVal ParamConn As OleDbConnection, ByVal mdate As String, Optional ByVal IL91 As String = "") As Integer
        Dim whereText As String
        Dim newNo As Integer, idNo As Integer
        Dim adapter As OleDbDataAdapter
        Dim table As DataTable
        Dim sql As String

        mCommand = ParamConn.CreateCommand()
        If IL91 = "" Then
            IL91 = "" & util.drLEFT(mdate, 2)
        End If
        If oDr.cfgFCODE_JUNN < oDr.cfgFCODE_JUN2 And oDr.cfgFCODE_JUNN > 0 And oDr.cfgFCODE_JUN2 > 0 Then
            mCommand.CommandText = "" & IL91 & "" & mdate & "" & oDr.cfgFCODE_JUNN & "" & oDr.cfgFCODE_JUN2
            newNo = CInt(util.NullToNum(mCommand.ExecuteScalar()))
            If newNo = 0 Then
                newNo = oDr.cfgFCODE_JUNN
            Else
                newNo += 1
            End If
            ' Outside the restricted type, a second number tied to oDr.xID is checked; if it is at
            ' least the first result, it is used plus one.
            If IL91 <> Msg_수금제한이동 Then
                mCommand.CommandText = "" & mdate & "" & oDr.xID & "" & oDr.cfgFCODE_JUNN & "" & oDr.cfgFCODE_JUN2
                idNo = CInt(util.NullToNum(mCommand.ExecuteScalar()))
                If idNo > 0 And idNo >= newNo Then
                    newNo = idNo + 1
                End If
            End If
            ' Example with range 100 to 199: a highest value of 150 gives 151, but 199 gives 200,
            ' which falls outside the range and becomes 199.
            If newNo < oDr.cfgFCODE_JUNN Or newNo > oDr.cfgFCODE_JUN2 Then
                newNo = oDr.cfgFCODE_JUN2
            End If
            Return newNo
        End If

        ' svJUNNO 1 scopes by the first five characters of the date, 2 by the first two, and any
        ' other value by the full date.
        Select Case oDr.svJUNNO
            Case 1
                whereText = "" & util.drLEFT(mdate, 5) & ""
            Case 2
                whereText = "" & util.drLEFT(mdate, 2) & ""
            Case Else
                whereText = "" & mdate & ""
        End Select

        sql = "" & IL91 & "" & whereText
        adapter = New OleDbDataAdapter(sql, ParamConn)
        table = New DataTable
        adapter.Fill(table)
        If table.Rows.Count > 0 Then
            If util.NullToNum(table.Rows(0)(0)) > 0 Then
                newNo = CInt(util.NullToNum(table.Rows(0)(0)) + 1)
            Else
                newNo = 1
            End If
        Else
            newNo = 1
        End If

        ' The second lookup can only raise the number. If it returns no rows at all, the number is
        ' set to 1 whatever the first lookup gave.
        If IL91 <> Msg_수금제한이동 Then
            sql = "" & oDr.xID & "" & whereText
            adapter = New OleDbDataAdapter(sql, ParamConn)
            table = New DataTable
            adapter.Fill(table)
            If table.Rows.Count > 0 Then
                If util.NullToNum(table.Rows(0)(0)) >= newNo Then
                    newNo = CInt(util.NullToNum(table.Rows(0)(0)) + 1)
                End If
            Else
                newNo = 1
            End If
        End If
        Return newNo
    End Function

    ''' <summary>
    ''' Always runs a first statement and returns the error message if it fails; in end-work mode it
    ''' stops there. Otherwise it returns lock text when the date and number already have a record,
    ''' or else records the slip and, under branch-fix settings, checks for and records a second
    ''' entry. It returns an empty string when nothing blocks the save.
    ''' </summary>
    Public Function F전표보호(ByVal mDate As String, ByVal mJunNo As Integer, Optional ByVal EndWork As Boolean = False) As String
        Dim branchCode As Integer
        Dim lockInfo As String = ""
        Dim branchFix As C지점고정

        mCommand = oDr.Conn.CreateCommand()
        mCommand.CommandText = "" & oDr.xID & ""
        Try
            mCommand.ExecuteNonQuery()
        Catch ex As Exception
            Return "" & ex.Message
        End Try
        If EndWork Then
            Return ""
        End If

        mCommand.CommandText = "" & mDate & "" & mJunNo
        mReader = mCommand.ExecuteReader()
        ' An existing record stops the method and returns text built from it; the reader is closed
        ' on both paths.
        If mReader.Read() Then
            lockInfo = "" & mReader("") & "" & util.NullToStr(mReader("")) & ""
            mReader.Close()
            Return "" & lockInfo
        End If
        mReader.Close()

        mCommand.CommandText = "" & mDate & "" & mJunNo & "" & mCustCode & "" & mDistCode & "" & mDeptCode & "" & oDr.xID & "" & oDr.xID & "" & oDr.xID & ""
        mCommand.ExecuteNonQuery()

        ' And binds tighter than OrElse, so this is (Checked And code found) OrElse x지점고정 above 0.
        ' util.ASCAN must return above 0 here, whereas IL_SaveData tests above -1.
        If mBranchFixCheck.Checked And util.ASCAN(oDr.OUTARR2, oDr.cfg지점고정코드) > 0 OrElse oDr.x지점고정 > 0 Then
            branchFix = New C지점고정(oDr)
            If mBranchFixCheck.Checked And util.ASCAN(oDr.OUTARR2, oDr.cfg지점고정코드) > 0 Then
                branchCode = oDr.cfg지점고정코드
                mCommand.CommandText = "" & util.drLEFT(mDate, 2) & "" & mDate & "" & mJunNo & "" & branchCode
            Else
                branchCode = branchFix.F지점고정거래처코드(oDr.x지점고정)
                mCommand.CommandText = "" & util.drLEFT(mDate, 2) & "" & mDate & "" & mJunNo & "" & branchCode & "" & oDr.x지점고정 & "" & oDr.x지점고정
            End If
            mReader = mCommand.ExecuteReader()
            ' A row found under the branch-fix lookup ends the method with success and no second
            ' insert.
            If mReader.Read() Then
                mReader.Close()
                Return ""
            End If
            mReader.Close()

            mCommand.CommandText = "" & mDate & "" & mJunNo & "" & mCustCode & "" & mDistCode & "" & mDeptCode & "" & oDr.xID & "" & oDr.xID & "" & oDr.xID & ""
            mCommand.ExecuteNonQuery()
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Finds the confirm record by mConfirmNo and keeps its encoded text. If none exists, it
    ''' inserts one from the slip header and info fields and reads back the new number. It then
    ''' writes the GTIT_BIGO text, stamped with the user id and the current time, onto that record
    ''' and onto mPrevConfirmNo when that is above 0. Errors return the message text.
    ''' </summary>
    Private Function SaveConfirmRecord(ByVal p_Conn As OleDbConnection) As String
        Dim extraText As String
        Dim isInsert As Boolean
        Dim bigo As GTIT_BIGO
        Dim checkMark As String
        Dim text1, text2, text3, text4 As String

        Try
            mCommand = p_Conn.CreateCommand()
            mCommand.CommandText = "" & mConfirmNo
            mReader = mCommand.ExecuteReader()
            extraText = ""
            If mReader.Read() Then
                isInsert = False
                extraText = util.NullToStr(mReader(""))
                mReader.Close()
            Else
                isInsert = True
                mReader.Close()
                text1 = ""
                text2 = ""
                text3 = mInfo1
                text4 = mInfo2
                mCommand.CommandText = "" & util.YEAR4(mSlipDate) & "" & mSlipType & "" & mSlipNo & "" & mCustCode & "" & mDeptCode & "" & mInfo4 & "" & text1 & "" & text2 & "" & text3 & "" & text4 & ""
                mCommand.ExecuteNonQuery()
                mCommand.CommandText = ""
                ' The new confirm number is read right after the insert on the same command and
                ' connection; the update below uses it.
                mConfirmNo = mCommand.ExecuteScalar()
            End If

            bigo = New GTIT_BIGO
            bigo.Decoding(extraText)
            ' For an existing record, 거래사실확인 is cleared before the text is encoded again.
            If Not isInsert Then
                bigo.거래사실확인 = ""
            End If
            bigo.아이디 = oDr.xID
            checkMark = ""
            If mInfo3 = "" Then
                checkMark = ""
            Else
                checkMark = ""
            End If
            mCommand.CommandText = "" & util.DTOC4(Now, False) & "" & Format(Now, "") & "" & checkMark & "" & bigo.Encoding() & "" & util.STRT(mInfo2, "", "") & "" & mConfirmNo
            mCommand.ExecuteNonQuery()

            ' Reuses the same GTIT_BIGO object, decoding the text read by SaveNewConfirm before
            ' clearing the flag and setting the id.
            If mPrevConfirmNo > 0 Then
                bigo.Decoding(mPrevConfirmData)
                bigo.거래사실확인 = ""
                bigo.아이디 = oDr.xID
                mCommand.CommandText = "" & util.DTOC4(Now, False) & "" & Format(Now, "") & "" & checkMark & "" & bigo.Encoding() & "" & util.STRT(mInfo2, "", "") & "" & mPrevConfirmNo
                mCommand.ExecuteNonQuery()
            End If
        Catch ex As Exception
            Return "" & ex.Message
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Closes the connection that the web methods opened on oDr; the check covers instances where
    ''' no web method opened one.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso oDr.Conn IsNot Nothing Then
            oDr.Conn.Close()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
