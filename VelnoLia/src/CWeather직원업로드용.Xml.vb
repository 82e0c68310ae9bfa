Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Net
Imports dzControl.DataControl
Imports dzControl.CommonControl
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports dzCrypto
Imports VelnoLia.util
Imports VelnoLia.cDBCONNECT엑셀처리

Partial Public Class CWeather직원업로드용
    ''' <summary>
    ''' Grows with each call to XML해석, which appends one "region(label,PTY,R06)" group per call;
    ''' nothing shown here clears it.
    ''' </summary>
    Dim xml날씨예보 As String
    ''' <summary>
    ''' Holds the base_date text from the second feed line, followed by the YOIL result and a CrLf.
    ''' </summary>
    Dim xml날씨 As String
    ''' <summary>
    ''' Holds the sorted, tagged feed lines joined with CrLf, the text block built by
    ''' F환율정보_직원업로드용_사용안함.
    ''' </summary>
    Dim xml날씨자료 As String
    ''' <summary>
    ''' Holds one tagged line per feed line from index 3 onward. It is rebuilt with ReDim on every
    ''' successful parse.
    ''' </summary>
    Dim dg강화도날씨3() As String
    ''' <summary>
    ''' Lookup table for 빨주노파남보. Each entry is indexed late-bound: the name is at position 0 and the
    ''' two numbers are at positions 1 and 2.
    ''' </summary>
    Dim ar색 As ArrayList
    ''' <summary>
    ''' Holds the last problem message, either the defect notice or the exception text from parsing.
    ''' </summary>
    Dim xml날씨진행상세 As String
    ''' <summary>
    ''' A log that gains one line per feed source tried, so a fallback attempt adds a second line.
    ''' </summary>
    Dim xml날씨진행정보 As String

    ''' <summary>
    ''' Builds two cache codes from the current time. The hourly code is yyyyMMddHH_환율 and the daily
    ''' code ends in 00_환율, so at hour 14 the codes differ only in "14" versus "00". Returns False
    ''' when neither the download nor the daily cache yields at least 7 lines.
    ''' </summary>
    Public Function F환율정보_직원업로드용_사용안함(ByVal HostConn As OleDbConnection) As Boolean
        Dim DOWNCHECK As WebClient = New WebClient()


        Dim ar强化道天气 As ArrayList = New ArrayList '날씨 XML 임시 저장고

        Dim URL환율 As String
        URL환율 = "http://exchange-rate.example/rate.xml"

        Dim XML강화강화도날씨서버저장CODE As String
        Dim XML강화강화도날씨서버조회CODE As String

        Dim XML환율_서버 As String

        XML강화강화도날씨서버저장CODE = Format(Now(), "yyyyMMddHH") & "_환율"
        XML강화강화도날씨서버조회CODE = Format(Now(), "yyyyMMdd") & "00_환율"
        ' A cached copy of 600 or more characters for this hour is reused, and the flag is set so
        ' it is not rewritten later. A shorter or empty result (ReadXML서버 returns "" on any miss)
        ' triggers a download.
        XML환율_서버 = Me.ReadXML서버(HostConn, XML강화강화도날씨서버저장CODE)
        Dim 주간날씨 As Boolean = False

        ' A failed download is swallowed, leaving the short cached text in place. The line-count
        ' check below then sends control to the daily fallback.
        Try
            If XML환율_서버.Length < 600 Then
                XML환율_서버 = DOWNCHECK.DownloadString(URL환율)
            Else
                주간날씨 = True
            End If
        Catch EX As Exception

        End Try

        Me.xml날씨진행정보 = Me.xml날씨진행정보 & "환율웹서버 수신 : " & 주간날씨.ToString & " 자료일시:" & XML강화강화도날씨서버저장CODE & " DATA:" & drLEFT(XML환율_서버, 24) & vbCrLf
        Dim arINPUT() As String = Nothing

        arINPUT = drSPLIT(XML환율_서버, vbLf, 0, 1000)

        ' Fewer than 7 pieces is treated as a defective feed. The daily-code copy is tried once,
        ' and the flag is set so this fallback data is never written back to the cache.
        If arINPUT.Length < 7 Then
            Me.xml날씨진행상세 = "XML에 결함이 있는듯합니다."
            XML환율_서버 = Me.ReadXML서버(HostConn, XML강화강화도날씨서버조회CODE)
            If XML환율_서버 = "" Then Return False
            주간날씨 = True
            Me.xml날씨진행정보 = Me.xml날씨진행정보 & "환율웹서버 수신 : " & 주간날씨.ToString & " 자료일시:" & XML강화강화도날씨서버조회CODE & " DATA:" & drLEFT(XML환율_서버, 24) & vbCrLf
            arINPUT = drSPLIT(XML환율_서버, vbLf, 0, 1000)
            If arINPUT.Length < 7 Then
                Return False
            End If
        End If

        For i As Integer = 0 To arINPUT.Length - 1
            ar强化道天气.Add(arINPUT(i))
        Next

        Try
            '---------------------------------------------------일자 ---------------------------------------------------------------
            Me.xml날씨 = STRT(ar强化道天气(1).ToString, "<base_date>", "")
            Me.xml날씨 = STRT(Me.xml날씨, Nothing, "</base_date>")
            Me.xml날씨 = Me.xml날씨 & " " & YOIL(Me.xml날씨, False) & vbCrLf
            '---------------------------------------------------환율 내용---------------------------------------------------------------


            ReDim dg강화도날씨3(ar强化道天气.Count - 1 - 3)
            ' The first three lines are skipped, so the array holds Count minus 3 entries. With 10
            ' lines, i = 3 goes to slot 0 and i = 9 goes to slot 6.
            For i As Integer = 3 To ar强化道天气.Count - 1
                ' Prefixes a number chosen by the line's leading characters so that Array.Sort
                ' groups the line types. The sort compares strings, not numbers, so a "14" prefix
                ' does not land after "9" lines.
                Select Case drLEFT(CStr(ar强化道天气(i)), 4)
                    Case "<AP>"
                        dg강화도날씨3(i - 3) = "-1" & ar强化道天气(i)
                    Case "<Cr>"
                        dg강화도날씨3(i - 3) = "1" & ar强化道天气(i)
                    Case "<cur"
                        dg강화도날씨3(i - 3) = "2" & ar强化道天气(i)
                    Case "<cu1"
                        dg강화도날씨3(i - 3) = "3" & ar强化道天气(i)
                    Case "<de>"
                        dg강화도날씨3(i - 3) = "4" & ar强化道天气(i)
                    Case "<Dr>"
                        dg강화도날씨3(i - 3) = "5" & ar强化道天气(i)
                    Case "<re>"
                        dg강화도날씨3(i - 3) = "6" & ar强化道天气(i)
                    Case "<Ha>"
                        dg강화도날씨3(i - 3) = "7" & ar强化道天气(i)
                    Case "<Pa>"
                        dg강화도날씨3(i - 3) = "8" & ar强化道天气(i)
                    Case "<Pt>"
                        dg강화도날씨3(i - 3) = "9" & ar强化道天气(i)
                    Case Else
                        dg강화도날씨3(i - 3) = "14" & ar强化道天气(i)
                End Select
            Next

            Array.Sort(dg강화도날씨3)
            xml날씨자료 = ""
            For i As Integer = 0 To dg강화도날씨3.Length - 1
                xml날씨자료 = xml날씨자료 & dg강화도날씨3(i) & vbCrLf
            Next
            ' Drops the final line-feed character left by the last appended vbCrLf.
            If drRIGHT(xml날씨자료, 1) = vbLf Then
                xml날씨자료 = drLEFT(xml날씨자료, xml날씨자료.Length - 1)
            End If
        Catch EX As Exception
            ' Any failure while slicing or tagging leaves the cache untouched and reports the
            ' message through xml날씨진행상세.
            Me.xml날씨진행상세 = "XML 처리간 에러: " & EX.Message
            Return False
        End Try

        ' Only freshly downloaded data longer than 250 characters is cached. It is written under
        ' both the hourly and daily codes so that later calls in the same hour or day can reuse
        ' it.
        If XML환율_서버.Length > 250 Then
            If Not 주간날씨 Then
                WriteXML서버(HostConn, XML강화강화도날씨서버저장CODE, XML환율_서버, False)
                WriteXML서버(HostConn, XML강화강화도날씨서버조회CODE, XML환율_서버, True)
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Linear search where the first entry whose name matches wins. An unmatched or empty table
    ''' returns the fixed pair 62 and 125; a match returns a new two-element array filled from entry
    ''' positions 1 and 2.
    ''' </summary>
    Private Function 빨주노파남보(ByVal 색이름 As String) As Integer()
        Dim i As Integer = -1
        For 색번호 As Integer = 0 To Me.ar색.Count - 1
            If 색이름 = Me.ar색(색번호)(0) Then
                빨주노파남보 = New Integer() {Me.ar색(색번호)(1), Me.ar색(색번호)(2)}
                Exit Function
            End If
        Next
        빨주노파남보 = New Integer() {62, 125}
    End Function

    ''' <summary>
    ''' Parses one region's XML and, only if parsing reaches the end, appends that region's summary
    ''' to xml날씨예보. Any exception is swallowed, so a failed region adds nothing.
    ''' </summary>
    Public Sub XML해석(ByVal c지역 As String, ByVal XML서버값 As String)
        Dim DOWNCHECK As WebClient = New WebClient()
        Dim XMLDOC As Object = New System.Xml.XmlDocument

        Dim xml강화도날씨_날짜 As String
        Dim xml강화도날씨_날씨0 As String
        Dim xml강화도날씨_날씨1 As String
        Dim xml강화도날씨_날씨2 As String

        Dim dg강화도날씨0 As String
        Dim tmp강화도날씨4 As String
        Dim tmp강화도날씨5 As String
        Dim tmp강화도날씨8 As String
        Dim tmp강화도날씨11 As String
        Dim tmp강화도날씨14 As String
        Dim tmp강화도날씨17 As String
        Dim tmp강화도날씨20 As String


        xml강화도날씨_날씨0 = ""
        xml강화도날씨_날씨1 = ""
        xml강화도날씨_날짜 = ""
        xml강화도날씨_날씨2 = ""
        dg강화도날씨0 = ""
        tmp강화도날씨4 = ""
        tmp강화도날씨5 = ""

        tmp강화도날씨8 = ""

        tmp강화도날씨11 = ""
        tmp강화도날씨14 = ""
        tmp강화도날씨17 = ""
        tmp강화도날씨20 = ""

        Dim Node_Body As System.Xml.XmlNodeList
        Dim Node_Items As System.Xml.XmlNodeList
        Dim xmlText As String
        Dim xmlNode_Items As System.Xml.XmlNode
        Dim xmlNode_Body As System.Xml.XmlNode
        Dim xmlNode_Item As System.Xml.XmlNode
        Dim xmlNode_Informs As System.Xml.XmlNodeList


        Try
            XMLDOC.XmlResolver = Nothing
            XMLDOC.LoadXml(XML서버값)
            xmlText = XMLDOC.SelectSingleNode("//response/body/dataType").InnerText
            Dim xmlText2 As String = XMLDOC.SelectSingleNode("//response/body/numOfRows").InnerText
            ' Stops when drAT does not find "XML" in the dataType text. The document is then reloaded from
            ' the server text before the body is walked.
            If drAT("XML", xmlText, False) = 0 Then Exit Sub
            XMLDOC.LoadXml(XML서버값)

            xmlNode_Body = XMLDOC.SelectSingleNode("//response/body")
            If Not xmlNode_Body.HasChildNodes Then Exit Sub
            Node_Body = xmlNode_Body.ChildNodes
            xmlNode_Items = Node_Body.Item(0)
            Node_Items = xmlNode_Items.ChildNodes
            ' Items are the children of the body's first child. Fewer than 10 items ends the call
            ' with nothing appended.
            If Node_Items.Count < 10 Then Exit Sub


            For [iS] As Integer = 0 To Node_Items.Count - 1
                xmlNode_Item = xmlNode_Items.ChildNodes.Item([iS])
                xmlNode_Informs = xmlNode_Item.ChildNodes
                ' Date and time are taken only from the first item. For example, "12345678"
                ' becomes "1234-56-78" and "0630" becomes "06:30", which implies SUBS uses 1-based
                ' start positions.
                If xml강화도날씨_날짜 = "" Then
                    xml강화도날씨_날짜 = xmlNode_Informs(0).InnerText

                    xml강화도날씨_날짜 = util.SUBS(xml강화도날씨_날짜, 1, 4) & "-" & util.SUBS(xml강화도날씨_날짜, 5, 2) & "-" & util.SUBS(xml강화도날씨_날짜, 7, 2)

                    xml강화도날씨_날씨1 = xmlNode_Informs(1).InnerText
                    xml강화도날씨_날씨1 = util.SUBS(xml강화도날씨_날씨1, 1, 2) & ":" & util.SUBS(xml강화도날씨_날씨1, 3, 2)

                End If
                ' Each item is read by child position: 2 is the category code and 5 is its value.
                tmp강화도날씨4 = xmlNode_Informs(2).InnerText
                xml강화도날씨_날씨2 = xmlNode_Informs(5).InnerText

                Select Case tmp강화도날씨4
                    ' Only the listed values set a label. Any other value keeps the previous
                    ' item's label, while "-999" clears it.
                    Case "TA"   '온도
                        Select Case xml강화도날씨_날씨2
                            Case "-999"
                                xml강화도날씨_날씨0 = ""
                            Case "-1000"
                                xml강화도날씨_날씨0 = "00~02시:"
                            Case "-1005"
                                xml강화도날씨_날씨0 = "03~05시:"
                            Case "-1011"
                                xml강화도날씨_날씨0 = "06~08시:"
                            Case "1014"
                                xml강화도날씨_날씨0 = "09~11시:"

                        End Select
                    Case "RH"  '습도
                        Select Case xml강화도날씨_날씨2
                            Case "-1000"
                                tmp강화도날씨5 = "00~02시:"
                            Case "-1005"
                                tmp강화도날씨5 = "03~05시:"
                            Case "-1011"
                                tmp강화도날씨5 = "06~08시:"
                            Case "1014"
                                tmp강화도날씨5 = "09~11시:"
                        End Select
                    Case "PTY"  '강수형태
                        tmp강화도날씨8 = drLEFT(xml강화도날씨_날씨2, 5) & ""
                    Case "WSD"      '풍속
                        tmp강화도날씨11 = xml강화도날씨_날씨2 & ""
                    Case "R06"
                        tmp강화도날씨14 = xml강화도날씨_날씨2 & ""
                    Case "R12"
                        Dim 풍향 As Double = drVAL(xml강화도날씨_날씨2, True)
                        If 풍향 >= 0 AndAlso 풍향 <= 22 Then
                            tmp강화도날씨17 = ""
                        ElseIf 풍향 >= 23 AndAlso 풍향 <= 67 Then
                            tmp강화도날씨17 = ""
                        ElseIf 풍향 >= 67 AndAlso 풍향 <= 112 Then
                            tmp강화도날씨17 = ""
                        ElseIf 풍향 >= 113 AndAlso 풍향 <= 157 Then
                            tmp강화도날씨17 = ""
                        ElseIf 풍향 >= 158 AndAlso 풍향 <= 202 Then
                            tmp강화도날씨17 = ""
                        ElseIf 풍향 >= 203 AndAlso 풍향 <= 247 Then
                            tmp강화도날씨17 = ""
                        ElseIf 풍향 >= 248 AndAlso 풍향 <= 292 Then
                            tmp강화도날씨17 = ""
                        ElseIf 풍향 >= 293 AndAlso 풍향 <= 337 Then
                            tmp강화도날씨17 = ""
                        ElseIf 풍향 >= 338 AndAlso 풍향 <= 360 Then
                            tmp강화도날씨17 = ""
                        End If
                    Case "R24"
                        tmp강화도날씨20 = xml강화도날씨_날씨2 & ""
                End Select
            Next


            ' The TA label is preferred; when it is empty, the RH label is used instead.
            If xml강화도날씨_날씨0 = "" Then
                dg강화도날씨0 = tmp강화도날씨5
            Else
                dg강화도날씨0 = xml강화도날씨_날씨0
            End If


            Me.xml날씨예보 = Me.xml날씨예보 & c지역 & "(" & dg강화도날씨0 & "," & tmp강화도날씨8 & "," & tmp강화도날씨14 & ")"


        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Looks up the cached XML by CODE through a parameterised query, with Nothing sent as "". A
    ''' query error is reported and returns "". No row or a whitespace-only value also returns "",
    ''' otherwise the first row's text comes back untrimmed.
    ''' </summary>
    Public Function ReadXML서버(ByVal HostConn As OleDbConnection, ByVal CODE As String) As String
        Dim sql As String = "SELECT 강화도XML FROM C강화도XML서버 WHERE CODE=?"

        Dim Da As OleDbDataAdapter = New OleDbDataAdapter(sql, HostConn)
        Da.SelectCommand.Parameters.AddWithValue("@CODE", If(CODE, ""))
        Dim Dt As DataTable = New DataTable

        Try
            Da.Fill(Dt)
        Catch ex As Exception
            util.F에러리포트("날씨정보 XML 서버 테이블 조회 CODE가 잘못되었음.:" & CODE & " " & ex.Message, "", False)
            ReadXML서버 = ""
            Exit Function
        End Try

        If Dt.Rows.Count = 0 Then Return ""
        If Dt.Rows(0)("강화도XML").ToString.TrimEnd = "" Then Return ""
        ReadXML서버 = Dt.Rows(0)("강화도XML").ToString
    End Function
End Class
