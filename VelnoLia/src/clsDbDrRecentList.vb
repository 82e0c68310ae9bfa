Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Text
Public Class clsDbDrRecentList
    Inherits clsDb


    ''' <summary>
    ''' Defaults to the current day, as does ToDate. makeCollYear reads only the years of the two
    ''' values, so with both defaults a single yearly table is queried.
    ''' </summary>
    Private FromDate As Date = Today
    Private ToDate As Date = Today
    ''' <summary>
    ''' Filter text built up by the Sawon, JiJom and Condition_dNO setters through
    ''' GetStringCondition_general. It starts as Nothing, which VB string comparison treats as equal
    ''' to "", so GetString_Condition sees it as empty until a setter runs.
    ''' </summary>
    Private strCondition_General As String
    ''' <summary>
    ''' Filled only by GetStringCondition_date, which runs from the two Condition_ date setters and
    ''' nowhere else.
    ''' </summary>
    Private strCondition_Date As String
    Private strCondition_ItemKindShort As String = ""
    Private KindOfRecentList As eKindOfRecentList = eKindOfRecentList.품목최근거래
    ''' <summary>
    ''' Prefix for the alias column that prepare adds and sorts on, and for the column that
    ''' RowFilter filters on. The KindOfRecentList1 setter keeps it matched to KindOfRecentList.
    ''' </summary>
    Private ItemCodeFld As String = "품목"
    Private strCondition_ItemCode As String = ""
    Private strCondition_GuraeCode As String = ""
    Private mDataview_Index As DataView
    Private mDataview_List As DataView
    ''' <summary>
    ''' Empty unless LastPriceForPanme has run. After that call it stays set for this instance and
    ''' is spliced into every later MakeQuery_make2 result.
    ''' </summary>
    Private strCondition_LastItem As String = ""
    Private mCollYear As Collection
    Enum eKindOfRecentList As Byte
        품목최근거래
        거래처최근거래
        거래처별품목최근거래
    End Enum
    Enum eBoundOfDate As Byte

        최근6개월
        최근1년
        전체년도
    End Enum
    ''' <summary>
    ''' The kind is set before the codes and before prepare because the KindOfRecentList1 setter
    ''' also chooses ItemCodeFld, which prepare reads. The ItemCode and GuraeCode setters ignore
    ''' values of 0 or less, so passing 0 keeps whatever condition an earlier call stored.
    ''' </summary>
    Public Sub MakeRecentGuraeItem(ItemKey As Integer, GuraeKey As Integer)

        Me.KindOfRecentList1 = clsDbDrRecentList.eKindOfRecentList.거래처별품목최근거래
        Me.ItemCode = ItemKey
        Me.GuraeCode = GuraeKey
        prepare()
    End Sub
    Public Sub MakeRecentGurae(GuraeKey As Integer)

        Me.KindOfRecentList1 = clsDbDrRecentList.eKindOfRecentList.거래처최근거래
        strCondition_ItemCode = ""
        Me.GuraeCode = GuraeKey
        prepare()
    End Sub

    Public Sub MakeRecentItem(ItemKey As Integer)

        Me.KindOfRecentList1 = clsDbDrRecentList.eKindOfRecentList.품목최근거래
        strCondition_GuraeCode = ""
        Me.ItemCode = ItemKey
        prepare()
    End Sub
    ''' <summary>
    ''' Builds the two views in two queries. The index query is run, a row is added to its result in
    ''' DTselect and the index view is made over it. Then the list query runs and
    ''' MakeDataTable_make3 adds display columns. The list query is skipped when the index query
    ''' fails.
    ''' </summary>
    Private Sub prepare()
        If SelectDataTable(MakeQuery_Index) Then
            Dim xRow As DataRow = Me.DTselect.NewRow
            ' The extra row's alias is the prefix wrapped in percent signs. For the 품목최근거래 kind
            ' that gives "%품목%".
            xRow(ItemCodeFld & "별칭") = "%" & ItemCodeFld & "%"
            If KindOfRecentList <> eKindOfRecentList.품목최근거래 Then
                xRow("품목별칭") = ""
            End If
            ' Sort 0 matches the value at or below which RowFilter removes filtering.
            xRow("Sort") = 0
            Me.DTselect.Rows.Add(xRow)
            Me.mDataview_Index = New DataView(Me.DTselect())
            Me.mDataview_Index.Sort = ItemCodeFld & "별칭"
            If SelectDataTable(MakeQuery_make2()) Then
                Me.mDataview_List = New DataView(MakeDataTable_make3())
                ' Newest yearly table first, then the latest date and highest slip number within
                ' it.
                Me.mDataview_List.Sort = "년Sort Desc, date desc, pNo desc,Sort"
            End If
        End If
    End Sub
    ''' <summary>
    ''' The combined item-for-customer kind gets the prefix "dummy". Any column name that prepare or
    ''' RowFilter builds from it must then exist under that prefix.
    ''' </summary>
    Private WriteOnly Property KindOfRecentList1 As eKindOfRecentList
        Set(value As eKindOfRecentList)
            KindOfRecentList = value
            Select Case value
                Case eKindOfRecentList.품목최근거래
                    ItemCodeFld = "품목"
                Case eKindOfRecentList.거래처최근거래
                    ItemCodeFld = "거래처"
                Case Else
                    ItemCodeFld = "dummy"
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Needs prepare to have run first, because mDataview_List is Nothing until then. For the 품목
    ''' kind, a value of 5 gives the filter "품목Sort = 5", and 0 or a negative value clears the
    ''' filter.
    ''' </summary>
    Public WriteOnly Property RowFilter As Integer
        Set(value As Integer)
            If value > 0 Then
                mDataview_List.RowFilter = ItemCodeFld & "Sort = " & value.ToString
            Else
                mDataview_List.RowFilter = ""
            End If
        End Set
    End Property

    Public ReadOnly Property IndexDataview As DataView
        Get
            Return mDataview_Index
        End Get
    End Property
    Public ReadOnly Property ListDataView As DataView
        Get
            Return mDataview_List
        End Get
    End Property
    ''' <summary>
    ''' Values of 0 or less are ignored. Each positive set appends another clause rather than
    ''' replacing the previous one. The condition only reaches the SQL when MakeQuery_Index or
    ''' MakeQuery_make2 builds the next query.
    ''' </summary>
    Public WriteOnly Property Sawon As Integer
        Set(value As Integer)
            If value > 0 Then
                Dim Condition As String = " and junpo.sawon =" & value.ToString & ""
                GetStringCondition_general(Condition)
            End If
        End Set
    End Property
    Public WriteOnly Property JiJom As Integer
        Set(value As Integer)
            If value > 0 Then
                Dim Condition As String = " and junpo.Jijum =" & value.ToString & ""
                GetStringCondition_general(Condition)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Produces one entry per calendar year from FromDate.Year through ToDate.Year, oldest first.
    ''' Each entry is "select " followed by the two-digit year. Only the Year part is compared, so a
    ''' range that starts in March and ends in January two years later yields three entries.
    ''' </summary>
    Private Function makeCollYear() As Collection
        Dim xCount As Date
        Dim xColl As New Collection
        xCount = FromDate
        Do While xCount.Year <= ToDate.Year
            xColl.Add("select " & GetYearString(xCount))
            xCount = xCount.AddYears(1)
        Loop
        Return xColl
    End Function
    ''' <summary>
    ''' Overwrites instance state before querying: the codes, the last-slip condition, a
    ''' twelve-month year range and a filter for four slip kinds. None of it is reset afterwards.
    ''' FromDate and ToDate are assigned directly, so only the set of yearly tables changes and
    ''' strCondition_Date keeps whatever it held. The price is read back as text from the formatted
    ''' 단가 column of the first row.
    ''' </summary>
    Public Function LastPriceForPanme(GuraeCode As Integer, ItemCode As Integer) As Decimal
        '단가를 구할때-------------------------------------------------------------------------
        'ItemKindShort: 1,3,19,22--------------------------------------------------------------

        Me.ItemCode = ItemCode
        Me.GuraeCode = GuraeCode


        '조건을 정한다.

        strCondition_LastItem = " and junpo.pNo=(select max(pNo) from junpo j where j.gc= junpo.gc)"
        Me.FromDate = Today.AddMonths(-12)
        Me.ToDate = Today
        ' The filter uses the integer values of the four enum members, so it follows any
        ' renumbering of clsSetInfo.eKindOfJunpoShort.
        Me.strCondition_ItemKindShort = " and junpo.ItemKindShort in (" & Int(clsSetInfo.eKindOfJunpoShort.대입).ToString & "," & Int(clsSetInfo.eKindOfJunpoShort.외출).ToString & "," & Int(clsSetInfo.eKindOfJunpoShort.支판).ToString & "," & Int(clsSetInfo.eKindOfJunpoShort.支외).ToString & ")"

        If SelectDataTable(MakeQuery_make2()) Then

            Dim xDt As DataTable = MakeDataTable_make3()
            If xDt.Rows.Count > 0 AndAlso xDt.Rows(0)("단가") & "" <> "" Then
                Return CDec(xDt.Rows(0)("단가"))
            End If
            Return 0

        Else
            Return 0
        End If
    End Function


    ''' <summary>
    ''' Takes characters 2 and 3 of the year text, which is the last two digits of a four-digit
    ''' year. Years below 1000 have fewer than four digits and make Substring throw.
    ''' </summary>
    Private Function GetYearString(d As Date) As String
        Return d.Year.ToString.Substring(2, 2)
    End Function

    ''' <summary>
    ''' Only a positive value replaces the stored clause. There is no path here that clears it once
    ''' set.
    ''' </summary>
    Public WriteOnly Property ItemCode As Integer
        Set(value As Integer)
            If value > 0 Then
                strCondition_ItemCode = " and 품목=" & value.ToString & ""
            End If
        End Set
    End Property
    Public WriteOnly Property GuraeCode As Integer
        Set(value As Integer)
            If value > 0 Then
                strCondition_GuraeCode = " and 거래처=" & value.ToString & ""
            End If
        End Set
    End Property

    ''' <summary>
    ''' Keeps FromDate no later than ToDate by moving ToDate forward when needed. The date condition
    ''' string is then rebuilt from both values.
    ''' </summary>
    Public WriteOnly Property Condition_FromDate() As Date
        Set(value As Date)
            If ToDate < value Then
                ToDate = value
            End If
            FromDate = value
            GetStringCondition_date()
        End Set
    End Property
    ''' <summary>
    ''' Mirrors Condition_FromDate: a ToDate earlier than FromDate pulls FromDate back to it.
    ''' </summary>
    Public WriteOnly Property Condition_ToDate() As Date
        Set(value As Date)
            If FromDate > value Then
                FromDate = value
            End If
            ToDate = value
            GetStringCondition_date()
        End Set
    End Property

    Public WriteOnly Property Condition_dNO() As String
        Set(value As String)
            ' Single quotes are doubled so the value stays inside the SQL literal. For example,
            ' O'K becomes 'O''K'.
            GetStringCondition_general(" and junpo.dNo='" & Replace(value, "'", "''") & "'")
        End Set
    End Property
    Private Sub GetStringCondition_date()
        Dim xStrFromDate As String = util.dDateStr(FromDate)
        Dim xStrToDate As String = util.dDateStr(ToDate)
        ' Both bounds are inclusive. The date text format comes from util.dDateStr.
        Me.strCondition_Date = " and junpo.Date>='" & xStrFromDate & "' and junpo.date<='" & xStrToDate & "'"
    End Sub

    ''' <summary>
    ''' The first clause is only padded with spaces. Later clauses are padded the same way, since each already starts with " and ".
    ''' </summary>
    Private Sub GetStringCondition_general(conditionString As String)
        If Me.strCondition_General = "" Then
            Me.strCondition_General = " " & conditionString & " "
        Else
            Me.strCondition_General &= " " & conditionString & " "
        End If
    End Sub
    ''' <summary>
    ''' Joins the stored filter pieces into one fragment that starts with " and (1=1 " and ends with
    ''' ")" whenever anything is set, and returns an empty string when nothing is. With only
    ''' ItemCode 12 set, the result is " and (1=1 and 품목=12)".
    ''' </summary>
    Private Function GetString_Condition() As String
        Dim StrReturn As String
        Dim xStrCondition_date As String
        Dim xStrCondition_itemcode As String
        Dim xStrCondition_genral As String
        Dim xFromItemCode As String
        xStrCondition_date = ""
        xFromItemCode = ""
        xStrCondition_genral = ""
        If Me.strCondition_General <> "" And Me.strCondition_Date <> "" Then
            xStrCondition_date = " "
            xFromItemCode = " and (1=1 "
            xStrCondition_genral = ")"
        ElseIf Me.strCondition_General = "" And Me.strCondition_Date = "" Then
            If Me.strCondition_ItemCode <> "" Or Me.strCondition_GuraeCode <> "" Or Me.strCondition_ItemKindShort <> "" Then
                xFromItemCode = " and (1=1 "
                xStrCondition_genral = ")"
            Else
                xStrCondition_date = ""
                xFromItemCode = ""
                xStrCondition_genral = ""
            End If
        Else
            xStrCondition_date = ""
            xFromItemCode = " and (1=1 "
            xStrCondition_genral = ")"
        End If
        ' With both codes set, the clauses keep their padding so they don't run together. With
        ' only one set, it is trimmed.
        If Me.strCondition_GuraeCode <> "" And Me.strCondition_ItemCode <> "" Then
            xStrCondition_itemcode = " " & strCondition_ItemCode & " " & strCondition_GuraeCode & " "
        Else
            xStrCondition_itemcode = strCondition_ItemCode.Trim & strCondition_GuraeCode.Trim
        End If
        ' The date clause ends in a closing quote, so a space is needed before the next "and".
        If xStrCondition_itemcode <> "" And Me.strCondition_Date <> "" Then
            xStrCondition_itemcode = " " & xStrCondition_itemcode
        End If


        StrReturn = xFromItemCode & Me.strCondition_General & xStrCondition_date & Me.strCondition_Date & xStrCondition_itemcode & Me.strCondition_ItemKindShort & xStrCondition_genral
        Return StrReturn
    End Function
    ''' <summary>
    ''' Runs only the list query. MakeDataTable_make3 isn't applied, so the display columns are
    ''' absent from the result.
    ''' </summary>
    Public Overloads Function SelectDataTable() As Boolean
        If Me.SelectDataTable(MakeQuery_make2()) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Converts the argument with CStr and passes it on to the String overload. Private callers
    ''' passing a String argument may bind straight to that overload.
    ''' </summary>
    Private Overloads Function SelectDataTable(QueryAdd As Object) As Boolean

        If Me.SelectDataTable(CStr(QueryAdd)) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Builds one SELECT per yearly table that exists, newest first, joined with UNION. Only the
    ''' selected alias column differs between the three kinds. The FROM and WHERE text is the same
    ''' in every branch.
    ''' </summary>
    Private Function MakeQuery_Index() As String
        '품목최근거래에서

        Dim zStringBuilder As New StringBuilder(500)
        Dim CollYear As Collection = makeCollYear()


        Dim xStr1 As String = ""
        Dim xStr3 As String = ""


        Dim xStrOrder As String = ""
        Select Case KindOfRecentList
            Case eKindOfRecentList.거래처최근거래
                xStr1 = "select 품목 'Index1' , 품목 '품목별칭' 
 ,junpo.Gc
 , JepumPOP.jpName "
                xStr3 = " from junpo left join jepumPop on junpo.jepumpopcode =  jepumpoP.Jepumpopcode
left join jepum_option on junpo.joc = jepum_option.joc
join Sawon  on junpo.Sawon= sawon.snCode
join garaesawon on junpo.gc = garaesawon.gc
join GuraePOP on junpo.Gcode = guraePop.GuraePopCode
left join JijumGuraePop on junpo.JijumPopCode =JijumGuraePop.JijumGuraePopcode
where 1=1 and oc =1 " & vbCrLf
            Case eKindOfRecentList.품목최근거래

                xStr1 = "select '%'+ 품목+'%' 'Index1', 거래처 '거래처별칭' 
 ,junpo.Gc
 , JepumPOP.jpName "
                xStr3 = " from junpo left join jepumPop on junpo.jepumpopcode =  jepumpoP.Jepumpopcode
left join jepum_option on junpo.joc = jepum_option.joc
join Sawon  on junpo.Sawon= sawon.snCode
join garaesawon on junpo.gc = garaesawon.gc
join GuraePOP on junpo.Gcode = guraePop.GuraePopCode
left join JijumGuraePop on junpo.JijumPopCode =JijumGuraePop.JijumGuraePopcode
where 1 =1 and oc =1 " & vbCrLf

            Case Else
                xStr1 = "select Null 'Index1' , 품목 '품목별칭' 
 ,junpo.Gc
 , JepumPOP.jpName "
                xStr3 = " from junpo left join jepumPop on junpo.jepumpopcode =  jepumpoP.Jepumpopcode
left join jepum_option on junpo.joc = jepum_option.joc
join Sawon  on junpo.Sawon= sawon.snCode
join garaesawon on junpo.gc = garaesawon.gc
join GuraePOP on junpo.Gcode = guraePop.GuraePopCode
left join JijumGuraePop on junpo.JijumPopCode =JijumGuraePop.JijumGuraePopcode
where 1=1 and oc=1 " & vbCrLf
        End Select

        For i = 1 To CollYear.Count
            ' Walks the collection backwards: with three entries, i = 1 reads item 3, the newest
            ' year.
            Dim xrow As Object = CollYear.Item(CollYear.Count - i + 1)
            ' The "select " prefix is removed so that only the two-digit table name is passed to
            ' isExistTable and used as the column qualifier.
            If isExistTable(xrow.Replace("select ", "")) Then

                If zStringBuilder.Length > 0 Then
                    zStringBuilder.Append(" union" & vbCrLf)
                End If
                zStringBuilder.Append(xStr1)
                zStringBuilder.Append("," & xrow.Replace("select ", "") & ".*" & vbCrLf)
                zStringBuilder.Append(xStr3 & GetString_Condition())
                zStringBuilder.Append(vbCrLf)

            End If
        Next
        Return zStringBuilder.ToString
    End Function

    ''' <summary>
    ''' The query shape depends on modCommon.SetInfo.Xdb. "NIEF" gets a flat UNION. Any other value
    ''' wraps the UNION in an outer select. Both use the same year walk as MakeQuery_Index and apply
    ''' GetString_Condition inside each year's WHERE clause.
    ''' </summary>
    Private Function MakeQuery_make2() As String
        Dim zstringBuilder As New StringBuilder(1000)
        Dim CollYear As Collection = makeCollYear()
        Dim xUnion As String = ""

        Select Case modCommon.SetInfo.Xdb
            Case "NIEF"
                For i = 1 To CollYear.Count
                    Dim xrow As Object = CollYear.Item(CollYear.Count - i + 1)
                    If isExistTable(xrow.Replace("select ", "")) Then
                        If i = 1 Then
                            zstringBuilder.Append(vbCrLf)
                        End If
                        zstringBuilder.Append(xUnion)
                        xUnion = " union" & vbCrLf

                        zstringBuilder.Append("select junpo.Gc ,JepumPOP.JpName ")
                        zstringBuilder.Append(",junpo.JijumPopCode,JijumGuraePop.JijumGuraeName ")
                        ' Adds a constant column holding the configured title name, so every row
                        ' carries it whichever table it came from.
                        zstringBuilder.Append(",'" & modCommon.SetInfo.SawonTitleName & "' 'EndSawon별칭'")
                        zstringBuilder.Append(",EndSawonBysawon.*")
                        zstringBuilder.Append("," & xrow.Replace("select ", "") & ".*" & vbCrLf)
                        zstringBuilder.Append(" from junpo left join jepumPop on junpo.jepumpopcode =  jepumpoP.Jepumpopcode ")
                        zstringBuilder.Append("	left join jepum_option on junpo.joc = jepum_option.joc ")
                        zstringBuilder.Append("	join Sawon  on junpo.Sawon= sawon.snCode ")
                        zstringBuilder.Append("	join garaesawon on junpo.gc = garaesawon.gc ")
                        zstringBuilder.Append("	join GuraePop on junpo.Gcode = guraePop.GuraePopCode	left join JijumGuraePop on junpo.JijumPopCode =JijumGuraePop.JijumGuraePopcode where 1=1 and oc =1 " & GetString_Condition() & strCondition_LastItem & vbCrLf)

                    End If
                Next
            Case Else
                ' SQL Server requires an alias on a subquery in FROM, which is why the closing
                ' parenthesis is followed by T.
                zstringBuilder.Append("select * from (" & vbCrLf)
                For i = 1 To CollYear.Count
                    Dim xrow As Object = CollYear.Item(CollYear.Count - i + 1)
                    If isExistTable(xrow.Replace("select ", "")) Then
                        If i = 1 Then
                            zstringBuilder.Append(vbCrLf)
                        End If
                        zstringBuilder.Append(xUnion)
                        xUnion = " union" & vbCrLf
                        zstringBuilder.Append("select junpo.Gc ,JepumPOP.JpName ")
                        zstringBuilder.Append(",junpo.JijumPopCode,JijumGuraePop.JijumGuraeName ")
                        zstringBuilder.Append(",'" & modCommon.SetInfo.SawonTitleName & "' 'EndSawon별칭'")
                        zstringBuilder.Append(",EndSawon.*")
                        zstringBuilder.Append("," & xrow.Replace("select ", "") & ".*" & vbCrLf)
                        zstringBuilder.Append(" from junpo left join jepumPop on junpo.jepumpopcode =  jepumpoP.Jepumpopcode")
                        zstringBuilder.Append(" left join jepum_option on junpo.joc = jepum_option.joc")
                        zstringBuilder.Append(" join Sawon  on junpo.Sawon= sawon.snCode")
                        zstringBuilder.Append(" join garaesawon on junpo.gc = garaesawon.gc")
                        zstringBuilder.Append(" join GuraePop on junpo.Gcode = guraePop.GuraePopCode left join JijumGuraePop on junpo.JijumPopCode =JijumGuraePop.JijumGuraePopcode where 1=1 and oc =1 " & GetString_Condition() & strCondition_LastItem & vbCrLf)

                    End If
                Next
                zstringBuilder.Append(") T" & vbCrLf)

        End Select
        Return zstringBuilder.ToString
    End Function

    ''' <summary>
    ''' Adds eight display columns to DTselect in place and fills them row by row. It returns that
    ''' same table rather than a copy. Columns.Add rejects a name that already exists, so this must
    ''' run once per freshly loaded table.
    ''' </summary>
    Private Function MakeDataTable_make3() As DataTable

        Dim dt As DataTable = Me.DTselect
        Dim xColumn As DataColumn

        '입출금
        xColumn = New DataColumn
        xColumn.DataType = Type.GetType("System.String")
        xColumn.ColumnName = "입출금"
        dt.Columns.Add(xColumn)

        '전표종류
        xColumn = New DataColumn
        xColumn.DataType = Type.GetType("System.String")
        xColumn.ColumnName = "junpoJongType"
        dt.Columns.Add(xColumn)
        '수량
        xColumn = New DataColumn
        xColumn.DataType = Type.GetType("System.String")
        xColumn.ColumnName = "수량"
        dt.Columns.Add(xColumn)
        '단가
        xColumn = New DataColumn
        xColumn.DataType = Type.GetType("System.String")
        xColumn.ColumnName = "단가"
        dt.Columns.Add(xColumn)
        '금액
        xColumn = New DataColumn
        xColumn.DataType = Type.GetType("System.String")
        xColumn.ColumnName = "금액"
        dt.Columns.Add(xColumn)
        '세액
        xColumn = New DataColumn
        xColumn.DataType = Type.GetType("System.String")
        xColumn.ColumnName = "세액"
        dt.Columns.Add(xColumn)
        '배경색
        xColumn = New DataColumn
        xColumn.DataType = Type.GetType("System.Object")
        xColumn.ColumnName = "BackColor"
        dt.Columns.Add(xColumn)
        '글자색
        xColumn = New DataColumn
        xColumn.DataType = Type.GetType("System.Object")
        xColumn.ColumnName = "ForeColor"
        dt.Columns.Add(xColumn)
        For Each xRow As DataRow In dt.Rows
            ' 입출금 was added just above, so its value here is still empty. IIf picks "", and the
            ' cell ends up holding only the Result text.
            xRow("입출금") = xRow("입출금") & IIf(xRow("입출금") & "" <> "", " " & xRow("Unit"), "") & xRow("Result")
            ' Holds the enum member name for the kind. A value with no matching member gives its
            ' number as text.
            xRow("junpoJongType") = CType(xRow("PaymentKindShort"), clsSetInfo.eKindOfJunpoShort).ToString()
            xRow("BackColor") = System.Drawing.Color.Black
            xRow("ForeColor") = System.Drawing.Color.White

            ' For 대입, 대체 and 입금 rows, no quantity or amount columns are filled, so they stay
            ' empty. 입금 gets a fixed label, and the other two show the Result text.
            If xRow("PaymentKindShort") = clsSetInfo.eKindOfJunpoShort.대입 Or xRow("PaymentKindShort") = clsSetInfo.eKindOfJunpoShort.대체 Or xRow("PaymentKindShort") = clsSetInfo.eKindOfJunpoShort.입금 Then
                xRow("BackColor") = System.Drawing.Color.Blue
                xRow("ForeColor") = System.Drawing.Color.White
                If xRow("PaymentKindShort") = clsSetInfo.eKindOfJunpoShort.입금 Then
                    xRow("입출금") = "입금"
                Else
                    xRow("입출금") = xRow("Result")
                End If
            ElseIf xRow("PaymentKindShort") = clsSetInfo.eKindOfJunpoShort.수주 Then
                ' The slip number cell is overwritten with the first two characters of SujuName.
                ' This throws if that name is shorter than two characters.
                xRow("dNo") = modCommon.SetInfo.SujuName.Substring(0, 2)
                xRow("수량") = NumStr(CDec(xRow("QTY")))
                xRow("단가") = NumStr(CDec(xRow("FinalDanga")))
                xRow("금액") = NumStr(CDec(xRow("finalAmount")))
                xRow("세액") = NumStr(CDec(xRow("TaxAmount")))
                xRow("ForeColor") = Color.DarkGray
            Else
                xRow("수량") = NumStr(CDec(xRow("QTY")))
                xRow("단가") = NumStr(CDec(xRow("FinalDanga")))
                xRow("금액") = NumStr(CDec(xRow("finalAmount")))
                xRow("세액") = NumStr(CDec(xRow("TaxAmount")))
            End If
            '음수는 색 다르게.....
            If xRow("QTY") < 0 Or xRow("finalAmount") < 0 Then
                xRow("ForeColor") = Color.Red
                xRow("BackColor") = Color.White
            End If
        Next
        Return dt
    End Function
End Class
