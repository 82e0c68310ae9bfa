Partial Public Class CWeather직원업로드용
    ''' <summary>
    ''' Values read by Read증권XML, kept in the same order as the names in cxa.
    ''' </summary>
    Dim 증권값 As String

    Dim cxa As String
    ''' <summary>
    ''' Staff line built by RUN업로드Glocal서버_new2_old, holding number, JUMIN prefix and name for each
    ''' of four rows.
    ''' </summary>
    Dim cxb As String

    ''' <summary>
    ''' Gets today's forecast for REGIONID, using the copy cached by ReadXML서버 when there is one and
    ''' downloading otherwise, then fills cwi, cwt, cwu and cwv; returns False on any parse error or
    ''' when fewer than ten items arrive.
    ''' </summary>
    Private Function F오늘예보_직원업로드용(ByVal DBX As OleDb.OleDbConnection, ByVal REGIONID As String) As Boolean
        Dim dataNum As String
        Dim dataAqua As String
        Dim dataDate As String
        Dim rndm As String
        Dim i As Integer
        Dim j As Integer

        Dim wc As New System.Net.WebClient()
        Dim doc As Object = New Xml.XmlDocument()
        Dim strXMLData As String
        Dim GOODDATE As Boolean

        Dim str As String
        Dim vReginID() As Integer
        ' Element 0 becomes stnId and element 1 becomes regId in the request, so the returned
        ' array must hold at least two values.
        vReginID = F지역행인덱스(REGIONID)
        str = "http://www.kma.go.kr/weather/forecast/mid-term-xml.jsp?stnId=" & vReginID(0) & "&regId=" & vReginID(1)
        GOODDATE = False

        Dim dwGU As String
        Dim dataTime As String
        Dim xNodes As Xml.XmlNodeList
        Dim dataTO As String, dataFrom As String
        Dim xParentNode As Xml.XmlNode, xiNode As Xml.XmlNode
        Dim xlist As Xml.XmlNodeList, xNode As Xml.XmlNode
        Dim strBodyXML As String

        Dim dataRnSt As String
        Dim INTERVAL() As String = {"", "0830", "1730", "2030", "2330"}
        cwi = ""
        cwt = ""
        cwu = ""
        cwv = ""
        dwGU = ""

        ' The cache key is today's date with hour 00, a space and REGIONID, so each region has one
        ' cached document per day.
        dataDate = Format(Now, "yyyyMMdd00") & Space(1) & REGIONID
        strXMLData = ReadXML서버(DBX, dataDate)
        Try
            ' An empty result means nothing is cached yet, and GOODDATE stays False so the
            ' downloaded text is saved after parsing.
            If strXMLData = "" Then
                ' UTF-8 decoding lets the Korean values such as 오전 and 오후 match the comparisons
                ' further down.
                wc.Encoding = System.Text.Encoding.UTF8
                strXMLData = wc.DownloadString(str)
            Else
                GOODDATE = True
            End If
            ' With no resolver, LoadXml does not fetch external DTDs or entities.
            doc.XmlResolver = Nothing
            doc.LoadXml(strXMLData)

            ' doc is typed Object, so these member lookups are late-bound, and any failure lands
            ' in the Catch and returns False.
            dataTime = doc.body.header.tm.InnerText
            rndm = doc.John_Doe.header.update.InnerText

            내일예보기록 = 내일예보기록 & Space(1) & GOODDATE.ToString & Space(1) & dataDate & Space(1) & rndm & Space(1)

            ' Cleared so that the first tm value met in the loop becomes the base time.
            cwl = ""

            ' Reloading from the body's inner XML makes the later lookups start from the body's
            ' children.
            strBodyXML = doc.John_Doe.body.InnerXml
            doc.LoadXml(strBodyXML)

            Dim xItem As Xml.XmlNode

            xItem = doc.John_Doe
            xiNode = doc.body

            If xItem.HasChildNodes = False Then Return False

            xNodes = xItem.ChildNodes
            ' A short response is rejected before any entry is built, so the output strings stay
            ' empty as cleared above.
            If xNodes.Count < 10 Then '안 넘어왔음
                Return False
            End If

            ' Each child is one forecast item; the data variables are not reset between items, so
            ' a missing tag keeps the previous item's value.
            For i = 0 To xNodes.Count - 1
                xParentNode = xNodes.Item(i)
                xlist = xParentNode.ChildNodes
                For j = 0 To xlist.Count - 1
                    xNode = xParentNode.ChildNodes.Item(j)
                    Select Case xNode.Name
                        Case "tmEf"
                            dataTO = xNode.InnerText
                            ' 오전 becomes AM, 오후 becomes PM and any other text becomes 미정; this
                            ' choice selects the bucket further down.
                            dwGU = util.StrIF(dataTO = "오전", "AM", util.StrIF(dataTO = "오후", "PM", "미정"))

                        Case "wf"
                            dataAqua = xNode.InnerText + Space(1)

                        Case "stnId"
                            ' Formatted through util.TRANS with a 000 pattern, trimmed, and given
                            ' one trailing space.
                            dataNum = util.TRANS(util.drVAL(xNode.InnerText, True), "000").Trim + Space(1)

                        Case "reg"
                            dataRnSt = xNode.InnerText
                            ' 없음 (none) becomes empty; other text gets three trailing spaces.
                            dataRnSt = util.StrIF(dataRnSt = "없음", "", dataRnSt & Space(3))

                        Case "tm"
                            dataFrom = util.STRT(xNode.InnerText, "00", "")
                            Select Case dataFrom
                                Case "09"
                                    dataFrom = "08"
                            End Select
                            ' Only the first tm met sets cwl; later items do not overwrite it.
                            If cwl = "" Then
                                cwl = dataFrom
                            End If
                    End Select
                Next

                ' Every item is added to cwi whatever its bucket, with fields padded by
                ' util.RSPACE to widths 3, 6 and 4.
                cwi = cwi & dwGU & util.RSPACE(dataAqua, 3) & util.RSPACE(dataNum, 6) & util.RSPACE(dataRnSt, 4) & Space(1) & dataFrom & Space(1)
                Select Case dwGU
                    Case "AM"
                        cwt = cwt & dataAqua & Space(1) & dataNum & Space(1) & dataRnSt & Space(1) & dataFrom & Space(1)
                    Case "PM"
                        cwu = cwu & dataAqua & Space(1) & dataNum & Space(1) & dataRnSt & Space(1) & dataFrom & Space(1)
                    Case "미정"
                        cwv = cwv & dataAqua & Space(1) & dataNum & Space(1) & dataRnSt & Space(1) & dataFrom & Space(1)
                End Select
            Next

        Catch J1 As Exception
            오류메시지 = "작업도중 HTML문서 구문분석에서 문제발생 [" & J1.Message
            Return False
        Finally
            wc.Dispose()
        End Try

        If util.drRIGHT(cwt, 1) = "," Then : cwt = util.drLEFT(cwt, cwt.Length - 1) : End If
        If util.drRIGHT(cwu, 1) = "," Then : cwu = util.drLEFT(cwu, cwu.Length - 1) : End If
        If util.drRIGHT(cwv, 1) = "," Then : cwv = util.drLEFT(cwv, cwv.Length - 1) : End If

        ' This runs after the Try, so a document that failed to parse is never cached, and a
        ' document read from the cache is not written again.
        If GOODDATE = False Then '처음받은 문서는 추가로 저장..
            WriteXML서버(DBX, dataDate, strXMLData, False)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds cxb from active staff with a weather region only when exactly four such rows exist;
    ''' any other count or an error exits without writing and leaves cxb unchanged.
    ''' </summary>
    Private Sub RUN업로드Glocal서버_new2_old(ByVal DBX As OleDb.OleDbConnection)
        Dim MstTable As New DataTable
        Dim mstData As New DataTable

        Dim sLocalDBX As New OleDb.OleDbConnection(HostConnStr)
        Dim SDA As OleDb.OleDbDataAdapter

        Dim row As DataRow, i As Integer
        Dim Dataln As String

        sLocalDBX.Open()

        SDA = New OleDb.OleDbDataAdapter("select * from SAWON where 근무상태=true and WeatherRegion<>''", sLocalDBX)
        mstData = New DataTable
        Try

            SDA.Fill(mstData)

            If mstData.Rows.Count = 4 Then
                cxb = ""
                For i = 0 To 3
                    row = mstData.Rows(i)
                    ' Four rows give twelve space-separated fields, and the trailing space is
                    ' trimmed below.
                    cxb &= row.Item("SAWONNUMB") & Space(1) & util.drLEFT(row.Item("JUMIN"), 10) & Space(1) & row.Item("NAME") & Space(1)
                    row = Nothing
                Next
                cxb = util.drLEFT(cxb, cxb.Length - 1)
            Else
                Exit Sub
            End If
        Catch ee As Exception
            Exit Sub
        Finally
            ' The host connection is closed on success, on an exception and on the early Exit Sub.
            sLocalDBX.Close()
        End Try

        Dataln = ""
        ' Written with an empty key and the flag True, whereas the forecast cache passes the date
        ' key and False.
        Call WriteXML서버(DBX, Dataln, cxb, True)
    End Sub

    ''' <summary>
    ''' Reads the source rows from the host connection, then loads DBX's table through a
    ''' CommandBuilder so that Update can generate the insert and update commands.
    ''' </summary>
    Private Sub cxx(ByVal DBX As OleDb.OleDbConnection)
        Dim SDA, DDA As OleDb.OleDbDataAdapter
        Dim DCB As OleDb.OleDbCommandBuilder
        Dim srcData As New DataTable
        Dim dstData As New DataTable

        Dim sLocalDBX As New OleDb.OleDbConnection(HostConnStr)
        sLocalDBX.Open()

        Dim i As Integer
        Dim row As DataRow
        Dim idx As Integer
        Dim sql As String = ""

        DDA = New OleDb.OleDbDataAdapter(sql, sLocalDBX)
        srcData = New DataTable
        Try
            DDA.Fill(srcData)
        Catch ex As Exception
            Exit Sub
        Finally
            sLocalDBX.Close()
        End Try

        Try
            SDA = New OleDb.OleDbDataAdapter("", DBX)
            dstData = New DataTable
            DCB = New OleDb.OleDbCommandBuilder(SDA)
            SDA.Fill(dstData)
            ' The sort must be set before DefaultView.Find, which searches on the sort key and
            ' returns -1 when no row matches.
            dstData.DefaultView.Sort = ""

            For i = 0 To srcData.Rows.Count - 1
                idx = dstData.DefaultView.Find(srcData.Rows(i)(""))
                ' Unmatched rows are added as new, and matched rows are changed only when one of
                ' three compared columns differs; NullToNum makes nulls compare as numbers.
                If idx = -1 Then
                    row = dstData.NewRow
                    row("") = srcData.Rows(i)("")
                    row("") = srcData.Rows(i)("")
                    row("") = srcData.Rows(i)("")
                    row("") = srcData.Rows(i)("")
                    row("") = srcData.Rows(i)("")
                    dstData.Rows.Add(row)
                ElseIf dstData.DefaultView(idx)("") <> srcData.Rows(i)("") Or util.NullToNum(dstData.DefaultView(idx)("")) <> util.NullToNum(srcData.Rows(i)("")) Or util.NullToNum(dstData.DefaultView(idx)("")) <> util.NullToNum(srcData.Rows(i)("")) Then
                    dstData.DefaultView(idx)("") = srcData.Rows(i)("")
                    dstData.DefaultView(idx)("") = util.NullToNum(srcData.Rows(i)(""))
                    dstData.DefaultView(idx)("") = util.NullToNum(srcData.Rows(i)(""))
                End If
            Next

            ' Update sends the added and modified rows, and any failure is recorded in 오류메시지.
            SDA.Update(dstData)
        Catch ex As Exception
            오류메시지 = "직원동기화 작업도중 문제발생 [" & ex.Message
        End Try
    End Sub

#Region "증권 XML"

    ''' <summary>
    ''' Pairs two element lists by position, starting at index 2 so that the first two entries are
    ''' skipped; nameList must be at least as long as valueList.
    ''' </summary>
    Private Function Read증권XML(ByVal DBX As OleDb.OleDbConnection) As Boolean
        Try
            Dim doc As New Xml.XmlDocument()
            doc.Load("")
            Dim i As Integer
            Dim nameList As Xml.XmlNodeList = doc.GetElementsByTagName("")
            Dim valueList As Xml.XmlNodeList = doc.GetElementsByTagName("")
            증권값 = ""
            cxa = ""
            i = 2
            Do While i < valueList.Count
                cxa = cxa & nameList(i).InnerText & ""
                증권값 = 증권값 & valueList(i).InnerText & ""
                i += 1
            Loop
            ' Drops the last character of each joined string.
            증권값 = util.drLEFT(증권값, 증권값.Length - 1)
            cxa = util.drLEFT(cxa, cxa.Length - 1)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

#End Region

End Class
