Imports VelnoLia.clsSetInfo
Imports System.Data.SqlClient

''' <summary>
''' Reads and writes staff rows in the SR_SAWON table, using Access through OleDb or SQL Server
''' through SqlClient as SetInfo.Xdb selects. Lookups go through FindSQL, which turns a search
''' string and an eHowSearchSawon mode into SELECT text for the inherited Find or SelectDataTable.
''' NewCode and Update each open their own connection with Connect, and a Finally block always
''' releases it with Close.
''' </summary>
Public Class clsDbDrSawon
    Inherits clsDb

    ''' <summary>
    ''' The staff table's name, set by the constructor.
    ''' </summary>
    Private XXX As String

    Public Sub New()
        MyBase.new()
        ' The table name stored here is what the one-argument DeleteRow passes to the base class.
        XXX = "SR_SAWON"
    End Sub

    Overloads Sub DeleteRow(ByVal code As Integer)
        DeleteRow(code, XXX)
    End Sub

    Overloads ReadOnly Property Info() As DataRow
        Get
            Return MyBase.Info()
        End Get
    End Property

    Overloads Function NewCode() As Integer
        Dim SQL_GetNewID As String = "INSERT INTO SR_SAWON(Code)VALUES(" & "null" & ")"
        Dim SQL_GetNewID2 As String = "SELECT @@IDENTITY"

        If Connect() = False Then Return -1
        Try
            Select Case SetInfo.Xdb
                Case SetInfo.eDatabase.Access
                    Dim myCmd As New OleDb.OleDbCommand(SQL_GetNewID, MdbConn)
                    myCmd.CommandText = SQL_GetNewID
                    myCmd.ExecuteNonQuery()

                    myCmd = New OleDb.OleDbCommand(SQL_GetNewID2, MdbConn)
                    myCmd.CommandType = CommandType.Text
                    Dim NewId As Object = myCmd.ExecuteScalar
                    If NewId Is DBNull.Value Then Return -1
                    Return CType(NewId, Integer)
                Case SetInfo.eDatabase.SQL
                    Dim myCmd As New SqlCommand(SQL_GetNewID, SqlConn)
                    myCmd.CommandText = SQL_GetNewID
                    myCmd.ExecuteNonQuery()

                    myCmd = New SqlCommand(SQL_GetNewID2, SqlConn)
                    Dim NewId As Object = myCmd.ExecuteScalar
                    If NewId Is System.DBNull.Value Then Return -1
                    Return CType(NewId, Integer)
                Case Else
                    Return -1
            End Select
        Catch exp As Exception
            MessageBox.Show(exp.Message.ToString)
            Return -1
        Finally
            ' Runs on every exit path, including the early Return statements inside Try.
            Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the statement executes. A missing "고객명" or "직책" key in data makes
    ''' Collection.Item throw, which lands in the Catch and returns False.
    ''' </summary>
    Overloads Function Update(ByVal data As Collection) As Boolean
        Dim SQL_Update As New Text.StringBuilder(5000)
        If Connect() = False Then Return False

        Try
            Select Case SetInfo.Xdb
                Case SetInfo.eDatabase.Access

                    ' Access gets a literal statement with single quotes doubled, while the SQL
                    ' Server branch below binds the same two values as parameters.
                    Dim myCmd As New OleDb.OleDbCommand(Update_SQL(data, SQL_Update).ToString, MdbConn)
                    myCmd.ExecuteNonQuery()
                    Return True
                Case SetInfo.eDatabase.SQL

                    Dim myCmd As New SqlCommand(Update_SQL_SQL(), SqlConn)
                    Update_Param_SQL(data, myCmd)
                    myCmd.ExecuteNonQuery()
                    Return True
                Case Else
                    Return False
            End Select
        Catch exp As Exception
            MessageBox.Show(exp.Message.ToString)
            Return False
        Finally
            Close()
        End Try
    End Function

    Overloads Function Find(ByVal Code As Integer) As Boolean
        If Find(FindSQL(CStr(Code), eHowSearchSawon.FindCode)) Then
            Return True
        Else
            Return False
        End If
    End Function

    Overloads Function Find(ByVal mSearchString As String, ByVal mHowSearch As eHowSearchSawon) As Boolean
        If Find(FindSQL(mSearchString, mHowSearch)) Then
            Return True
        Else
            Return False
        End If
    End Function

    Overloads Function SelectDataTable(ByVal SearchStr As String, ByVal HowSearch As eHowSearchSawon) As Boolean
        If SelectDataTable(FindSQL(SearchStr, HowSearch)) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Example: a = "O'Brien" with FindNameNcode2 first becomes O''Brien, then yields SELECT * FROM
    ''' SR_Sawon WHERE ((Name LIKE '%O''Brien%')), apart from spacing. The default mode matches only
    ''' names that start with a.
    ''' </summary>
    Private Overloads Function FindSQL(ByVal a As String, ByVal b As clsSetInfo.eHowSearchSawon) As String

        Dim sb_Sub As New Text.StringBuilder(100)
        Dim sb As New Text.StringBuilder(500)

        If a IsNot Nothing Then a = a.Replace("'", "''")

        ' 찾는요소
        Select Case b
            Case eHowSearchSawon.FindTelNameETC
                sb_Sub.Append("Name like '" & a & "%' or Gwon like '" & a & "%' or JikWee like '" & a & "%'")
            Case eHowSearchSawon.FindCode
                ' A non-numeric value, Nothing included, becomes 0 so the numeric comparison stays
                ' valid SQL; for instance "abc" gives Code = 0.
                If Not IsNumeric(a) Then
                    a = "0"
                End If
                sb_Sub.Append("Code = " & a)
            Case eHowSearchSawon.FindCode2
                If Not IsNumeric(a) Then a = "0"
                sb_Sub.Append("Code=" & a)
            Case eHowSearchSawon.FindNameNcode2
                sb_Sub.Append("(Name LIKE '%" & a & "%')")
            Case Else
                sb_Sub.Append("(Name LIKE '" & a & "%')")
        End Select

        sb.Append("SELECT *            FROM SR_Sawon ")
        sb.Append("           WHERE (")
        sb.Append(sb_Sub)
        sb.Append(")")
        If b = eHowSearchSawon.FindCode2 Then sb.Append(" Order by Code")
        Return sb.ToString

    End Function

    Private Function Update_SQL_SQL() As String
        Dim sb As New Text.StringBuilder(200)
        sb.Append("UPDATE SR_Sawon ")
        sb.Append(" SET name=@a,")
        sb.Append(" gwon=@b ")
        Return sb.ToString
    End Function

    Private Function Update_SQL(ByVal data As Collection, ByVal sb As Text.StringBuilder)
        sb.Append("UPDATE SR_Sawon ")
        sb.Append(" SET name='" & Convert.ToString(data.Item("고객명")).Replace("'", "''") & "',")
        sb.Append(" gwon='" & Convert.ToString(data.Item("직책".ToString)).Replace("'", "''") & "'")

        Return sb
    End Function

    Private Sub Update_Param_SQL(ByVal data As Collection, ByVal myCmd As SqlCommand)

        myCmd.Parameters.AddWithValue("@a", data.Item("고객명"))
        myCmd.Parameters.AddWithValue("@b", data.Item("직책"))
    End Sub
End Class
