' Handles a web request: it parses a delimited key, opens a database connection through the DrWeb
' members, looks up one record with xCalcMaster and returns a DataTable of strings. dtTioSeek is
' the entry point. It must set sDay, nKind and the connection before it calls xCalcMaster, which
' reads those class fields and fills nKind, sKind, nIpgoNum, nOrdNum, nSangbang and the text
' boxes. A message from setup or from the lookup ends the request with a one-row, three-column
' table. Otherwise the result copies every column and row of the Cfps table as trimmed strings.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbConnection
Imports System.Web.HttpServerUtility
Imports dzNet
Imports System.Text
Imports Secured

Partial Public Class WS_TioSeek
    Inherits System.Web.Services.WebService
    ''' <summary>
    ''' Class-level loop counter for the table copy in dtTioSeek. Because it is a field, its last
    ''' value stays on the instance after the loops end.
    ''' </summary>
    Dim nRow As Integer
    Dim sDay As String
    ''' <summary>
    ''' dtTioSeek sets this from the sixth key part. The parameter of the same name in xCalcMaster
    ''' shadows it, so that function never reads this field.
    ''' </summary>
    Dim sDestInpt As String
    ''' <summary>
    ''' Both queries in xCalcMaster are built with this number.
    ''' </summary>
    Dim nIpgoNo As Integer
    Dim nKind As Integer
    Dim sKind As String
    ''' <summary>
    ''' dtTioSeek parses this from the key. xCalcMaster then replaces it with the value from the
    ''' matched row.
    ''' </summary>
    Dim nIpgoNum As Integer
    Dim nSangbang As Integer
    Dim nOrdNum As Integer
    Dim sIpgoNo As String
    Dim sNewResult1 As String
    Dim sMemo As String
    Dim sCard As String
    Dim nElse As Integer
    Dim TextResult1 As System.Windows.Forms.TextBox
    Dim TextResult2 As System.Windows.Forms.TextBox
    Dim TextHD1 As System.Windows.Forms.TextBox
    Dim sCardDate1 As String
    Dim sCardDate2 As String
    Dim TextIpgoNum As System.Windows.Forms.TextBox
    Dim TextMemo As System.Windows.Forms.TextBox
    Dim TextNewResult1 As System.Windows.Forms.TextBox
    Dim CPS As Cfps


    ''' <summary>
    ''' Runs two queries. The first finds the row that decides the kind and the related numbers. The
    ''' second, keyed by year, nKind, nIpgoNo and nIpgoNum, fills the result text boxes. Hidden
    ''' lookups then follow for order, document and employee names.
    ''' </summary>
    Private Function xCalcMaster(Optional ByVal sDestInpt As String = "") As String
        Dim K As Integer
        ' With no argument, the key is a stored prefix plus the first two characters of sDay.
        ' dtTioSeek always passes its own key, built the same way unless nKind is 88 or 89.
        If sDestInpt = "" Then sDestInpt = StringStore.GetString(3705594) + UTIL.drLEFT(sDay, 2)
        Dim dr As OleDbDataAdapter
        Dim sCard1, sCard2 As String
        Dim dt As DataTable
        Dim sTemp As String
        Dim iBeg As Integer
        Dim i As Integer
        Dim Conn As OleDbConnection = DrWeb.Conn
        Dim sql As String
        Dim nIdx As Integer
        Dim ex As Exception
        sql = StringStore.GetString(3705602) & sDestInpt & StringStore.GetString(3705682) & sDay & StringStore.GetString(3705714) & nIpgoNo
        Try
            dr = New OleDbDataAdapter(sql, Conn)
            dt = New DataTable
            dr.Fill(dt)
        Catch ex
            Return StringStore.GetString(3705738)
        End Try

        '사원용
        iBeg = -1
        ' First pass: the first row whose column value is in the list wins, and its value becomes
        ' nKind unchanged. For example, rows with values 7 and then 14 stop at the second row with
        ' nKind 14.
        For i = 0 To dt.Rows.Count - 1
            K = dt.Rows(i)(StringStore.GetString(3705786))
            If UTIL.ASCAN(New Integer() {1, 2, 3, 4, 10, 14, 13, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 32}, K) > -1 Then
                nKind = K
                iBeg = i
                Exit For
            End If
        Next i
        '관리자용
        If iBeg = -1 Then
            ' Only when the first pass finds nothing does a second scan map codes onto fewer
            ' kinds: 5 and 11 become 3, 6 and 12 become 4, 99 becomes 15, 28 becomes 22 and 31
            ' becomes 23. A 98 becomes 20 if another column of that row is positive, and 16
            ' otherwise.
            For i = 0 To dt.Rows.Count - 1
                K = dt.Rows(i)(StringStore.GetString(3705798))
                If UTIL.ASCAN(New Integer() {1, 2, 3, 4, 5, 6, 10, 11, 12, 14, 13, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28, 31, 32, 99, 98}, K) > -1 Then
                    Select Case K
                        Case 1, 2, 10, 13, 14, 17, 18, 19, 21, 24, 25, 26, 27, 32
                            nKind = K
                        Case 3, 5, 11
                            nKind = 3
                        Case 4, 6, 12
                            nKind = 4
                        Case 15, 99
                            nKind = 15
                        Case 16
                            nKind = 16
                        Case 20
                            nKind = 20
                        Case 98
                            If dt.Rows(i)(StringStore.GetString(3705810)) > 0 Then
                                nKind = 20
                            Else
                                nKind = 16
                            End If
                        Case 22, 28
                            nKind = 22
                        Case 23, 31
                            nKind = 23
                    End Select
                    iBeg = i
                    Exit For
                End If
            Next i
        End If

        ' If neither scan matched, iBeg stays -1, this block is skipped and control reaches End
        ' Function, so the String result is Nothing.
        If iBeg > -1 Then
            ' sKind comes from the parallel arrays aInWorkKind and aInWork, at the position where
            ' nKind is found.
            nIdx = UTIL.ASCAN(ILUTIL.aInWorkKind, nKind)
            sKind = ILUTIL.aInWork(nIdx)
            nIpgoNum = dt.Rows(iBeg)(StringStore.GetString(3705826))
            ' This test uses the raw K of the matched row, not the mapped nKind. A row with 31
            ' therefore reads an order number even though its nKind is 23.
            If UTIL.ASCAN(New Integer() {17, 18, 19, 20, 22, 23, 26, 27, 28, 31, 98}, K) > -1 Then
                nOrdNum = dt.Rows(iBeg)(StringStore.GetString(3705838))
            Else
                nOrdNum = 0
            End If

            ' When this setting is 3, nSangbang is forced to 0, which also skips the name lookup
            ' at the end.
            If DrWeb.cfgFJUNINP17 = 3 Then
                nSangbang = 0
            Else
                nSangbang = dt.Rows(iBeg)(StringStore.GetString(3705854))
            End If
            ' If a fixed employee is set and the record carries a different one, the request ends
            ' with a message followed by the fixed number. The refusal happens only while the
            ' configured number read here is 0.
            If (DrWeb.x사원고정 > 0 AndAlso nSangbang <> DrWeb.x사원고정) And DrWeb.cfg숫자(StringStore.GetString(3705862), StringStore.GetString(3705882), "") = 0 Then
                Return StringStore.GetString(3705888) + CStr(DrWeb.x사원고정)
            End If
            ' The results are cleared before the second query, so a missing row leaves them blank.
            TextResult1.Text = ""
            TextResult2.Text = ""
            nElse = 0


            sql = StringStore.GetString(3705964) & UTIL.YEAR4(sDay) & StringStore.GetString(3706032) & nKind & StringStore.GetString(3706058) & nIpgoNo & StringStore.GetString(3706080) & nIpgoNum
            dr = New OleDbDataAdapter(sql, Conn)
            dt = New DataTable
            dr.Fill(dt)

            '-- 사업장구분
            Dim aWork As Boolean = DrWeb.svFS_BALJU >= 1
            ' Header, card date and both results are filled only when svFS_BALJU is at least 1 and
            ' nKind is in this list. Otherwise only the two results and nElse are copied, and only
            ' if a row exists.
            If aWork And UTIL.ASCAN(New Integer() {1, 2, 3, 4, 13, 16, 17, 18, 20, 21, 22, 23}, nKind) > -1 Then
                If dt.Rows.Count > 0 Then '존재
                    TextHD1.Text = UTIL.NullToStr(dt.Rows(0)(StringStore.GetString(3706104)))
                    sTemp = UTIL.NullToStr(dt.Rows(0)(StringStore.GetString(3706122)))
                    sCard1 = UTIL.SUBS(sTemp, 1, 8)
                    sCard2 = UTIL.SUBS(sTemp, 10, 8)
                    ' Only the first piece is kept. sCardDate2 is set to the same value at the end
                    ' of this branch.
                    sCardDate1 = sCard1
                    TextResult1.Text = UTIL.NullToStr(dt.Rows(0)(StringStore.GetString(3706132))).TrimEnd
                    TextResult2.Text = UTIL.NullToStr(dt.Rows(0)(StringStore.GetString(3706142))).TrimEnd
                    nElse = dt.Rows(0)(StringStore.GetString(3706152))

                Else
                    ' With no stored row, kinds 13, 14 and 21 get a header built from sDay and
                    ' nIpgoNo, and other kinds get an empty one. The card date falls back to
                    ' today.
                    If UTIL.ASCAN(New Integer() {13, 14, 21}, nKind) > -1 Then
                        TextHD1.Text = UTIL.STRT(sDay, StringStore.GetString(3706170), "") & StringStore.GetString(3706176) & UTIL.STRZERO(nIpgoNo, 5)
                    Else
                        TextHD1.Text = ""
                    End If
                    TextResult1.Text = ""
                    TextResult2.Text = ""
                    sCardDate1 = UTIL.DTOC(Today(), False, 0)
                End If
                sCardDate2 = sCardDate1

            Else
                If dt.Rows.Count > 0 Then '존재
                    TextResult1.Text = UTIL.NullToStr(dt.Rows(0)(StringStore.GetString(3706182)))
                    TextResult2.Text = UTIL.NullToStr(dt.Rows(0)(StringStore.GetString(3706192)))
                    nElse = dt.Rows(0)(StringStore.GetString(3706202))
                End If
            End If
            ' Each lookup below runs only for a positive number and puts its text into a text box
            ' that is then hidden.
            If nOrdNum > 0 Then
                sMemo = DBUtil.GuraeReadFast(DrWeb.Conn, StringStore.GetString(3706220), nOrdNum, False, False)
                TextMemo.Text = sMemo
                TextMemo.Visible = False
            End If

            If nIpgoNum > 0 Then
                sIpgoNo = DBUtil.GuraeReadFast(DrWeb.Conn, StringStore.GetString(3706232), nIpgoNum, False, False)
                TextIpgoNum.Text = sIpgoNo
                TextIpgoNum.Visible = False
            End If

            If nSangbang > 0 Then
                ' Two SaReadFast lookups for the same nSangbang are joined with a stored
                ' separator.
                sNewResult1 = DBUtil.SaReadFast(DrWeb.Conn, StringStore.GetString(3706244), nSangbang, True) & StringStore.GetString(3706256) & DBUtil.SaReadFast(DrWeb.Conn, StringStore.GetString(3706262), nSangbang, True)
                TextNewResult1.Text = sNewResult1
                TextNewResult1.Visible = False
            End If
            Return StringStore.GetString(3706272)
        End If
    End Function

    ''' <summary>
    ''' Web entry point. The key carries the server name and the record parameters, and the reply is
    ''' either a message table or the copied Cfps table.
    ''' </summary>
    <WebMethod()> _
 Public Function dtTioSeek(ByVal key As String) As DataTable
        Dim sMsg As String
        Dim column As System.Data.DataColumn
        Dim dtTab As DataTable
        Dim row As System.Data.DataRow
        Dim nLoop As Integer
        Dim oConn As OleDbConnection = Nothing

        ' All the key parsing and connection setup below runs only when the stored flag is False.
        If StringStore.GetFlag(19912) = True Then
        Else

            Dim sServerName, sConStr As String
            Dim sSpCode, sID, sPWD As String
            Dim sQuery() As String

            ' The key is split on a stored separator. Parts 0 to 5 fill sServerName, sDay,
            ' nIpgoNum, nKind, sCard and sDestInpt. If sDestInpt is not exactly 8 characters after
            ' trimming, sDay is used instead.
            sQuery = UTIL.drSPLIT(key, StringStore.GetString(3706280), 20, 1000)
            sServerName = sQuery(0)
            sDay = sQuery(1)
            nIpgoNum = UTIL.drVAL(sQuery(2), True)
            nKind = UTIL.drVAL(sQuery(3), True)
            sCard = sQuery(4)
            sDestInpt = sQuery(5).Trim
            If sDestInpt.Length <> 8 Then
                sDestInpt = sDay
            End If

            'Table Creation------->
            dtTab = New DataTable

            dtTab = New DataTable

            dtTab.TableName = StringStore.GetString(3706286)
            ' The message table has three columns whose types and names are stored strings. A
            ' message row holds today's date, the message and an empty string.
            column = New DataColumn()
            column.DataType = System.Type.[GetType](StringStore.GetString(3706300))
            column.ColumnName = StringStore.GetString(3706330)
            dtTab.Columns.Add(column)

            column = New DataColumn()
            column.DataType = System.Type.[GetType](StringStore.GetString(3706344))
            column.ColumnName = StringStore.GetString(3706374)
            dtTab.Columns.Add(column)

            column = New DataColumn()
            column.DataType = System.Type.[GetType](StringStore.GetString(3706388))
            column.ColumnName = StringStore.GetString(3706418)
            dtTab.Columns.Add(column)
            'Table Creation>>-------
            sConStr = ""
            sSpCode = ""
            sID = ""
            sMsg = ""
            sPWD = ""

            Dim RS As New WS_EOrder
            ' sSpCode, sID and sPWD start empty. Whatever they hold after this call is what DrWeb
            ' receives next.
            sConStr = RS.UserKeyConStr_With_Log(sServerName, sSpCode, sID, sPWD, StringStore.GetString(3706430))

            ' These DrWeb members are what xCalcMaster and the lookups read later, so they must be
            ' set before the connection opens and before the init read.
            DrWeb.ConnStr = sConStr
            DrWeb.xID = sID
            DrWeb.xPASSWORD = sPWD
            DrWeb.ini = New Dr_ini_Web()
            DrWeb.Conn = New System.Data.OleDb.OleDbConnection(DrWeb.ConnStr)
            oConn = DrWeb.Conn
            DrWeb.ParamConn = DrWeb.Conn
            DrWeb.Conn.Open()
            Call DrWeb.GEJONG_READ(DrWeb.Conn)
            sMsg = DrWeb.ini.F공통처리초기화읽기(DrWeb)
        End If

        ' A nonempty init message ends the request with a one-row message table. The connection is
        ' disposed before each return.
        If sMsg <> "" Then
            row = dtTab.NewRow()
            row(StringStore.GetString(3706442)) = UTIL.DTOC4(Today(), False)
            row(StringStore.GetString(3706456)) = sMsg
            row(StringStore.GetString(3706470)) = ""
            dtTab.Rows.Add(row)
            If oConn IsNot Nothing Then oConn.Dispose()
            Return dtTab
        End If

        Call DrWeb.LoadCfg(False)

        ' Cfps is built from 33 string pairs, many with an empty second element. Its Table
        ' supplies the columns and rows of the final result.
        CPS = New Cfps(New String(,) { _
            {StringStore.GetString(3706482), StringStore.GetString(3706494)}, _
            {StringStore.GetString(3706500), StringStore.GetString(3706516)}, _
            {StringStore.GetString(3706522), StringStore.GetString(3706530)}, _
            {StringStore.GetString(3706536), StringStore.GetString(3706548)}, _
            {StringStore.GetString(3706554), StringStore.GetString(3706570)}, _
            {StringStore.GetString(3706576), StringStore.GetString(3706592)}, _
            {StringStore.GetString(3706598), ""}, _
            {StringStore.GetString(3706606), StringStore.GetString(3706614)}, _
            {StringStore.GetString(3706620), ""}, _
            {StringStore.GetString(3706628), ""}, _
            {StringStore.GetString(3706638), ""}, _
            {StringStore.GetString(3706646), ""}, _
            {StringStore.GetString(3706654), ""}, _
            {StringStore.GetString(3706662), ""}, _
            {StringStore.GetString(3706670), ""}, _
            {StringStore.GetString(3706678), ""}, _
            {StringStore.GetString(3706686), ""}, _
            {StringStore.GetString(3706696), ""}, _
            {StringStore.GetString(3706704), ""}, _
            {StringStore.GetString(3706714), ""}, _
            {StringStore.GetString(3706726), ""}, _
            {StringStore.GetString(3706734), ""}, _
            {StringStore.GetString(3706742), ""}, _
            {StringStore.GetString(3706750), ""}, _
            {StringStore.GetString(3706762), ""}, _
            {StringStore.GetString(3706772), ""}, _
            {StringStore.GetString(3706782), ""}, _
            {StringStore.GetString(3706792), ""}, _
            {StringStore.GetString(3706802), ""}, _
            {StringStore.GetString(3706814), ""}, _
            {StringStore.GetString(3706826), ""}, _
            {StringStore.GetString(3706842), StringStore.GetString(3706868)}, _
            {StringStore.GetString(3706874), ""}})

        Dim key코드 As String

        key코드 = StringStore.GetString(3706882) + UTIL.drLEFT(sDay, 2)
        ' Kinds 88 and 89 use a fixed stored key instead of the one built from sDay.
        If nKind = 88 Or nKind = 89 Then key코드 = StringStore.GetString(3706890)
        sMsg = xCalcMaster(key코드)
        ' If the first five characters of the xCalcMaster result equal a stored value, the request
        ' stops with that text in a message table.
        If UTIL.drLEFT(sMsg, 5) = StringStore.GetString(3706904) Then
            row = dtTab.NewRow()
            row(StringStore.GetString(3706918)) = UTIL.DTOC4(Today(), False)
            row(StringStore.GetString(3706932)) = sMsg
            row(StringStore.GetString(3706946)) = ""
            dtTab.Rows.Add(row)
            If oConn IsNot Nothing Then oConn.Dispose()
            Return dtTab
        End If

        ' The result table copies each CPS column name but gives every column the same stored
        ' type. Each cell passes through NullToStr and is trimmed.
        Dim sTAB As New DataTable
        sTAB.TableName = StringStore.GetString(3706958)
        For nRow = 0 To CPS.Table.Columns.Count - 1
            column = New DataColumn
            column.DataType = System.Type.[GetType](StringStore.GetString(3706972))
            column.ColumnName = CPS.Table.Columns(nRow).ColumnName
            sTAB.Columns.Add(column)
        Next

        For nRow = 0 To CPS.Table.Rows.Count - 1
            Dim Target As System.Data.DataRow = CPS.Table.Rows(nRow)
            row = sTAB.NewRow()
            For nLoop = 0 To CPS.Table.Columns.Count - 1
                row(nLoop) = UTIL.NullToStr(Target(nLoop)).Trim
            Next
            sTAB.Rows.Add(row)
        Next

        If oConn IsNot Nothing Then oConn.Dispose()
        Return sTAB
    End Function


End Class
