''' <summary>
''' Works over the sale rows held in mILDt and in the staging table ILSheetPanme. The query methods
''' set date fields and then build their SQL through SearchClause. SavePanmeData writes one sale in
''' a single transaction: slip header, detail rows, an optional points row, receivable keys, and
''' optional CalExcel tax-invoice rows.
''' </summary>
Public Class clsDbDrILPanme
    Inherits clsDb

    Private m_B_YMD As Date = Today
    Private m_E_YMD As Date = Today
    Private m_InputYMD As Date = Today
    ''' <summary>
    ''' Start and end of a range, as strings from util.dDateStr. Set by the range form of
    ''' ILDataTable and read only by SearchClause, so they must be assigned before that clause is
    ''' built.
    ''' </summary>
    Private m_FromDate As String
    Private m_ToDate As String
    ''' <summary>
    ''' Single-day key set by GetILPanme, ILSelectDT(Integer, Date) and ILDataTable(Date).
    ''' SearchClause reads it for the dNO and single-date searches, so ILSelectDT(String) reuses
    ''' whatever date the previous call left here.
    ''' </summary>
    Private m_InputDate As String
    Private m_SearchDate As String
    ''' <summary>
    ''' Name of the yearly table joined as G in SearchClause: "ILDate" plus the first two characters
    ''' of the date string, so a date string starting "24" joins ILDate24. A date string shorter
    ''' than two characters makes Substring throw before any query runs.
    ''' </summary>
    Private mSearchDateYYMM As String
    ''' <summary>
    ''' Rows of the sale being saved. BeforeSave, SavePanmeData, Delete입금전표 and Compute_TotalAmount
    ''' all index into it, and reading the dNO property writes into its first row, so it needs at
    ''' least one row before saving.
    ''' </summary>
    Private mILDt As DataTable
    ''' <summary>
    ''' Holds the last per-staff summary built by SetFromToDate, which is also that method's return
    ''' value.
    ''' </summary>
    Private m_Df_SelectResult As DataTable
    Private m_RowIndex As Int32
    ''' <summary>
    ''' Customer row given through GuraeInfo. parameterWriteCalex reads its 대표자, 주소, 업태, 종목, 이메일 and
    ''' 상호 columns, so it must be set before a save that writes CalExcel rows.
    ''' </summary>
    Private mDrGurae As DataRow
    Private mHasGurae As Boolean = False
    Public _dNO As Integer
    ''' <summary>
    ''' Filled from config.xPos판매처 at the start of SavePanmeData and read by ParameterWrite through
    ''' CByte. A value outside 0 to 255 raises OverflowException there, which rolls the whole save
    ''' back.
    ''' </summary>
    Private m_판매처코드 As Integer
    ''' <summary>
    ''' Set through InsertVat2DB. When True, SavePanmeData adds the CalExcel rows after the
    ''' receivable step.
    ''' </summary>
    Private m_AddVat As Boolean = False
    ''' <summary>
    ''' Running totals filled by Compute_TotalAmount: taxable supply, tax-free supply and VAT.
    ''' SavePanmeData sets them to zero before adding its rows, so they cover only the sale being
    ''' saved.
    ''' </summary>
    Private m_TotalGonggaOnlyVat As Decimal = 0
    Private m_TotalGonggaOnlyNovat As Decimal = 0
    Private m_TotalVat As Decimal = 0

    ''' <summary>
    ''' Chooses the WHERE clause SearchClause builds. dNO matches one slip on m_InputDate, OutdDate
    ''' matches every slip of that date, and the two range kinds differ only in the filter on the
    ''' current staff code.
    ''' </summary>
    Public Enum eHowSearchIL As Byte
        dNO
        OutdDate
        FromToDate
        FromToDateAllSa
    End Enum

    Public Enum e계산서발행내역 As Byte
        발행내역없음
        세금계산서발행
        계산서발행
        세금계산서와계산서모두발행
    End Enum


    ''' <summary>
    ''' Loads one slip by number and date string into the base class's result. The date string is
    ''' stored as given, and its first two characters pick the ILDate table. Returns True only when
    ''' SelectDataTable reports success.
    ''' </summary>
    Function GetILPanme(ByVal dNO As Integer, ByVal dDate As String) As Boolean
        m_InputDate = dDate
        mSearchDateYYMM = "ILDate" & m_InputDate.Substring(0, 2)

        If SelectDataTable(SearchClause(dNO.ToString, eHowSearchIL.dNO)) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Turns the CalExcel export in SavePanmeData on or off; it has no effect on the other inserts.
    ''' </summary>
    Public WriteOnly Property InsertVat2DB As Boolean
        Set(ByVal Value As Boolean)
            m_AddVat = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting a row also raises mHasGurae. Nothing in this class clears either field, so a later
    ''' save on the same instance reuses the same customer.
    ''' </summary>
    Public WriteOnly Property GuraeInfo As DataRow
        Set(ByVal Value As DataRow)
            mDrGurae = Value
            mHasGurae = True
        End Set
    End Property

    ''' <summary>
    ''' Splits a scanned receipt code into the pieces util.SUBS returns at starting positions 1, 3,
    ''' 5 and 7. The three two-character pieces are joined with slashes into a date, and the
    ''' four-character piece becomes the slip number through util.drVAL and CInt.
    ''' </summary>
    Function HeaderDt(ByVal POS영수증스캔 As String) As DataTable
        Dim str일자 As String = util.SUBS(POS영수증스캔, 1, 2) & "/" & util.SUBS(POS영수증스캔, 3, 2) & "/" & util.SUBS(POS영수증스캔, 5, 2)
        Dim num번호 As Integer = CInt(util.drVAL(util.SUBS(POS영수증스캔, 7, 4), True))
        ' The slip's detail rows and the per-staff summary for that same single day both go to
        ' clsIL_List, whose HeaderDt is returned.
        Dim obj As New clsIL_List(ILSelectDT(num번호, util.CTOD(str일자)), SetFromToDate(util.CTOD(str일자), util.CTOD(str일자)))
        Return obj.HeaderDt
    End Function

    ''' <summary>
    ''' Same as the receipt form, but it lists every slip of the day instead of one slip number.
    ''' </summary>
    Function HeaderDt(ByVal ILDate As Date) As DataTable
        Dim obj As New clsIL_List(ILDataTable(ILDate), SetFromToDate(ILDate, ILDate))
        Return obj.HeaderDt
    End Function
    ''' <summary>
    ''' Groups ILSheetPanme rows with IL일자 between the two dates by 담당사원명. It returns the raw sale
    ''' total, then sales, purchase, print and commission totals formatted by dznet2.dncomma, with
    ''' both dates written through util.dDateLongStr.
    ''' </summary>
    Private Function SetFromToDate(ByVal a As Date, ByVal b As Date) As DataTable
        Dim Sql As String = String.Concat("Select 담당사원명,sum(출고공급가액+출고부가세) as [합계],dznet2.dncomma(sum(출고공급가액+출고부가세)) AS [매출합계], " _
                                   & "dznet2.dncomma(sum(매입금액+매입부가세)) AS [매입합계], " _
                                   & "dznet2.dncomma(sum(printsum)) as [print합계], " _
                                   & "dznet2.dncomma(sum(매출수수료)) AS [매출수수료합계] From ILSheetPanme " _
                                   & "Where IL일자 between '", util.dDateLongStr(a), "' and '", util.dDateLongStr(b), "' Group by 담당사원명")
        If SelectDataTable(Sql) Then
            m_Df_SelectResult = DTselect()
        Else
            m_Df_SelectResult = DTselect()
        End If
        Return m_Df_SelectResult
    End Function


    ''' <summary>
    ''' is전체사원 picks FromToDateAllSa instead of FromToDate, which drops the filter on the logged-in
    ''' staff code. The summary table always covers every staff member in the range.
    ''' </summary>
    Function HeaderDt(ByVal FromDate As Date, ByVal ToDate As Date, ByVal is전체사원 As Boolean) As DataTable

        Dim obj As New clsIL_List(ILDataTable(FromDate, ToDate, is전체사원), SetFromToDate(FromDate, ToDate))
        Return obj.HeaderDt
    End Function

    ''' <summary>
    ''' Relies on m_InputDate and mSearchDateYYMM left by an earlier call, because this form sets
    ''' neither before building the query.
    ''' </summary>
    Function ILSelectDT(ByVal dNO As String) As DataTable

        If SelectDataTable(SearchClause(dNO, eHowSearchIL.dNO)) Then
            Return DTselect()
        Else
            Return DTselect()
        End If

    End Function

    ''' <summary>
    ''' Converts the date through util.dDateStr and sets both the date key and the ILDate table
    ''' before searching by number. A caller that follows with ILSelectDT(String) gets this date.
    ''' </summary>
    Function ILSelectDT(ByVal dno As Integer, ByVal ILDate As Date) As DataTable
        m_InputDate = util.dDateStr(ILDate)
        mSearchDateYYMM = "ILDate" & m_InputDate.Substring(0, 2)
        If SelectDataTable(SearchClause(CStr(dno), eHowSearchIL.dNO)) Then
            Return DTselect()
        Else
            Return DTselect()
        End If
    End Function

    ''' <summary>
    ''' The empty string passed as the search value is ignored, because the OutdDate clause filters
    ''' only on m_InputDate.
    ''' </summary>
    Function ILDataTable(ByVal ILDate As Date) As DataTable
        m_InputDate = util.dDateStr(ILDate)
        mSearchDateYYMM = "ILDate" & m_InputDate.Substring(0, 2)
        If SelectDataTable(SearchClause("", eHowSearchIL.OutdDate)) Then
            Return DTselect()
        Else
            Return DTselect()
        End If

    End Function

    ''' <summary>
    ''' Only the start date sets the ILDate table suffix, so a range whose end date string begins
    ''' with different characters still joins the start date's table.
    ''' </summary>
    Function ILDataTable(ByVal FromDate As Date, ByVal ToDate As Date, ByVal is전체사원 As Boolean) As DataTable
        m_FromDate = util.dDateStr(FromDate)
        m_ToDate = util.dDateStr(ToDate)
        mSearchDateYYMM = "ILDate" & m_FromDate.Substring(0, 2)

        Dim kbn As eHowSearchIL
        If is전체사원 Then
            kbn = eHowSearchIL.FromToDateAllSa
        Else
            kbn = eHowSearchIL.FromToDate
        End If

        If SelectDataTable(SearchClause("", kbn)) Then
            Return DTselect()
        Else
            Return DTselect()
        End If

    End Function

    ''' <summary>
    ''' "ILDate" plus characters three and four of SetInfo.ThisYear, e.g. "2024" gives "ILDate24".
    ''' SavePanmeData appends it to ILSheet to name the detail table.
    ''' </summary>
    Private ReadOnly Property ELdate As String
        Get
            Return "ILDate" & SetInfo.ThisYear.Substring(2, 2)
        End Get
    End Property

    ''' <summary>
    ''' Column name "ILNo" plus the same two year digits, e.g. "ILNo24". It is used as the key
    ''' column when SheetMISU_OUT is checked and filled.
    ''' </summary>
    Private ReadOnly Property ELId As String
        Get
            Return "ILNo" & SetInfo.ThisYear.Substring(2, 2)
        End Get
    End Property
    ''' <summary>
    ''' Today's date in the util.DTOC form. It stamps saved rows and forms the delete keys for
    ''' ILSheetPanme and SheetMISU_OUT.
    ''' </summary>
    Private ReadOnly Property dDate() As String
        Get
            Return util.DTOC(SetInfo.Today, False, 0)
        End Get
    End Property
    ''' <summary>
    ''' Today's date in the util.DTOC4 form, written to the ILSheet header and to the date columns
    ''' of CalExcel.
    ''' </summary>
    Private ReadOnly Property dDate4() As String
        Get
            Return util.DTOC4(SetInfo.Today, False)
        End Get
    End Property
    ''' <summary>
    ''' Every read copies _dNO into the first row's dNO column before returning it. Even reads made
    ''' only to build SQL or parameters therefore change mILDt, and they throw when mILDt has no
    ''' rows.
    ''' </summary>
    Private Property dNO() As Integer
        Get
            mILDt.Rows(0)("dNO") = _dNO
            Return _dNO
        End Get
        Set(ByVal Value As Integer)
            _dNO = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets a new slip number for today from TIOSHEET.F신규번호 on a separate connection, outside any
    ''' save transaction. The setter stores it, and the return goes through the getter, which also
    ''' copies it into row 0.
    ''' </summary>
    Private Function F_New() As Integer
        Dim connEm As New OleDb.OleDbConnection(config.ConnStr)
        Dim TabClass As New TIOSHEET
        connEm.Open()
        dNO = TabClass.F신규번호(connEm, dDate, "", "", True)
        TabClass.Dispose()
        connEm.Close()
        Return dNO
    End Function


    ''' <summary>
    ''' Only cash, credit and the two branch kinds count. A 과세 row adds 출고단가 to the taxable total
    ''' and 출고VAT to the VAT; any other row adds 출고단가 to the tax-free total. For example, a 과세 row
    ''' of 1000 with VAT 100 and another row of 500 give 1000, 100 and 500.
    ''' </summary>
    Private Sub Compute_TotalAmount(ByVal RowIndex As Int32)
        If mILDt.Rows(RowIndex)("출고입고구분") = clsSetInfo.eKindOfJunpo.현금매출 Or mILDt.Rows(RowIndex)("출고입고구분") = clsSetInfo.eKindOfJunpo.외상매출 _
            Or mILDt.Rows(RowIndex)("출고입고구분") = clsSetInfo.eKindOfJunpo.지점외출 Or mILDt.Rows(RowIndex)("출고입고구분") = clsSetInfo.eKindOfJunpo.지점판매 Then
            If mILDt.Rows(RowIndex)("부가세포함여부") = clsSetInfo.eItemVat.과세 Then
                m_TotalGonggaOnlyVat += mILDt.Rows(RowIndex)("출고단가")
                m_TotalVat += mILDt.Rows(RowIndex)("출고VAT")
            Else
                m_TotalGonggaOnlyNovat += mILDt.Rows(RowIndex)("출고단가")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Takes a new number and stamps every row with today, that number and, in 본지 or 지본 mode, the
    ''' 판매처 kind and JijomCode. Other modes leave those columns as they are. It then deletes this
    ''' terminal's staging rows, keyed by MacAddress, for today and that number, and returns False
    ''' if the delete throws.
    ''' </summary>
    Function BeforeSave() As Boolean
        dNO = F_New()
        For idx As Integer = 0 To mILDt.Rows.Count - 1
            mILDt.Rows(idx)("dDate") = dDate
            mILDt.Rows(idx)("dNO") = dNO

            Select Case config.xPosMode
                Case config.xKIND.본지
                    mILDt.Rows(idx)("판매처구분") = config.xKIND.본지
                    mILDt.Rows(idx)("판매처코드") = SetInfo.JijomCode
                Case config.xKIND.지본
                    mILDt.Rows(idx)("판매처구분") = config.xKIND.지본
                    mILDt.Rows(idx)("판매처코드") = SetInfo.JijomCode
            End Select

        Next

        Dim myConn As New OleDb.OleDbConnection(config.ConnStr)
        myConn.Open()
        Dim Sql As String
        Dim mCmd As OleDb.OleDbCommand = myConn.CreateCommand
        Sql = "Delete from ILSheetPanme where useridx='" & SetInfo.MacAddress & "' and dDate='" & dDate & "' and dNO='" & dNO.ToString & "'"
        mCmd.CommandText = Sql
        Try
            mCmd.ExecuteNonQuery()
        Catch e As Exception
            Return False
        Finally
            mCmd.Dispose()
            myConn.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Removes rows whose 출고수량 is zero. The loop runs backwards because deleting a newly added row
    ''' takes it out of the collection, which would shift the indexes still to be visited in a
    ''' forward loop.
    ''' </summary>
    Sub Delete입금전표()
        Dim Idx As Integer
        For Idx = mILDt.Rows.Count - 1 To 0 Step -1
            If mILDt.Rows(Idx)("출고수량") = 0 Then mILDt.Rows(Idx).Delete()
        Next
    End Sub

    ''' <summary>
    ''' Runs an update over this terminal's staging rows for today and _dNO and returns False if it
    ''' throws. It reads the _dNO field rather than the dNO property, so it does not write into
    ''' mILDt.
    ''' </summary>
    Function AfterSave() As Boolean
        Dim myConn As New OleDb.OleDbConnection(config.ConnStr)
        myConn.Open()
        Dim Sql As String
        Dim mCmd As OleDb.OleDbCommand = myConn.CreateCommand
        Sql = "Update ILSheetPanme Set MisuOutCode=A.MisuOutCode,MisuinCode=A.MisuinCode From ILSheetPanme A" _
            & " where A.useridx='" & SetInfo.MacAddress & "' and A.dDate='" & dDate & "' and A.dNO=" & _dNO.ToString
        mCmd.CommandText = Sql
        Try
            mCmd.ExecuteNonQuery()
        Catch e As Exception
            Return False
        Finally
            mCmd.Dispose()
            myConn.Close()
        End Try
        Return True
    End Function


    ''' <summary>
    ''' With is신용승인 False, it takes a new number, stamps the rows and removes the staging rows. With
    ''' True, it keeps the number and rows already set and leaves ILSheetPanme untouched. Any
    ''' exception inside the transaction rolls back every write, shows the message and returns
    ''' False.
    ''' </summary>
    Function SavePanmeData(Optional ByVal is신용승인 As Boolean = False) As Boolean
        Dim SheetGubun As String = "8"
        Dim Yong As String = "판매"
        Dim 입금합 As Decimal
        Dim 대입합 As Decimal
        m_TotalGonggaOnlyVat = 0
        m_TotalGonggaOnlyNovat = 0
        m_TotalVat = 0
        If Not is신용승인 Then
            dNO = F_New()
            For idx As Integer = 0 To mILDt.Rows.Count - 1
                Select Case config.xPosMode
                    Case config.xKIND.본지
                        mILDt.Rows(idx)("판매처구분") = config.xKIND.본지
                        mILDt.Rows(idx)("판매처코드") = SetInfo.JijomCode
                        mILDt.Rows(idx)("잔액구분") = 0
                    Case config.xKIND.지본
                        mILDt.Rows(idx)("판매처구분") = config.xKIND.지본
                        mILDt.Rows(idx)("판매처코드") = SetInfo.JijomCode
                        mILDt.Rows(idx)("잔액구분") = 0
                End Select
            Next
        End If

        ' The local 배송/cfgFWORK setting must convert to an integer, or Convert.ToInt32 throws
        ' before the connection opens.
        Dim cfgFWORK As Integer = Convert.ToInt32(util.cfg숫자("배송", "cfgFWORK", ""))

        ' Staff commission is computed only when the local setting is at least 1 and
        ' config.cfgFWORK is at least 5.
        Dim asagoPanme4 As Boolean = cfgFWORK >= 1 And config.cfgFWORK >= 5

        Dim sawon As Integer = SetInfo.SawonCode
        ' VB array bounds make this Count+1 slots, indexed by row. A slot stays 0 when no
        ' commission is computed for its row, and that 0 is what goes into the memo.
        Dim mVatArr(mILDt.Rows.Count) As Decimal
        Dim mNidong As Integer

        Dim iCompute As New IL91_BIGO2
        Dim iItemCode As New ITEM_CODE4

        Dim myConn As New OleDb.OleDbConnection(config.ConnStr)
        myConn.Open()
        Try
            m_판매처코드 = config.xPos판매처("판매처코드")
            ' Commission needs a logged-in staff code. The staff member's 포인트사용 setting is read once
            ' and reaches 니동계산 as both 포인트구분 and, through mNidong, Get포인트. These reads run before the
            ' transaction begins.
            If asagoPanme4 And sawon > 0 Then

                Dim cfg포인트 As Integer = DBUtil.SaReadFast(myConn, "포인트사용", sawon, True)
                mNidong = cfg포인트
                For row As Integer = 0 To mILDt.Rows.Count - 1
                    Dim itemNo As Integer = mILDt.Rows(row)("itemCode")
                    Dim 출고단가 As Decimal = mILDt.Rows(row)("출고단가")
                    Dim 출고수량 As Decimal = mILDt.Rows(row)("출고수량")
                    If itemNo > 0 Then
                        mVatArr(row) = 니동계산(myConn, asagoPanme4, cfgFWORK, cfg포인트, mNidong, 출고단가, 출고수량, sawon, itemNo)
                    End If
                Next
            End If
        Catch
            myConn.Close()
            Throw
        End Try

        Dim myCmd As New OleDb.OleDbCommand
        Dim myTrans As OleDb.OleDbTransaction = Nothing
        Dim Sql As String

        Try

            Dim empty As Integer = 0
            ' The first row alone chooses the header. Kinds 3, 5 and 11 store "3" with the
            ' customer name. Kinds 22 and 28 store "22" with the JijomCode. Any other kind stores
            ' its own value with the row's 품목명.
            If mILDt.Rows(0)("출고입고구분") = 3 Or mILDt.Rows(0)("출고입고구분") = 5 Or mILDt.Rows(0)("출고입고구분") = 11 Then
                SheetGubun = 3
                Yong = mILDt.Rows(0)("거래처명").ToString
            ElseIf mILDt.Rows(0)("출고입고구분") = 22 Or mILDt.Rows(0)("출고입고구분") = 28 Then
                SheetGubun = 22
                Dim Madang As Integer = SetInfo.JijomCode
                Yong = Madang.ToString
                empty = mILDt.Rows(0)("송장번호")
            Else
                SheetGubun = mILDt.Rows(0)("출고입고구분").ToString
                Yong = mILDt.Rows(0)("품목명").ToString
            End If

            ' The transaction starts only after the commission reads, and every later statement
            ' runs on myCmd inside it, so the header, details, receivables and CalExcel rows
            ' commit or roll back together.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myCmd.Connection = myConn
            myCmd.Transaction = myTrans

            If Not is신용승인 Then
                Sql = "Delete from ILSheetPanme where useridx='" & SetInfo.MacAddress & "' and dDate='" & dDate & "' and dNO='" & dNO.ToString & "'"
                myCmd.CommandText = Sql
                myCmd.ExecuteNonQuery()
            End If

            ' OleDb binds ? placeholders by position, so the seven parameters must stay in
            ' ILSheet's column order; their names are only labels.
            Sql = "Insert into ILSheet Values(?,?,?,?,?,?,?)"
            myCmd.CommandText = Sql
            myCmd.Parameters.Clear()
            myCmd.Parameters.AddWithValue("@dDate4", dDate4)
            myCmd.Parameters.AddWithValue("@SheetGubun", SheetGubun)
            myCmd.Parameters.Add("@dNO", OleDb.OleDbType.Integer).Value = dNO
            myCmd.Parameters.AddWithValue("@Yong", Yong)
            myCmd.Parameters.AddWithValue("@dDate", dDate)
            myCmd.Parameters.AddWithValue("@PosName", SetInfo.PosName.ToString)
            myCmd.Parameters.AddWithValue("@SawonCode", SetInfo.SawonCode.ToString)
            myCmd.ExecuteNonQuery()

            ' The detail insert has seventeen positional slots, which must match the seventeen
            ' parameters ParameterWrite adds, in the same order.
            Sql = "Insert into ILSheet" & ELdate & " Values(" & util.REPL("?,", 16) & "?)"
            myCmd.CommandText = Sql

            ' Ensures the extra points row is inserted at most once per save, after the first row
            ' that qualifies.
            Dim flagForSpecialSale As Boolean = False

            Dim 거래처코드 As Decimal = util.NullToNum(config.xPos판매처("판매처코드"))
            Dim 포인트단가 As Decimal = 0

            ' Per-customer points: sums 판매수량 times 포인트적립률 over rows with an item code above 0
            ' other than 91 whose 상품코드 decodes as is포인트, then multiplies by 거래처코드. For example,
            ' 2×5 + 1×10 = 20, and with code 3 this gives 60. A code of 0 or below gives no
            ' points.
            If SetInfo.포인트_거래처별 Then
                If 거래처코드 > 0 Then
                    For i As Integer = 0 To mILDt.Rows.Count - 1
                        Dim itemNo As Integer = mILDt.Rows(i)("Itemcode")
                        If itemNo <= 0 Then Continue For
                        If itemNo = 91 Then Continue For
                        iItemCode = New ITEM_CODE4
                        iItemCode.Decoding(util.NullToStr(mILDt.Rows(i)("상품코드")))
                        If iItemCode.is포인트 Then
                            포인트단가 += mILDt.Rows(i)("판매수량") * mILDt.Rows(i)("포인트적립률")
                        End If
                    Next
                    포인트단가 = 포인트단가 * 거래처코드
                End If
            Else
                ' Otherwise the 판매수량 of 입금 rows and of 대입 rows are weighted by the cash and card
                ' rates, e.g. 대입 10 at rate 2 plus 입금 5 at rate 1 gives 25. A negative 거래처코드
                ' zeroes the result.
                For i As Integer = 0 To mILDt.Rows.Count - 1
                    Select Case mILDt.Rows(i)("입출고구분")
                        Case config.xKIND.입금
                            입금합 += mILDt.Rows(i)("판매수량")
                        Case config.xKIND.대입
                            대입합 += mILDt.Rows(i)("판매수량")
                    End Select

                Next
                포인트단가 = (대입합 * util.drVAL(SetInfo.포인트_카드, True)) + (입금합 * util.drVAL(SetInfo.포인트_현금비카드, True))
                If 거래처코드 < 0 Then
                    포인트단가 = 0
                End If
            End If

            For Idx As Integer = 0 To mILDt.Rows.Count - 1

                ' Called before the insert so the totals used later for CalExcel include every
                ' row, whether or not it earns points.
                Compute_TotalAmount(Idx)

                mILDt.Rows(Idx)("dNO") = dNO
                mILDt.Rows(Idx)("dDate") = dDate
                Dim 거래처 As Integer = mILDt.Rows(Idx)("입출고구분")
                ' The memo column is decoded, stamped with the time and this row's commission, and
                ' encoded back before ParameterWrite reads it, so the inserted 비고 carries both
                ' values.
                Dim iMemo As New IL91_BIGO2
                iMemo.Decoding(mILDt.Rows(Idx)("비    고"))
                iMemo.TimeStamp = util.TimeStamp()
                iMemo.사원수수료 = mVatArr(Idx)
                mILDt.Rows(Idx)("비    고") = iMemo.Encoding

                Call ParameterWrite(mILDt.Rows(Idx), myCmd)
                myCmd.ExecuteNonQuery()

                '포인트 적립
                If Not flagForSpecialSale AndAlso 포인트단가 > 0 Then
                    ' A row qualifies when its 입출고구분 is positive and not 91, or, in the
                    ' non-per-customer mode, whenever AllowIpgum is on.
                    If (거래처 > 0 AndAlso Not 거래처 = 91) Or (Not SetInfo.포인트_거래처별 And SetInfo.AllowIpgum) Then
                        flagForSpecialSale = True

                        ' Reuses the parameters just bound for this row and overwrites only some
                        ' of them. The line number becomes one past the row count, the item
                        ' becomes 91, 단가 becomes 1, and the two payment amounts and the VAT become
                        ' 0, with the point total as the supply amount. Every other value, apart
                        ' from the memo's commission set to 0, comes from the qualifying row.
                        myCmd.Parameters("@dNo").Value = mILDt.Rows.Count + 1
                        myCmd.Parameters("@품목코드").Value = 91
                        myCmd.Parameters("@단가").Value = 1
                        myCmd.Parameters("@CAL계산서").Value = 0
                        myCmd.Parameters("@카드전표").Value = 0
                        myCmd.Parameters("@출고부가세").Value = 0
                        myCmd.Parameters("@출고공급가액").Value = 포인트단가

                        iMemo.사원수수료 = 0
                        myCmd.Parameters("@비고").Value = iMemo.Encoding

                        ' In 입금 mode the points row is also forced to kind 3, with no partner and
                        ' an empty summary.
                        If Not SetInfo.포인트_거래처별 And SetInfo.AllowIpgum Then
                            myCmd.Parameters("@입출고구분").Value = 3
                            myCmd.Parameters("@입출거래처").Value = 0
                            myCmd.Parameters("@출고요약").Value = ""
                        End If
                        myCmd.ExecuteNonQuery()
                    End If

                End If


            Next

            MainUt.MISUCHECK("", dDate, Nothing)

            Dim temp As String
            ' When no SheetMISU_OUT row for today has a nonzero MisuOutNO, today's rows with
            ' partner 0 and number 0 are removed.
            temp = "Select count(*) from SheetMISU_OUT where MisuOutNO<>0 and Misu일자='" & dDate & "'"
            myCmd.CommandText = temp
            Dim ob001 As Object = myCmd.ExecuteScalar
            If CInt(ob001) <= 0 Then
                temp = "Delete from SheetMISU_OUT where Misu일자='" & dDate & "' and Misu거래처=0 and MisuOutNO=0"
                myCmd.CommandText = temp
                myCmd.ExecuteNonQuery()
            End If
            For rowIdx As Integer = 0 To mILDt.Rows.Count - 1
                ' For credit-sale rows other than the DcCode row, the old receivable for that
                ' partner and 출고번호 is deleted first.
                If mILDt.Rows(rowIdx)("출고입고구분") = clsSetInfo.eKindOfJunpo.외상매출 And mILDt.Rows(rowIdx)("상품명") <> SetInfo.DcCode Then
                    temp = "Delete From SheetMISU_OUT where Misu거래처=" & mILDt.Rows(rowIdx)("거래처코드") & " and MisuOutNO=" & mILDt.Rows(rowIdx)("출고번호")
                    myCmd.CommandText = temp
                    myCmd.ExecuteNonQuery()
                End If
                ' Every credit-sale row then gets a SheetMISU_OUT row keyed by its 출고번호 in the
                ' year's ILNo column, unless one already exists. Only that key column is set.
                If mILDt.Rows(rowIdx)("출고입고구분") = clsSetInfo.eKindOfJunpo.외상매출 Then
                    temp = "Select Count(*) From SheetMISU_OUT Where " & ELId & "=" & mILDt.Rows(rowIdx)("출고번호")
                    myCmd.CommandText = temp
                    ob001 = myCmd.ExecuteScalar
                    If CInt(ob001) = 0 Then
                        temp = "Insert into SheetMISU_OUT(" & ELId & ") " & "Values(" & mILDt.Rows(rowIdx)("출고번호") & ")"
                        myCmd.CommandText = temp
                        myCmd.ExecuteNonQuery()
                    End If
                ElseIf mILDt.Rows(rowIdx)("출고입고구분") = clsSetInfo.eKindOfJunpo.지점외출 Then
                End If

            Next

            ' The taxable export needs a nonzero taxable total. With SetInfo.DoVat off, the gross
            ' amount (supply plus VAT) is split again by clsDbDrCalcGongGaVat. With it on, the
            ' accumulated totals are used as they are.
            If m_AddVat Then
                If m_TotalGonggaOnlyVat <> 0 Then
                    '계산서 발행금액
                    Dim Gong As Decimal
                    Dim Vat As Decimal
                    If Not SetInfo.DoVat Then
                        Dim tmp As New clsDbDrCalcGongGaVat(m_TotalGonggaOnlyVat + m_TotalVat, 1, SetInfo.VatRatio, SetInfo.Round, clsSetInfo.eGuraeVat.부가세포함가2)
                        Gong = tmp.GongGa
                        Vat = tmp.Vat
                    Else
                        Gong = m_TotalGonggaOnlyVat
                        Vat = m_TotalVat
                    End If
                    ' The supply and VAT are written into the SQL text as literals, and the nine
                    ' customer and company fields are bound by parameterWriteCalex.
                    myCmd.CommandText = makeCalexCmdText(Gong, Vat, True, mILDt.Rows(0))
                    parameterWriteCalex(True, myCmd)
                    myCmd.ExecuteNonQuery()
                End If
                ' The tax-free export always carries a VAT of 0 and uses the tax-free item name.
                If m_TotalGonggaOnlyNovat <> 0 Then
                    myCmd.CommandText = makeCalexCmdText(m_TotalGonggaOnlyNovat, 0, False, mILDt.Rows(0))
                    parameterWriteCalex(False, myCmd)
                    myCmd.ExecuteNonQuery()
                End If
            End If

            ' The staging rows are removed inside the transaction, so they disappear only if the
            ' commit succeeds.
            If Not is신용승인 Then
                Sql = "Delete from ILSheetPanme where useridx='" & SetInfo.MacAddress & "' and dDate='" & dDate & "' and dNO=" & dNO.ToString
                myCmd.CommandText = Sql
                myCmd.ExecuteNonQuery()
            End If

            myTrans.Commit()

            Return True
        Catch e As Exception
            If myTrans IsNot Nothing Then myTrans.Rollback()
            MessageBox.Show(e.Message)
            Return False
        Finally
            ' The connection is closed whether the save commits or rolls back.
            myConn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns one row's staff commission as an Object, which the caller stores as a Decimal. It
    ''' returns 0 when commission is off, when no staff member is logged in, or for a non-positive
    ''' item code. Quantity only sets the sign: a 기본단가 of 200 with quantity -2 gives -200.
    ''' </summary>
    Private Function 니동계산(ByVal myConnection As OleDb.OleDbConnection, ByVal doNidongInput As Boolean, ByVal cfgFWORK As Integer _
                            , ByVal 포인트구분 As Integer, ByVal Get포인트 As Integer, ByVal sheet출고단가 As Decimal _
                            , ByVal sheet출고수량 As Decimal, ByVal sawonCode As Integer, ByVal itemCode As Integer) As Object

        Dim no1000unit As Decimal = 0

        If (Not doNidongInput OrElse sawonCode <= 0) OrElse itemCode <= 0 Then Return no1000unit

        ' In mode 2 the commission is the unit price times Get포인트 per thousand, e.g. 5000 × 3 /
        ' 1000 = 15.
        If cfgFWORK = 2 Then
            no1000unit = (sheet출고단가 * Get포인트) / 1000
        Else
            ' Otherwise 포인트구분 picks which item column is read. Values 12 to 25 convert the item's
            ' 제조사 through MainUt.F출고JS변환값, and unlisted values fall back to 기본단가.
            Select Case 포인트구분
                Case 7 To 11 '기본단가
                    no1000unit = ItemUT.ItemReadFast(myConnection, "기본단가", itemCode, False, False)
                Case 12 To 25
                    Dim makePanme As String = ItemUT.ItemReadFast(myConnection, "제조사", itemCode, False, False)
                    no1000unit = MainUt.F출고JS변환값(makePanme, 포인트구분)
                Case 1
                    no1000unit = ItemUT.ItemReadFast(myConnection, "매입단가1", itemCode, False, False)
                Case 2
                    no1000unit = ItemUT.ItemReadFast(myConnection, "매입단가2", itemCode, False, False)
                Case 3
                    no1000unit = ItemUT.ItemReadFast(myConnection, "매입단가3", itemCode, False, False)
                Case 4
                    no1000unit = ItemUT.ItemReadFast(myConnection, "매입단가4", itemCode, False, False)
                Case 5
                    no1000unit = ItemUT.ItemReadFast(myConnection, "출고가1", itemCode, False, False)
                Case 6
                    no1000unit = ItemUT.ItemReadFast(myConnection, "출고가2", itemCode, False, False)
                Case Else
                    no1000unit = ItemUT.ItemReadFast(myConnection, "기본단가", itemCode, False, False)
            End Select

        End If

        If sheet출고수량 < 0 Then
            no1000unit = no1000unit * -1
        End If
        Return no1000unit
    End Function


    ''' <summary>
    ''' Rebuilds all seventeen parameters for one row, in the detail insert's column order, and also
    ''' writes dDate back into the row.
    ''' </summary>
    Private Sub ParameterWrite(ByVal dRow As DataRow, ByVal myCmd As OleDb.OleDbCommand)
        Dim misuOutCode As Integer
        Dim misuInCode As Integer

        ' Kinds 22 and 19 take the branch code and the row's 거래처코드, and kind 28 takes the branch
        ' code and 송장번호. The computed in-code goes to @입출거래처, while @MisuinCode always takes the
        ' row's MisuinCode column.
        If dRow("입출고구분") = 22 Or dRow("입출고구분") = 19 Then
            misuOutCode = SetInfo.JijomCode
            misuInCode = dRow("거래처코드")
        ElseIf dRow("입출고구분") = 28 Then
            misuOutCode = SetInfo.JijomCode
            misuInCode = dRow("송장번호")
        Else
            misuOutCode = dRow("MisuOutCode")
            misuInCode = dRow("MisuinCode")
        End If

        myCmd.Parameters.Clear()
        myCmd.Parameters.Add("@ILNO", OleDb.OleDbType.Integer).Value = dNO
        myCmd.Parameters.Add("@dNo", OleDb.OleDbType.Integer).Value = dRow("dNo")
        dRow("dDate") = dDate
        myCmd.Parameters.Add("@dDate", OleDb.OleDbType.VarChar, 8).Value = dDate
        myCmd.Parameters.Add("@입출고구분", OleDb.OleDbType.Integer).Value = dRow("입출고구분")
        myCmd.Parameters.Add("@MisuOutCode", OleDb.OleDbType.Integer).Value = misuOutCode
        myCmd.Parameters.Add("@MisuinCode", OleDb.OleDbType.Integer).Value = dRow("MisuinCode")
        myCmd.Parameters.Add("@출고요약", OleDb.OleDbType.VarChar, 255).Value = dRow("출고요약")
        myCmd.Parameters.Add("@CAL계산서", OleDb.OleDbType.Decimal, 17, 4).Value = dRow("입금액")
        myCmd.Parameters.Add("@카드전표", OleDb.OleDbType.Decimal, 17, 4).Value = dRow("카드전표")

        ' Rows with a positive kind and an item code other than 91 or 96 have 출고수량 × 출고단가 split
        ' into supply and VAT. For 과세 items the mode depends on m_판매처코드: 2 or 3 gives 부가세포함가2, 0
        ' follows SetInfo.DoVat, and any other value, like every tax-free item, gives 부가세OFF.
        If dRow("입출고구분") > 0 AndAlso dRow("상품코드") <> 91 AndAlso dRow("상품코드") <> 96 Then
            Dim dango As Decimal = dRow("출고단가")
            Dim qnt As Decimal = dRow("출고수량")
            Dim 단가비과세 As clsDbDrCalcGongGaVat
            Dim 과세2 As clsSetInfo.eItemVat = dRow("부가세포함여부")
            If 과세2 = clsSetInfo.eItemVat.과세 Then
                Select Case CByte(m_판매처코드)
                    Case 2, 3  '간이세율=텍스컴ON
                        단가비과세 = New clsDbDrCalcGongGaVat(qnt, dango, SetInfo.VatRatio, True, clsSetInfo.eGuraeVat.부가세포함가2)
                    Case 0 '일반세율
                        단가비과세 = New clsDbDrCalcGongGaVat(qnt, dango, SetInfo.VatRatio, True, IIf(SetInfo.DoVat, clsSetInfo.eGuraeVat.부가세포함가2, clsSetInfo.eGuraeVat.부가세ON))
                    Case Else
                        단가비과세 = New clsDbDrCalcGongGaVat(qnt, dango, SetInfo.VatRatio, True, clsSetInfo.eGuraeVat.부가세OFF)
                End Select
            Else
                단가비과세 = New clsDbDrCalcGongGaVat(qnt, dango, SetInfo.VatRatio, True, clsSetInfo.eGuraeVat.부가세OFF)
            End If

            myCmd.Parameters.Add("@출고공급가액", OleDb.OleDbType.Decimal, 18, 2).Value = 단가비과세.GongGa
            ' Kind 4 keeps its stored 출고vat instead of the computed VAT.
            If CByte(dRow("입출고구분")) = 4 Then
                myCmd.Parameters.Add("@출고부가세", OleDb.OleDbType.Decimal, 17, 2).Value = dRow("출고vat")
            Else
                myCmd.Parameters.Add("@출고부가세", OleDb.OleDbType.Decimal, 17, 2).Value = 단가비과세.Vat
            End If

        Else
            ' Rows outside that split pass their stored 출고단가 and 출고vat through unchanged.
            myCmd.Parameters.Add("@출고공급가액", OleDb.OleDbType.Decimal, 18, 2).Value = dRow("출고단가")
            myCmd.Parameters.Add("@출고부가세", OleDb.OleDbType.Decimal, 17, 2).Value = dRow("출고vat")
        End If
        myCmd.Parameters.Add("@입출구분", OleDb.OleDbType.Integer).Value = dRow("판매처구분")
        myCmd.Parameters.Add("@입출거래처", OleDb.OleDbType.Integer).Value = misuInCode
        ' The @단가 slot carries the row's 출고수량.
        myCmd.Parameters.Add("@단가", OleDb.OleDbType.Decimal, 17, 4).Value = dRow("출고수량")
        myCmd.Parameters.Add("@비고", OleDb.OleDbType.VarChar, 4000).Value = dRow("비    고")
        myCmd.Parameters.Add("@거래처코드", OleDb.OleDbType.Integer).Value = dRow("거래처코드")
        myCmd.Parameters.Add("@품목코드", OleDb.OleDbType.Integer).Value = dRow("품목코드")
    End Sub

    Private Function makeCalexCmdText() As String
        Dim myTextbuilder As System.Text.StringBuilder
        myTextbuilder = New System.Text.StringBuilder(500)
        myTextbuilder.Append("Insert into CalExcel (")
        myTextbuilder.Append("판매일자,접수번호,영업자ID,거래처상호,거래처ID,합산여부,실패여부,금액,부가세,합계,현금,수표,어음,신고일자,전송일자,실패사유,용수")
        myTextbuilder.Append(",대표자이름,사업자소재지,사업자종류,종목,이메일,공급받는자,과세구분,비고,부서기재명,작성일자,담당자이름,담당자전화,담당자이메일")
        myTextbuilder.Append(",품목명1,규격1,품목명2,규격2,품목명3,규격3,품목명4,규격4,수량1,단가1,수량2,단가2,수량3,단가3,수량4,단가4")
        myTextbuilder.Append(",공급가액1,공급가액2,공급가액3,공급가액4,세액1,세액2,세액3,세액4,품목비고1,품목비고2,품목비고3,품목비고4,수정일자,사업자번호")
        myTextbuilder.Append(") values (")
        myTextbuilder.Append("@판매일자,@접수번호,@영업자ID,@거래처상호,@거래처ID,@합산여부,@실패여부,@금액,@부가세,@합계")
        myTextbuilder.Append(",@현금,@수표,@어음,@신고일자,@전송일자,@실패사유,@용수")
        myTextbuilder.Append(",@대표자이름,@사업자소재지,@사업자종류,@종목,@이메일,@공급받는자,@과세구분,@비고,@부서기재명,@작성일자,@담당자이름,@담당자전화,@담당자이메일")
        myTextbuilder.Append(",@품목명1,@규격1,@품목명2,@규격2,@품목명3,@규격3,@품목명4,@규격4,@수량1,@단가1,@수량2,@단가2,@수량3,@단가3,@수량4,@단가4")
        myTextbuilder.Append(",@공급가액1,@공급가액2,@공급가액3,@공급가액4,@세액1,@세액2,@세액3,@세액4,@품목비고1,@품목비고2,@품목비고3,@품목비고4,@수정일자,@사업자번호")
        myTextbuilder.Append(")")
        Return myTextbuilder.ToString
    End Function

    ''' <summary>
    ''' Each placeholder is replaced by plain text substitution across the whole string, so no
    ''' placeholder name may begin with another's full name. Nine names become ?, which
    ''' parameterWriteCalex must bind in the order they appear. The slip number and the staff code
    ''' both come from the given row.
    ''' </summary>
    Private Function makeCalexCmdText(ByVal gong As Decimal, ByVal vat As Decimal, _
                ByVal 부가세포함 As Boolean, ByVal dr As DataRow) As String
        Dim myTextbuilder As System.Text.StringBuilder
        myTextbuilder = New System.Text.StringBuilder(500)
        myTextbuilder.Append(makeCalexCmdText())
        myTextbuilder.Replace("@판매일자", "'" & dDate4 & "'")
        myTextbuilder.Replace("@접수번호", "'" & dr("dno").ToString & "'")
        myTextbuilder.Replace("@영업자ID", "'" & dr("출고담당자").ToString & "'")
        myTextbuilder.Replace("@거래처상호", "'잡'")
        myTextbuilder.Replace("@거래처ID", "''")
        myTextbuilder.Replace("@합산여부", "1")
        myTextbuilder.Replace("@실패여부", "''")
        myTextbuilder.Replace("@금액", gong.ToString)
        myTextbuilder.Replace("@부가세", vat.ToString)
        myTextbuilder.Replace("@합계", "0")
        myTextbuilder.Replace("@현금", "0")
        myTextbuilder.Replace("@수표", "0")
        myTextbuilder.Replace("@어음", "0")
        myTextbuilder.Replace("@신고일자", "''")
        myTextbuilder.Replace("@전송일자", "''")
        myTextbuilder.Replace("@실패사유", "''")
        myTextbuilder.Replace("@용수", CStr(SetInfo.VatYongSu))
        myTextbuilder.Replace("@대표자이름", "?")
        myTextbuilder.Replace("@사업자소재지", "?")
        myTextbuilder.Replace("@사업자종류", "?")
        myTextbuilder.Replace("@종목", "?")
        myTextbuilder.Replace("@이메일", "?")
        myTextbuilder.Replace("@공급받는자", "?")
        myTextbuilder.Replace("@과세구분", IIf(부가세포함, 1, 0).ToString)
        myTextbuilder.Replace("@비고", "?")
        myTextbuilder.Replace("@부서기재명", "''")
        myTextbuilder.Replace("@작성일자", "'" & dDate4 & "'")
        myTextbuilder.Replace("@담당자이름", "''")
        myTextbuilder.Replace("@담당자전화", "''")
        myTextbuilder.Replace("@담당자이메일", "''")
        myTextbuilder.Replace("@품목명1", "?")
        myTextbuilder.Replace("@규격1", "''")
        myTextbuilder.Replace("@품목명2", "''")
        myTextbuilder.Replace("@규격2", "''")
        myTextbuilder.Replace("@품목명3", "''")
        myTextbuilder.Replace("@규격3", "''")
        myTextbuilder.Replace("@품목명4", "''")
        myTextbuilder.Replace("@규격4", "''")
        myTextbuilder.Replace("@수량1", "0")
        myTextbuilder.Replace("@단가1", "0")
        myTextbuilder.Replace("@수량2", "0")
        myTextbuilder.Replace("@단가2", "0")
        myTextbuilder.Replace("@수량3", "0")
        myTextbuilder.Replace("@단가3", "0")
        myTextbuilder.Replace("@수량4", "0")
        myTextbuilder.Replace("@단가4", "0")
        myTextbuilder.Replace("@공급가액1", gong.ToString)
        myTextbuilder.Replace("@공급가액2", "0")
        myTextbuilder.Replace("@공급가액3", "0")
        myTextbuilder.Replace("@공급가액4", "0")
        myTextbuilder.Replace("@세액1", vat.ToString)
        myTextbuilder.Replace("@세액2", "0")
        myTextbuilder.Replace("@세액3", "0")
        myTextbuilder.Replace("@세액4", "0")
        myTextbuilder.Replace("@품목비고1", "''")
        myTextbuilder.Replace("@품목비고2", "''")
        myTextbuilder.Replace("@품목비고3", "''")
        myTextbuilder.Replace("@품목비고4", "''")
        myTextbuilder.Replace("@수정일자", "'" & dDate4 & "'")
        myTextbuilder.Replace("@사업자번호", "?")
        Return myTextbuilder.ToString
    End Function

    ''' <summary>
    ''' Binds the nine ? slots positionally: six customer fields, with DBNull turned into "", then
    ''' the remark, the item name chosen by 부가세포함, and the company number. mDrGurae must be set, or
    ''' the first read fails.
    ''' </summary>
    Private Sub parameterWriteCalex(ByVal 부가세포함 As Boolean, ByVal myCmd As OleDb.OleDbCommand)
        myCmd.Parameters.Clear()
        myCmd.Parameters.AddWithValue("@대표자이름", CStr(IIf(IsDBNull(mDrGurae("대표자")), "", mDrGurae("대표자"))))
        myCmd.Parameters.AddWithValue("@사업자소재지", CStr(IIf(IsDBNull(mDrGurae("주소")), "", mDrGurae("주소"))))
        myCmd.Parameters.AddWithValue("@사업자종류", CStr(IIf(IsDBNull(mDrGurae("업태")), "", mDrGurae("업태"))))
        myCmd.Parameters.AddWithValue("@종목", CStr(IIf(IsDBNull(mDrGurae("종목")), "", mDrGurae("종목"))))
        myCmd.Parameters.AddWithValue("@이메일", CStr(IIf(IsDBNull(mDrGurae("이메일")), "", mDrGurae("이메일"))))
        myCmd.Parameters.AddWithValue("@공급받는자", CStr(IIf(IsDBNull(mDrGurae("상호")), "", mDrGurae("상호"))))
        myCmd.Parameters.AddWithValue("@비고", CStr(SetInfo.VatBigo))
        If 부가세포함 Then
            myCmd.Parameters.AddWithValue("@품목명1", CStr(SetInfo.ItemNameVat))
        Else
            myCmd.Parameters.AddWithValue("@품목명1", CStr(SetInfo.ItemNameNoVat))
        End If
        myCmd.Parameters.AddWithValue("@사업자번호", CStr(SetInfo.CompNo))
    End Sub
    Private Sub parameterWriteCal(ByVal gong As Decimal, ByVal vat As Decimal, ByVal 부가세포함 As Boolean, ByVal dr As DataRow _
     , ByVal myCmd As System.Data.SqlClient.SqlCommand)
        myCmd.Parameters.Clear()
        dr("dDate") = dDate
        myCmd.Parameters.AddWithValue("@판매일자", dDate4)
        myCmd.Parameters.AddWithValue("@접수번호", dr("dno"))
        myCmd.Parameters.AddWithValue("@영업자ID", dr("출고담당자"))
        myCmd.Parameters.AddWithValue("@거래처상호", "잡")
        myCmd.Parameters.AddWithValue("@거래처ID", "")
        myCmd.Parameters.AddWithValue("@합산여부", 1)
        myCmd.Parameters.AddWithValue("@실패여부", "")
        myCmd.Parameters.AddWithValue("@금액", gong)
        myCmd.Parameters.AddWithValue("@부가세", vat)
        myCmd.Parameters.AddWithValue("@합계", 0D)
        myCmd.Parameters.AddWithValue("@현금", 0D)
        myCmd.Parameters.AddWithValue("@수표", 0D)
        myCmd.Parameters.AddWithValue("@어음", 0D)
        myCmd.Parameters.AddWithValue("@신고일자", "")
        myCmd.Parameters.AddWithValue("@전송일자", "")
        myCmd.Parameters.AddWithValue("@실패사유", "")
        myCmd.Parameters.AddWithValue("@용수", CStr(SetInfo.VatYongSu))
        myCmd.Parameters.AddWithValue("@대표자이름", mDrGurae("대표자"))
        myCmd.Parameters.AddWithValue("@사업자소재지", mDrGurae("주소"))
        myCmd.Parameters.AddWithValue("@사업자종류", mDrGurae("업태"))
        myCmd.Parameters.AddWithValue("@종목", mDrGurae("종목"))
        myCmd.Parameters.AddWithValue("@이메일", mDrGurae("이메일"))
        myCmd.Parameters.AddWithValue("@공급받는자", mDrGurae("상호"))
        myCmd.Parameters.AddWithValue("@과세구분", IIf(부가세포함, 1, 0))
        myCmd.Parameters.AddWithValue("@비고", SetInfo.VatBigo)
        myCmd.Parameters.AddWithValue("@부서기재명", "")
        myCmd.Parameters.AddWithValue("@작성일자", "")
        myCmd.Parameters.AddWithValue("@담당자이름", "")
        myCmd.Parameters.AddWithValue("@담당자전화", "")
        myCmd.Parameters.AddWithValue("@담당자이메일", "")
        If 부가세포함 Then
            myCmd.Parameters.AddWithValue("@품목명1", SetInfo.ItemNameVat)
        Else
            myCmd.Parameters.AddWithValue("@품목명1", SetInfo.ItemNameNoVat)
        End If
        myCmd.Parameters.AddWithValue("@규격1", "")
        myCmd.Parameters.AddWithValue("@품목명2", "")
        myCmd.Parameters.AddWithValue("@규격2", "")
        myCmd.Parameters.AddWithValue("@품목명3", "")
        myCmd.Parameters.AddWithValue("@규격3", "")
        myCmd.Parameters.AddWithValue("@품목명4", "")
        myCmd.Parameters.AddWithValue("@규격4", "")
        myCmd.Parameters.AddWithValue("@수량1", 0D)
        myCmd.Parameters.AddWithValue("@단가1", 0D)
        myCmd.Parameters.AddWithValue("@수량2", 0D)
        myCmd.Parameters.AddWithValue("@단가2", 0D)
        myCmd.Parameters.AddWithValue("@수량3", 0D)
        myCmd.Parameters.AddWithValue("@단가3", 0D)
        myCmd.Parameters.AddWithValue("@수량4", 0D)
        myCmd.Parameters.AddWithValue("@단가4", 0D)
        myCmd.Parameters.AddWithValue("@공급가액1", gong)
        myCmd.Parameters.AddWithValue("@공급가액2", 0D)
        myCmd.Parameters.AddWithValue("@공급가액3", 0D)
        myCmd.Parameters.AddWithValue("@공급가액4", 0D)
        myCmd.Parameters.AddWithValue("@세액1", vat)
        myCmd.Parameters.AddWithValue("@세액2", 0D)
        myCmd.Parameters.AddWithValue("@세액3", 0D)
        myCmd.Parameters.AddWithValue("@세액4", 0D)
        myCmd.Parameters.AddWithValue("@품목비고1", "")
        myCmd.Parameters.AddWithValue("@품목비고2", "")
        myCmd.Parameters.AddWithValue("@품목비고3", "")
        myCmd.Parameters.AddWithValue("@품목비고4", "")
        myCmd.Parameters.AddWithValue("@수정일자", "")
        myCmd.Parameters.AddWithValue("@사업자번호", mDrGurae("사업자번호"))

    End Sub

    ''' <summary>
    ''' Builds one query. The CTE ILDT joins spec, staff, item, receivable and yearly ILDate tables
    ''' onto ILSheetPanme. The outer select maps items through usr_sql_idx entries with CTABIDX 3,
    ''' applies the chosen WHERE clause, and orders by Sno. Its values come from the date fields and
    ''' mSearchDateYYMM, which callers must set first.
    ''' </summary>
    Private Function SearchClause(ByVal strWhere As String, ByVal howSearch As eHowSearchIL) As String
        Dim StrSaw As String
        Dim sqlBuilder As New System.Text.StringBuilder(200)
        Select Case howSearch
            Case eHowSearchIL.dNO
                ' An empty number becomes two quotes, so the dNO search still produces a complete
                ' comparison.
                If strWhere = "" Then strWhere = "''"
                StrSaw = "where dNO=" & strWhere & " and dDate='" & m_InputDate & "'"
            Case eHowSearchIL.OutdDate
                StrSaw = "where dDate='" & m_InputDate & "'"
            Case eHowSearchIL.FromToDate
                ' This range kind adds the logged-in SetInfo.SawonCode, so only that staff
                ' member's rows are returned.
                StrSaw = "Where dDate between '" & m_FromDate & "' and '" & m_ToDate & "' and 담당사원코드=" & CStr(SetInfo.SawonCode) & " "
            Case eHowSearchIL.FromToDateAllSa
                StrSaw = "Where dDate between '" & m_FromDate & "' and '" & m_ToDate & "'"
            Case Else
                StrSaw = "where dDate='" & m_InputDate & "'"
        End Select
        With sqlBuilder
            .Append("With ILDT As ( ")
            .Append("Select 입출고구분,A.판매처코드 as 입출거래처,하위코드 as 판매처구분,Dno,ILNo,dDate,Sno,일자,C.Spec1 as 입출고구분명,거래처명,품목명,단위,규격,입금액" & vbCrLf)
            .Append(",카드전표,수량,단가,금액,세액,비고,참조,출고사원명,회사코드,토탈반품수량,출고수량,D.GongJang,출고단가,출고VAT,출고요약" & vbCrLf)
            .Append(",출고담당자,mvat, [사원 출고수량],return출고수량,출고매입단가,출고매입VAT,출고거래처,출고공급가액,출고부가세,출고수수료" & vbCrLf)
            .Append(" From SheetSpec C, " & SetInfo.SawonTitleName & " D,")
            .Append("ILSheetPanme A left Join ItemCode3 B on A.상품코드=B.코    드")
            ' Outgoing receivables join for every kind except 19, and incoming receivables join
            ' only for kinds 19, 28 and 4.
            .Append(" Left Join SheetMisu_out E on A.Dno=E.MisuOutNo and 출고입고구분 <> 19  Left Join SheetMisu_in F on A.Dno=F.MisuinNo and 출고입고구분 in (19,28,4)" & vbCrLf)
            .Append(" Left join " & mSearchDateYYMM & " G on (A.dNo=G.ILNo and A.dDate=G.dDate))")
            .Append(" Select C.출고입고구분 As sno,A.출고입고구분,출고입고구분명,A.입출거래처,판매처구분,출고요약,Dno,ILNo,dDate,거래처명,수량,단가,금액,세액,출고사원명,회사코드,토탈반품수량" & vbCrLf)
            .Append(",출고수량,출고단가,출고VAT,출고요약,출고매입단가,출고매입VAT,출고거래처,출고담당자,GongJang" & vbCrLf)
            .Append(",비고품목명 as 품목명,출고기타메모 as 비고,[사원 출고수량],return출고수량,사원수수료,mvat" & vbCrLf)
            .Append(",상품코드,규격1 as 규격,입금액,카드전표,출고공급가액,출고부가세,출고수수료" & vbCrLf)
            .Append(" From ILDT A Left join " & vbCrLf)
            .Append(" (Select * from itemcode3 C left join" & vbCrLf)
            .Append(" (select IDX as dno3,cInt1 as 입출고구분 from usr_sql_idx Where CTABIDX=3) D" & vbCrLf)
            .Append(" on (C.코    드 = D.dno3 and 입출고구분명=기타메모)) C on A.상품코드=C.코    드 " & StrSaw & vbCrLf)
            .Append(" Order by A.Sno")
        End With

        Return sqlBuilder.ToString

    End Function

End Class
