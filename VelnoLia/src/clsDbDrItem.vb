' Reads and writes rows of the Dritem table on top of clsDb, sending each command to either an OLE
' DB connection (SetInfo.Xdb = "mdb") or a SQL Server connection (SetInfo.Xdb = "mssql"). NewCode
' and Update each open with Connect and end with Close, and they report failures as a message box
' plus -1 or False instead of throwing. Searches hand a where fragment from sbSqlWhere to the base
' SelectDataTable or Find, and Find_Select then narrows the result to one row held in InfoSearch.
' Update takes a Collection keyed by labels and either writes its values into SQL text (mdb) or
' binds them as parameters (mssql).
Imports System.Text
Imports System.Data.OleDb

Public Class clsDbDrItem
    Inherits clsDb

    ''' <summary>
    ''' Set from the optional FindWithSpecialCode argument by the search methods and read later by
    ''' sbSqlWhere, so it must be set before sbSqlWhere runs. Find(Integer) does not set it and
    ''' inherits whatever the previous search left.
    ''' </summary>
    Private IsUseSpeicalCode As Boolean = True
    ''' <summary>
    ''' Assigned only on Find_Select's success paths, so after a failed call it still holds the row
    ''' from an earlier success.
    ''' </summary>
    Private InfoSearch As DataRow

    Public Overloads ReadOnly Property Info() As DataRow
        Get
            Return MyBase.Info
        End Get
    End Property

    ''' <summary>
    ''' Passes the table name "Dritem" to the base delete.
    ''' </summary>
    Public Overloads Sub DeleteRow(ByVal code As Integer)
        MyBase.DeleteRow(code, "Dritem")
    End Sub

    ''' <summary>
    ''' Returns -1 when Connect fails, when Xdb is neither "mdb" nor "mssql", when any step throws,
    ''' or when the scalar read is DBNull. Otherwise it returns the value read by the final query.
    ''' </summary>
    Public Overloads Function NewCode() As Integer
        Dim ihap As Integer

        Dim sbNewCode As New StringBuilder(500)
        Dim sbSearch As New StringBuilder(100)
        Dim sbMax As New StringBuilder(100)

        ' The three statements run in this order on one open connection. The insert comes first,
        ' and the maximum jrnum is then taken from drmast, not Dritem, counting only rows whose
        ' bigo does not contain the text checked.
        sbNewCode.Append("insert into Dritem(bigo) values('')" & vbCrLf)
        sbMax.Append("select max(jrnum) from drmast" & vbCrLf)
        sbMax.Append(" where bigo not like '%checked%'" & vbCrLf)

        sbSearch.Append("SELECT * FROM Dritem where jrnum=@pCode")

        If Connect() = True Then

            Try
                If SetInfo.Xdb = "mdb" Then
                    Dim cmd As OleDbCommand
                    cmd = New OleDbCommand(sbNewCode.ToString, MdbConn)

                    cmd.ExecuteNonQuery()

                    cmd = New OleDbCommand(sbMax.ToString, MdbConn)
                    Dim maxCode As Object = cmd.ExecuteScalar()

                    cmd = New OleDbCommand(sbSearch.ToString, MdbConn)
                    cmd.CommandType = CommandType.Text
                    ' OLE DB binds parameters by position rather than by name, which works here
                    ' because the query has only one parameter.
                    cmd.Parameters.AddWithValue("@pCode", maxCode)

                    Dim result As Object
                    result = cmd.ExecuteScalar()

                    If result Is DBNull.Value Then   ''<= 검색에 실패한 경우
                        ihap = -1
                    Else
                        ' ExecuteScalar returns the first column of the first row of SELECT *, so
                        ' the column order of Dritem decides which value is converted implicitly
                        ' to Integer here.
                        ihap = result
                    End If

                ElseIf SetInfo.Xdb = "mssql" Then
                    Dim cmd As SqlClient.SqlCommand
                    cmd = New SqlClient.SqlCommand(sbNewCode.ToString, SqlConn)
                    cmd.ExecuteNonQuery()

                    cmd = New SqlClient.SqlCommand(sbMax.ToString, SqlConn)
                    Dim maxCode As Object = cmd.ExecuteScalar()

                    cmd = New SqlClient.SqlCommand(sbSearch.ToString, SqlConn)
                    cmd.Parameters.AddWithValue("@pCode", maxCode)

                    Dim result As Object

                    result = cmd.ExecuteScalar()

                    If result Is DBNull.Value Then   ''<= 검색에 실패한 경우
                        ihap = -1
                    Else
                        ihap = result
                    End If

                Else
                    ihap = -1

                End If
            Catch ex As Exception
                ' The Catch does not leave the method, so Close below still runs after an error.
                System.Windows.Forms.MessageBox.Show(ex.Message.ToString)
                ihap = -1
            End Try
            Close()
        Else
            ihap = -1
        End If

        Return ihap

    End Function

    ''' <summary>
    ''' Returns True whenever the command runs without an exception, whatever the number of rows it
    ''' affected. The Finally block closes the connection even after the Returns inside Try. If
    ''' Connect fails, nothing is closed and False is returned.
    ''' </summary>
    Public Overloads Function Update(ByVal data As Collection) As Boolean
        Dim sb As New StringBuilder(5000)

        Update = False
        If Connect() = True Then

            Try
                If SetInfo.Xdb = "mdb" Then
                    Dim cmd As OleDbCommand
                    ' sbSqlUpdate_MdbString appends the statement to the same builder passed in
                    ' and returns that builder.
                    cmd = New OleDbCommand(sbSqlUpdate_MdbString(data, sb).ToString, MdbConn)
                    cmd.ExecuteNonQuery()

                    Return True
                ElseIf SetInfo.Xdb = "mssql" Then
                    Dim cmd As SqlClient.SqlCommand
                    cmd = New SqlClient.SqlCommand(sbSqlUpdate_MssqlString(), SqlConn)
                    ' Parameters are attached after the command is created. The helper clears them
                    ' first, so the list does not build up.
                    sbSqlUpdate_MssqlCollection(data, cmd)
                    cmd.ExecuteNonQuery()
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message.ToString)
                Return False
            Finally
                Close()
            End Try
        End If
        Return False
    End Function

    ''' <summary>
    ''' Writes a recomputed 단가 into the shared base row before returning it, so later reads through
    ''' Info() also see that value. The inputs are today's date formatted by util.DTOC, the literal
    ''' 3, the row's 처리 converted by CInt, GuraeKey and SetInfo.SawonCode.
    ''' </summary>
    Public Overloads ReadOnly Property Info(ByVal GuraeKey As Integer) As DataRow
        Get
            MyBase.Info.Item("단가") = POSutil.POS단가처리(util.DTOC(Today, False, 0), 3, CInt(MyBase.Info("처리")), GuraeKey, SetInfo.SawonCode)
            Return MyBase.Info
        End Get
    End Property

    Public ReadOnly Property Code() As Integer
        Get
            ' Implicitly converts the current row's pkjrnum, the same key that the update
            ' statements filter on.
            Dim iHap As Integer = MyBase.Info("pkjrnum")

            Code = iHap
        End Get
    End Property

    Public Overloads Function DTselect() As DataTable

        DTselect = MyBase.DTselect()

    End Function

    Public ReadOnly Property InfoSelect() As DataRow
        Get
            InfoSelect = InfoSearch
        End Get
    End Property

    ''' <summary>
    ''' Sends its fixed fragment straight to the base SelectDataTable, bypassing sbSqlWhere and
    ''' leaving IsUseSpeicalCode as it was.
    ''' </summary>
    Public Function SelectPartCode() As Boolean
        Dim strWhere As String

        strWhere = "and jrnum="

        If MyBase.SelectDataTable(strWhere) = True Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Overloads Function SelectDataTable(ByVal SearchKey As String, ByVal mhowsearch As clsSetInfo.eHowSearchItem, Optional ByVal FindWithSpecialCode As Boolean = True) As Boolean
        IsUseSpeicalCode = FindWithSpecialCode
        If MyBase.SelectDataTable(sbSqlWhere(SearchKey, mhowsearch)) = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' With more than one row, POSutil.POS품목검색 supplies the chosen code. With exactly one row, that
    ''' row is used, and with none the result is False. When the base query fails, no Return runs
    ''' and the Boolean result keeps its default False.
    ''' </summary>
    Public Overloads Function Find_Select(ByVal mSearchString As String, ByVal mhowSearch As clsSetInfo.eHowSearchItem, Optional ByVal FindWithSpecialcode As Boolean = True) As Boolean
        IsUseSpeicalCode = FindWithSpecialcode
        If MyBase.SelectDataTable(sbSqlWhere(mSearchString, mhowSearch)) = True Then
            If DTselect.Rows.Count > 1 Then
                Dim selectedCode As Integer
                ' Saves cfgFITEMCODE so that the FindFree override to 14 can be restored once the
                ' picker call returns.
                Dim cfg As Integer = cfgFITEMCODE
                If mhowSearch = clsSetInfo.eHowSearchItem.FindFree Then
                    cfgFITEMCODE = 14
                End If
                Dim searchResult() As String
                POSutil.POS품목검색(mSearchString, searchResult)
                If mhowSearch = clsSetInfo.eHowSearchItem.FindFree Then
                    cfgFITEMCODE = cfg
                End If
                ' The first string from the picker is converted implicitly, for example "1203"
                ' becomes 1203, which then filters DTselect by " jrnum=1203".
                selectedCode = searchResult(0)
                If selectedCode > 0 Then
                    Try
                        ' If no row matches the chosen code, indexing (0) throws, which shows
                        ' MsgError and returns False.
                        InfoSearch = DTselect.Select(" jrnum=" & selectedCode)(0)
                    Catch ex As Exception
                        MsgBox(MsgError)
                        Return False
                    End Try
                    Return True
                Else
                    Return False
                End If

            ElseIf DTselect.Rows.Count = 1 Then
                InfoSearch = DTselect.Rows(0)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Converts the number to text and searches in FindCode mode.
    ''' </summary>
    Public Overloads Function Find(ByVal Code As Integer) As Boolean
        If MyBase.Find(sbSqlWhere(CStr(Code), clsSetInfo.eHowSearchItem.FindCode)) = True Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Overloads Function Find(ByVal mSearchString As String, ByVal mHowSearch As clsSetInfo.eHowSearchItem, Optional ByVal FindWithSpecialCode As Boolean = True) As Boolean
        IsUseSpeicalCode = FindWithSpecialCode
        If MyBase.Find(sbSqlWhere(mSearchString, mHowSearch)) = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds the where text passed to the base searches: the fragment for the chosen mode, then
    ''' strSpecial, placed among fixed pieces. ConditionString, FindCode and FindPartCode append
    ''' SearchKey unchanged, while every other mode doubles apostrophes first.
    ''' </summary>
    Private Overloads Function sbSqlWhere(ByVal SearchKey As String, ByVal mhowSearch As clsSetInfo.eHowSearchItem) As String
        Dim sbWhere As StringBuilder
        Dim sbSql As StringBuilder
        Dim strSpecial As String

        sbWhere = New StringBuilder(100)
        sbSql = New StringBuilder(500)
        ' Escaped copy of the key, used only by FindCode2Like and only when SetInfo.FindBigoCode
        ' is set.
        Dim strBigo As String = "" & SearchKey.Replace("'", "''")
        If IsUseSpeicalCode Then
            strSpecial = ""
        Else
            strSpecial = ""
        End If

        Select Case mhowSearch
            Case clsSetInfo.eHowSearchItem.ConditionString
                sbWhere.Append(SearchKey)
            Case clsSetInfo.eHowSearchItem.FindCode
                ' A key made only of spaces is replaced so that no spaces reach the fragment.
                If SearchKey.Trim = "" Then
                    SearchKey = ""
                End If
                sbWhere.Append("" & SearchKey)
            Case clsSetInfo.eHowSearchItem.FindCode2
                sbWhere.Append("" & SearchKey.Replace("'", "''") & "")
            Case clsSetInfo.eHowSearchItem.FindCode2Like
                sbWhere.Append("" & SearchKey.Replace("'", "''") & IIf(SetInfo.FindBigoCode, strBigo, "") & "")
            Case clsSetInfo.eHowSearchItem.FindName
                sbWhere.Append("" & SearchKey.Replace("'", "''") & "")
            Case clsSetInfo.eHowSearchItem.FindFree
                ' FindFree appends the escaped key twice.
                sbWhere.Append("" & SearchKey.Replace("'", "''") & "" & SearchKey.Replace("'", "''") & "")
            Case clsSetInfo.eHowSearchItem.FindPartCode
                sbWhere.Append("" & SearchKey)
            Case Else
                sbWhere.Append("" & SearchKey.Replace("'", "''") & "")
        End Select

        sbSql.Append("")
        sbSql.Append("")
        sbSql.Append("")
        sbSql.Append("")
        sbSql.Append("")
        sbSql.Append("")
        sbSql.Append("")
        sbSql.Append("")
        sbSql.Append(sbWhere)
        sbSql.Append(strSpecial)
        sbSql.Append("")
        Return sbSql.ToString
    End Function

    Private Function sbSqlUpdate_MssqlString() As String
        Dim strSql As String = ""

        sbSqlUpdate_MssqlString = strSql

    End Function

    ''' <summary>
    ''' Appends one update statement to the caller's builder. Text values are quoted with
    ''' apostrophes doubled, for example it's becomes 'it''s'. Numeric values are written unquoted,
    ''' so they must already render as SQL numbers. Only the last SET clause has no trailing comma
    ''' before the where.
    ''' </summary>
    Private Function sbSqlUpdate_MdbString(ByVal data As Collection, ByVal sb As StringBuilder)
        sb.Append("update Dritem set " & vbCrLf)
        sb.Append("jukyo='" & Convert.ToString(data.Item("적요")).Replace("'", "''") & "'," & vbCrLf)
        sb.Append("po='" & Convert.ToString(data.Item("단위")).Replace("'", "''") & "'," & vbCrLf)
        sb.Append("baecha=" & data.Item("실속") & "," & vbCrLf)
        sb.Append("damdang='" & Convert.ToString(data.Item("담당")).Replace("'", "''") & "'," & vbCrLf)
        sb.Append("refitem='" & Convert.ToString(data.Item("RefItem")).Replace("'", "''") & "'," & vbCrLf)
        sb.Append("dukey=" & data.Item("Dukey") & "," & vbCrLf)
        sb.Append("bigu='" & Convert.ToString(data.Item("비구")).Replace("'", "''") & "'," & vbCrLf)
        sb.Append("actname='" & Convert.ToString(data.Item("프로젝트")).Replace("'", "''") & "'," & vbCrLf)
        sb.Append("junja='" & Convert.ToString(data.Item("전자")).Replace("'", "''") & "'," & vbCrLf)
        ' From here on, values are read with .ToString rather than Convert.ToString, so these keys
        ' must hold a value rather than Nothing.
        sb.Append("pumjun=" & data.Item("전표").ToString & "," & vbCrLf)
        sb.Append("disk='" & data.Item("보관").ToString.Replace("'", "''") & "'," & vbCrLf)
        sb.Append("agname='" & data.Item("arrange").ToString.Replace("'", "''") & "'," & vbCrLf)
        sb.Append("refitem2='" & data.Item("RefItem2").ToString.Replace("'", "''") & "'," & vbCrLf)
        sb.Append("bigu2='" & data.Item("비구2").ToString.Replace("'", "''") & "'," & vbCrLf)
        sb.Append("actname2='" & data.Item("프로젝트2").ToString.Replace("'", "''") & "'," & vbCrLf)
        sb.Append("mynum1=" & data.Item("금액").ToString & "," & vbCrLf)
        sb.Append("mynum2=" & data.Item("단가").ToString & "," & vbCrLf)
        sb.Append("myyul1=" & data.Item("율1").ToString & "," & vbCrLf)
        sb.Append("myyul2=" & data.Item("율2").ToString & "," & vbCrLf)
        sb.Append("pctcost=" & data.Item("pctcost").ToString & "," & vbCrLf)
        sb.Append("bojung1=" & data.Item("추가금액").ToString & "," & vbCrLf)
        sb.Append("parent='" & data.Item("구분").ToString.Replace("'", "''") & "'," & vbCrLf)
        sb.Append("paypercent=" & data.Item("수수료율").ToString & "," & vbCrLf)
        sb.Append("paycost=" & data.Item("수수료액").ToString & "," & vbCrLf)
        sb.Append("bentitle1='" & data.Item("코드").ToString.Replace("'", "''") & "'" & vbCrLf)
        ' Limits the update to the row whose jrnum equals the collection's pkjrnum.
        sb.Append("where jrnum=" & data.Item("pkjrnum"))
        Return sb
    End Function

    ''' <summary>
    ''' Adds one parameter per Collection key. Indexing a Collection by a missing key throws, so
    ''' every listed key must be present. AddWithValue infers each parameter's type from its value.
    ''' </summary>
    Private Sub sbSqlUpdate_MssqlCollection(ByVal data As Collection, ByVal cmd As SqlClient.SqlCommand)
        cmd.Parameters.Clear()
        ' SqlClient matches parameters by name, so the order in which they are added does not
        ' matter here.
        cmd.Parameters.AddWithValue("@jrnum", data("pkjrnum"))
        cmd.Parameters.AddWithValue("@Jukyo", data("적요"))
        cmd.Parameters.AddWithValue("@po", data("단위"))
        cmd.Parameters.AddWithValue("@baecha", data("실속"))
        cmd.Parameters.AddWithValue("@damdang", data("담당"))
        cmd.Parameters.AddWithValue("@refitem", data("RefItem"))
        cmd.Parameters.AddWithValue("@dukey", data("Dukey"))
        cmd.Parameters.AddWithValue("@bigu", data("비구"))
        cmd.Parameters.AddWithValue("@actname", data("프로젝트"))
        cmd.Parameters.AddWithValue("@junja", data("전자"))
        cmd.Parameters.AddWithValue("@pumjun", data("전표"))
        cmd.Parameters.AddWithValue("@disk", data("보관"))
        cmd.Parameters.AddWithValue("@Agname", data("arrange"))
        cmd.Parameters.AddWithValue("@refitem2", data("RefItem2"))
        cmd.Parameters.AddWithValue("@bigu2", data("비구2"))
        cmd.Parameters.AddWithValue("@actname2", data("프로젝트2"))
        cmd.Parameters.AddWithValue("@mynum1", data("금액"))
        cmd.Parameters.AddWithValue("@mynum2", data("단가"))
        cmd.Parameters.AddWithValue("@myyul1", data("율1"))
        cmd.Parameters.AddWithValue("@myyul2", data("율2"))
        cmd.Parameters.AddWithValue("@pctcost", data("pctcost"))
        cmd.Parameters.AddWithValue("@bojung1", data("추가금액"))
        cmd.Parameters.AddWithValue("@parent", data("구분"))
        cmd.Parameters.AddWithValue("@paypercent", data("수수료율"))
        cmd.Parameters.AddWithValue("@paycost", data("수수료액"))
        cmd.Parameters.AddWithValue("@bentitle1", data("코드"))
    End Sub

End Class
