' Stand-in for the Access/Jet expression functions (IIF, Nz, Val, Len, Left, Right, Mid, Format, Now, Date, ...) that the program's SQL calls, registered on SQLite through Mono.Data.Sqlite.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetFunctions

        Private Shared _registered As Boolean
        ' SQLite's one list of functions is shared by every assembly that compiles this stand-in in (program, setup,
        ' tests), so registering and binding (a connection's Open) lock on an object they all share.
        Friend Shared ReadOnly RegisterLock As Object = GetType(SqliteFunction)

        ''' <summary>Registers every function once; SQLite binds them to each connection opened later.</summary>
        Friend Shared Sub Register()
            SyncLock RegisterLock
                If _registered Then Return
                For Each t As Type In GetType(JetFunctions).GetNestedTypes(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
                    If GetType(SqliteFunction).IsAssignableFrom(t) Then SqliteFunction.RegisterFunction(t)
                Next
                _registered = True
            End SyncLock
        End Sub

        ''' <summary>The text a date is stored and compared as.</summary>
        Friend Shared Function DateText(d As DateTime) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        Private Shared Function IsNull(v As Object) As Boolean
            Return v Is Nothing OrElse TypeOf v Is DBNull
        End Function

        Private Shared Function Str(v As Object) As String
            If IsNull(v) Then Return Nothing
            If TypeOf v Is Double Then Return CDbl(v).ToString(CultureInfo.InvariantCulture)
            Return CStr(v)
        End Function

        Private Shared Function Truth(v As Object) As Boolean
            If IsNull(v) Then Return False
            If TypeOf v Is String Then
                Dim d As Double
                Return Double.TryParse(CStr(v), NumberStyles.Float, CultureInfo.InvariantCulture, d) AndAlso d <> 0
            End If
            Return Convert.ToDouble(v) <> 0
        End Function

        ''' <summary>A number as CInt/CLng/CDbl read it; a text that is no number fails as in Access.</summary>
        Private Shared Function Num(v As Object) As Double
            If TypeOf v Is String Then Return Double.Parse(CStr(v), NumberStyles.Float, CultureInfo.InvariantCulture)
            Return Convert.ToDouble(v)
        End Function

        Friend Shared Function ToDate(v As Object, ByRef d As DateTime) As Boolean
            If IsNull(v) Then Return False
            If TypeOf v Is DateTime Then d = CDate(v) : Return True
            If TypeOf v Is Double OrElse TypeOf v Is Long Then
                ' An Access date number: days since 1899-12-30.
                d = DateTime.FromOADate(Convert.ToDouble(v)) : Return True
            End If
            Return DateTime.TryParse(CStr(v), CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d) _
                OrElse DateTime.TryParse(CStr(v), CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d)
        End Function

        ''' <summary>Access Val: the leading number of a text, 0 when there is none.</summary>
        Friend Shared Function Val(v As Object) As Double
            If IsNull(v) Then Return 0
            If Not TypeOf v Is String Then Return Convert.ToDouble(v)
            Return Microsoft.VisualBasic.Conversion.Val(CStr(v))
        End Function

        ''' <summary>Access Format for dates (yyyy, mm, dd, hh, nn, ss in any case) and numbers (.NET patterns such as "00").</summary>
        Friend Shared Function Format(v As Object, fmt As String) As String
            If IsNull(v) Then Return Nothing
            If String.IsNullOrEmpty(fmt) Then Return Str(v)
            Dim d As DateTime
            Dim isNumber As Boolean = TypeOf v Is Long OrElse TypeOf v Is Double OrElse
                (TypeOf v Is String AndAlso Double.TryParse(CStr(v), NumberStyles.Float, CultureInfo.InvariantCulture, Nothing))
            If Not isNumber AndAlso ToDate(v, d) Then
                Dim sb As New Text.StringBuilder
                Dim afterHour As Boolean = False
                Dim i As Integer = 0
                While i < fmt.Length
                    Dim c As Char = Char.ToLowerInvariant(fmt(i))
                    Dim j As Integer = i
                    While j < fmt.Length AndAlso Char.ToLowerInvariant(fmt(j)) = c : j += 1 : End While
                    Dim run As Integer = j - i
                    Select Case c
                        Case "y"c : sb.Append(If(run >= 3, d.ToString("yyyy"), d.ToString("yy")))
                        Case "m"c
                            If afterHour Then
                                sb.Append(d.Minute.ToString(If(run >= 2, "00", "0")))
                            Else
                                sb.Append(If(run >= 4, d.ToString("MMMM"), If(run = 3, d.ToString("MMM"), d.Month.ToString(If(run = 2, "00", "0")))))
                            End If
                        Case "d"c : sb.Append(If(run >= 3, d.ToString(If(run = 3, "ddd", "dddd")), d.Day.ToString(If(run = 2, "00", "0"))))
                        Case "h"c : sb.Append(d.Hour.ToString(If(run >= 2, "00", "0"))) : afterHour = True
                        Case "n"c : sb.Append(d.Minute.ToString(If(run >= 2, "00", "0")))
                        Case "s"c : sb.Append(d.Second.ToString(If(run >= 2, "00", "0")))
                        Case Else : sb.Append(fmt, i, run)
                    End Select
                    If c <> "h"c AndAlso c <> ":"c Then afterHour = afterHour AndAlso c = "m"c
                    i = j
                End While
                Return sb.ToString
            End If
            If isNumber Then Return Val(v).ToString(fmt, CultureInfo.InvariantCulture)
            Return Str(v)
        End Function

        <SqliteFunction(Name:="IIF", Arguments:=3, FuncType:=FunctionType.Scalar)>
        Friend Class FnIIf : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                Return If(Truth(args(0)), args(1), args(2))
            End Function
        End Class

        <SqliteFunction(Name:="NZ", Arguments:=-1, FuncType:=FunctionType.Scalar)>
        Friend Class FnNz : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                If Not IsNull(args(0)) Then Return args(0)
                ' With no second argument, a Null gives the number 0 here. Access's Nz gives a
                ' zero-length string when it is used in a query expression.
                Return If(args.Length > 1, args(1), CObj(0L))
            End Function
        End Class

        ' IsNull(x) is the Access test; IsNull(x, y) is SQL Server's replacement. LEFT, RIGHT and
        ' ISNULL are keywords in SQLite: JetSql calls them JET_LEFT, JET_RIGHT, JET_ISNULL.
        <SqliteFunction(Name:="JET_ISNULL", Arguments:=-1, FuncType:=FunctionType.Scalar)>
        Friend Class FnIsNull : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                If args.Length = 1 Then Return If(IsNull(args(0)), -1L, 0L)
                Return If(IsNull(args(0)), args(1), args(0))
            End Function
        End Class

        <SqliteFunction(Name:="VAL", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FnVal : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                Return Val(args(0))
            End Function
        End Class

        <SqliteFunction(Name:="LEN", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FnLen : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                If IsNull(args(0)) Then Return DBNull.Value
                Return CLng(Str(args(0)).Length)
            End Function
        End Class

        <SqliteFunction(Name:="JET_LEFT", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Friend Class FnLeft : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                If IsNull(args(0)) Then Return DBNull.Value
                Dim s = Str(args(0)) : Dim n = CInt(Val(args(1)))
                ' A negative length is clamped to 0 here, so the result is an empty text. Access's
                ' Left raises an invalid-procedure-call error instead.
                Return s.Substring(0, Math.Min(Math.Max(n, 0), s.Length))
            End Function
        End Class

        <SqliteFunction(Name:="JET_RIGHT", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Friend Class FnRight : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                If IsNull(args(0)) Then Return DBNull.Value
                ' A negative length is clamped to 0 here and gives an empty text, where Access's
                ' Right raises an invalid-procedure-call error.
                Dim s = Str(args(0)) : Dim n = Math.Min(Math.Max(CInt(Val(args(1))), 0), s.Length)
                Return s.Substring(s.Length - n)
            End Function
        End Class

        <SqliteFunction(Name:="MID", Arguments:=-1, FuncType:=FunctionType.Scalar)>
        Friend Class FnMid : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                If IsNull(args(0)) Then Return DBNull.Value
                Dim s = Str(args(0)) : Dim start = CInt(Val(args(1)))
                If start > s.Length Then Return ""
                If args.Length > 2 Then Return Microsoft.VisualBasic.Strings.Mid(s, start, CInt(Val(args(2))))
                Return Microsoft.VisualBasic.Strings.Mid(s, start)
            End Function
        End Class

        ' InStr(start, text, find); the two-argument form is SQLite's own instr.
        <SqliteFunction(Name:="INSTR", Arguments:=3, FuncType:=FunctionType.Scalar)>
        Friend Class FnInStr : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                If IsNull(args(1)) OrElse IsNull(args(2)) Then Return DBNull.Value
                Return CLng(Microsoft.VisualBasic.Strings.InStr(CInt(Val(args(0))), Str(args(1)), Str(args(2)), CompareMethod.Text))
            End Function
        End Class

        <SqliteFunction(Name:="UCASE", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FnUCase : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                If IsNull(args(0)) Then Return DBNull.Value
                Return Str(args(0)).ToUpper
            End Function
        End Class

        <SqliteFunction(Name:="LCASE", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FnLCase : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                If IsNull(args(0)) Then Return DBNull.Value
                Return Str(args(0)).ToLower
            End Function
        End Class

        <SqliteFunction(Name:="SPACE", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FnSpace : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                ' A negative count is clamped to 0 here, so Space(-3) gives an empty text.
                ' Access's Space raises an invalid-procedure-call error instead.
                Return New String(" "c, Math.Max(CInt(Val(args(0))), 0))
            End Function
        End Class

        <SqliteFunction(Name:="NOW", Arguments:=0, FuncType:=FunctionType.Scalar)>
        Friend Class FnNow : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                ' This returns the text "yyyy-MM-dd HH:mm:ss" from DateText, not a date value as
                ' Access's Now does, so later arithmetic on it works on text.
                Return DateText(DateTime.Now)
            End Function
        End Class

        ' SQL Server's GETDATE() on a server-mode connection.
        <SqliteFunction(Name:="GETDATE", Arguments:=0, FuncType:=FunctionType.Scalar)>
        Friend Class FnGetDate : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                Return DateText(DateTime.Now)
            End Function
        End Class

        ' Date() without arguments is Access' today; date(x, ...) stays SQLite's.
        <SqliteFunction(Name:="DATE", Arguments:=0, FuncType:=FunctionType.Scalar)>
        Friend Class FnDate : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                ' Today is returned as text with the time 00:00:00, for example "2020-01-31
                ' 00:00:00", where Access's Date returns a date value.
                Return DateText(DateTime.Today)
            End Function
        End Class

        <SqliteFunction(Name:="YEAR", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FnYear : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                Dim d As DateTime
                If ToDate(args(0), d) Then Return CLng(d.Year)
                Return DBNull.Value
            End Function
        End Class

        <SqliteFunction(Name:="MONTH", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FnMonth : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                Dim d As DateTime
                If ToDate(args(0), d) Then Return CLng(d.Month)
                Return DBNull.Value
            End Function
        End Class

        <SqliteFunction(Name:="DAY", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FnDay : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                Dim d As DateTime
                If ToDate(args(0), d) Then Return CLng(d.Day)
                Return DBNull.Value
            End Function
        End Class

        ' DatePart('yyyy'|'q'|'m'|'d'|'y'|'w'|'ww'|'h'|'n'|'s', date): weeks start on Sunday as in Access.
        <SqliteFunction(Name:="DATEPART", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Friend Class FnDatePart : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                Dim d As DateTime
                If Not ToDate(args(1), d) Then Return DBNull.Value
                Select Case Str(args(0)).ToLowerInvariant
                    Case "yyyy" : Return CLng(d.Year)
                    Case "q" : Return CLng((d.Month - 1) \ 3 + 1)
                    Case "m" : Return CLng(d.Month)
                    Case "d" : Return CLng(d.Day)
                    Case "y" : Return CLng(d.DayOfYear)
                    Case "w" : Return CLng(d.DayOfWeek) + 1
                    Case "ww" : Return CLng(CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday))
                    Case "h" : Return CLng(d.Hour)
                    Case "n" : Return CLng(d.Minute)
                    Case "s" : Return CLng(d.Second)
                End Select
                Throw New ArgumentException("DatePart: " & Str(args(0)))
            End Function
        End Class

        <SqliteFunction(Name:="FORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Friend Class FnFormat : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                Dim s = Format(args(0), Str(args(1)))
                If s Is Nothing Then Return DBNull.Value
                Return s
            End Function
        End Class

        <SqliteFunction(Name:="CSTR", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FnCStr : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                ' Null gives Null here, where Access's CStr raises an invalid-use-of-Null error.
                If IsNull(args(0)) Then Return DBNull.Value
                Return Str(args(0))
            End Function
        End Class

        ' CInt/CLng round half to even as in Access.
        <SqliteFunction(Name:="CINT", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FnCInt : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                ' Null gives Null here, and there is no Integer range check, so 40000 comes back
                ' as 40000. Access's CInt raises invalid use of Null, or an overflow outside
                ' -32768 to 32767.
                If IsNull(args(0)) Then Return DBNull.Value
                Return CLng(Math.Round(Num(args(0))))
            End Function
        End Class

        <SqliteFunction(Name:="CLNG", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FnCLng : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                ' Null gives Null here, where Access's CLng raises an invalid-use-of-Null error.
                ' The result is also not checked against the Long range.
                If IsNull(args(0)) Then Return DBNull.Value
                Return CLng(Math.Round(Num(args(0))))
            End Function
        End Class

        <SqliteFunction(Name:="CDBL", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FnCDbl : Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                ' Null gives Null here, where Access's CDbl raises an invalid-use-of-Null error.
                If IsNull(args(0)) Then Return DBNull.Value
                Return Num(args(0))
            End Function
        End Class

    End Class

End Namespace
