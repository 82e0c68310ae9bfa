' Stand-in for the Access/Jet SQL dialect of System.Data.OleDb: turns the Access (and SQL Server) SQL forms the program uses into SQLite's.
Imports System.Globalization
Imports System.Text

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' One statement as SQLite runs it: the text, the parameter names in order of their
    ''' placeholders (Nothing for a "?"), and for ALTER COLUMN the table, column and new type.
    ''' </summary>
    Friend NotInheritable Class JetStatement
        Friend Text As String
        Friend ParamNames As New List(Of String)
        Friend AlterTable As String
        Friend AlterColumn As String
        Friend AlterType As String
    End Class

    Friend NotInheritable Class JetSql

        Private Structure Tok
            Public Kind As Char   ' s string, b [name], w word, n number, p parameter, & Jet's join, ( ) , space " ", o other
            Public Text As String
            Public Sub New(k As Char, t As String)
                Kind = k : Text = t
            End Sub
        End Structure

        Private Shared ReadOnly Cache As New Dictionary(Of String, JetStatement)

        ''' <summary>Translates sql; jet is False for a server-mode (SQLOLEDB/SQLNCLI) connection.</summary>
        Friend Shared Function Translate(sql As String, jet As Boolean) As JetStatement
            Dim key As String = If(jet, "J", "S") & sql
            SyncLock Cache
                Dim hit As JetStatement = Nothing
                If Cache.TryGetValue(key, hit) Then Return hit
            End SyncLock
            Dim st As JetStatement = Build(sql, jet)
            SyncLock Cache
                ' Texts built with their values inside differ each time: the cache starts over.
                If Cache.Count > 2000 Then Cache.Clear()
                Cache(key) = st
            End SyncLock
            Return st
        End Function

        Private Shared Function IsWordChar(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse AscW(c) > 127
        End Function

        Private Shared Function Tokenize(sql As String, jet As Boolean) As List(Of Tok)
            Dim toks As New List(Of Tok)
            Dim i As Integer = 0
            Dim n As Integer = sql.Length
            While i < n
                Dim c As Char = sql(i)
                Dim j As Integer
                If Char.IsWhiteSpace(c) Then
                    j = i
                    While j < n AndAlso Char.IsWhiteSpace(sql(j)) : j += 1 : End While
                    toks.Add(New Tok(" "c, sql.Substring(i, j - i))) : i = j
                ElseIf c = "'"c OrElse (c = """"c AndAlso jet) Then
                    ' A "..." text is a string in Jet SQL; SQLite gets it as '...'.
                    Dim sb As New StringBuilder
                    j = i + 1
                    While j < n
                        If sql(j) = c Then
                            If j + 1 < n AndAlso sql(j + 1) = c Then
                                sb.Append(c) : j += 2 : Continue While
                            End If
                            Exit While
                        End If
                        sb.Append(sql(j)) : j += 1
                    End While
                    toks.Add(New Tok("s"c, "'" & sb.ToString.Replace("'", "''") & "'")) : i = Math.Min(j + 1, n)
                ElseIf c = "["c OrElse c = """"c OrElse c = "`"c Then
                    Dim closer As Char = If(c = "["c, "]"c, c)
                    j = sql.IndexOf(closer, i + 1)
                    If j < 0 Then j = n - 1
                    toks.Add(New Tok("b"c, sql.Substring(i, j - i + 1))) : i = j + 1
                ElseIf c = "#"c AndAlso jet AndAlso DateLiteral(sql, i, j) IsNot Nothing Then
                    toks.Add(New Tok("s"c, DateLiteral(sql, i, j))) : i = j + 1
                ElseIf c = "?"c Then
                    toks.Add(New Tok("p"c, "?")) : i += 1
                ElseIf c = "@"c AndAlso i + 1 < n AndAlso sql(i + 1) = "@"c Then
                    j = i + 2
                    While j < n AndAlso IsWordChar(sql(j)) : j += 1 : End While
                    toks.Add(New Tok("w"c, sql.Substring(i, j - i))) : i = j
                ElseIf c = "@"c AndAlso i + 1 < n AndAlso IsWordChar(sql(i + 1)) Then
                    j = i + 1
                    While j < n AndAlso IsWordChar(sql(j)) : j += 1 : End While
                    toks.Add(New Tok("p"c, sql.Substring(i, j - i))) : i = j
                ElseIf Char.IsDigit(c) Then
                    j = i
                    While j < n AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c) : j += 1 : End While
                    If j < n AndAlso IsWordChar(sql(j)) AndAlso Not (sql(j) = "e"c OrElse sql(j) = "E"c) Then
                        ' A name that starts with digits, such as 1월분, which SQLite takes only in brackets.
                        While j < n AndAlso IsWordChar(sql(j)) : j += 1 : End While
                        toks.Add(New Tok("b"c, "[" & sql.Substring(i, j - i) & "]"))
                    Else
                        toks.Add(New Tok("n"c, sql.Substring(i, j - i)))
                    End If
                    i = j
                ElseIf IsWordChar(c) Then
                    j = i
                    While j < n AndAlso IsWordChar(sql(j)) : j += 1 : End While
                    toks.Add(New Tok("w"c, sql.Substring(i, j - i))) : i = j
                ElseIf c = "("c OrElse c = ")"c OrElse c = ","c Then
                    toks.Add(New Tok(c, c.ToString)) : i += 1
                ElseIf c = "&"c AndAlso jet Then
                    toks.Add(New Tok("&"c, "||")) : i += 1
                Else
                    toks.Add(New Tok("o"c, c.ToString)) : i += 1
                End If
            End While
            Return toks
        End Function

        ''' <summary>#1/31/2024#, #2024-01-31 10:00:00# and the like become 'yyyy-MM-dd HH:mm:ss' text.</summary>
        Private Shared Function DateLiteral(sql As String, start As Integer, ByRef closeAt As Integer) As String
            closeAt = sql.IndexOf("#"c, start + 1)
            If closeAt < 0 OrElse closeAt - start > 40 Then Return Nothing
            Dim body As String = sql.Substring(start + 1, closeAt - start - 1).Trim
            Dim d As DateTime
            If Not DateTime.TryParse(body, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return Nothing
            Return "'" & JetFunctions.DateText(d) & "'"
        End Function

        Private Shared Function Word(t As Tok, w As String) As Boolean
            Return t.Kind = "w"c AndAlso String.Equals(t.Text, w, StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>Index of the next token that is not space, from i on; -1 when none.</summary>
        Private Shared Function NextTok(toks As List(Of Tok), i As Integer) As Integer
            While i < toks.Count
                If toks(i).Kind <> " "c Then Return i
                i += 1
            End While
            Return -1
        End Function

        Private Shared Function Join(toks As IEnumerable(Of Tok)) As String
            Dim sb As New StringBuilder
            For Each t In toks : sb.Append(t.Text) : Next
            Return sb.ToString
        End Function

        Private Shared Function Build(sql As String, jet As Boolean) As JetStatement
            Dim st As New JetStatement
            Dim toks As List(Of Tok) = Tokenize(sql, jet)

            ' Placeholders: each "?" is the next position; an @name is one position however often
            ' it appears. SQLite gets them as @p1, @p2 ...
            Dim named As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To toks.Count - 1
                If toks(i).Kind <> "p"c Then Continue For
                Dim pos As Integer
                If toks(i).Text = "?" Then
                    st.ParamNames.Add(Nothing) : pos = st.ParamNames.Count
                ElseIf Not named.TryGetValue(toks(i).Text, pos) Then
                    st.ParamNames.Add(toks(i).Text) : pos = st.ParamNames.Count
                    named(toks(i).Text) = pos
                End If
                toks(i) = New Tok("p"c, "@p" & pos)
            Next

            If toks.Exists(Function(t) t.Kind = "&"c) Then toks = Concat(toks, 0, toks.Count)

            Dim first As Integer = NextTok(toks, 0)
            If first >= 0 AndAlso Word(toks(first), "ALTER") Then
                Dim t1 = NextTok(toks, first + 1), t2 = -1, t3 = -1, t4 = -1
                If t1 >= 0 Then t2 = NextTok(toks, t1 + 1)
                If t2 >= 0 Then t3 = NextTok(toks, t2 + 1)
                If t3 >= 0 Then t4 = NextTok(toks, t3 + 1)
                If t4 >= 0 AndAlso Word(toks(t1), "TABLE") AndAlso Word(toks(t3), "ALTER") Then
                    ' ALTER TABLE t ALTER [COLUMN] c type: the connection rebuilds the table.
                    Dim c = t4
                    If Word(toks(c), "COLUMN") Then c = NextTok(toks, c + 1)
                    st.AlterTable = Unbracket(toks(t2).Text)
                    st.AlterColumn = Unbracket(toks(c).Text)
                    st.AlterType = Join(toks.Skip(c + 1)).Trim
                    st.Text = sql
                    Return st
                End If
                If t4 >= 0 AndAlso Word(toks(t1), "TABLE") AndAlso Word(toks(t3), "ADD") Then
                    Dim c = t4
                    If Word(toks(c), "COLUMN") Then c = NextTok(toks, c + 1)
                    If Not Word(toks(c), "CONSTRAINT") AndAlso Not Word(toks(c), "PRIMARY") Then
                        Dim def As List(Of Tok) = ColumnDef(toks.Skip(c).ToList, True)
                        st.Text = Join(toks.Take(t4)) & "COLUMN " & Join(def)
                        Return st
                    End If
                End If
            End If

            If first >= 0 AndAlso Word(toks(first), "UPDATE") Then
                Dim joined As List(Of Tok) = UpdateJoin(toks, first)
                If joined IsNot Nothing Then
                    toks = joined
                Else
                    ' UPDATE t SET t.c = ... -> UPDATE t SET c = ...
                    Dim tbl = NextTok(toks, first + 1)
                    Dim setAt = FindTop(toks, first, "SET")
                    If tbl >= 0 AndAlso setAt > tbl Then toks = Unqualify(toks, setAt, toks(tbl).Text)
                End If
            End If
            If first >= 0 AndAlso Word(toks(first), "SELECT") Then
                Dim made As List(Of Tok) = SelectInto(toks, first)
                If made IsNot Nothing Then toks = made
            End If

            Dim out As New List(Of Tok)
            Dim limits As New List(Of KeyValuePair(Of Integer, String))   ' depth, "n" waiting for the end of its SELECT
            Dim depth As Integer = 0
            Dim i2 As Integer = 0
            While i2 < toks.Count
                Dim t As Tok = toks(i2)
                If t.Kind = "("c Then
                    depth += 1
                ElseIf t.Kind = ")"c Then
                    CloseLimits(out, limits, depth)
                    depth -= 1
                ElseIf t.Kind = "w"c Then
                    If t.Text.StartsWith("@@") AndAlso String.Equals(t.Text, "@@IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                        t = New Tok("w"c, "last_insert_rowid()")
                    ElseIf Word(t, "SCOPE_IDENTITY") Then
                        t = New Tok("w"c, "last_insert_rowid")
                    ElseIf Word(t, "INDEX") Then
                        ' INDEX names a column in Access; in SQLite it is a keyword.
                        Dim pv = out.FindLastIndex(Function(x) x.Kind <> " "c)
                        If pv < 0 OrElse Not (Word(out(pv), "CREATE") OrElse Word(out(pv), "UNIQUE") OrElse Word(out(pv), "DROP")) Then t = New Tok("b"c, "[" & t.Text & "]")
                    ElseIf Word(t, "INSERT") Then
                        ' INSERT t (SQL Server) -> INSERT INTO t
                        Dim nx = NextTok(toks, i2 + 1)
                        If nx >= 0 AndAlso (toks(nx).Kind = "w"c OrElse toks(nx).Kind = "b"c) AndAlso Not Word(toks(nx), "INTO") Then
                            out.Add(t) : out.Add(New Tok("w"c, " INTO"))
                            i2 += 1 : Continue While
                        End If
                    ElseIf Word(t, "LEFT") OrElse Word(t, "RIGHT") OrElse Word(t, "ISNULL") Then
                        ' Keywords in SQLite: as functions they are called JET_LEFT and so on.
                        Dim nx = NextTok(toks, i2 + 1)
                        If nx >= 0 AndAlso toks(nx).Kind = "("c Then t = New Tok("w"c, "JET_" & t.Text.ToUpperInvariant)
                    ElseIf jet AndAlso Word(t, "NOW") Then
                        Dim nx = NextTok(toks, i2 + 1)
                        If nx < 0 OrElse toks(nx).Kind <> "("c Then t = New Tok("w"c, "NOW()")
                    ElseIf Not jet AndAlso Word(t, "dbo") AndAlso i2 + 1 < toks.Count AndAlso toks(i2 + 1).Text = "." Then
                        i2 += 2 : Continue While
                    ElseIf Word(t, "DISTINCTROW") Then
                        ' Jet's DISTINCTROW (whole source rows): DISTINCT is the same for a query over one table.
                        t = New Tok("w"c, "DISTINCT")
                    ElseIf Word(t, "SELECT") Then
                        ' SELECT [DISTINCT] TOP n -> ... LIMIT n at the end of this SELECT.
                        Dim k = NextTok(toks, i2 + 1)
                        If k >= 0 AndAlso (Word(toks(k), "DISTINCT") OrElse Word(toks(k), "ALL")) Then k = NextTok(toks, k + 1)
                        If k >= 0 AndAlso Word(toks(k), "TOP") Then
                            Dim nTok = NextTok(toks, k + 1)
                            Dim pct = If(nTok >= 0, NextTok(toks, nTok + 1), -1)
                            If pct >= 0 AndAlso Word(toks(pct), "PERCENT") AndAlso toks(nTok).Text = "100" Then
                                ' TOP 100 PERCENT is every row.
                                For m As Integer = i2 To k - 1 : out.Add(toks(m)) : Next
                                i2 = pct + 1
                                Continue While
                            End If
                            ' TOP n PERCENT with n other than 100 is passed on unchanged, though
                            ' Jet and SQL Server accept it; SQLite has no TOP.
                            If nTok >= 0 AndAlso toks(nTok).Kind = "n"c AndAlso Not (pct >= 0 AndAlso Word(toks(pct), "PERCENT")) Then
                                ' Jet's TOP n also returns every row tied with the nth row under
                                ' the ORDER BY, so it can give more than n rows; the LIMIT n made
                                ' here always stops at n rows.
                                limits.Add(New KeyValuePair(Of Integer, String)(depth, toks(nTok).Text))
                                For m As Integer = i2 To k - 1 : out.Add(toks(m)) : Next
                                i2 = nTok + 1
                                Continue While
                            End If
                        End If
                    ElseIf Word(t, "DELETE") Then
                        ' DELETE * FROM t / DELETE t.* FROM t -> DELETE FROM t
                        Dim k = NextTok(toks, i2 + 1)
                        Dim f = k
                        While f >= 0 AndAlso f < toks.Count AndAlso Not Word(toks(f), "FROM") AndAlso f - k < 4
                            f += 1
                        End While
                        If k >= 0 AndAlso f < toks.Count AndAlso f > k AndAlso Word(toks(f), "FROM") AndAlso Join(toks.Skip(k).Take(f - k)).Trim.EndsWith("*") Then
                            out.Add(t) : out.Add(New Tok(" "c, " "))
                            i2 = f : Continue While
                        End If
                        ' DELETE t (SQL Server) -> DELETE FROM t
                        If k >= 0 AndAlso (toks(k).Kind = "w"c OrElse toks(k).Kind = "b"c) AndAlso Not Word(toks(k), "FROM") Then
                            Dim k2 = NextTok(toks, k + 1)
                            If k2 < 0 OrElse Word(toks(k2), "WHERE") Then
                                out.Add(t) : out.Add(New Tok("w"c, " FROM"))
                                i2 += 1 : Continue While
                            End If
                        End If
                    ElseIf Word(t, "CREATE") Then
                        Dim k = NextTok(toks, i2 + 1)
                        If k >= 0 AndAlso Word(toks(k), "TABLE") Then
                            st.Text = CreateTable(toks, jet)
                            Return st
                        End If
                    End If
                End If
                out.Add(t)
                i2 += 1
            End While
            CloseLimits(out, limits, 0)
            st.Text = Join(out)
            Return st
        End Function

        Private Shared ReadOnly Bounds As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "SELECT", "DISTINCT", "TOP", "FROM", "WHERE", "AND", "OR", "NOT", "ON", "SET", "AS", "LIKE", "IS", "IN",
            "BETWEEN", "WHEN", "THEN", "ELSE", "END", "CASE", "ORDER", "GROUP", "BY", "HAVING", "UNION", "ALL",
            "VALUES", "INTO", "JOIN", "INNER", "OUTER", "ASC", "DESC"}

        ''' <summary>
        ''' Access' a &amp; b treats a Null side as empty text; SQLite's || gives Null. Each chain
        ''' a &amp; b &amp; c of toks(start..stop-1) becomes (IFNULL(a,'')||IFNULL(b,'')||IFNULL(c,'')),
        ''' an operand running up to a comma, keyword, comparison or the enclosing bracket.
        ''' </summary>
        Private Shared Function Concat(toks As List(Of Tok), start As Integer, [stop] As Integer) As List(Of Tok)
            ' Units of this depth: one token, or a bracketed group already rewritten inside.
            Dim units As New List(Of List(Of Tok))
            Dim i As Integer = start
            While i < [stop]
                If toks(i).Kind = "("c Then
                    Dim depth As Integer = 0
                    Dim e As Integer = i
                    Do
                        If toks(e).Kind = "("c Then depth += 1
                        If toks(e).Kind = ")"c Then depth -= 1
                        If depth = 0 Then Exit Do
                        e += 1
                    Loop While e < [stop]
                    If e >= [stop] Then e = [stop] - 1
                    Dim g As New List(Of Tok) From {toks(i)}
                    g.AddRange(Concat(toks, i + 1, If(toks(e).Kind = ")"c, e, e + 1)))
                    If e > i AndAlso toks(e).Kind = ")"c Then g.Add(toks(e))
                    units.Add(g)
                    i = e + 1
                Else
                    units.Add(New List(Of Tok) From {toks(i)})
                    i += 1
                End If
            End While
            Dim isBound = Function(u As List(Of Tok)) As Boolean
                              Dim t As Tok = u(0)
                              If u.Count > 1 OrElse t.Kind = "("c Then Return False
                              Return t.Kind = ","c OrElse t.Kind = ")"c OrElse t.Kind = "&"c OrElse
                                  (t.Kind = "w"c AndAlso Bounds.Contains(t.Text)) OrElse
                                  (t.Kind = "o"c AndAlso (t.Text = "=" OrElse t.Text = "<" OrElse t.Text = ">" OrElse t.Text = ";"))
                          End Function
            Dim isAmp = Function(u As List(Of Tok)) u.Count = 1 AndAlso u(0).Kind = "&"c
            Dim k As Integer = 0
            While k < units.Count
                If Not isAmp(units(k)) Then
                    k += 1 : Continue While
                End If
                ' The chain's first operand: back from the "&" to a bound.
                Dim a As Integer = k - 1
                While a >= 0 AndAlso Not isBound(units(a)) : a -= 1 : End While
                a += 1
                Dim operands As New List(Of List(Of Tok))
                operands.Add(units.Skip(a).Take(k - a).SelectMany(Function(u) u).ToList)
                Dim b As Integer = k
                While b < units.Count AndAlso isAmp(units(b))
                    Dim e As Integer = b + 1
                    While e < units.Count AndAlso Not isBound(units(e)) : e += 1 : End While
                    operands.Add(units.Skip(b + 1).Take(e - b - 1).SelectMany(Function(u) u).ToList)
                    b = e
                End While
                Dim parts As New List(Of String)
                For Each o In operands
                    parts.Add("IFNULL(" & Join(o).Trim & ",'')")
                Next
                Dim lead As String = Join(operands(0))
                Dim trail As String = Join(operands(operands.Count - 1))
                Dim chain As New List(Of Tok)
                chain.Add(New Tok(" "c, lead.Substring(0, lead.Length - lead.TrimStart.Length)))
                chain.Add(New Tok("("c, "("))
                chain.AddRange(Tokenize(String.Join("||", parts), False))
                chain.Add(New Tok(")"c, ")"))
                chain.Add(New Tok(" "c, trail.Substring(trail.TrimEnd.Length)))
                units.RemoveRange(a, b - a)
                units.Insert(a, chain)
                k = a + 1
            End While
            Dim result As New List(Of Tok)
            For Each u In units : result.AddRange(u) : Next
            Return result
        End Function

        ''' <summary>Index of the first depth-0 token from start on that is the word w; -1 when none.</summary>
        Private Shared Function FindTop(toks As List(Of Tok), start As Integer, w As String) As Integer
            Dim depth As Integer = 0
            For i As Integer = start To toks.Count - 1
                If toks(i).Kind = "("c Then depth += 1
                If toks(i).Kind = ")"c Then depth -= 1
                If depth = 0 AndAlso Word(toks(i), w) Then Return i
            Next
            Return -1
        End Function

        ''' <summary>
        ''' Access' UPDATE a x INNER JOIN b y ON cond SET x.c = y.d [WHERE w] as SQLite's
        ''' UPDATE a AS x SET c = y.d FROM b AS y WHERE (cond) [AND (w)].
        ''' </summary>
        Private Shared Function UpdateJoin(toks As List(Of Tok), first As Integer) As List(Of Tok)
            Dim joinAt = FindTop(toks, first, "JOIN")
            Dim setAt = FindTop(toks, first, "SET")
            If joinAt < 0 OrElse setAt < 0 OrElse joinAt > setAt Then Return Nothing
            Dim kind = joinAt - 1
            While kind > first AndAlso toks(kind).Kind = " "c : kind -= 1 : End While
            ' Only an INNER JOIN is reshaped. Access also takes UPDATE a LEFT JOIN b ON ... SET
            ' ..., which here goes on in its Access form.
            If Not Word(toks(kind), "INNER") Then Return Nothing
            Dim onAt = FindTop(toks, joinAt, "ON")
            If onAt < 0 OrElse onAt > setAt Then Return Nothing
            Dim target As String = Join(toks.Skip(first + 1).Take(kind - first - 1)).Trim
            Dim targetParts() As String = target.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim alias1 As String = targetParts(targetParts.Length - 1)
            Dim source As String = Join(toks.Skip(joinAt + 1).Take(onAt - joinAt - 1)).Trim
            Dim cond As String = Join(toks.Skip(onAt + 1).Take(setAt - onAt - 1)).Trim
            Dim whereAt = FindTop(toks, setAt, "WHERE")
            Dim setEnd As Integer = If(whereAt < 0, toks.Count, whereAt)
            Dim sets As List(Of Tok) = Unqualify(toks.Take(setEnd).ToList, setAt, alias1).Skip(setAt + 1).ToList
            Dim sourceParts As New List(Of String)(source.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries))
            Dim sql As String = "UPDATE " & String.Join(" ", targetParts.Take(targetParts.Length - 1)) &
                If(targetParts.Length > 1, " AS " & alias1, alias1) &
                " SET " & Join(sets).Trim & " FROM " &
                If(sourceParts.Count > 1 AndAlso Not source.EndsWith(")"), source.Substring(0, source.Length - sourceParts.Last.Length).TrimEnd & " AS " & sourceParts.Last, source) &
                " WHERE (" & cond & ")" & If(whereAt < 0, "", " AND (" & Join(toks.Skip(whereAt + 1)).Trim & ")")
            Return Tokenize(sql, False)
        End Function

        ''' <summary>The SET list after setAt with "name." taken off each column assigned to (SQLite names it bare).</summary>
        Private Shared Function Unqualify(toks As List(Of Tok), setAt As Integer, name As String) As List(Of Tok)
            Dim whereAt = FindTop(toks, setAt, "WHERE")
            Dim setEnd As Integer = If(whereAt < 0, toks.Count, whereAt)
            Dim r As New List(Of Tok)(toks.Take(setAt + 1))
            Dim i As Integer = setAt + 1
            While i < toks.Count
                If i < setEnd AndAlso (toks(i).Kind = "w"c OrElse toks(i).Kind = "b"c) AndAlso String.Equals(Unbracket(toks(i).Text), Unbracket(name), StringComparison.OrdinalIgnoreCase) AndAlso i + 1 < setEnd AndAlso toks(i + 1).Text = "." Then
                    Dim before = r.FindLastIndex(Function(t) t.Kind <> " "c)
                    If before = setAt OrElse r(before).Kind = ","c Then
                        i += 2 : Continue While
                    End If
                End If
                r.Add(toks(i))
                i += 1
            End While
            Return r
        End Function

        ''' <summary>Access' SELECT cols INTO t FROM ... as CREATE TABLE t AS SELECT cols FROM ...</summary>
        Private Shared Function SelectInto(toks As List(Of Tok), first As Integer) As List(Of Tok)
            Dim intoAt = FindTop(toks, first, "INTO")
            Dim fromAt = FindTop(toks, first, "FROM")
            If intoAt < 0 OrElse fromAt < 0 OrElse intoAt > fromAt Then Return Nothing
            Dim name = NextTok(toks, intoAt + 1)
            If name < 0 OrElse name >= fromAt Then Return Nothing
            Dim r As New List(Of Tok)
            r.Add(New Tok("w"c, "CREATE TABLE " & toks(name).Text & " AS "))
            r.AddRange(toks.Skip(first).Take(intoAt - first))
            r.AddRange(toks.Skip(fromAt))
            Return r
        End Function

        Private Shared Sub CloseLimits(out As List(Of Tok), limits As List(Of KeyValuePair(Of Integer, String)), depth As Integer)
            For k As Integer = limits.Count - 1 To 0 Step -1
                If limits(k).Key >= depth Then
                    out.Add(New Tok(" "c, " LIMIT " & limits(k).Value))
                    limits.RemoveAt(k)
                End If
            Next
        End Sub

        Friend Shared Function Unbracket(name As String) As String
            If name.Length >= 2 AndAlso (name(0) = "["c OrElse name(0) = """"c OrElse name(0) = "`"c) Then Return name.Substring(1, name.Length - 2)
            Return name
        End Function

        ''' <summary>CREATE TABLE name (defs) with each column definition in SQLite's terms.</summary>
        Private Shared Function CreateTable(toks As List(Of Tok), jet As Boolean) As String
            Dim open As Integer = toks.FindIndex(Function(t) t.Kind = "("c)
            If open < 0 Then Return Join(toks)
            Dim defs As List(Of List(Of Tok)) = SplitDefs(toks, open)
            Dim close As Integer = open + 1 + defs.Sum(Function(d) d.Count) + defs.Count - 1
            Dim tablePk As Boolean = defs.Any(Function(d) IsConstraint(d) AndAlso d.Any(Function(t) Word(t, "PRIMARY")))
            Dim head As String = Join(toks.Take(open))
            If Not jet Then head = head.Replace("dbo.", "")
            Dim parts As New List(Of String)
            For Each d In defs
                parts.Add(If(IsConstraint(d), Join(d), Join(ColumnDef(d, Not tablePk))))
            Next
            Return head & "(" & String.Join(",", parts) & Join(toks.Skip(close))
        End Function

        ''' <summary>The definitions between the "(" at open and its ")", split at top-level commas.</summary>
        Private Shared Function SplitDefs(toks As List(Of Tok), open As Integer) As List(Of List(Of Tok))
            Dim defs As New List(Of List(Of Tok))
            Dim cur As New List(Of Tok)
            Dim depth As Integer = 0
            For i As Integer = open + 1 To toks.Count - 1
                Dim t = toks(i)
                If t.Kind = "("c Then depth += 1
                If t.Kind = ")"c Then
                    If depth = 0 Then Exit For
                    depth -= 1
                End If
                If t.Kind = ","c AndAlso depth = 0 Then
                    defs.Add(cur) : cur = New List(Of Tok)
                Else
                    cur.Add(t)
                End If
            Next
            defs.Add(cur)
            Return defs
        End Function

        Private Shared Function IsConstraint(d As List(Of Tok)) As Boolean
            Dim k = NextTok(d, 0)
            If k < 0 Then Return True
            Return Word(d(k), "CONSTRAINT") OrElse Word(d(k), "PRIMARY") OrElse Word(d(k), "UNIQUE") OrElse Word(d(k), "FOREIGN") OrElse Word(d(k), "CHECK")
        End Function

        ''' <summary>
        ''' One column definition: an IDENTITY/COUNTER/AUTOINCREMENT column becomes INTEGER PRIMARY
        ''' KEY AUTOINCREMENT (when the table has no other key); memo and the other long-text types
        ''' become LONGTEXT; text columns compare without case as in Access; WITH COMPRESSION goes.
        ''' </summary>
        Private Shared Function ColumnDef(d As List(Of Tok), mayKey As Boolean) As List(Of Tok)
            Dim name = NextTok(d, 0)
            Dim typ = NextTok(d, name + 1)
            If typ < 0 OrElse d(typ).Kind <> "w"c Then Return d
            Dim result As New List(Of Tok)(d.Take(typ))
            ' A name such as INDEX is a keyword to SQLite: names go in brackets.
            If d(name).Kind = "w"c Then result(name) = New Tok("b"c, "[" & d(name).Text & "]")
            Dim typeName As String = d(typ).Text.ToUpperInvariant
            Dim rest As Integer = typ + 1
            Dim size As String = ""
            Dim k = NextTok(d, rest)
            If k >= 0 AndAlso d(k).Kind = "("c Then
                Dim e = d.FindIndex(k, Function(t) t.Kind = ")"c)
                If e > 0 Then size = Join(d.Skip(k).Take(e - k + 1)) : rest = e + 1
            End If
            Dim tail As New List(Of Tok)(d.Skip(rest))
            Dim identity As Boolean = typeName = "COUNTER" OrElse typeName = "AUTOINCREMENT" OrElse typeName = "IDENTITY"
            If identity Then size = ""
            For i As Integer = 0 To tail.Count - 1
                If Word(tail(i), "IDENTITY") OrElse Word(tail(i), "AUTOINCREMENT") Then
                    identity = True
                    tail(i) = New Tok(" "c, "")
                    Dim p = NextTok(tail, i + 1)
                    ' A seed and step such as IDENTITY(100,5) or AUTOINCREMENT(100,5) are blanked
                    ' out, so numbering follows SQLite's AUTOINCREMENT rather than the start and
                    ' step that Jet and SQL Server keep.
                    If p >= 0 AndAlso tail(p).Kind = "("c Then
                        Dim e = tail.FindIndex(p, Function(t) t.Kind = ")"c)
                        For m As Integer = p To e : tail(m) = New Tok(" "c, "") : Next
                    End If
                ElseIf Word(tail(i), "WITH") Then
                    Dim p = NextTok(tail, i + 1)
                    If p >= 0 AndAlso (Word(tail(p), "COMPRESSION") OrElse Word(tail(p), "COMP")) Then
                        tail(i) = New Tok(" "c, "") : tail(p) = New Tok(" "c, "")
                    End If
                End If
            Next
            If identity AndAlso mayKey Then
                For i As Integer = 0 To tail.Count - 1
                    If Word(tail(i), "PRIMARY") Then
                        Dim p = NextTok(tail, i + 1)
                        tail(i) = New Tok(" "c, "")
                        If p >= 0 AndAlso Word(tail(p), "KEY") Then tail(p) = New Tok(" "c, "")
                    End If
                Next
                result.Add(New Tok("w"c, "INTEGER"))
                result.AddRange(tail)
                result.Add(New Tok("w"c, " PRIMARY KEY AUTOINCREMENT"))
                Return result
            End If
            ' When the table names its own primary key, the counter column becomes a plain INTEGER
            ' with no automatic numbers, unlike Jet and SQL Server, where such a column still
            ' numbers new rows.
            If identity Then typeName = "INTEGER"
            Select Case typeName
                Case "MEMO", "NOTE", "NTEXT", "HYPERLINK", "STRING"
                    typeName = "LONGTEXT"
            End Select
            result.Add(New Tok("w"c, If(typeName = d(typ).Text.ToUpperInvariant, d(typ).Text, typeName)))
            result.Add(New Tok("o"c, size))
            If typeName.Contains("CHAR") OrElse typeName.Contains("TEXT") OrElse typeName.Contains("CLOB") Then
                If Not tail.Any(Function(t) Word(t, "COLLATE")) Then result.Add(New Tok("w"c, " COLLATE NOCASE"))
            End If
            result.AddRange(tail)
            Return result
        End Function

        ''' <summary>
        ''' CREATE TABLE text of tableSql with column's definition replaced by "column newType"
        ''' (ALTER COLUMN gives the whole new definition); the AUTOINCREMENT key stays as it is.
        ''' Nothing when the column is not there.
        ''' </summary>
        Friend Shared Function AlterColumnSql(tableSql As String, column As String, newType As String) As String
            Dim toks As List(Of Tok) = Tokenize(tableSql, True)
            Dim open As Integer = toks.FindIndex(Function(t) t.Kind = "("c)
            If open < 0 Then Return Nothing
            Dim defs As List(Of List(Of Tok)) = SplitDefs(toks, open)
            Dim close As Integer = open + 1 + defs.Sum(Function(d) d.Count) + defs.Count - 1
            Dim parts As New List(Of String)
            Dim found As Boolean = False
            For Each d In defs
                Dim k = NextTok(d, 0)
                If Not IsConstraint(d) AndAlso String.Equals(Unbracket(d(k).Text), column, StringComparison.OrdinalIgnoreCase) Then
                    If d.Any(Function(t) Word(t, "AUTOINCREMENT")) Then
                        ' The counter key stays the counter key.
                        parts.Add(Join(d))
                    Else
                        Dim keep As String = If(d.Any(Function(t) Word(t, "PRIMARY")), " PRIMARY KEY", "")
                        parts.Add(Join(ColumnDef(Tokenize(d(k).Text & " " & newType & keep, True), False)))
                    End If
                    found = True
                Else
                    parts.Add(Join(d))
                End If
            Next
            If Not found Then Return Nothing
            Return Join(toks.Take(open)) & "(" & String.Join(",", parts) & Join(toks.Skip(close))
        End Function

    End Class

End Namespace
