''' <summary>
''' Loads, for every year from the start date's year to the end date's year, an item table, a slip
''' table, a branch stock table and two sorted views over the slips, and keeps them in arrays
''' indexed by each year's position in m연도목록. The constructor builds the year list, sizes the
''' arrays, fills each slot through s연도자료로드, and then calls f연도객체지정. f연도객체지정 can be called again at
''' any time to point the public dt/dv fields at another loaded year.
''' </summary>
Public Class CDatePrice
    Public dt품목, dt전표, dt지점재고 As DataTable
    Public dv최종매입전표, dv입출고전표 As DataView
    Private m품목() As DataTable  '품목
    Private m전표() As DataTable    '전표(매입,반품)
    Private m지점재고() As DataTable    '지점재고(출고)
    Private m최종매입전표() As DataView            '최종매입전표(전년도/전월마감처리용)
    Private m입출고전표() As DataView            '입출고전표(상대편장부생성용)

    Private m연도목록 As ArrayList    '----  년도배열
    Private mConn As OleDb.OleDbConnection
    Private m시작일자, m종료일자 As String

    ''' <summary>
    ''' pConn must be open. p시작일자/p종료일자 are YYMMDD; every year from the first to the last
    ''' is loaded once, and the start date's year is made current.
    ''' </summary>
    Public Sub New(ByVal pConn As OleDb.OleDbConnection, ByVal p시작일자 As String, ByVal p종료일자 As String)
        Me.mConn = pConn
        Me.m시작일자 = p시작일자
        Me.m종료일자 = p종료일자
        m연도목록 = New ArrayList
        Dim v시작 As Integer = CInt(Val(util.YEAR4(util.drLEFT(p시작일자, 2))))
        Dim v종료 As Integer = CInt(Val(util.YEAR4(util.drLEFT(p종료일자, 2))))
        ' A reversed range collapses to the start year, so the list and every array get at least
        ' one slot.
        If v종료 < v시작 Then v종료 = v시작
        For y As Integer = v시작 To v종료
            m연도목록.Add(CStr(y))
        Next
        ReDim m품목(m연도목록.Count - 1)
        ReDim m전표(m연도목록.Count - 1)
        ReDim m지점재고(m연도목록.Count - 1)
        ReDim m최종매입전표(m연도목록.Count - 1)
        ReDim m입출고전표(m연도목록.Count - 1)
        For y As Integer = v시작 To v종료
            s연도자료로드(util.cYY(y))
        Next
        f연도객체지정(p시작일자)
    End Sub

    Public Sub f연도객체지정(ByVal pDAY As String)
        Dim v연도 As String = util.YEAR4(util.drLEFT(pDAY, 2))
        Dim vIDX As Integer = 4
        ' A year that was not loaded falls back to slot 0, the first loaded year.
        vIDX = m연도목록.IndexOf(v연도) : If vIDX = -1 Then vIDX = 0
        ' These are references to the cached objects, so row changes made through the public
        ' fields persist in that year's slot.
        Me.dt품목 = m품목(vIDX)  '품목
        Me.dt전표 = m전표(vIDX)   '전표(매입,반품)
        Me.dt지점재고 = m지점재고(vIDX)  '지점재고(출고)
        Me.dv최종매입전표 = m최종매입전표(vIDX)      '최종매입전표(전년도/전월마감처리용)
        Me.dv입출고전표 = m입출고전표(vIDX)        '입출고전표(상대편장부생성용)
    End Sub
    Private Sub s연도자료로드(ByVal bs As String)
        Dim vBS년도 As String = util.YEAR4(bs)

        Dim vIDX As Integer = 4
        vIDX = m연도목록.IndexOf(vBS년도) : If vIDX = -1 Then vIDX = 0

        Dim vTO년도, vTO후년도 As String
        Dim pBO As Boolean
        vTO년도 = util.cYY(config.x가상시계.Year)
        vTO후년도 = util.cYY(config.x가상시계.AddYears(1).Year)
        ' pBO is set only when bs is next year by the virtual clock and no T1 table for bs is
        ' listed in config.x전체테이블. In that case the queries below read current-year tables.
        If ("D" & bs = "D" & vTO후년도) Then
            If (util.StrASCAN(config.x전체테이블, "T1" & bs) = -1) Then
                pBO = True   '차기년도 전표테이블이 존재하지않음
            End If
        End If

        '----- 품목
        Dim da As OleDb.OleDbDataAdapter
        Dim SQL As String
        ' When svFWONGA2 is 1 or less, only the item table is loaded, and this year's slip, stock
        ' and view slots stay Nothing.
        If (config.svFWONGA2 > 1) Then
            If (pBO) Then
                SQL = "Select * FROM T1" & vTO년도 & ";"
            Else
                SQL = "Select * FROM T1" & bs & ";"
            End If
        Else
            SQL = "Select * FROM T1;"
        End If
        da = New OleDb.OleDbDataAdapter(SQL, Me.mConn)
        m품목(vIDX) = New DataTable
        da.Fill(m품목(vIDX))
        m품목(vIDX).DefaultView.Sort = "품번"

        '--------- 지점재고는 현재 사무실(출고창고)
        If (config.svFWONGA2 > 1) Then
            If (config.svFJIJOM = 1) Then
                Dim vOUT As String = ""
                ' The list holds only positive OUTARR entries for indices 1 to xxJIEA, and the
                ' trailing comma is dropped. If the list is empty, the stock table stays empty.
                For ii As Integer = 1 To config.xxJIEA
                    If (config.OUTARR(ii) > 0) Then vOUT &= config.OUTARR(ii) & ","
                Next
                vOUT = util.drLEFT(vOUT, vOUT.Length - 1)
                m지점재고(vIDX) = New DataTable
                If (vOUT <> "") Then
                    If (pBO) Then
                        SQL = "SELECT * FROM T_JAEGO" & vTO년도 & " WHERE JIJUM in (" & vOUT & ")"
                    Else
                        SQL = "SELECT * FROM T_JAEGO" & bs & " WHERE JIJUM in (" & vOUT & ")"
                    End If

                    da = New OleDb.OleDbDataAdapter(SQL, Me.mConn)
                    da.Fill(m지점재고(vIDX))
                    m지점재고(vIDX).DefaultView.Sort = "품번"
                End If
            End If

            '----- 전표
            If (config.svFWONGA2 = 2) Then
                ' The two branches differ only in the trailing semicolon. Both keep slips whose
                ' leading slip number does not exceed the end date.
                SQL = "SELECT * FROM T2" & bs & " WHERE (전표번호 Left(8) <= " & Me.m종료일자 & " )"
            Else
                SQL = "SELECT * FROM T2" & bs & " WHERE (전표번호 Left(8) <= " & Me.m종료일자 & " );"
            End If
            If (pBO) Then
                SQL = util.STRT(SQL, "T2" & util.drLEFT(bs, 2), "T2")
                SQL = util.UNION_ALL_전표(config.x가상시계.Year, config.x가상시계.AddYears(1).Year, SQL, 1)
            End If
            da = New OleDb.OleDbDataAdapter(SQL, Me.mConn)
            m전표(vIDX) = New DataTable
            da.Fill(m전표(vIDX))

            For i As Integer = 0 To m전표(vIDX).Rows.Count - 1
                Dim vDG As Integer = m전표(vIDX).Rows(i)("ﾀﾞｸﾞ")
                Dim v수량 As Decimal = m전표(vIDX).Rows(i)("수량")
                ' A row whose quantity sign runs against its ﾀﾞｸﾞ group has 일련번호 lowered by
                ' 1,000,000. For example, ﾀﾞｸﾞ 1 with quantity -5 and 일련번호 37 becomes -999963,
                ' which sorts ahead of normal rows.
                If ((util.ASCAN(New Integer() {1, 3, 19, 22}, vDG) > -1 And v수량 < 0) Or (util.ASCAN(New Integer() {2, 4, 10, 15, 16, 20, 23, 27}, vDG) > -1 And v수량 > 0)) Then
                    m전표(vIDX).Rows(i)("일련번호") -= (100 * 10000)
                End If
            Next

            '------ 최종매입전표
            m최종매입전표(vIDX) = New DataView(m전표(vIDX))
            ' CurrentRows keeps the rows just edited above, with their new 일련번호.
            m최종매입전표(vIDX).RowStateFilter = DataViewRowState.CurrentRows
            m최종매입전표(vIDX).Sort = "일련번호"

            '------ 입출고전표(상대편장부생성용)
            m입출고전표(vIDX) = New DataView(m전표(vIDX))
            m입출고전표(vIDX).RowStateFilter = DataViewRowState.CurrentRows
            m입출고전표(vIDX).Sort = "전표번호 desc,입출고번호 desc,일련번호"
        End If
    End Sub

End Class
