Imports System.Text

''' <summary>
''' Data access for partner rows in table tDrGurae. It builds the search SELECT with one shared
''' column list for every lookup mode, and it sends edits as a single positional UPDATE keyed on
''' PkFile. Connection handling and the Find and SelectDataTable overloads that take raw SQL
''' come from clsDb.
''' </summary>
Public Class clsDbDrGurae : Inherits clsDb

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Filter flag read by GetCommandText. Only SelectDataTable assigns it, and it keeps its
    ''' value afterwards. So after SelectDataTable(..., True), later Find calls on the same
    ''' instance still add the null filter on the column aliased guraecode, until
    ''' SelectDataTable is called again with False.
    ''' </summary>
    Private _NoSpCode As Boolean = False
    ''' <summary>
    ''' Passes "PkFile" as the key column to the base overload, so the code given here must be a
    ''' PkFile value.
    ''' </summary>
    Public Overloads Sub DeleteRow(ByVal code As Integer)
        Me.DeleteRow(code, "PkFile")
    End Sub

    Public Overloads ReadOnly Property Info() As DataRow
        Get
            Return MyBase.Info
        End Get
    End Property
    ''' <summary>
    ''' Runs Find first so that the base Info reflects this key. Find's Boolean result is not
    ''' checked here, so the returned row is whatever the base Info yields after that lookup.
    ''' </summary>
    Public Overloads ReadOnly Property Info(ByVal GuraeKey As Integer) As DataRow
        Get
            Find(GuraeKey)
            Return MyBase.Info
        End Get
    End Property
    ''' <summary>
    ''' Each JunJan overload creates a new clsDbDrJunJan and returns CalcJunJan for a code and a
    ''' date. When no date is passed, SetInfo.Today is used.
    ''' </summary>
    Public Function JunJan(ByVal GuraeCode As Integer) As Decimal
        Dim jun As New clsDbDrJunJan
        Return jun.CalcJunJan(GuraeCode, SetInfo.Today)
    End Function
    ''' <summary>
    ''' The result depends only on Guraecode and SetInfo.Today; dNO and Nowjan do not reach
    ''' CalcJunJan.
    ''' </summary>
    Public Function JunJan(ByVal Guraecode As Integer, ByVal dNO As Integer, ByVal Nowjan As Boolean) As Decimal
        Dim jun As New clsDbDrJunJan
        Return jun.CalcJunJan(Guraecode, SetInfo.Today)
    End Function
    Public Function JunJan(ByVal GuraeCode As Integer, ByVal dDate As Date) As Decimal
        Dim jun As New clsDbDrJunJan
        Return jun.CalcJunJan(GuraeCode, dDate)
    End Function
    ''' <summary>
    ''' Same as the two-argument date overload: only GuraeCode and ddate reach CalcJunJan.
    ''' </summary>
    Public Function JunJan(ByVal GuraeCode As Integer, ByVal ddate As Date, ByVal dNo As Integer, ByVal Nowjan As Boolean) As Decimal
        Dim jun As New clsDbDrJunJan
        Return jun.CalcJunJan(GuraeCode, ddate)
    End Function

    ''' <summary>
    ''' Inserts a row with guraecode 0, then reads one scalar back with a second command on the
    ''' same open connection. Returns -1 when there is no connection, when the engine is neither
    ''' "MDB" nor "MS-SQL", when the scalar is DBNull, or when either command throws.
    ''' </summary>
    Public Function NewCode() As Integer
        Dim Result As Integer
        Dim sql As String = "insert into tDrGurae (guraecode) values (0)"
        Dim sqlGetMax As String = "select ¿øÀå¸DateType²ûÀç¶óÀ½ZZZ from tDrGurae"
        If Me.Connect Then
            Try
                ' SetInfo.Xdb picks the provider. Only these two exact strings are handled;
                ' any other value falls through to -1 without touching the database.
                If SetInfo.Xdb = "MDB" Then
                    Dim mycmd As New OleDb.OleDbCommand(sql, MdbConn)
                    mycmd.CommandText = sql
                    mycmd.ExecuteNonQuery()
                    mycmd = New OleDb.OleDbCommand(sqlGetMax, MdbConn)
                    mycmd.CommandType = CommandType.Text
                    ' ExecuteScalar gives the first column of the first row. If there are no
                    ' rows it returns Nothing rather than DBNull, and CInt(Nothing) is 0, so
                    ' that case returns 0, not -1.
                    Dim oResult As Object = mycmd.ExecuteScalar
                    If oResult Is DBNull.Value Then
                        Result = -1
                    Else
                        Result = CInt(oResult)
                    End If
                ElseIf SetInfo.Xdb = "MS-SQL" Then
                    Dim cmd As New SqlClient.SqlCommand(sql, SqlConn)
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()
                    cmd = New SqlClient.SqlCommand(sqlGetMax, SqlConn)
                    Dim oResult As Object = cmd.ExecuteScalar
                    If oResult Is DBNull.Value Then
                        Result = -1
                    Else
                        Result = CInt(oResult)
                    End If
                Else
                    Result = -1
                End If
            Catch err As Exception
                ' The error is shown to the user and swallowed, so callers only see -1. Close
                ' below still runs because the Catch does not rethrow.
                MessageBox.Show(err.Message.ToString)
                Result = -1
            End Try
            Me.Close()
        Else
            Result = -1
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Writes one edited record back. data must contain every key read by UpDateCommand,
    ''' including guraeKey for the WHERE clause. A missing Collection key throws inside the Try,
    ''' shows a message and returns False. Returns True only after ExecuteNonQuery completes
    ''' without an exception.
    ''' </summary>
    Public Overloads Function Update(ByVal data As Collection) As Boolean
        Dim sb As New StringBuilder(5000)
        Dim Result As Boolean = False
        If Me.Connect Then
            Try
                If SetInfo.Xdb = "MDB" Then
                    ' GetUpdateCmdText fills sb and returns it as Object, so ToString yields
                    ' the UPDATE text. UpDateCommand then binds the values in the same order
                    ' as the placeholders.
                    Dim myOleDbCommand As New OleDb.OleDbCommand(GetUpdateCmdText(data, sb).ToString, MdbConn)
                    UpDateCommand(data, myOleDbCommand)
                    myOleDbCommand.ExecuteNonQuery()
                    Result = True
                ElseIf SetInfo.Xdb = "MS-SQL" Then
                    ' The SQL Server branch takes its text from GetUpdateStoredVersion, which
                    ' holds the same SET list and WHERE as the Access text.
                    Dim cmd As New SqlClient.SqlCommand(GetUpdateStoredVersion, SqlConn)
                    UpDateCommand(data, cmd)
                    cmd.CommandText = PositionalToNamed(cmd.CommandText, cmd)
                    cmd.ExecuteNonQuery()
                    Result = True
                Else
                    Result = False
                End If
            Catch err As Exception
                MessageBox.Show(err.Message.ToString)
                Result = False
            End Try
            Me.Close()
        Else
            Result = False
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Turns the integer into text and searches by FindCode, which becomes a WHERE on a.PkFile.
    ''' For example, 42 gives " a.PkFile=42".
    ''' </summary>
    Public Overloads Function Find(ByVal Code As Integer) As Boolean
        If Find(GetCommandText(CStr(Code), clsSetInfo.eHowSearchGurae.FindCode)) Then
            Return True
        Else
            Return False
        End If
    End Function


    Public Overloads Function Find(ByVal mSearchString As String, ByVal mHowSearch As clsSetInfo.eHowSearchGurae) As Boolean


        ' Builds the SELECT from the search mode, then runs it through the base Find that
        ' takes raw SQL text.
        If Find(GetCommandText(mSearchString, mHowSearch)) Then
            Return True
        Else
            Return False
        End If

    End Function
    Public Overloads Function SelectDataTable(ByVal SearchStr As String, ByVal HowSearch As clsSetInfo.eHowSearchGurae, Optional ByVal NoSpCode As Boolean = False) As Boolean
        ' Stores the flag before the text is built, because GetCommandText reads it rather
        ' than taking it as a parameter.
        _NoSpCode = NoSpCode
        If SelectDataTable(GetCommandText(SearchStr, HowSearch)) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns one SELECT over tDrGurae with two left joins; only the WHERE fragment changes
    ''' with b. a is spliced into the SQL text as a literal, so single quotes are doubled first.
    ''' For example, O'Neil becomes O''Neil inside '%O''Neil%'.
    ''' </summary>
    Private Overloads Function GetCommandText(ByVal a As String, ByVal b As clsSetInfo.eHowSearchGurae) As String

        Dim subString As StringBuilder, SqlString As StringBuilder
        Dim aString As String

        subString = New StringBuilder(100)

        SqlString = New StringBuilder(500)
        ' A Nothing search string skips the quote doubling. In the LIKE modes it concatenates
        ' as empty, giving like '%%', which matches every non-null value.
        If a IsNot Nothing Then a = a.Replace("'", "''")
        Select Case (b)
            Case clsSetInfo.eHowSearchGurae.FindCode
                ' In VB, Nothing = "" is True, so both Nothing and an empty string become 0.
                ' Non-numeric text such as "abc" also becomes 0, so the query asks for
                ' PkFile=0 instead of failing.
                If a = "" Then
                    a = "0"
                End If
                If Not IsNumeric(a) Then a = "0"
                subString.Append(" a.PkFile=" & a)
            Case clsSetInfo.eHowSearchGurae.FindCode2
                ' Exact match on a quoted text column, unlike FindCode, which compares PkFile
                ' without quotes.
                subString.Append(" a.¿øÀå¸Æ='" & a & "'")
            Case clsSetInfo.eHowSearchGurae.FindCompanyName
                subString.Append(" ¿øÀå¸DateType²ûÀç¶óÀ½ like '%" & a & "%'")
            Case clsSetInfo.eHowSearchGurae.FindTel
                ' Three ORed LIKE terms, so the text may appear anywhere in any of the three
                ' phone-related columns.
                subString.Append(" (a.RefDrTel like '%" & a & "%'" & _
                                " or a.RefDrHpNo like '%" & a & "%'" & _
                                " or a.¿øÀåÀüÈ­README like '%" & a & "%')")

            Case clsSetInfo.eHowSearchGurae.FindTel2

                subString.Append(" (a.RefDrTel2 like '%" & a & "%'" & _
                                     " or a.RefDrHpNo2 like '%" & a & "%'" & _
                                     " or a.¿øÀå¿¬¶óó³â²ûÁ¤Áø²¿½Ã v like '%" & a & "%'" & _
                                     " or a.«æ«ê«û«¢¶Ê«ê«÷«Ä README like '%" & a & "%')")
            Case clsSetInfo.eHowSearchGurae.FindNotOrgTag
                subString.Append(" ¿øÀå¸DateType²ûÀç¶óÀ½ like '%" & a & "%'")
            ' Any other mode is treated as a PkFile lookup. IsNumeric("") is False, so an
            ' empty string also becomes 0 here.
            Case Else
                If Not IsNumeric(a) Then a = "0"
                subString.Append(" a.PkFile=" & a & "")
        End Select
        aString = ""
        ' When the flag is set, this fragment is appended after the whole WHERE fragment and
        ' joined with And.
        If _NoSpCode Then aString = " And a.¿øÀåÇÚµåÆù is Null  "

        SqlString.Append("select ")
        ' The aliases here (guraeKey, guraecode, maeip and the rest) are the names that the
        ' update Collection keys in UpDateCommand also use. Renaming an alias on one side only
        ' breaks the read-modify-write round trip.
        SqlString.Append(" a.PkFile as guraeKey, " & _
                        "a.¿øÀåÇÚµåÆù as guraecode,  " & _
                        "a.¿øÀålºls¾²¶°·À as maeip,  " & _
                        "a.¿øÀålºls¿´¶󵥵illIns as maechulcode," & _
                        "a.¿øÀå¸DateType²ûÀç¶óÀ½ as guraename," & _
                        "a.RefDrJuMinNo as guraeJumin," & _
                        "a.«Êũ«Ç«Ñ RefDrSaupNo as guraeSaup," & _
                        "a.«æ«Ô«¯ RefDrTongjang as guraeTongjang," & _
                        "a.­é«ó«É RefDrUpTae as guraeUpTae," & _
                        "a.¿øÀåÀüÈ­README as guraeDrTel," & _
                        "a.RefDrFaxNo as guraeDrfaxNo," & _
                        "a.RefDrHpNo as guraeDrhptel," & _
                        "a.¿øÀåÀÌ¸ÞÀÏinput as guraeEmail," & _
                        "a.RefDrHome as guraeHomepage," & _
                        "a.¿øÀå¿ìÆí¹øÈ£madd as guraeZipCode," & _
                        "a.«æ«ê«û«¢¿ìÆí¹øÈ£Public as guraeZipCode2," & _
                        "a.RefDrAdd1ÁÖ¼Ò«ê«Ã«×«Ö as guraeDrAdd1," & _
                        "a.RefDrAdd2800 as guraeDrAdd2," & _
                        "a.RefDrAdd3430 as guraeDrAdd3," & _
                        "a.¿øÀårg³»push1 as guraeDrAdd4," & _
                        "a.RefDrAdd515 as guraeDrAdd5," & _
                        "a.RefDrogznindate as guraeOgzndate," & _
                        "a.«æ«Ô«¯¿ÊÁ¤º¸À½input as guraeTwob," & _
                        "a.echkJijoGiddle as guraeJijoNo," & _
                        "a.RefDrHantongguk as guraeHantongguk," & _
                        "a.¿øÀåJisakw²ûÁöÁ¡__ as guraeJisaGuk," & _
                        "a.MemberHanaro as guraeHanaro," & _
                        "a.¿øÀåÇѹ߾߷yaeknown as guraeHanya," & _
                        "a.RefDrHantonguk«Ø«ó«Äguk as guraeHanbyul," & _
                        "a.HantongGuk40 as guraeHan40," & _
                        "a.zJijoKiho6000 as guraeJijoKiho," & _
                        "a.RefDrSaup4 as guraeSaup4," & _
                        "a.RefDrTongjang4 as guraeTongjang4," & _
                        "a.¿øÀåUpTae4 as guraeUpTae4," & _
                        "a.RefDrAdd41 as guraeDrAdd41," & _
                        "a.«æ«ê«û«¢Ô­«ê«Ã«×«Ö23 as guraeDrAdd23," & _
                        "a.­êÁÖ¼Ò4570 as guraeDrAdd434," & _
                        "a.«æ«ê«û«¢Ô­¿ìÆí¹øÈ£public as guraeDrAdd4zip," & _
                        "a.guraetel," & _
                        "a.guraehptel," & _
                        " switch (" & _
                        "a.echktaepgo=1, '°¿£: ÀÔ·Â' ," & _
                        "a.echktaepgo=0 or a.echktaepgo is null ,'°¿ ÇØÁö' )  as  ³ëÀÎŸÀÔ,")
        ' i.content comes from the left join on echktaepgo = i.code, so it is Null when no
        ' code row matches. The switch above is Access SQL: it returns the value of the first
        ' true condition, or Null when echktaepgo is neither 1, 0 nor null.
        SqlString.Append(" i.content as ³ëÀÎŸÀÔÄÚµå")
        ' Two empty-string placeholder columns, so every result row has these fields.
        SqlString.Append(" ,'' as guraejeonyoung, '' as guraejeong,")
        ' Access concatenation with & and double-quoted literals: several phone columns are
        ' joined into one display column.
        SqlString.Append("(""«æ«ê«û«¢Ô­ <"" & ¿øÀåÀüÈ­README & ""Àü:"" & RefDrTel & ""/ÇÚ:"" & RefDrHpNo & "">"" ) as ¿øÀåÇĨÀüÈ­")

        SqlString.Append(", c.Ãßº°ÇÑ µµ ³ª Ãß as ºÁÇ̸ÞÀÚ Ãß JunJan ")
        ' Both joins are left joins, so a partner row appears even without matching code or
        ' calc rows. Rows are ordered by the column aliased maeip.
        SqlString.Append(" from tDrGurae a" & _
                         " left join tDrGuraeNCode i on a.echktaepgo=i.code " & _
                         " left join tcalcGuraeNCode c on a.PkFile = c.Ãßº°ÇÑ µµ ³ª Ãß  where " & subString.ToString & aString & " order by a.¿øÀålºls¾²¶°·À ")
        Return SqlString.ToString

    End Function
    Private Function GetUpdateCmdText() As String
        Dim aStr As String
        aStr = ""
        Return aStr
    End Function
    ''' <summary>
    ''' Thirty-five SET placeholders plus PkFile in the WHERE clause, 36 in all. This list must
    ''' stay in the same column order as GetUpdateCmdText and as the AddWithValue calls in
    ''' UpDateCommand.
    ''' </summary>
    Private Overloads Function GetUpdateStoredVersion() As String
        Dim dbCmd As New StringBuilder(200)

        dbCmd.Append("UPDATE tDrgurae ")
        dbCmd.Append("SET ")
        dbCmd.Append("  ¿øÀålºls¾²¶°·À  = ?,")
        dbCmd.Append("  ¿øÀårg³»push1= ?,")
        dbCmd.Append("  ¿øÀåÇÚµåÆù = ?,")
        dbCmd.Append("  ¿øÀå¸DateType²ûÀç¶óÀ½ = ?,")
        dbCmd.Append("  ¿øÀåÀüÈ­README = ?,")
        dbCmd.Append("  ¿øÀåÀÌ¸ÞÀÏinput = ?,")
        dbCmd.Append("  RefDrogznindate = ?,")
        dbCmd.Append("  RefDrFaxNo = ?,")
        dbCmd.Append("  RefDrHpNo = ?,")
        dbCmd.Append("  ¿øÀåÀüÈ­ÀåÄ¡go = ?,")
        dbCmd.Append("  ¿øÀå¿ìÆí¹øÈ£madd= ?,")
        dbCmd.Append("  RefDrAdd1ÁÖ¼Ò«ê«Ã«×«Ö= ?,")
        dbCmd.Append("  RefDrAdd2800= ?,")
        dbCmd.Append("  RefDrAdd3430= ?,")
        dbCmd.Append("  RefDrAdd43 = ?,")
        dbCmd.Append("  RefDrAdd515 = ?,")
        dbCmd.Append("  echkJijoGiddle = ?,")
        dbCmd.Append("  RefDrHantongguk= ?,")

        dbCmd.Append("  RefDrSaup4 = ?,")
        dbCmd.Append("  RefDrTongjang4 = ?, ")
        dbCmd.Append("  ¿øÀåUpTae4 = ?, ")
        dbCmd.Append("  RefDrAdd41 = ?, ")
        dbCmd.Append("  «æ«ê«û«¢Ô­«ê«Ã«×«Ö23 = ?, ")
        dbCmd.Append("  «æ«ê«û«¢Ô­4570 = ?, ")
        dbCmd.Append("  «æ«ê«û«¢Ô­¿ìÆí¹øÈ£public = ?, ")
        dbCmd.Append("  ³ëÀÎŸÀÔ = ?, ")
        dbCmd.Append("  «Êũ«Ç«Ñ = ?, ")
        dbCmd.Append("  «æ«Ô«¯ = ?, ")
        dbCmd.Append("  ­é«ó«É = ?, ")
        dbCmd.Append("  ­êÁÖ¼Ò = ?, ")
        dbCmd.Append("  guraetel = ?, ")
        dbCmd.Append("  guraehptel = ?, ")
        dbCmd.Append("  internalmemo = ?, ")
        dbCmd.Append("  ³»¿ë = ?, ")
        dbCmd.Append("  ÀåÅÁ¹®½Ã = ? ")


        dbCmd.Append("WHERE ")
        dbCmd.Append("PkFile = ? ")
        Return dbCmd.ToString
    End Function

    ''' <summary>
    ''' Appending "" turns Nothing into an empty string before the quotes are doubled. For
    ''' example, it's becomes it''s.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return CStr(value & "").Replace("'", "''")
    End Function

    ''' <summary>
    ''' SqlClient binds by name, so each ? in text is replaced, in order, by the name of the
    ''' parameter at the same position, and that parameter is renamed to @p0, @p1 and so on.
    ''' </summary>
    Private Function PositionalToNamed(ByVal text As String, ByVal cmd As SqlClient.SqlCommand) As String
        Dim parts() As String = text.Split("?"c)
        Dim sb As New StringBuilder(text.Length + 200)
        sb.Append(parts(0))
        For i As Integer = 1 To parts.Length - 1
            cmd.Parameters(i - 1).ParameterName = "@p" & CStr(i - 1)
            sb.Append(cmd.Parameters(i - 1).ParameterName)
            sb.Append(parts(i))
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Appends the UPDATE text to the caller's builder and returns that same builder. Update
    ''' calls ToString on it, so b should arrive empty.
    ''' </summary>
    Private Function GetUpdateCmdText(ByVal a As Collection, ByVal b As StringBuilder) As Object
        b.Append("UPDATE tDrgurae ")
        b.Append("SET ")
        b.Append("  ¿øÀålºls¾²¶°·À  = ?,")
        b.Append("  ¿øÀårg³»push1= ?,")
        b.Append("  ¿øÀåÇÚµåÆù = ?,")
        b.Append("  ¿øÀå¸DateType²ûÀç¶óÀ½ = ?,")
        b.Append("  ¿øÀåÀüÈ­README = ?,")
        b.Append("  ¿øÀåÀÌ¸ÞÀÏinput = ?,")
        b.Append("  RefDrogznindate = ?,")
        b.Append("  RefDrFaxNo = ?,")
        b.Append("  RefDrHpNo = ?,")
        b.Append("  ¿øÀåÀüÈ­ÀåÄ¡go = ?,")
        b.Append("  ¿øÀå¿ìÆí¹øÈ£madd= ?,")
        b.Append("  RefDrAdd1ÁÖ¼Ò«ê«Ã«×«Ö= ?,")
        b.Append("  RefDrAdd2800= ?,")
        b.Append("  RefDrAdd3430= ?,")
        b.Append("  RefDrAdd43 = ?,")
        b.Append("  RefDrAdd515 = ?,")
        b.Append("  echkJijoGiddle = ?,")
        b.Append("  RefDrHantongguk= ?,")

        b.Append("  RefDrSaup4 = ?,")
        b.Append("  RefDrTongjang4 = ?, ")
        b.Append("  ¿øÀåUpTae4 = ?, ")
        b.Append("  RefDrAdd41 = ?, ")
        b.Append("  «æ«ê«û«¢Ô­«ê«Ã«×«Ö23 = ?, ")
        b.Append("  «æ«ê«û«¢Ô­4570 = ?, ")
        b.Append("  «æ«ê«û«¢Ô­¿ìÆí¹øÈ£public = ?, ")

        b.Append("  ³ëÀÎŸÀÔ = ?, ")
        b.Append("  «Êũ«Ç«Ñ = ?, ")
        b.Append("  «æ«Ô«¯ = ?, ")
        b.Append("  ­é«ó«É = ?, ")
        b.Append("  ­êÁÖ¼Ò = ?, ")
        b.Append("  guraetel = ?, ")
        b.Append("  guraehptel = ?, ")

        b.Append("  internalmemo = ?, ")
        b.Append("  ³»¿ë = ?, ")
        b.Append("  ÀåÅÁ¹®½Ã = ? ")


        b.Append("WHERE ")
        b.Append("PkFile = ?")
        Return b
    End Function
    ''' <summary>
    ''' OleDb binds ? placeholders by position and ignores the parameter names, so each
    ''' AddWithValue must stay in the order of the SET list. The 36th value, guraeKey, fills
    ''' PkFile. Clear lets the same command be rebound.
    ''' </summary>
    Private Sub UpDateCommand(ByVal a As Collection, ByVal b As OleDb.OleDbCommand)
        b.Parameters.Clear()
        b.Parameters.AddWithValue("@Maeip", CStr(a("maeip") & ""))
        ' Passed as stored, without string conversion, so a DBNull or numeric value keeps its
        ' type here.
        b.Parameters.AddWithValue("@Maechulcode", a("maechulcode"))
        ' Appending "" turns Nothing or DBNull into an empty string, so these columns receive
        ' "" rather than a null value.
        b.Parameters.AddWithValue("@guraecode", CStr(a("guraecode") & ""))
        b.Parameters.AddWithValue("@guraename", CStr(a("guraename") & ""))
        b.Parameters.AddWithValue("@guraeDrTel", CStr(a("guraeDrTel") & ""))
        b.Parameters.AddWithValue("@guraeEmail", CStr(a("guraeEmail") & ""))
        b.Parameters.AddWithValue("@guraeOgzndate", CStr(a("guraeOgzndate") & ""))
        b.Parameters.AddWithValue("@guraeDrfaxNo", CStr(a("guraeDrfaxNo") & ""))
        b.Parameters.AddWithValue("@guraeDrhptel", CStr(a("guraeDrhptel") & ""))
        ' Passed without conversion, like the two code values bound right after guraeDrAdd5.
        b.Parameters.AddWithValue("@guraeTwob", a("guraeTwob"))
        b.Parameters.AddWithValue("@guraeZipCode", CStr(a("guraeZipCode") & ""))
        b.Parameters.AddWithValue("@guraeDrAdd1", CStr(a("guraeDrAdd1") & ""))
        b.Parameters.AddWithValue("@guraeDrAdd2", CStr(a("guraeDrAdd2") & ""))
        b.Parameters.AddWithValue("@guraeDrAdd3", CStr(a("guraeDrAdd3") & ""))
        b.Parameters.AddWithValue("@guraeDrAdd4", CStr(a("guraeDrAdd4") & ""))
        b.Parameters.AddWithValue("@guraeDrAdd5", CStr(a("guraeDrAdd5") & ""))
        b.Parameters.AddWithValue("@guraeJijoNo", a("guraeJijoNo"))
        b.Parameters.AddWithValue("@guraeHantongguk", a("guraeHantongguk"))
        b.Parameters.AddWithValue("@guraeSaup4", CStr(a("guraeSaup4") & ""))
        b.Parameters.AddWithValue("@guraeTongjang4", CStr(a("guraeTongjang4") & ""))
        b.Parameters.AddWithValue("@guraeUpTae4", CStr(a("guraeUpTae4") & ""))
        b.Parameters.AddWithValue("@guraeDrAdd41", CStr(a("guraeDrAdd41") & ""))
        b.Parameters.AddWithValue("@guraeDrAdd23", CStr(a("guraeDrAdd23") & ""))
        b.Parameters.AddWithValue("@guraeDrAdd434", CStr(a("guraeDrAdd434") & ""))
        ' Calling ToString before appending "" throws NullReferenceException if the stored
        ' value is Nothing. The exception is caught in Update, which then returns False.
        b.Parameters.AddWithValue("@guraeDrAdd4zip", CStr(a("guraeDrAdd4zip").ToString & ""))
        ' The value is read from the Collection key that the SELECT uses for the i.content
        ' alias, but it is bound to the column the switch expression is named after.
        b.Parameters.AddWithValue("@³ëÀÎŸÀÔ", a("³ëÀÎŸÀÔÄÚµå"))
        b.Parameters.AddWithValue("@guraeSaup", CStr(a("guraeSaup").ToString & ""))
        b.Parameters.AddWithValue("@guraeTongjang", CStr(a("guraeTongjang").ToString & ""))
        b.Parameters.AddWithValue("@guraeUpTae", CStr(a("guraeUpTae").ToString & ""))
        b.Parameters.AddWithValue("@guraeDrAdd", CStr(a("guraeDrAdd").ToString & ""))
        b.Parameters.AddWithValue("@guraetel", CStr(a("guraetel").ToString & ""))
        b.Parameters.AddWithValue("@guraehptel", CStr(a("guraehptel").ToString & ""))
        b.Parameters.AddWithValue("@internalmemo", CStr(a("internalmemo").ToString & ""))
        b.Parameters.AddWithValue("@³»¿ë", CStr(a("³»¿ë").ToString & ""))
        b.Parameters.AddWithValue("@ÀåÅÁ¹®½Ã", CStr(a("ÀåÅÁ¹®½Ã").ToString & ""))
        ' Last, so that it fills the single placeholder in the WHERE clause.
        b.Parameters.AddWithValue("@guraeKey", a("guraeKey"))
    End Sub
    ''' <summary>
    ''' The same 36 values in the same order as the OleDb version, but mostly passed through
    ''' without any string conversion, so Nothing and DBNull reach the command unchanged.
    ''' </summary>
    Private Sub UpDateCommand(ByVal a As Collection, ByVal b As SqlClient.SqlCommand)
        b.Parameters.Clear()
        b.Parameters.AddWithValue("@Maeip", a("maeip"))
        b.Parameters.AddWithValue("@Maechulcode", a("maechulcode"))
        b.Parameters.AddWithValue("@guraecode", a("guraecode"))
        b.Parameters.AddWithValue("@guraename", a("guraename"))
        b.Parameters.AddWithValue("@guraeDrTel", a("guraeDrTel"))
        b.Parameters.AddWithValue("@guraeEmail", a("guraeEmail"))
        b.Parameters.AddWithValue("@guraeOgzndate", a("guraeOgzndate"))
        b.Parameters.AddWithValue("@guraeDrfaxNo", a("guraeDrfaxNo"))
        b.Parameters.AddWithValue("@guraeDrhptel", a("guraeDrhptel"))
        b.Parameters.AddWithValue("@guraeTwob", a("guraeTwob"))
        b.Parameters.AddWithValue("@guraeZipCode", a("guraeZipCode"))
        b.Parameters.AddWithValue("@guraeDrAdd1", a("guraeDrAdd1"))
        b.Parameters.AddWithValue("@guraeDrAdd2", a("guraeDrAdd2"))
        b.Parameters.AddWithValue("@guraeDrAdd3", a("guraeDrAdd3"))
        b.Parameters.AddWithValue("@guraeDrAdd4", a("guraeDrAdd4"))
        b.Parameters.AddWithValue("@guraeDrAdd5", a("guraeDrAdd5"))
        b.Parameters.AddWithValue("@guraeJijoNo", a("guraeJijoNo"))
        b.Parameters.AddWithValue("@guraeHantongguk", a("guraeHantongguk"))
        b.Parameters.AddWithValue("@guraeSaup4", a("guraeSaup4"))
        b.Parameters.AddWithValue("@guraeTongjang4", a("guraeTongjang4"))
        b.Parameters.AddWithValue("@guraeUpTae4", a("guraeUpTae4"))
        ' CInt throws InvalidCastException on empty or non-numeric text, which makes Update
        ' return False. A fractional string rounds to even, so "2.5" becomes 2.
        b.Parameters.AddWithValue("@guraeDrAdd41", CInt(a("guraeDrAdd41")))
        b.Parameters.AddWithValue("@guraeDrAdd23", CInt(a("guraeDrAdd23")))
        b.Parameters.AddWithValue("@guraeDrAdd434", a("guraeDrAdd434"))
        b.Parameters.AddWithValue("@guraeDrAdd4zip", a("guraeDrAdd4zip"))


        b.Parameters.AddWithValue("@³ëÀÎŸÀÔ", a("³ëÀÎŸÀÔÄÚµå"))
        b.Parameters.AddWithValue("@guraeSaup", a("guraeSaup"))
        b.Parameters.AddWithValue("@guraeTongjang", a("guraeTongjang"))
        b.Parameters.AddWithValue("@guraeUpTae", a("guraeUpTae"))
        b.Parameters.AddWithValue("@guraeDrAdd", a("guraeDrAdd"))


        b.Parameters.AddWithValue("@guraetel", a("guraetel"))
        b.Parameters.AddWithValue("@guraehptel", a("guraehptel"))
        b.Parameters.AddWithValue("@internalmemo", a("internalmemo"))
        ' CDec likewise throws on empty or non-numeric text, which ends the update with False.
        b.Parameters.AddWithValue("@³»¿ë", CDec(a("³»¿ë")))
        b.Parameters.AddWithValue("@ÀåÅÁ¹®½Ã", a("ÀåÅÁ¹®½Ã"))

        b.Parameters.AddWithValue("@guraeKey", a("guraeKey"))
    End Sub

End Class
