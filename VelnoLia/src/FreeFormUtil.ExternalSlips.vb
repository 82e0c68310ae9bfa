Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread.CellType

Partial Module FreeFormUtil

    ''' <summary>
    ''' Builds and returns a new two-dimensional Object table on every call, with no shared state,
    ''' so callers may change their copy freely. Row 0 holds a single value in slot 0. Rows 1 to 45
    ''' each describe one column in slots 1 to 4: two strings, an integer width and a format string
    ''' that is empty when none applies. The return type is Object, so callers must cast the result
    ''' back to a two-dimensional array before indexing it.
    ''' </summary>
    Public Function F036_외부전표불러오기() As Object
        ' Visual Basic bounds are inclusive upper limits, so this allocates 46 rows by 5 slots,
        ' indices 0 to 45 and 0 to 4. Any slot not assigned below stays Nothing, which includes
        ' slot 0 of rows 1 to 45. Adding a column means raising 45 here, otherwise the new
        ' assignment throws IndexOutOfRangeException.
        Dim ret(45, 4) As Object
        ' Row 0 is set apart from the column rows, so code walking the columns starts at row 1.
        ' Slots 1 to 4 of this row stay Nothing rather than empty strings.
        ret(0, 0) = "   헤더__외부전표불러오기__0__0   "

        ' Every column row fills its four slots in the same order, with the width stored as an
        ' Integer boxed into Object. Row 1 is 5 wide with no format, the same as row 45 at the
        ' other end.
        ret(1, 1) = "   헤더__외부전표불러오기__1__1   " : ret(1, 2) = "   헤더__외부전표불러오기__1__2   " : ret(1, 3) = 5 : ret(1, 4) = ""
        ' Only rows 2, 3 and 11 to 14 carry a non-empty slot 4. Code reading the format must treat
        ' the empty string as meaning no format.
        ret(2, 1) = "   헤더__외부전표불러오기__2__1   " : ret(2, 2) = "   헤더__외부전표불러오기__2__2   " : ret(2, 3) = 20 : ret(2, 4) = "   헤더__외부전표불러오기__2__4   "
        ret(3, 1) = "   헤더__외부전표불러오기__3__1   " : ret(3, 2) = "   헤더__외부전표불러오기__3__2   " : ret(3, 3) = 22 : ret(3, 4) = "   헤더__외부전표불러오기__3__4   "
        ret(4, 1) = "   헤더__외부전표불러오기__4__1   " : ret(4, 2) = "   헤더__외부전표불러오기__4__2   " : ret(4, 3) = 8 : ret(4, 4) = ""
        ret(5, 1) = "   헤더__외부전표불러오기__5__1   " : ret(5, 2) = "   헤더__외부전표불러오기__5__2   " : ret(5, 3) = 8 : ret(5, 4) = ""
        ret(6, 1) = "   헤더__외부전표불러오기__6__1   " : ret(6, 2) = "   헤더__외부전표불러오기__6__2   " : ret(6, 3) = 14 : ret(6, 4) = ""
        ret(7, 1) = "   헤더__외부전표불러오기__7__1   " : ret(7, 2) = "   헤더__외부전표불러오기__7__2   " : ret(7, 3) = 12 : ret(7, 4) = ""
        ret(8, 1) = "   헤더__외부전표불러오기__8__1   " : ret(8, 2) = "   헤더__외부전표불러오기__8__2   " : ret(8, 3) = 13 : ret(8, 4) = ""
        ret(9, 1) = "   헤더__외부전표불러오기__9__1   " : ret(9, 2) = "   헤더__외부전표불러오기__9__2   " : ret(9, 3) = 30 : ret(9, 4) = ""
        ret(10, 1) = "   헤더__외부전표불러오기__10__1   " : ret(10, 2) = "   헤더__외부전표불러오기__10__2   " : ret(10, 3) = 13 : ret(10, 4) = ""
        ret(11, 1) = "   헤더__외부전표불러오기__11__1   " : ret(11, 2) = "   헤더__외부전표불러오기__11__2   " : ret(11, 3) = 24 : ret(11, 4) = "   헤더__외부전표불러오기__11__4   "
        ret(12, 1) = "   헤더__외부전표불러오기__12__1   " : ret(12, 2) = "   헤더__외부전표불러오기__12__2   " : ret(12, 3) = 24 : ret(12, 4) = "   헤더__외부전표불러오기__12__4   "
        ret(13, 1) = "   헤더__외부전표불러오기__13__1   " : ret(13, 2) = "   헤더__외부전표불러오기__13__2   " : ret(13, 3) = 45 : ret(13, 4) = "   헤더__외부전표불러오기__13__4   "
        ret(14, 1) = "   헤더__외부전표불러오기__14__1   " : ret(14, 2) = "   헤더__외부전표불러오기__14__2   " : ret(14, 3) = 12 : ret(14, 4) = "   헤더__외부전표불러오기__14__4   "
        ret(15, 1) = "   헤더__외부전표불러오기__15__1   " : ret(15, 2) = "   헤더__외부전표불러오기__15__2   " : ret(15, 3) = 43 : ret(15, 4) = ""
        ret(16, 1) = "   헤더__외부전표불러오기__16__1   " : ret(16, 2) = "   헤더__외부전표불러오기__16__2   " : ret(16, 3) = 11 : ret(16, 4) = ""
        ret(17, 1) = "   헤더__외부전표불러오기__17__1   " : ret(17, 2) = "   헤더__외부전표불러오기__17__2   " : ret(17, 3) = 8 : ret(17, 4) = ""
        ret(18, 1) = "   헤더__외부전표불러오기__18__1   " : ret(18, 2) = "   헤더__외부전표불러오기__18__2   " : ret(18, 3) = 13 : ret(18, 4) = ""
        ret(19, 1) = "   헤더__외부전표불러오기__19__1   " : ret(19, 2) = "   헤더__외부전표불러오기__19__2   " : ret(19, 3) = 13 : ret(19, 4) = ""
        ret(20, 1) = "   헤더__외부전표불러오기__20__1   " : ret(20, 2) = "   헤더__외부전표불러오기__20__2   " : ret(20, 3) = 13 : ret(20, 4) = ""
        ret(21, 1) = "   헤더__외부전표불러오기__21__1   " : ret(21, 2) = "   헤더__외부전표불러오기__21__2   " : ret(21, 3) = 13 : ret(21, 4) = ""
        ret(22, 1) = "   헤더__외부전표불러오기__22__1   " : ret(22, 2) = "   헤더__외부전표불러오기__22__2   " : ret(22, 3) = 13 : ret(22, 4) = ""
        ' From here to row 44, slot 2 is an empty string while heading and width are still set.
        ' Code that maps columns by this slot therefore sees six identical empty values and must
        ' not require them to be distinct.
        ret(23, 1) = "   헤더__외부전표불러오기__23__1   " : ret(23, 2) = "   헤더__외부전표불러오기__23__2   "
        ' Row 23 above is split across two lines, which has the same effect as the single-line
        ' rows.
        ret(23, 3) = 13 : ret(23, 4) = ""
        ret(24, 1) = "   헤더__외부전표불러오기__24__1   " : ret(24, 2) = "   헤더__외부전표불러오기__24__2   " : ret(24, 3) = 13 : ret(24, 4) = ""
        ret(25, 1) = "   헤더__외부전표불러오기__25__1   " : ret(25, 2) = "   헤더__외부전표불러오기__25__2   " : ret(25, 3) = 13 : ret(25, 4) = ""
        ret(26, 1) = "   헤더__외부전표불러오기__26__1   " : ret(26, 2) = "   헤더__외부전표불러오기__26__2   " : ret(26, 3) = 13 : ret(26, 4) = ""
        ret(27, 1) = "   헤더__외부전표불러오기__27__1   " : ret(27, 2) = "   헤더__외부전표불러오기__27__2   " : ret(27, 3) = 13 : ret(27, 4) = ""
        ret(28, 1) = "   헤더__외부전표불러오기__28__1   " : ret(28, 2) = "   헤더__외부전표불러오기__28__2   " : ret(28, 3) = 13 : ret(28, 4) = ""
        ret(29, 1) = "   헤더__외부전표불러오기__29__1   " : ret(29, 2) = "   헤더__외부전표불러오기__29__2   " : ret(29, 3) = 13 : ret(29, 4) = ""
        ret(30, 1) = "   헤더__외부전표불러오기__30__1   " : ret(30, 2) = "   헤더__외부전표불러오기__30__2   " : ret(30, 3) = 13 : ret(30, 4) = ""
        ret(31, 1) = "   헤더__외부전표불러오기__31__1   " : ret(31, 2) = "   헤더__외부전표불러오기__31__2   " : ret(31, 3) = 13 : ret(31, 4) = ""
        ret(32, 1) = "   헤더__외부전표불러오기__32__1   " : ret(32, 2) = "   헤더__외부전표불러오기__32__2   " : ret(32, 3) = 13 : ret(32, 4) = ""
        ret(33, 1) = "   헤더__외부전표불러오기__33__1   " : ret(33, 2) = "   헤더__외부전표불러오기__33__2   " : ret(33, 3) = 13 : ret(33, 4) = ""
        ret(34, 1) = "   헤더__외부전표불러오기__34__1   " : ret(34, 2) = "   헤더__외부전표불러오기__34__2   " : ret(34, 3) = 13 : ret(34, 4) = ""
        ret(35, 1) = "   헤더__외부전표불러오기__35__1   " : ret(35, 2) = "   헤더__외부전표불러오기__35__2   " : ret(35, 3) = 13 : ret(35, 4) = ""
        ret(36, 1) = "   헤더__외부전표불러오기__36__1   " : ret(36, 2) = "   헤더__외부전표불러오기__36__2   " : ret(36, 3) = 13 : ret(36, 4) = ""
        ret(37, 1) = "   헤더__외부전표불러오기__37__1   " : ret(37, 2) = "   헤더__외부전표불러오기__37__2   " : ret(37, 3) = 13 : ret(37, 4) = ""
        ret(38, 1) = "   헤더__외부전표불러오기__38__1   " : ret(38, 2) = "   헤더__외부전표불러오기__38__2   " : ret(38, 3) = 13 : ret(38, 4) = ""
        ret(39, 1) = "   헤더__외부전표불러오기__39__1   " : ret(39, 2) = "" : ret(39, 3) = 13 : ret(39, 4) = ""
        ret(40, 1) = "   헤더__외부전표불러오기__40__1   " : ret(40, 2) = "" : ret(40, 3) = 13 : ret(40, 4) = ""
        ret(41, 1) = "   헤더__외부전표불러오기__41__1   " : ret(41, 2) = "" : ret(41, 3) = 13 : ret(41, 4) = ""
        ret(42, 1) = "   헤더__외부전표불러오기__42__1   " : ret(42, 2) = "" : ret(42, 3) = 13 : ret(42, 4) = ""
        ret(43, 1) = "   헤더__외부전표불러오기__43__1   " : ret(43, 2) = "" : ret(43, 3) = 13 : ret(43, 4) = ""
        ret(44, 1) = "   헤더__외부전표불러오기__44__1   " : ret(44, 2) = "" : ret(44, 3) = 13 : ret(44, 4) = ""
        ' Row 45 is the highest index the declaration allows, so any further column must come
        ' after raising the bound.
        ret(45, 1) = "   헤더__외부전표불러오기__45__1   " : ret(45, 2) = "   헤더__외부전표불러오기__45__2   " : ret(45, 3) = 5 : ret(45, 4) = ""

        ' Slot 3 summed over rows 1 to 45 gives 668: the first seventeen rows total 312, rows 18
        ' to 44 add 27 × 13 = 351, and row 45 adds 5.
        Return ret

    End Function
End Module
