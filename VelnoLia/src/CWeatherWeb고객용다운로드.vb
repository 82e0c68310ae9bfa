''' <summary>
''' Every result is kept in private fields shared by the methods. F공공서비스읽기 is the only method that
''' fills m자료테이블, so it must run before any lookup method. ReadXML서버 and the DefaultView.Find calls
''' would fail on an unloaded table.
''' </summary>
Public Class CWeatherWeb고객용다운로드

    Private m전국요약 As String
    ''' <summary>
    ''' Rebuilt for each region it is computed for. After a full F공공서비스읽기 call it describes the
    ''' requested region, because the single-region pass runs last.
    ''' </summary>
    Private m현재날씨문 As String
    Private m예보목록 As String
    Private m예보제목 As String
    Private m전국예보문 As String
    Private m예보설명 As String
    Private m전국예보설명 As String
    Private m지역약칭 As String
    Private m현재날씨 As String
    Private m현재최고 As String
    Private m현재최저 As String
    Private m바람정보 As String
    Private m주요도시날씨 As String
    Private m구분예보1 As String
    Private m구분예보2 As String
    Private m구분예보3 As String
    Private m환율기준일 As String
    Private m환율문 As String
    ''' <summary>
    ''' Sized by F환율정보 to one slot per piece from the start index onward, then sorted before
    ''' it is joined into m환율문.
    ''' </summary>
    Private m환율항목() As String
    Private m환율정보여부 As String
    Private m서비스상태 As String
    Private m날씨메시지 As String
    Private m연결상태 As String
    Private m윈도우속도 As String
    ''' <summary>
    ''' Each element is indexed as a row. Item 0 is the region code matched against keys, and items
    ''' 1 and 2 are the integer pair returned by F행인덱스.
    ''' </summary>
    Private m지역목록 As ArrayList
    Private m지역날씨문 As String
    ''' <summary>
    ''' Holds the last parse error text. F공공서비스읽기 puts it in front of "XMLERR:" when a later step
    ''' throws.
    ''' </summary>
    Private m처리메시지 As String
    Private m시스템코드 As String
    Private m구분명 As String
    Private m보조값 As String
    Private m상세날씨 As String
    Private m최근코드 As String
    Private m이전코드 As String
    Private m최근예보문 As String
    Private m이전예보문 As String
    Private m날씨표현 As String
    Private m기준일자 As String
    Private m지역헤더 As String
    Private m날씨코드 As String
    Private m예보코드 As String
    Private m선택날씨 As String
    Private m현지기온 As String
    Private m최고기온 As String
    Private m최저기온 As String
    Private m풍향 As String
    Private m풍속 As String
    ''' <summary>
    ''' Holds the rows loaded by F공공서비스읽기. Its DefaultView is sorted by ID_STR so that every Find
    ''' call in the class searches on ID_STR.
    ''' </summary>
    Private m자료테이블 As DataTable


    ''' <summary>
    ''' Entry point: it checks the key, loads the matching rows, runs the parsers and returns a
    ''' fixed 25-slot array. There are three failure shapes: a one-element "KEYERR", an empty array
    ''' on a database error, and a one-element message ending in "XMLERR:..." when parsing throws.
    ''' </summary>
    Public Function F공공서비스읽기(ByVal key As String) As String()
        ' The key holds fields split on the Chr(28) separator. Field 0 is the fixed tag, field 1
        ' is the region index and field 2 is "A" for test mode.
        Dim ss() As String = util.drSPLIT(key, Chr(28), 20, 1000)
        Dim X2019 As String = ss(0)
        Dim scIndex As Integer = CInt(util.drVAL(ss(1), True))
        Dim isTest As Boolean = ss(2) = "A"
        Dim returnString As String()
        ' Any other tag stops the call before the database is touched.
        If X2019 <> "WTTLD" Then
            ReDim returnString(0)
            returnString(0) = "KEYERR"
            Return returnString

        End If
        '
        Dim 지역코드 As String = "대전"
        ' An index outside the list, negative or too large, keeps the default region. For example,
        ' index 5 with a 5-entry list falls back.
        If (scIndex >= 0) AndAlso (scIndex <= m지역목록.Count - 1) Then
            지역코드 = m지역목록(scIndex)(0)
        End If
        Dim oleDbPS As System.Data.OleDb.OleDbConnection
        Dim oleDA As System.Data.OleDb.OleDbDataAdapter
        Dim Sql As String '
        Try
            ' config.x웹서비스Test only picks the connection string. The test-mode query is chosen
            ' separately, by the key.
            If config.x웹서비스Test = True Then
                oleDbPS = New System.Data.OleDb.OleDbConnection(config.HostEtax날씨Str)
            Else
                oleDbPS = New System.Data.OleDb.OleDbConnection(config.HostEtax날씨LocalHostStr)
            End If
            oleDbPS.Open()

            ' Test mode loads every row whose ID_STR starts with WTTLD, whatever the region.
            If isTest = True Then
                Sql = "SELECT XML_STR, ID_STR FROM dznetXML WHERE ID_STR LIKE 'WTTLD%' ORDER BY ID_STR "
            Else
                ' Normal mode loads only the rows matching one of three region-based patterns.
                Sql = "SELECT XML_STR, ID_STR FROM dznetXML WHERE ID_STR LIKE ? OR ID_STR LIKE ? OR ID_STR LIKE ? ORDER BY ID_STR "

            End If

            oleDA = New System.Data.OleDb.OleDbDataAdapter(Sql, oleDbPS)
            ' OleDb binds "?" placeholders by position, so these three must be added in the same
            ' order as the LIKE clauses. The "@ID" names are ignored.
            If isTest = False Then
                oleDA.SelectCommand.Parameters.AddWithValue("@ID1", "WHEATR41@%" & 지역코드)
                oleDA.SelectCommand.Parameters.AddWithValue("@ID2", "WHEATR40@%" & 지역코드)
                oleDA.SelectCommand.Parameters.AddWithValue("@ID3", "WHEATR4" & 지역코드)
            End If
            m자료테이블 = New DataTable
            oleDA.Fill(m자료테이블)

            ' DataView.Find needs a sort key. Setting it here is what lets ReadXML서버 and the
            ' current-weather lookups find rows by ID_STR.
            m자료테이블.DefaultView.Sort = "ID_STR ASC "
            '
        Catch ex As Exception
            ' A failed open, query or fill returns an empty array. Callers can tell this apart
            ' from the one-element error results.
            oleDbPS.Close()

            Return New String() {}
        Finally
            oleDbPS.Close()

        End Try
        '
        Try
            ' Order matters. The all-region loop overwrites the shared current-weather fields for
            ' each region, and the single-region pass that follows resets them for the chosen
            ' region.
            If isTest = True Then
                F현재전국주요도시날씨() '전국주요도시날씨 
                XML해석_전국도시날씨(지역코드)
                F전국주요도시날씨()
            End If
            '
            F현재날씨XML_시황예보(지역코드)
            XML해석_시황예보(지역코드)

            F환율정보() '환율정보()
            F날씨메시지읽기()
        Catch ex As Exception
            ' The first exception stops the remaining steps. Fields set before it are discarded,
            ' because only this message is returned.
            Return New String() {m처리메시지 & "XMLERR:" & ex.Message}
        End Try
        '
        Dim retString() As String = {m현재날씨문, m예보제목, m전국예보문, m예보목록, m현재날씨, m현재최고, m현재최저, m바람정보, m지역약칭, m전국예보설명, m예보설명, m주요도시날씨, m환율기준일, m환율문, m구분예보1, m구분예보2, m구분예보3, m지역헤더, Format(Now, "(yyyyMMdd HH:mm:ss)"), m윈도우속도, scIndex & "(" & 지역코드 & ")" & m지역목록.Count, m환율정보여부, m서비스상태, m날씨메시지, m전국요약}
        Return retString


    End Function '
    ''' <summary>
    ''' Linear search for the region code. It returns items 1 and 2 of the first matching entry as
    ''' integers.
    ''' </summary>
    Private Function F행인덱스(ByVal 지역코드 As String) As Integer()
        Dim i As Integer

        For i = 0 To m지역목록.Count - 1

            If 지역코드 = m지역목록(i)(0) Then
                Dim ret(1) As Integer
                ret(0) = m지역목록(i)(1)
                ret(1) = m지역목록(i)(2)

                Return ret

            End If
        Next
        '
        Dim defRet(1) As Integer
        ' Used when no entry matches, including when the list is empty.
        defRet(0) = 62
        defRet(1) = 125
        Return defRet

    End Function '

    '< XML읽기__전국주요도시날씨 >
    Private Function F전국주요도시날씨() As Boolean
        ' Builds m주요도시날씨 from row WHEATC21@100. It returns False when the row is missing, the text
        ' is short or parsing fails, and True otherwise.
        Dim 현지기온 As String
        Dim 지역이름 As String = ""
        Dim 현지날씨 As String = ""
        현지기온 = ""
        Dim 생활예보 As String = ""
        Dim Node1 As System.Xml.XmlNodeList
        Dim dom1 As New System.Xml.XmlDocument() With {.XmlResolver = Nothing}
        Dim Node2 As System.Xml.XmlNodeList
        Dim Node3 As System.Xml.XmlNodeList
        Dim Node4 As System.Xml.XmlNodeList
        Dim 전국주요도시날씨xml As String
        Dim tm1 As String
        Dim tm2 As String
        전국주요도시날씨xml = ReadXML서버("WHEATC21@100") ''전국주요도시날씨() 
        m주요도시날씨 = ""
        Try

            ' A missing or blank row gives the service-not-ready text without parsing anything.
            If 전국주요도시날씨xml.Length = 0 Then
                m주요도시날씨 = "서비스준비"
                Return False
            End If

            dom1.LoadXml(전국주요도시날씨xml)
            ' The header time comes from a fixed position: last child, then first child, then last
            ' child. A differently shaped document throws, and the catch below handles it.
            tm1 = dom1.LastChild.FirstChild.LastChild.InnerText
            tm2 = dom1.LastChild.LastChild.InnerText

            ' The length is checked only after LoadXml succeeds. Text shorter than 250 characters
            ' that is still valid XML gives the no-data message with the header time added.
            If 전국주요도시날씨xml.Length < 250 Then
                m주요도시날씨 = "시황정보없음" & tm1 & "기준" '시황정보없음
                Return False
            End If

            Node1 = dom1.GetElementsByTagName("STN_NAME") '지역이름
            Node2 = dom1.GetElementsByTagName("WI_NM") '현지날씨
            Node3 = dom1.GetElementsByTagName("TA_VAL") '현지기온
            Node4 = dom1.GetElementsByTagName("ARPL")
            ' With no STN_NAME element the no-data text is stored, but the function still reports
            ' True.
            If Node1.Count = 0 Then
                현지날씨 = "시황정보없음"
                m주요도시날씨 = 현지날씨
                Return True
            End If

            지역이름 = util.STRT(Node1.Item(0).InnerText, "<STN_NAME>", "</STN_NAME>") '
            지역이름 = util.STRT(지역이름, "<![CDATA[", "").Trim '

            현지날씨 = Node2.Item(0).InnerText  '

            현지날씨 = util.STRT(현지날씨, "<WI_NM>", "").Trim '
            현지날씨 = "현지날씨    ∬" & 지역이름 & "∬" & util.STRT(현지날씨, "</WI_NM>", "").Trim '

            현지기온 = Node3.Item(0).InnerText

            현지기온 = util.STRT(현지기온, "<TA_VAL>", "").Trim '

            현지기온 = "현지기온    ∬" & util.STRT(현지기온, "</TA_VAL>", "").Trim '

            생활예보 = Node4.Item(0).InnerText
            생활예보 = util.STRT(생활예보, "<ARPL>", "") '

            생활예보 = util.STRT(생활예보, "</ARPL>", "")

            생활예보 = util.STRT(생활예보, "<![CDATA[", "")

            생활예보 = util.STRT(생활예보, "]]>", "")

            생활예보 = 생활예보 & "기온    ∬"

            ' Only the first station in each tag list is used. A missing WI_NM, TA_VAL or ARPL
            ' item throws a null reference, which is caught below.
            m주요도시날씨 = 현지날씨
        Catch ex As Exception
            '
            m처리메시지 = "전국주요도시날씨()-XML해석오류:" & ex.Message
            ' Failure leaves m주요도시날씨 empty, because it was cleared before the Try.
            Return False
        End Try
        Return True
    End Function '

    '<XML읽기_전국도시날씨()>
    Private Function XML해석_전국도시날씨(ByVal c지역 As String) As Boolean
        ' Builds the multi-day national forecast text for one region. dom1 is typed Object, so its
        ' XML calls are late-bound and bad member use shows up only at run time.
        Dim dom1 As Object = New System.Xml.XmlDocument() With {.XmlResolver = Nothing}
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim XML서버값 As String
        Dim 내부xml As String
        Dim dom2 As System.Xml.XmlDocument
        Dim dt As DataTable
        Dim dr1 As DataRow
        Dim rootNode As System.Xml.XmlNode
        Dim detailNode As System.Xml.XmlNode
        Dim areaList As System.Xml.XmlNodeList
        Dim childList As System.Xml.XmlNodeList
        Dim nameNode As System.Xml.XmlNode
        Dim areaNode As System.Xml.XmlNode
        Dim firstNode As System.Xml.XmlNode
        Dim fieldList As System.Xml.XmlNodeList
        Dim dayNode As System.Xml.XmlNode
        Dim fieldNode As System.Xml.XmlNode
        Dim 예보일 As Date
        XML서버값 = ReadXML서버("")
        Try
            If XML서버값 = "" Then
                Return False
            End If
            dom1.LoadXml(XML서버값)
            dom2 = New System.Xml.XmlDocument() With {.XmlResolver = Nothing}
            m예보제목 = dom1.LastChild.FirstChild.LastChild.InnerText
            m예보제목 = util.STRT(m예보제목, "", "")
            내부xml = dom1.LastChild.LastChild.InnerXml
            ' The payload is XML nested inside the outer document's last element. It is reloaded
            ' so its root becomes the area list.
            dom1.LoadXml(내부xml)
            rootNode = dom1.DocumentElement
            detailNode = dom1.DocumentElement
            dt = New DataTable()
            dt = New DataTable()
            ' The seven columns are filled by position below. Column 0 is the area name and
            ' columns 1 to 6 are the day fields.
            dt.Columns.Add(New DataColumn("", Type.GetType("")))
            dt.Columns.Add(New DataColumn("", Type.GetType("")))
            dt.Columns.Add(New DataColumn("", Type.GetType("")))
            dt.Columns.Add(New DataColumn("", Type.GetType("")))
            dt.Columns.Add(New DataColumn("", Type.GetType("")))
            dt.Columns.Add(New DataColumn("", Type.GetType("")))
            dt.Columns.Add(New DataColumn("", Type.GetType("")))
            m처리메시지 = ""
            If rootNode.HasChildNodes Then
                areaList = rootNode.ChildNodes
                For i = 0 To areaList.Count - 1
                    areaNode = areaList(i)
                    childList = areaNode.ChildNodes
                    ' Inside each area node, child 0 is skipped, child 1 is the name and every
                    ' child from index 2 onward is one day.
                    firstNode = areaNode.ChildNodes(0)
                    nameNode = areaNode.ChildNodes(1)
                    For j = 2 To childList.Count - 1
                        dayNode = areaNode.ChildNodes(j)
                        dr1 = dt.NewRow()
                        dr1("") = nameNode.InnerText
                        ' Each day node is reloaded on its own so that its field children can be
                        ' read by index.
                        dom2.LoadXml(dayNode.OuterXml)
                        detailNode = dom2.DocumentElement
                        fieldList = detailNode.ChildNodes
                        For k = 0 To fieldList.Count - 1
                            fieldNode = fieldList(k)
                            ' Field k goes into column k+1. A day with more than six fields throws
                            ' here, and the whole function returns False.
                            dr1(k + 1) = fieldNode.InnerText
                        Next
                        dr1("") = util.STRT(dr1(""), "", "")
                        dt.Rows.Add(dr1)
                    Next
                Next
            End If
            m처리메시지 = ""
            dt.DefaultView.Sort = ""
            ' The row filter keeps only the requested region's days, and the result keeps the sort
            ' applied just above.
            dt.DefaultView.RowFilter = "" & c지역 & ""
            m전국예보문 = "" & c지역 & ""
            m전국예보설명 = ""
            ' Each matching day adds its day of month, the weekday from util.YOIL and three field
            ' values padded with util.RSPACE.
            For i = 0 To dt.DefaultView.Count - 1
                With dt.DefaultView(i)
                    예보일 = util.CTOD(.Item(""))
                    m전국예보문 &= util.RSPACE(예보일.Day.ToString, 2) & "" & util.YOIL(예보일, False) & "" & util.RSPACE(.Item(""), 3) & "" & util.RSPACE(.Item(""), 3) & "" & .Item("") & ""
                    ' Only the first day's description is kept.
                    If m전국예보설명 = "" Then
                        m전국예보설명 = util.STRT(.Item(""), "", "")
                    End If
                End With
            Next
            m전국예보설명 = util.STRT(m전국예보설명, "", "")
        Catch ex As Exception
            ' Any failure returns False. Fields assigned before the error keep their partial
            ' values.
            Return False
        End Try
        Return True

    End Function ''

    ''' <summary>
    ''' Builds m전국요약 by running the current-weather parse once per region. As a side effect, the
    ''' shared current-weather fields end up holding the last region's values.
    ''' </summary>
    Public Function F현재전국주요도시날씨() As Object
        Dim 지역 As String
        Dim i As Integer
        Dim xidx As Integer
        Dim key1 As String
        Dim key2 As String
        m전국요약 = ""
        For i = 0 To m지역목록.Count - 1
            지역 = m지역목록(i)(0)
            key1 = "날    씨" & "∬" & 지역
            key2 = "현재날씨" & "∬" & 지역
            ' Resets the fields for each region so that values from the previous region cannot
            ' leak into this one.
            m현재날씨문 = ""
            m날씨코드 = ""
            m예보코드 = ""
            m선택날씨 = ""
            m현지기온 = ""
            m최고기온 = ""
            m최저기온 = ""
            m풍향 = ""
            m풍속 = ""
            ' Two rows can exist per region. Both are parsed in turn, so any item present in the
            ' second row overwrites the value from the first.
            xidx = m자료테이블.DefaultView.Find(key1)
            If xidx > -1 Then
                XML해석_현재날씨(지역, m자료테이블.DefaultView(xidx)("XML_STR"))
            End If
            xidx = m자료테이블.DefaultView.Find(key2)
            If xidx > -1 Then
                XML해석_현재날씨(지역, m자료테이블.DefaultView(xidx)("XML_STR"))
            End If
            ' When no observed weather code was set, the forecast code is shown instead, without
            ' the local temperature.
            If m날씨코드 = "" Then
                m현재날씨문 = m현재날씨문 & m예보코드
                m선택날씨 = m예보코드
            Else
                m현재날씨문 = m현재날씨문 & m날씨코드 & "현지기온" & m현지기온 & "기온  "
                m선택날씨 = m날씨코드
            End If
            m현재날씨문 = m현재날씨문 & "최  고" & m최고기온
            m현재날씨문 = m현재날씨문 & "⑼저" & m최저기온
            m현재날씨문 = m현재날씨문 & "∬" & m풍향 & "°" & m풍속 & "°"
            m현재날씨 = m선택날씨
            m현재최고 = m최고기온
            m현재최저 = m최저기온
            m바람정보 = m풍향 & "°" & m풍속 & "°"
            ' Appends this region's chosen weather, high and low to the running summary.
            m전국요약 = m전국요약 & 지역 & "" & m선택날씨 & "" & m최고기온 & "" & m최저기온 & ""
        Next
        Return m전국요약
    End Function

    '<XML읽기--도시별날씨()>
    Public Sub XML해석_현재날씨(ByVal c지역 As String, ByVal XML서버값 As String) '
        ' Parses one stored observation into the shared weather fields. It returns without changes
        ' when the header matches, the items are missing or there are fewer than eight of them.
        ' Parse errors only set m처리메시지.
        Dim gibundate As String
        Dim gibuntime As String
        Dim 항목명 As String
        Dim dom1 As Object = New System.Xml.XmlDocument() With {.XmlResolver = Nothing}
        항목명 = ""
        Dim i As Integer
        Dim 항목값 As String = ""
        gibundate = ""
        gibuntime = ""
        Dim 내부xml As String
        Dim NodeList2 As System.Xml.XmlNodeList
        Dim itemList As System.Xml.XmlNodeList
        Dim 기준시각 As String
        Dim itemsNode As System.Xml.XmlNode
        Dim Node1 As System.Xml.XmlNode '
        Dim Node2 As System.Xml.XmlNode '
        Dim Node3 As System.Xml.XmlNodeList

        Try
            dom1.LoadXml(XML서버값)  '
            기준시각 = dom1.LastChild.FirstChild.LastChild.InnerText
            내부xml = dom1.LastChild.LastChild.InnerXml
            ' When util.drAT finds the marker in the header text, with a result above zero, the
            ' row is skipped entirely.
            If util.drAT("<CURRENT VAR=", 기준시각, False) > 0 Then Exit Sub

            dom1.LoadXml(내부xml)
            Node1 = dom1.DocumentElement

            If Not Node1.HasChildNodes Then Exit Sub

            NodeList2 = Node1.ChildNodes
            itemsNode = NodeList2(0)
            itemList = itemsNode.ChildNodes
            ' Fewer than eight items is treated as an incomplete observation, and nothing is
            ' assigned.
            If itemList.Count < 8 Then Exit Sub

            For i = 0 To itemList.Count - 1

                Node2 = itemsNode.ChildNodes(i)

                Node3 = Node2.ChildNodes

                ' The date, time and header text are built once, from the first item.
                If gibundate = "" Then
                    gibundate = Node3(0).InnerText
                    ' Slices an eight-character date. For example, "12345678" becomes
                    ' "1234년56월78".
                    gibundate = util.SUBS(gibundate, 1, 4) & "년" & util.SUBS(gibundate, 5, 2) & "월" & util.SUBS(gibundate, 7, 2)

                    gibuntime = Node3(1).InnerText
                    ' A four-character time such as "0930" becomes "09시30".
                    gibuntime = util.SUBS(gibuntime, 1, 2) & "시" & util.SUBS(gibuntime, 3, 2)
                    m현재날씨문 = "현재날씨_기상#$전국우리나라주요도시날씨" & "∬" & c지역 & "∬" & gibundate & "∬" & util.YOIL(gibundate, False) & "∬" & gibuntime & ""

                    m지역약칭 = util.drLEFT(c지역, 2)

                End If

                항목명 = Node3(2).InnerText
                항목값 = Node3(5).InnerText

                ' Each item carries its name in child 2 and its value in child 5. An item with
                ' fewer than six children throws, which ends the loop.
                Select Case 항목명
                    Case "WLID"
                        ' Values not listed leave m날씨코드 as it was. The same holds for the other
                        ' nested Select blocks.
                        Select Case 항목값
                            Case "VOID_WLID" : m날씨코드 = "" '
                            Case "WHEATR40" : m날씨코드 = "WHEATR40" '
                            Case "WHEATR41" : m날씨코드 = "WHEATR41" '
                            Case "RENEW" : m날씨코드 = "RENEW"
                        End Select
                    Case "VOID"
                        Select Case 항목값
                            Case "VOID" : m예보코드 = "" '
                            Case "STARTING" : m예보코드 = "STARTING" '
                            Case "RTTME" : m예보코드 = "RTTME" '
                            Case "BOSH" : m예보코드 = "BOSH" '
                        End Select
                    Case "SYS"
                        ' Only the first five characters of the value are kept.
                        m최고기온 = util.drLEFT(항목값, 5) & ""
                    Case "13"
                        m현지기온 = 항목값 & ""
                    Case "1"
                        m최저기온 = 항목값 & ""
                    Case "YETIM"
                        ' Maps degrees to 45-degree sectors. VB takes the first matching Case, so
                        ' 67 falls in 23 To 67 and 100 falls in 67 To 112. Values below 0 or above
                        ' 360 leave m풍향 unchanged.
                        Select Case util.drVAL(항목값, True)
                            Case 0 To 22 : m풍향 = ""
                            Case 23 To 67 : m풍향 = ""
                            Case 67 To 112 : m풍향 = ""
                            Case 113 To 157 : m풍향 = ""
                            Case 158 To 202 : m풍향 = ""
                            Case 203 To 247 : m풍향 = ""
                            Case 248 To 292 : m풍향 = ""
                            Case 293 To 337 : m풍향 = ""
                            Case 338 To 360 : m풍향 = ""
                        End Select
                    Case "READY_COUNT"
                        m풍속 = 항목값 & ""
                End Select
            Next
            '

        Catch ex As Exception
            ' Items handled before the error keep their assigned values.
            m처리메시지 = "XML해석_현재날씨()ERROR:" & ex.Message
            '
        End Try
        '

    End Sub '<XML읽기--도시별날씨()>
    ''' <summary>
    ''' Parses the region's multi-day forecast into m예보목록 and three group strings. It needs at least
    ''' ten day nodes and returns False on a missing row, too few days or a parse error.
    ''' </summary>
    Private Function XML해석_시황예보(ByVal c지역 As String) As Boolean
        Dim 보조값 As String
        Dim 설명 As String
        Dim 첫값 As String
        Dim 수치 As String
        Dim 지난자료 As Boolean
        ' Looks up the region's integer pair. Unknown regions get the 62 and 125 default.
        Dim 행인덱스() As Integer = F행인덱스(c지역)
        Dim 분류목록() As String
        Dim dom1 As Object = New System.Xml.XmlDocument() With {.XmlResolver = Nothing}
        Dim i As Integer
        Dim j As Integer
        Dim XML서버값 As String
        Dim XML코드 As String
        Dim 구분 As String
        Dim 코드값 As String
        Dim 내부xml As String
        Dim dayList As System.Xml.XmlNodeList
        Dim 기준일시 As String
        Dim 제목 As String
        Dim rootNode As System.Xml.XmlNode
        Dim detailNode As System.Xml.XmlNode
        Dim fieldList As System.Xml.XmlNodeList
        Dim dayNode As System.Xml.XmlNode
        Dim fieldNode As System.Xml.XmlNode
        분류목록 = New String() {"", "", "", "", ""}
        ' These are cleared first so that a False return leaves them empty rather than holding
        ' earlier results.
        m예보목록 = ""
        m구분예보1 = ""
        m구분예보2 = ""
        m구분예보3 = ""
        구분 = ""
        XML코드 = "" & c지역
        XML서버값 = ReadXML서버(XML코드)
        Try
            If XML서버값 = "" Then
                Return False
            End If
            dom1.LoadXml(XML서버값)
            제목 = dom1.LastChild.FirstChild.LastChild.InnerText
            기준일시 = dom1.LastChild.FirstChild.FirstChild.InnerText
            ' A text comparison between the current time string and the first eight characters of
            ' the header's base date. When the current string sorts later, 지난자료 picks the other 구분
            ' mapping below.
            If Format(Now, "") > util.drLEFT(기준일시, 8) Then
                지난자료 = True
            End If
            m예보설명 = ""
            내부xml = dom1.LastChild.LastChild.InnerXml
            dom1.LoadXml(내부xml)
            rootNode = dom1.DocumentElement
            detailNode = dom1.DocumentElement
            If Not rootNode.HasChildNodes Then
                Return False
            End If
            dayList = rootNode.ChildNodes
            ' Fewer than ten day nodes is rejected as incomplete.
            If dayList.Count < 10 Then
                Return False
            End If
            ' The field variables are declared outside the loop and never reset. A day missing a
            ' field reuses the previous day's value.
            For i = 0 To dayList.Count - 1
                dayNode = dayList(i)
                fieldList = dayNode.ChildNodes
                For j = 0 To fieldList.Count - 1
                    fieldNode = dayNode.ChildNodes(j)
                    Select Case fieldNode.Name
                        Case ""
                            코드값 = fieldNode.InnerText
                            If 지난자료 Then
                                구분 = util.StrIF(코드값 = "", "", util.StrIF(코드값 = "", "", ""))
                            Else
                                구분 = util.StrIF(코드값 = "", "", util.StrIF(코드값 = "", "", ""))
                            End If
                        Case ""
                            첫값 = fieldNode.InnerText & ""
                        Case ""
                            수치 = util.TRANS(CDec(util.drVAL(fieldNode.InnerText, True)), "").Trim & ""
                        Case ""
                            보조값 = fieldNode.InnerText
                            보조값 = util.StrIF(보조값 = "", "", 보조값 & "")
                        Case ""
                            설명 = util.STRT(fieldNode.InnerText, "", "")
                            Select Case 설명
                                Case ""
                                    설명 = ""
                            End Select
                            ' Only the first description seen is kept as the summary.
                            If m예보설명 = "" Then
                                m예보설명 = 설명
                            End If
                    End Select
                Next
                ' Every day goes into the full list. Only days whose 구분 matches one of the cases
                ' also go into a group string.
                m예보목록 = m예보목록 & 구분 & util.RSPACE(첫값, 3) & util.RSPACE(수치, 6) & util.RSPACE(보조값, 4) & "" & 설명 & ""
                Select Case 구분
                    Case ""
                        m구분예보1 = m구분예보1 & 첫값 & "" & 수치 & "" & 보조값 & "" & 설명 & ""
                    Case ""
                        m구분예보2 = m구분예보2 & 첫값 & "" & 수치 & "" & 보조값 & "" & 설명 & ""
                    Case ""
                        m구분예보3 = m구분예보3 & 첫값 & "" & 수치 & "" & 보조값 & "" & 설명 & ""
                End Select
            Next
        Catch ex As Exception '
            m처리메시지 = "XML해석_XML읽기_전국날씨XML():XML오류:" & ex.Message
            Return False
        End Try
        ' Drops the last character of each group when util.drRIGHT matches, so no trailing
        ' separator is left. Error returns skip this step.
        If util.drRIGHT(m구분예보1, 1) = "" Then
            m구분예보1 = util.drLEFT(m구분예보1, m구분예보1.Length - 1)
        End If
        If util.drRIGHT(m구분예보2, 1) = "" Then
            m구분예보2 = util.drLEFT(m구분예보2, m구분예보2.Length - 1)
        End If
        If util.drRIGHT(m구분예보3, 1) = "" Then
            m구분예보3 = util.drLEFT(m구분예보3, m구분예보3.Length - 1)
        End If
        Return True

    End Function '

    ''' <summary>
    ''' Single-region counterpart of the per-region loop. It fills the shared current-weather fields
    ''' for c지역 and always returns True, even when no row is found.
    ''' </summary>
    Public Function F현재날씨XML_시황예보(ByVal c지역 As String) As Boolean
        Dim xidx As Integer
        Dim key1 As String
        Dim key2 As String
        m현재날씨문 = ""
        m날씨코드 = ""
        m예보코드 = ""
        m선택날씨 = ""
        m현지기온 = ""
        m최고기온 = ""
        m최저기온 = ""
        m풍향 = ""
        m풍속 = ""
        key1 = "날    씨" & "∬" & c지역
        key2 = "현재날씨" & "∬" & c지역
        ' The second key is looked up after the first, so its values take priority wherever both
        ' rows set an item.
        xidx = m자료테이블.DefaultView.Find(key1) '
        If xidx > -1 Then
            XML해석_현재날씨(c지역, m자료테이블.DefaultView(xidx)("XML_STR"))
        End If
        xidx = m자료테이블.DefaultView.Find(key2) '
        If xidx > -1 Then
            XML해석_현재날씨(c지역, m자료테이블.DefaultView(xidx)("XML_STR"))
        End If
        '
        If m날씨코드 = "" Then
            ' With no observed code, the forecast code stands in as the displayed weather.
            m현재날씨문 = m현재날씨문 & m예보코드
            m선택날씨 = m예보코드
        Else
            m현재날씨문 = m현재날씨문 & m날씨코드 & "현지기온" & m현지기온 & "기온  "
            m선택날씨 = m날씨코드
        End If
        '
        m현재날씨문 = m현재날씨문 & "최  고" & m최고기온
        m현재날씨문 = m현재날씨문 & "⑼저" & m최저기온
        '

        m현재날씨문 = m현재날씨문 & "∬" & m풍향 & "°" & m풍속 & "°"

        ' These fields are the ones returned in slots 4 to 7 of F공공서비스읽기.
        m현재날씨 = m선택날씨
        m현재최고 = m최고기온
        m현재최저 = m최저기온
        m바람정보 = m풍향 & "°" & m풍속 & "°"

        ' Missing rows still return True, with empty fields.
        Return True

    End Function '

    ''' <summary>
    ''' Stores the raw stored text. It is empty when the row is missing or blank.
    ''' </summary>
    Private Sub F날씨메시지읽기()
        m날씨메시지 = ReadXML서버("")
    End Sub

    ''' <summary>
    ''' Parses the exchange-rate row into a base date and a sorted, joined currency list. It needs
    ''' at least seven split pieces.
    ''' </summary>
    Public Function F환율정보() As Boolean
        Dim 기준일 As String
        Dim 환율목록 As New ArrayList
        Dim ayaySplit() As String
        Dim i As Integer
        Dim 환율xml As String
        Dim 시작 As Integer
        Dim 통화 As String
        Try
            환율xml = ReadXML서버("", 기준일)
        Catch ex As Exception
            Return False
        End Try
        ' The raw feed is split into pieces and each one is trimmed. Fewer than seven pieces is
        ' treated as no data.
        ayaySplit = util.drSPLIT(환율xml, "", 0, 1000)
        If ayaySplit.Length < 7 Then
            Return False
        End If
        For i = 0 To ayaySplit.Length - 1
            환율목록.Add(ayaySplit(i).Trim)
        Next
        Try
            시작 = 3
            ' The content of piece 1 decides the layout. Either the base date comes from the row's
            ' date value and entries start at index 3, or the date is cut out of piece 1 and 시작
            ' becomes 1.
            If util.drAT("", 환율목록(1).ToString, False) = 0 Then
                If 기준일 = "" Then
                    m환율기준일 = ""
                Else
                    기준일 = util.drLEFT(기준일, 10)
                    m환율기준일 = 기준일 & "" & util.YOIL(기준일, False) & ""
                End If
            Else
                시작 = 1
                m환율기준일 = util.STRT(환율목록(1).ToString, "", "")
                m환율기준일 = util.STRT(m환율기준일, "", "")
                m환율기준일 = m환율기준일 & "" & util.YOIL(m환율기준일, False) & ""
            End If
            ' Entries are stored at index i−시작. For example, with 시작 = 3, 8 pieces give an array
            ' of 5 that holds entries 3 to 7 at indexes 0 to 4.
            ReDim m환율항목(환율목록.Count - 1 - 시작)
            ' The Select branches differ only in the prefix added before each entry, chosen from
            ' its first three characters.
            For i = 시작 To 환율목록.Count - 1
                통화 = util.drLEFT(환율목록(i), 3)
                Select Case 통화
                    Case ""
                        m환율항목(i - 시작) = "" & 환율목록(i)
                    Case ""
                        m환율항목(i - 시작) = "" & 환율목록(i)
                    Case ""
                        m환율항목(i - 시작) = "" & 환율목록(i)
                    Case ""
                        m환율항목(i - 시작) = "" & 환율목록(i)
                    Case ""
                        m환율항목(i - 시작) = "" & 환율목록(i)
                    Case ""
                        m환율항목(i - 시작) = "" & 환율목록(i)
                    Case ""
                        m환율항목(i - 시작) = "" & 환율목록(i)
                    Case ""
                        m환율항목(i - 시작) = "" & 환율목록(i)
                    Case ""
                        m환율항목(i - 시작) = "" & 환율목록(i)
                    Case ""
                        m환율항목(i - 시작) = "" & 환율목록(i)
                    Case Else
                        m환율항목(i - 시작) = "" & 환율목록(i)
                End Select
            Next
            ' Sorting works on the prefixed text, so the prefixes set the display order.
            Array.Sort(m환율항목)
            m환율문 = ""
            For i = 0 To m환율항목.Length - 1
                m환율문 = m환율문 & m환율항목(i) & ""
            Next
            ' Removes a trailing separator left by the join.
            If util.drRIGHT(m환율문, 1) = "" Then
                m환율문 = util.drLEFT(m환율문, m환율문.Length - 1)
            End If
        Catch ex As Exception
            m처리메시지 = "" & ex.Message
            Return False
        End Try
        Return True

    End Function '

    ''' <summary>
    ''' Looks up one row by ID_STR in the sorted view and returns its XML. When a row is found and the
    ''' table has a ddate column, its ddate value is passed back through the ByRef ddate argument.
    ''' </summary>
    Public Function ReadXML서버(ByVal XML코드 As String, Optional ByRef ddate As String = "") As String
        Dim xidx As Integer
        ' Relies on the ID_STR sort set in F공공서비스읽기. Find matches the whole key, not a prefix.
        xidx = m자료테이블.DefaultView.Find(XML코드)
        ' A missing row and a row holding only whitespace both give an empty string, which callers
        ' treat as no data.
        If xidx = -1 OrElse m자료테이블.DefaultView(xidx)("XML_STR").ToString.TrimEnd = "" Then
            Return ""
        Else
            ' util.NullToStr turns a null ddate into text, so callers such as F환율정보 can test the
            ' value directly.
            If m자료테이블.Columns.Contains("ddate") Then
                ddate = util.NullToStr(m자료테이블.DefaultView(xidx)("ddate")) '
            End If
            Return m자료테이블.DefaultView(xidx)("XML_STR").ToString '
        End If

    End Function '


End Class
