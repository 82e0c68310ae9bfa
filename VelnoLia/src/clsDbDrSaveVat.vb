Public Class clsDbDrSaveVat
    Inherits clsDb

    ''' <summary>
    ''' Source rows, read by column position only: 1 gives the date, 2 the number, 4 the kind tested
    ''' in CalcSalesAmt, 6 and 8 the amounts summed, 10 the flag that splits the sums, and 11 to 14,
    ''' 17 and 18 the values copied into the inserted entries.
    ''' </summary>
    Private mDT As DataTable

    Private mVatIndex As Integer

    ''' <summary>
    ''' Totals filled by CalcSalesAmt and read by SaveVatData. Only counted rows whose column 10 is
    ''' zero feed these two.
    ''' </summary>
    Private mUsualGongGaSum As Decimal = 0
    Private mUsualVatSum As Decimal = 0

    ''' <summary>
    ''' Total of column 8 over the counted rows whose column 10 is not zero. It is written as the
    ''' amount of the second entry.
    ''' </summary>
    Private mSaleVatSum As Decimal = 0

    ''' <summary>
    ''' When Xdb is neither "MsSQL" nor "Vista", the constructor only shows an error and still keeps
    ''' the table. SaveVatData then matches no branch and returns the default False.
    ''' </summary>
    Public Sub New(ByVal dt As DataTable)

        If Not modCommon.SetInfo.Xdb = "MsSQL" And Not modCommon.SetInfo.Xdb = "Vista" Then
            MessageBox.Show("지점모듈은 MDAC 2.6이상을 지원합니다. MDAC 2.6이상을 설치해주시기 바랍니다.", "Dr.Net 정보", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Me.mDT = dt
    End Sub


    ''' <summary>
    ''' Takes the first ten characters of the date's culture-dependent ToString and turns both "."
    ''' and "-" into "/". A form such as yyyy-MM-dd hh:mm:ss becomes yyyy/MM/dd, so any time part is
    ''' dropped. A string shorter than ten characters makes Substring throw.
    ''' </summary>
    Private Function ConvertForWrite(ByVal dateValue As DateTime) As String

        Dim s As String

        s = dateValue.ToString.Substring(0, 10).Replace(".", "/")

        s = s.ToString.Replace("-", "/")

        Return s
    End Function


    ''' <summary>
    ''' Adds onto the current field values rather than resetting them, so it must run right after
    ''' SaveVatData zeroes them. Only rows whose column 4 is one of the four listed kinds count; all
    ''' others are skipped. Example: a counted row with column 10 = 0, column 6 = 1000 and column 8
    ''' = 100, plus one with column 10 = 1 and column 8 = 50, give usual totals of 1000 and 100 and
    ''' a sale total of 50.
    ''' </summary>
    Private Sub CalcSalesAmt()


        For Each dr As DataRow In Me.mDT.Rows

            If dr(4) = clsSetInfo.eKindOfJunpo.현금매출 Or _
                dr(4) = clsSetInfo.eKindOfJunpo.외상매출 Or _
                dr(4) = clsSetInfo.eKindOfJunpo.지점외출 _
                Or dr(4) = clsSetInfo.eKindOfJunpo.지점판매 Then

                If dr(10) = 0 Then


                    Me.mUsualGongGaSum = Me.mUsualGongGaSum + dr(6)
                    Me.mUsualVatSum = Me.mUsualVatSum + dr(8)

                Else

                    ' For these rows only column 8 is summed; column 6 is ignored.
                    Me.mSaleVatSum = Me.mSaleVatSum + dr(8)

                End If

            End If

        Next
    End Sub

    ''' <summary>
    ''' Returns True only when every needed insert committed. It returns False when there is nothing
    ''' to write, the connection fails, an insert is rolled back, or the Xdb value matches neither
    ''' branch.
    ''' </summary>
    Public Function SaveVatData() As Boolean

        ' Reset before summing because the fields keep their values between calls and CalcSalesAmt
        ' accumulates onto them.
        Me.mUsualGongGaSum = 0
        Me.mUsualVatSum = 0

        Me.mSaleVatSum = 0


        Me.CalcSalesAmt()


        ' With nothing to record, no connection is opened. This also keeps an empty table from
        ' reaching Rows(0) below, since an empty table leaves every sum at zero. The test reads
        ' the usual GongGa total, not its VAT total.
        If Me.mUsualGongGaSum = 0 And Me.mSaleVatSum = 0 Then
            Return False
        End If


        Dim result As Boolean

        ' "MsSQL" goes through OleDb with the literal-filled SQL built by MakeCmd1. "Vista" goes
        ' through SqlClient with the named-parameter text of MakeCmd.
        If modCommon.SetInfo.Xdb = "MsSQL" Then
            If Me.Connect Then

                ' Both inserts share this transaction, so a failure in the second rolls back the
                ' first and the table never holds half a summary.
                Dim trsaction As OleDb.OleDbTransaction = MdbConn.BeginTransaction(IsolationLevel.ReadCommitted)

                ' One command object serves both inserts. Each parameter builder clears the
                ' previous parameters before adding its own.
                Dim mdbcmd As OleDb.OleDbCommand = New OleDb.OleDbCommand

                mdbcmd.Connection = MdbConn

                mdbcmd.Transaction = trsaction

                Try

                    ' A Decimal used as a condition is True for any nonzero value, negatives
                    ' included.
                    If Me.mUsualGongGaSum Then


                        Dim gongGa As Decimal
                        Dim vat As Decimal
                        ' Without DoVat, the two usual totals are added into one amount and
                        ' clsDbDrCalcGongGaVat supplies the GongGa and Vat figures. With DoVat,
                        ' the accumulated totals are written as they are.
                        If Not modCommon.SetInfo.DoVat Then
                            Dim vatObj As clsDbDrCalcGongGaVat = New clsDbDrCalcGongGaVat(Me.mUsualGongGaSum + Me.mUsualVatSum, 1, modCommon.SetInfo.VatRatio, modCommon.SetInfo.Round, clsSetInfo.eGuraeVat.부가세포함가2)
                            gongGa = vatObj.GongGa
                            vat = vatObj.Vat
                        Else
                            gongGa = Me.mUsualGongGaSum
                            vat = Me.mUsualVatSum
                        End If
                        ' The first row of the table supplies the date, number, kind and copied
                        ' columns for both entries.
                        mdbcmd.CommandText = Me.MakeCmd1(gongGa, vat, True, Me.mDT.Rows(0))
                        Me.MakeOleDbParams(True, Me.mDT.Rows(0), mdbcmd)
                        mdbcmd.ExecuteNonQuery()
                    End If


                    'No부가세
                    If Me.mSaleVatSum Then
                        ' The sale VAT total is written in the GongGa position with a VAT of zero
                        ' and vatYn False. The False flag also selects ItemNameNoVat for Bigo.
                        mdbcmd.CommandText = Me.MakeCmd1(Me.mSaleVatSum, 0, False, Me.mDT.Rows(0))
                        Me.MakeOleDbParams(False, Me.mDT.Rows(0), mdbcmd)
                        mdbcmd.ExecuteNonQuery()
                    End If


                    ' Commit is reached only after every needed insert ran without throwing.
                    trsaction.Commit()
                    result = True
                Catch ex As Exception
                    trsaction.Rollback()
                    MessageBox.Show(ex.Message)
                    result = False
                Finally
                    ' Runs after either commit or rollback, so the connection is closed on every
                    ' path that opened it.
                    Close()
                End Try

            Else
                MessageBox.Show("데이터 베이스서버 연결에 실패했습니다.", "Dr.Net 정보", MessageBoxButtons.OK, MessageBoxIcon.Error)
                result = False
            End If

            Return (result)

        ElseIf modCommon.SetInfo.Xdb = "Vista" Then

            If Me.Connect Then

                ' Same two-entry, single-transaction layout as the OleDb branch, using the
                ' inherited SqlConn.
                Dim sqlTran As SqlClient.SqlTransaction = Me.SqlConn.BeginTransaction(IsolationLevel.ReadCommitted)

                Dim sqlcmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

                sqlcmd.Connection = SqlConn

                sqlcmd.Transaction = sqlTran

                Try

                    If Me.mUsualGongGaSum Then


                        Dim gongGa As Decimal
                        Dim vat As Decimal
                        If Not modCommon.SetInfo.DoVat Then
                            Dim vatObj As clsDbDrCalcGongGaVat = New clsDbDrCalcGongGaVat(Me.mUsualGongGaSum + Me.mUsualVatSum, 1, modCommon.SetInfo.VatRatio, modCommon.SetInfo.Round, clsSetInfo.eGuraeVat.부가세포함가2)
                            gongGa = vatObj.GongGa
                            vat = vatObj.Vat
                        Else
                            gongGa = Me.mUsualGongGaSum
                            vat = Me.mUsualVatSum
                        End If

                        ' Here every value, the date included, is passed as a named parameter by
                        ' MakeParams.
                        sqlcmd.CommandText = Me.MakeCmd
                        Me.MakeParams(gongGa, vat, True, Me.mDT.Rows(0), sqlcmd)
                        sqlcmd.ExecuteNonQuery()

                    End If


                    'No부가세
                    If Me.mSaleVatSum Then
                        sqlcmd.CommandText = Me.MakeCmd
                        Me.MakeParams(Me.mSaleVatSum, 0, False, Me.mDT.Rows(0), sqlcmd)
                        sqlcmd.ExecuteNonQuery()
                    End If


                    sqlTran.Commit()
                    result = True


                Catch ex As Exception
                    sqlTran.Rollback()
                    MessageBox.Show(ex.Message)
                    result = False
                Finally
                    Close()
                End Try
            Else
                MessageBox.Show("데이터 베이스서버 연결에 실패했습니다.")
                result = False
            End If

            Return (result)

        End If

    End Function

    ''' <summary>
    ''' Builds the INSERT with one named placeholder per column, in the same order as the column
    ''' list. SqlClient uses it as is, and MakeCmd1 uses it as the template it rewrites.
    ''' </summary>
    Private Function MakeCmd() As String

        Dim sb As Text.StringBuilder

        sb = New Text.StringBuilder(500)

        sb.Append("INSERT INTO JunpoData ")
        sb.Append("(JunpoDate,JunpoNo,JunpoOrder,CustKey,WorukdaeName,GongYangDamdangName,Custom1,Custom2,Custom3,Custom,User_id,UpdateTime,")
        sb.Append("Dc,NapPumDate,ItemCode,ItemName,Quan,Dan,JanPrice,Price,PanPrice,Jan,LotNo,Vat_YN,")
        sb.Append("Card_No,Approval_No,Aldavel_Datetime,Memo,Aldavel_YN,Aldavel_Store_Code,Bigo,Aldavel_Jan,Aldavel_DanPrice,Aldavel_Price,YongSu,Aldavel_YongSu,")
        sb.Append("MisuPrice,SanCode,Buga,Junki,Injeung,Bokji,Guangao,Guan,GongBokji,Feu,GongGa,Vat,")
        sb.Append("Surip,Baeksul,Saeyak,NoGongGa,NoSurip,NoBaeksul,Dosu,SangTae,Recycle,GoodState,GoodExpire,CompNo) ")
        sb.Append("VALUES(")
        sb.Append("@JunpoDate,@JunpoNo,@JunpoOrder,@CustKey,@WorukdaeName,@GongYangDamdangName,@Custom1,@Custom2,@Custom3,@Custom,@User_id,@UpdateTime,")
        sb.Append("@Dc,@NapPumDate,@ItemCode,@ItemName,@Quan,@Dan,@JanPrice,@Price,@PanPrice,@Jan,@LotNo,@Vat_YN,")
        sb.Append("@Card_No,@Approval_No,@Aldavel_Datetime,@Memo,@Aldavel_YN,@Aldavel_Store_Code,@Bigo,@Aldavel_Jan,@Aldavel_DanPrice,@Aldavel_Price,@YongSu,@Aldavel_YongSu,")
        sb.Append("@MisuPrice,@SanCode,@Buga,@Junki,@Injeung,@Bokji,@Guangao,@Guan,@GongBokji,@Feu,@GongGa,@Vat,")
        sb.Append("@Surip,@Baeksul,@Saeyak,@NoGongGa,@NoSurip,@NoBaeksul,@Dosu,@SangTae,@Recycle,@GoodState,@GoodExpire,@CompNo)")

        Return sb.ToString

    End Function


    Private Function MakeCmd1(ByVal Gongkyoga As Decimal, ByVal Vat As Decimal, ByVal vatYn As Boolean, ByVal currentDr As DataRow) As String


        Dim sb As Text.StringBuilder

        sb = New Text.StringBuilder(500)


        sb.Append(Me.MakeCmd)

        ' The date goes in as a #...# literal, and the same literal also fills Aldavel_Datetime and
        ' GoodExpire.
        sb.Replace("@JunpoDate", "#" & Me.ConvertForWrite(currentDr(1)) & "#")
        sb.Replace("@JunpoNo", "?")
        sb.Replace("@JunpoOrder", currentDr(4).ToString)
        sb.Replace("@CustKey", "'1'")
        sb.Replace("@WorukdaeName", "''")
        sb.Replace("@GongYangDamdangName", "1")
        sb.Replace("@Custom1", "''")
        ' The amount appears in both Custom2 and GongGa, and the VAT in both Custom3 and Saeyak,
        ' while the Vat column itself is always 0.
        sb.Replace("@Custom2", Gongkyoga.ToString)
        sb.Replace("@Custom3", Vat.ToString)
        sb.Replace("@Custom", "0")
        sb.Replace("@User_id", "0")
        sb.Replace("@UpdateTime", "0")
        sb.Replace("@Dc", "0")
        sb.Replace("@NapPumDate", "''")
        sb.Replace("@ItemCode", "''")
        sb.Replace("@ItemName", "''")
        ' Quan receives the VatYongSu setting in both paths, written here as a bare literal.
        sb.Replace("@Quan", CStr(modCommon.SetInfo.VatYongSu))
        sb.Replace("@Dan", "?")
        sb.Replace("@JanPrice", "?")
        sb.Replace("@Price", "?")
        sb.Replace("@PanPrice", "?")
        sb.Replace("@Jan", "?")
        sb.Replace("@LotNo", "?")

        sb.Replace("@Vat_YN", IIf(vatYn, 1, 0).ToString)

        sb.Replace("@Card_No", "?")

        sb.Replace("@Approval_No", "''")
        sb.Replace("@Aldavel_Datetime", "#" & Me.ConvertForWrite(currentDr(1)) & "#")
        sb.Replace("@Memo", "''")
        sb.Replace("@Aldavel_YN", "''")
        sb.Replace("@Aldavel_Store_Code", "''")

        sb.Replace("@Bigo", "?")

        sb.Replace("@Aldavel_Jan", "''")
        sb.Replace("@Aldavel_DanPrice", "''")
        sb.Replace("@Aldavel_Price", "''")
        sb.Replace("@YongSu", "''")
        sb.Replace("@Aldavel_YongSu", "''")
        sb.Replace("@MisuPrice", "''")
        sb.Replace("@SanCode", "''")
        sb.Replace("@Buga", "0")
        sb.Replace("@Junki", "0")
        sb.Replace("@Injeung", "0")
        sb.Replace("@Bokji", "0")
        sb.Replace("@Guangao", "0")
        sb.Replace("@Guan", "0")
        sb.Replace("@GongBokji", "0")
        sb.Replace("@Feu", "0")
        sb.Replace("@GongGa", Gongkyoga.ToString)
        sb.Replace("@Vat", "0")
        sb.Replace("@Surip", "0")
        sb.Replace("@Baeksul", "0")
        sb.Replace("@Saeyak", Vat.ToString)
        sb.Replace("@NoGongGa", "0")
        sb.Replace("@NoSurip", "0")
        sb.Replace("@NoBaeksul", "0")
        sb.Replace("@Dosu", "''")
        sb.Replace("@SangTae", "''")
        sb.Replace("@Recycle", "''")
        sb.Replace("@GoodState", "''")
        sb.Replace("@GoodExpire", "#" & Me.ConvertForWrite(currentDr(1)) & "#")
        sb.Replace("@CompNo", "?")

        Return (sb.ToString)

    End Function


    ''' <summary>
    ''' OleDb binds "?" markers by position, not by name. These ten values must therefore be added
    ''' in the order their markers appear in MakeCmd1: JunpoNo, Dan, JanPrice, Price, PanPrice, Jan,
    ''' LotNo, Card_No, Bigo, CompNo. Every value is passed as a string.
    ''' </summary>
    Private Sub MakeOleDbParams(ByVal vatYn As Boolean, ByVal currentDr As DataRow, ByVal cmd As OleDb.OleDbCommand)

        ' Clearing is needed because the same command is reused for the second entry.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@JunpoNo", Convert.ToString(currentDr(2)))
        cmd.Parameters.AddWithValue("@Dan", Convert.ToString(currentDr(11)))
        cmd.Parameters.AddWithValue("@JanPrice", Convert.ToString(currentDr(12)))
        cmd.Parameters.AddWithValue("@Price", Convert.ToString(currentDr(13)))
        cmd.Parameters.AddWithValue("@PanPrice", Convert.ToString(currentDr(17)))
        cmd.Parameters.AddWithValue("@Jan", Convert.ToString(currentDr(18)))
        cmd.Parameters.AddWithValue("@LotNo", Convert.ToString(currentDr(14)))
        cmd.Parameters.AddWithValue("@Card_No", Convert.ToString(modCommon.SetInfo.VatBigo))

        If vatYn Then
            cmd.Parameters.AddWithValue("@Bigo", Convert.ToString(modCommon.SetInfo.ItemNameVat))
        Else
            cmd.Parameters.AddWithValue("@Bigo", Convert.ToString(modCommon.SetInfo.ItemNameNoVat))
        End If

        cmd.Parameters.AddWithValue("@CompNo", Convert.ToString(modCommon.SetInfo.CompNo))

    End Sub


    ''' <summary>
    ''' Supplies every placeholder of MakeCmd by name, so the order of the Add calls does not
    ''' matter. AddWithValue takes the type from each .NET value, which is why the 0D literals send
    ''' zeros as Decimal. Unlike the OleDb path, Aldavel_Datetime and GoodExpire get empty strings
    ''' rather than the date.
    ''' </summary>
    Private Sub MakeParams(ByVal Gongkyoga As Decimal, ByVal Vat As Decimal, ByVal vatYn As Boolean, ByVal currentDr As DataRow, ByVal cmd As SqlClient.SqlCommand)


        cmd.Parameters.Clear()
        ' JunpoDate is sent as the slash-separated text from ConvertForWrite, not as a DateTime.
        cmd.Parameters.AddWithValue("@JunpoDate", Me.ConvertForWrite(currentDr(1)))
        cmd.Parameters.AddWithValue("@JunpoNo", currentDr(2))
        cmd.Parameters.AddWithValue("@JunpoOrder", currentDr(4))
        cmd.Parameters.AddWithValue("@CustKey", "1")
        cmd.Parameters.AddWithValue("@WorukdaeName", "")
        cmd.Parameters.AddWithValue("@GongYangDamdangName", 1)
        cmd.Parameters.AddWithValue("@Custom1", "")
        cmd.Parameters.AddWithValue("@Custom2", Gongkyoga)
        cmd.Parameters.AddWithValue("@Custom3", Vat)
        cmd.Parameters.AddWithValue("@Custom", 0D)
        cmd.Parameters.AddWithValue("@User_id", 0D)
        cmd.Parameters.AddWithValue("@UpdateTime", 0D)
        cmd.Parameters.AddWithValue("@Dc", 0D)
        cmd.Parameters.AddWithValue("@NapPumDate", "")
        cmd.Parameters.AddWithValue("@ItemCode", "")
        cmd.Parameters.AddWithValue("@ItemName", "")
        cmd.Parameters.AddWithValue("@Quan", CStr(modCommon.SetInfo.VatYongSu))
        cmd.Parameters.AddWithValue("@Dan", currentDr(11))
        cmd.Parameters.AddWithValue("@JanPrice", currentDr(12))
        cmd.Parameters.AddWithValue("@Price", currentDr(13))
        cmd.Parameters.AddWithValue("@PanPrice", currentDr(17))
        cmd.Parameters.AddWithValue("@Jan", currentDr(18))
        cmd.Parameters.AddWithValue("@LotNo", currentDr(14))
        ' IIf returns Object, so the 1 or 0 is sent as a boxed Integer.
        cmd.Parameters.AddWithValue("@Vat_YN", IIf(vatYn, 1, 0))
        cmd.Parameters.AddWithValue("@Card_No", modCommon.SetInfo.VatBigo)
        cmd.Parameters.AddWithValue("@Approval_No", "")
        cmd.Parameters.AddWithValue("@Aldavel_Datetime", "")
        cmd.Parameters.AddWithValue("@Memo", "")
        cmd.Parameters.AddWithValue("@Aldavel_YN", "")
        cmd.Parameters.AddWithValue("@Aldavel_Store_Code", "")

        If vatYn Then
            cmd.Parameters.AddWithValue("@Bigo", modCommon.SetInfo.ItemNameVat)
        Else
            cmd.Parameters.AddWithValue("@Bigo", modCommon.SetInfo.ItemNameNoVat)
        End If

        cmd.Parameters.AddWithValue("@Aldavel_Jan", "")
        cmd.Parameters.AddWithValue("@Aldavel_DanPrice", "")
        cmd.Parameters.AddWithValue("@Aldavel_Price", "")
        cmd.Parameters.AddWithValue("@YongSu", "")
        cmd.Parameters.AddWithValue("@Aldavel_YongSu", "")
        cmd.Parameters.AddWithValue("@MisuPrice", "")
        cmd.Parameters.AddWithValue("@SanCode", "")
        cmd.Parameters.AddWithValue("@Buga", 0D)
        cmd.Parameters.AddWithValue("@Junki", 0D)
        cmd.Parameters.AddWithValue("@Injeung", 0D)
        cmd.Parameters.AddWithValue("@Bokji", 0D)
        cmd.Parameters.AddWithValue("@Guangao", 0D)
        cmd.Parameters.AddWithValue("@Guan", 0D)
        cmd.Parameters.AddWithValue("@GongBokji", 0D)
        cmd.Parameters.AddWithValue("@Feu", 0D)
        cmd.Parameters.AddWithValue("@GongGa", Gongkyoga)
        cmd.Parameters.AddWithValue("@Vat", 0D)
        cmd.Parameters.AddWithValue("@Surip", 0D)
        cmd.Parameters.AddWithValue("@Baeksul", 0D)
        cmd.Parameters.AddWithValue("@Saeyak", Vat)
        cmd.Parameters.AddWithValue("@NoGongGa", 0D)
        cmd.Parameters.AddWithValue("@NoSurip", 0D)
        cmd.Parameters.AddWithValue("@NoBaeksul", 0D)
        cmd.Parameters.AddWithValue("@Dosu", "")
        cmd.Parameters.AddWithValue("@SangTae", "")
        cmd.Parameters.AddWithValue("@Recycle", "")
        cmd.Parameters.AddWithValue("@GoodState", "")
        cmd.Parameters.AddWithValue("@GoodExpire", "")
        cmd.Parameters.AddWithValue("@CompNo", modCommon.SetInfo.CompNo)

    End Sub
End Class
