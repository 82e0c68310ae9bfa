Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text
Imports System.Windows.Forms.MessageBox
Public Class clsDbDrWait : Inherits clsDb
    ''' <summary>
    ''' dFrom and dTo start at today and bound the date range used by WaitListDataTable. The two
    ''' property setters keep dFrom no later than dTo.
    ''' </summary>
    Dim dFrom As DateTime = Today
    Dim dTo As DateTime = Today
    Enum eHowSearchWait As Byte
        dNodDate
        OutdDate
    End Enum
    ''' <summary>
    ''' 제공일수 is 21 by default and 14 when SetInfo.수주를견적으로대체 is set. It caps A.Code3 in the list
    ''' queries, is written into each saved row's Code3, and goes into the gu column of the new
    ''' DrWaits row.
    ''' </summary>
    Dim 제공일수 As Integer = 21
    Public Sub New()
        MyBase.New()
        If SetInfo.수주를견적으로대체 Then
            제공일수 = 14
        End If
    End Sub

    ''' <summary>
    ''' MakeSqlGetDrWait builds the query and the inherited SelectDataTable runs it. The rows stay
    ''' in DTselect for the caller, and the Boolean only reports whether the select succeeded.
    ''' </summary>
    Public Function GetWait(ByVal Code As Integer, ByVal dDate As String) As Boolean
        If SelectDataTable(MakeSqlGetDrWait(Code, dDate)) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Runs two updates rather than deleting rows. The first restamps dDate on the DrWaits rows
    ''' with Gu = 1 for this id4cPC, using the long date format of dDate. The second zeroes Total,
    ''' TotalTax and TotalAll in the year table named by rcode(dDate). Both append MakeSujuname text
    ''' as a raw condition, so that text must form valid SQL.
    ''' </summary>
    Public Sub DeleteWait(ByVal Code As Integer, ByVal dDate As String)
        Dim sql As String
        sql = _
                "Update DrWaits Set dDate = '" & util.dDateLong(CDate(dDate)) & _
               "' Where id4cPC = " & Code.ToString() & _
               " AND Gu = 1 AND " & MakeSujuname()
        DeleteRow(sql)

        ' The table name comes from the first two characters of dDate. For example, a dDate
        ' starting "24" targets eWaitCode & "24".
        sql = "Update " & rcode(dDate) & " Set " & _
               "Total=0" & _
                    ",TotalTax = 0" & _
                    ",TotalAll = 0" & _
               " Where  ddate = '" _
               & QuoteText(dDate) & "' AND id4cPC = " & Code.ToString() & _
               " AND Gu = 1 AND " & MakeSujuname()
        DeleteRow(sql)
    End Sub
    ''' <summary>
    ''' Counts DrWaits rows with this id4cPC and dDate, with no Gu or MakeSujuname filter. Any match
    ''' gives False, so deletion is allowed only when the count is zero.
    ''' </summary>
    Public Function CanDelete(ByVal code As Integer, ByVal dDate As String) As Boolean
        Dim sql As String = "Select Count(*) From DrWaits Where id4cPC = " & code.ToString() & _
                            " AND dDate = '" & QuoteText(dDate) & "'"
        If CInt(FindScalar(sql)) > 0 Then
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' Setting the start past the current end drags the end along. For example, setting the 10th
    ''' while dTo is the 5th makes both the 10th.
    ''' </summary>
    Public Property WaitDateFrom() As DateTime
        Get
            Return dFrom
        End Get
        Set(ByVal Value As DateTime)
            dFrom = Value
            If dTo < Value Then
                dTo = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Mirrors WaitDateFrom: an end earlier than dFrom pulls dFrom back to the same value, so the
    ''' range never inverts.
    ''' </summary>
    Public Property WaiteDateTo() As DateTime
        Get
            Return dTo
        End Get
        Set(ByVal Value As DateTime)
            If dFrom > Value Then
                dFrom = Value
            End If
            dTo = Value
        End Set
    End Property
    ''' <summary>
    ''' Runs the date-range query first and hands the resulting table to clsWaitHeaders_List, which
    ''' returns the header table.
    ''' </summary>
    Public Function HeaderDt() As DataTable
        Dim Hclass = New clsWaitHeaders_List(WaitListDataTable())
        Return Hclass.HeaderDT()

    End Function
    ''' <summary>
    ''' Both branches return DTselect. When the select fails, the caller gets whatever the inherited
    ''' table holds at that moment.
    ''' </summary>
    Public Function WaitListDataTable() As DataTable
        If Me.SelectDataTable(MakeWaitList(dFrom, dTo)) Then
            Return Me.DTselect
        End If
        Return Me.DTselect

    End Function
    ''' <summary>
    ''' Gives eWaitCode plus the last two digits of dFrom's year; for 2024 that is eWaitCode &amp;
    ''' "24". It depends on dFrom, not today, so WaitDateFrom also decides which year table
    ''' SaveWaitData updates, the RDate filter in ComStr, and the code2 filter in CalculateNextId.
    ''' </summary>
    Private ReadOnly Property pre_rCode() As String
        Get
            Return eWaitCode & CStr(dFrom.Year).Substring(2, 2)
        End Get
    End Property
    Private ReadOnly Property rcode(ByVal ddate As String) As String
        Get
            Return eWaitCode & ddate.Substring(0, 2)
        End Get
    End Property
    ''' <summary>
    ''' The SujuName and PosName text from SetInfo is used directly as a WHERE condition in the
    ''' select, update and list queries.
    ''' </summary>
    Private Function MakeSujuname() As String
        Return SetInfo.SujuName & " " & SetInfo.PosName
    End Function
    Private Function MakeDidBy() As String
        Return MakeSujuname() & SPACE(1) & config.x가상시계.ToString()
    End Function
    ''' <summary>
    ''' QuoteText doubles the quotes in dDate. The clause starts with " Where" because ComStr
    ''' splices it in directly after the last join condition.
    ''' </summary>
    Private Function MakeSqlGetDrWait(ByVal code As Integer, ByVal dDate As String) As String
        Dim Str As String = " Where A.id4cPC = " & code.ToString & " AND A.dDate = '" _
                    & QuoteText(dDate) & "' AND " & MakeSujuname()

        Return ComStr(Str)

    End Function
    ''' <summary>
    ''' dDateStr formats both ends, so the range is an inclusive comparison on the stored dDate
    ''' text.
    ''' </summary>
    Private Function MakeWaitList(ByVal fromDate As Date, ByVal toDate As Date) As String

        Dim Str As String = _
            " Where A.dDate >= '" & dDateStr(fromDate) & _
            "' AND A.dDate <= '" & dDateStr(toDate) & "' AND " & MakeSujuname()

        Return ComStr(Str)
    End Function
    ''' <summary>
    ''' The Str argument must begin with " Where". ComStr appends it right after the Code3 cap that
    ''' ends the DrHeader join, then adds the salesperson filter. All callers therefore share the
    ''' same joins, the 제공일수 cap and the A.dDate ordering.
    ''' </summary>
    Private Function ComStr(ByVal Str As String) As String
        Dim sawonText As String

        sawonText = ""
        ' Limits results to rows whose DrHeader salesperson equals the current SetInfo.SawonCode.
        sawonText = "H.sawon = " & SetInfo.SawonCode.ToString() & " "
        Dim sBuild As New StringBuilder(200)
        sBuild.Append("Select A.* ")
        sBuild.Append(",dbo.chssawon(H.sawon,1) as sawontitle, ")
        sBuild.Append(" dbo.v_Client1.ChName as CHNAME , dbo.v_Client1.JangName as JangName ,dbo.v_Client1.renum as ReNum ")
        sBuild.Append(",dbo.v_Client1.reName as ReName ,F.toName ")
        sBuild.Append(" From " & SetInfo.SawonTitleName & " B ")
        sBuild.Append(" INNER JOIN DrWaits A ON A.code1 = B.code1 And A.code2 = B.code2 And A.code4 = B.code4 ")
        sBuild.Append(" Inner Join ")
        ' The order subquery takes only OrderHeader rows whose RDate equals pre_rCode, so the year
        ' of dFrom also narrows every lookup.
        sBuild.Append(" (select O.*,S.toName from OrderHeader O inner join " & ShopTo_dbName & "  S ON O.Cotact1 = S.toName2 Where O.RDate = '" & Me.pre_rCode & "') F ")
        sBuild.Append(" On B.ID4oPto = F.id4cto ")
        sBuild.Append(" Inner Join v_Client1 on B.Code1 = v_client1.id4cvendor ")
        sBuild.Append(" Inner Join DrOuts WH on A.code4 = WH.code4 ")
        sBuild.Append(" Inner Join DrHeader H On WH.id4chead = H.id4chead ")
        ' The Code3 cap becomes part of the DrHeader ON condition, and Str then opens the WHERE
        ' clause.
        sBuild.Append(" AND A.Code3 <= " & CStr(제공일수) & Str & " AND " & sawonText)
        sBuild.Append(" Order By A.dDate")
        Return sBuild.ToString
    End Function
    ''' <summary>
    ''' Doubles each single quote before the value is placed inside quotes, so "a'b" becomes "a''b".
    ''' Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function QuoteText(ByVal text As String) As String
        If text Is Nothing Then
            Return text
        End If
        Return text.Replace("'", "''")
    End Function
    '*****************신규등록 관련
    Private Property dNO As Integer
    ''' <summary>
    ''' Takes two maxima of today's dno: one over DrWaits rows whose code2 equals pre_rCode, one
    ''' over rows from this machine's MacAddress. The next number is the larger plus one; maxima of
    ''' 4 and 7 give 8. The Integer comes back boxed as Object.
    ''' </summary>
    Private Function CalculateNextId() As Object
        Dim dNo1 As Integer = 0, dNo2 As Integer = 0
        Dim sql As String = "Select Max(dno) From DrWaits where code2 = " & _
                                          "'" & pre_rCode & "' AND dDate = '" & dDateStr(SetInfo.Today) & "'"
        dNo1 = CInt(FindScalar(sql))

        Dim SQl2 As String = "Select Max(dno) From DrWaits where dDate = " & _
                                      "'" & dDateStr(SetInfo.Today) & "' AND macAddress = '" & SetInfo.MacAddress & "'"
        dNo2 = CInt(FindScalar(SQl2))

        If dNo1 > dNo2 Then Return dNo1 + 1
        Return dNo2 + 1
    End Function
    ''' <summary>
    ''' Requires Dt to hold at least one row, because Code1 is read from row 0. Within one
    ''' transaction it clears this machine's WaitNumber entry for the number, inserts the DrWaits
    ''' row, marks each row in the year table, and records the number in WaitNumber. Any exception
    ''' rolls everything back. An Xdb value other than "Access" or "Sql" matches no case, and the
    ''' function returns False.
    ''' </summary>
    Public Function SaveWaitData(ByVal Dt As DataTable) As Boolean
        Dim afg As Boolean
        ' The number is computed before the connection and transaction open, so the reads run
        ' outside the transaction.
        dNO = CInt(CalculateNextId())
        Select Case SetInfo.Xdb
            Case "Access"
                If Connect Then
                    Dim tran As OleDbTransaction = MdbConn.BeginTransaction(IsolationLevel.ReadCommitted)

                    Dim Command As OleDbCommand = New OleDbCommand
                    Command.Connection = MdbConn
                    Command.Transaction = tran

                    Try
                        ' Removing any existing WaitNumber entry for this machine, date and number
                        ' first keeps the final insert from adding a second copy.
                        Dim Query As String = "DELETE from WaitNumber " & _
                           " WHere MacAddress = @MacAddress AND dDate = '" & dDateStr(SetInfo.Today) & "' AND " & _
                             "Code = " & dNO.ToString
                        Command.CommandText = Query
                        Command.Parameters.Clear()
                        Command.Parameters.AddWithValue("@MacAddress", SetInfo.MacAddress)
                        Command.ExecuteNonQuery()


                        Query = "Insert into DrWaits (dDATE,gu" & _
                            ",Code,dNO,Code1," & _
                            "macAddress,dDATE2,oCode4,Code2) values(" & "'" & _
                        util.dDateLong(SetInfo.Today) & "'," & _
                         CStr(제공일수) & "," & _
                        dNO.ToString() & "," & _
                        "@Code1,@DidBy," & SetInfo.SawonCode.ToString() & ")"

                        Command.CommandText = Query
                        Command.Parameters.Clear()
                        Command.Parameters.AddWithValue("@Code1", Dt.Rows.Item(0).Item("Code1"))
                        Command.Parameters.AddWithValue("@DidBy", MakeDidBy())
                        Command.ExecuteNonQuery()

                        ' The CommandText is set once here. MakeCommand clears and re-adds the
                        ' parameters for every row, so each execution gets only that row's values.
                        Query = "UPDATE " & pre_rCode & _
                                " SET Gu = 1 WHere Gu = 0 AND Code4 = @Code4"
                        Command.CommandText = Query
                        Dim LoopCount As Integer
                        For LoopCount = 0 To Dt.Rows.Count - 1
                            ' The assigned number and today's date are written back into the
                            ' caller's rows. MakeCommand also sets their Code3, so the caller's
                            ' table reflects what was saved.
                            Dt.Rows(LoopCount).Item("dno") = dNO
                            Dt.Rows(LoopCount).Item("dDate") = dDateStr(SetInfo.Today)
                            MakeCommand(Dt.Rows(LoopCount), Command)

                            Command.ExecuteNonQuery()
                        Next

                        ' The Select-without-From form inserts exactly one row holding this
                        ' machine, today and dNO.
                        Query = "Insert into WaitNumber (macaddress" & _
                            ",dDate,Code) Select " & _
                            "@MacAddress," & _
                            "'" & dDateStr(SetInfo.Today) & "'," & _
                            CStr(dNO)
                        Command.CommandText = Query
                        Command.Parameters.Clear()
                        Command.Parameters.AddWithValue("@MacAddress", SetInfo.MacAddress)
                        Command.ExecuteNonQuery()
                        tran.Commit()
                        afg = True

                    Catch ex As Exception
                        ' The rollback undoes the delete, the inserts and the row updates
                        ' together. afg then reports False after the error message is shown.
                        tran.Rollback()
                        Show(ex.Message)
                        afg = False
                    Finally
                        ' Close runs after both commit and rollback, so the connection is released
                        ' before the result is returned.
                        Me.Close()
                    End Try
                    Return afg

                Else
                    Show("새로등록할수없습니다", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)

                    Return False

                End If
            ' Follows the same four steps as the Access branch, using SqlClient named parameters
            ' and MakeCommandSql.
            Case "Sql"


                If Connect Then
                    Dim tran As SqlTransaction = SqlConn.BeginTransaction(IsolationLevel.ReadCommitted)

                    Dim Command As SqlCommand = New SqlCommand
                    Command.Connection = SqlConn
                    Command.Transaction = tran

                    Try
                        Dim Query As String = "DELETE from WaitNumber " & _
                           " WHere MacAddress = @MacAddress AND dDate = '" & dDateStr(SetInfo.Today) & "' AND " & _
                             "Code = " & dNO.ToString
                        Command.CommandText = Query
                        Command.Parameters.Clear()
                        Command.Parameters.AddWithValue("@MacAddress", SetInfo.MacAddress)
                        Command.ExecuteNonQuery()


                        Query = "Insert into DrWaits (dDATE,gu" & _
                            ",Code,dNO,Code1," & _
                            "macAddress,dDATE2,oCode4,Code2) values(" & "'" & _
                        util.dDateLong(SetInfo.Today) & "'," & _
                         CStr(제공일수) & "," & _
                        dNO.ToString() & "," & _
                        "@Code1,@DidBy," & SetInfo.SawonCode.ToString() & ")"

                        Command.CommandText = Query
                        Command.Parameters.Clear()
                        Command.Parameters.AddWithValue("@Code1", Dt.Rows.Item(0).Item("Code1"))
                        Command.Parameters.AddWithValue("@DidBy", MakeDidBy())
                        Command.ExecuteNonQuery()

                        Dim LoopCount As Integer
                        For LoopCount = 0 To Dt.Rows.Count - 1
                            ' The statement text is the same on every pass. It is rebuilt inside
                            ' the loop, and MakeCommandSql then replaces the parameters.
                            Query = "UPDATE " & pre_rCode & util.SPACE(1) & _
                            " SET Gu = 1 WHere Gu = 0 AND Code4 = @Code4"

                            Dt.Rows(LoopCount).Item("dno") = dNO
                            Dt.Rows(LoopCount).Item("dDate") = dDateStr(SetInfo.Today)
                            Command.CommandText = Query
                            MakeCommandSql(Dt.Rows(LoopCount), Command)

                            Command.ExecuteNonQuery()
                        Next

                        Query = "Insert into WaitNumber (macaddress" & _
                            ",dDate,Code) Select " & _
                            "@MacAddress," & _
                            "'" & dDateStr(SetInfo.Today) & "'," & _
                            CStr(dNO)
                        Command.CommandText = Query
                        Command.Parameters.Clear()
                        Command.Parameters.AddWithValue("@MacAddress", SetInfo.MacAddress)
                        Command.ExecuteNonQuery()
                        tran.Commit()
                        afg = True

                    Catch ex As Exception
                        tran.Rollback()
                        Show(ex.Message)
                        afg = False
                    Finally
                        Me.Close()
                    End Try
                    Return afg

                Else
                    Show("새로등록할수없습니다")

                    Return False

                End If

        End Select

    End Function
    Private Sub MakeCommand(ByVal HR As DataRow, ByVal a As OleDbCommand)
        a.Parameters.Clear()
        '우선순위
        HR.Item("Code3") = 제공일수
        '수주번호
        a.Parameters.Add("@Code4", OleDbType.Integer).Value = HR.Item("Code4")
        '번호
        a.Parameters.Add("@Code3", OleDbType.Integer).Value = dNO
        '등록일자
        a.Parameters.Add("@rDate", OleDbType.VarChar, 8).Value = dDateStr(SetInfo.Today)
        '미출고 
        a.Parameters.Add("@UnOut", OleDbType.Integer).Value = HR.Item("UnOut")

        '거래처번호
        a.Parameters.Add("@id4ccode", OleDbType.Integer).Value = HR.Item("Code1")
        '납기일자
        a.Parameters.Add("@dDate2", OleDbType.Integer).Value = HR.Item("dDate2")

        '납품처

        a.Parameters.Add("@Premier", OleDbType.VarChar, 255).Value = MakeDidBy()

        '금액
        a.Parameters.Add("@Qty", OleDbType.Decimal, 17, 4).Value = HR.Item("Qty")
        '체불금액
        a.Parameters.Add("@UnPaid", OleDbType.Decimal, 17, 4).Value = HR.Item("UnPaid")
        '부가세 
        If HR.Item("Total2") > 0 Then
            ' When Total2 is positive, Total1 is recomputed as Qty times UnPaid rather than taken
            ' from the row. For example, Qty 3 and UnPaid 1500 send 4500.
            a.Parameters.Add("@Total1", OleDbType.Decimal, 18, 2).Value = HR.Item("Qty") * HR.Item("UnPaid")
        Else
            a.Parameters.Add("@Total1", OleDbType.Decimal, 18, 2).Value = HR.Item("Total1")
        End If
        '부가세 적용외
        a.Parameters.Add("@Total2", OleDbType.Decimal, 17, 2).Value = HR.Item("Total2")

        '거래처이동 사유 
        a.Parameters.Add("@Sort1", OleDbType.Integer).Value = HR.Item("Sort1")
        ' The salesperson comes from each row, not from SetInfo.SawonCode.
        a.Parameters.Add("@SawonCode", OleDbType.Integer).Value = HR.Item("SawonCode")
        '합계
        a.Parameters.Add("@Tex", OleDbType.Decimal, 17, 4).Value = HR.Item("Tex")
        '기타사항
        a.Parameters.Add("@ETC", OleDbType.VarChar, 4000).Value = HR.Item("ETC")
        '출고와 연결
        a.Parameters.Add("@code2", OleDbType.Integer).Value = HR.Item("code2")

    End Sub
    Private Sub MakeCommandSql(ByVal HR As DataRow, ByVal a As SqlCommand)
        a.Parameters.Clear()
        '우선순위
        HR.Item("Code3") = 제공일수
        '번호
        a.Parameters.AddWithValue("@Code3", Me.dNO)
        '수주번호
        a.Parameters.AddWithValue("@Code4", HR.Item("Code4"))
        '등록일자
        a.Parameters.AddWithValue("@rDate", dDateStr(SetInfo.Today))
        '미출고 
        a.Parameters.AddWithValue("@UnOut", HR.Item("UnOut"))

        '거래처번호
        a.Parameters.AddWithValue("@id4ccode", HR.Item("Code1"))
        '납기일자
        a.Parameters.AddWithValue("@dDate2", HR.Item("dDate2"))
        '기본출하일자
        a.Parameters.AddWithValue("@dDate3", HR.Item("dDate3"))

        '납품처

        a.Parameters.AddWithValue("@Premier", MakeDidBy)

        '금액
        a.Parameters.AddWithValue("@Qty", HR.Item("Qty"))
        '체불금액
        a.Parameters.AddWithValue("@UnPaid", HR.Item("UnPaid"))
        '부가세 
        a.Parameters.AddWithValue("@Total1", HR.Item("Total1"))

        '부가세 적용외
        a.Parameters.AddWithValue("@Total2", HR.Item("Total2"))

        '거래처이동 사유 
        a.Parameters.AddWithValue("@Sort1", HR.Item("Sort1"))
        ' The salesperson is read per row here too, unlike the header insert, which uses
        ' SetInfo.SawonCode.
        a.Parameters.AddWithValue("@SawonCode", HR.Item("SawonCode"))
        '합계
        a.Parameters.AddWithValue("@Tex", HR.Item("Tex"))
        '기타사항
        a.Parameters.AddWithValue("@ETC", HR.Item("ETC"))
        '출고와 연결
        a.Parameters.AddWithValue("@code2", HR.Item("code2"))

    End Sub
End Class
