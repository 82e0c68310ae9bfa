Imports System.Xml

Partial Public Class CWeather직원업로드용

    ''' <summary>
    ''' Downloads the XML from ServiceUrl and turns it into summary texts in the fields. It returns
    ''' True only after the raw XML has been written through WriteXML서버; every early exit returns
    ''' False first.
    ''' </summary>
    Public Function F현재날씨XML_SUB_초단기실황_직원업로드(ByVal HostConn As OleDb.OleDbConnection, ByVal c지역 As String, ByVal XML코드 As String, ByVal ServiceUrl As String) As String

        Dim webclient As New Net.WebClient()
        Dim xmlstring As String = ""
        Dim documentXML As Object = New XmlDocument()
        Dim 강수형태코드 As String = ""
        Dim 날씨상세 As String = ""

        Dim [cDate] As String = ""
        Dim Data As String = ""
        Dim code As String = ""
        Dim value As String = ""

        Dim 날씨 As String = ""
        Dim 기온 As String = ""
        Dim 습도 As String = ""
        Dim 풍향 As String = ""
        Dim 풍속 As String = ""
        Dim 강수량 As String = ""
        Try
            ' xmlstring starts empty, so this test always passes and the download runs on every
            ' call.
            If xmlstring = "" OrElse xmlstring.Length < 1000 Then
                '주소
                webclient.Encoding = System.Text.Encoding.UTF8
                xmlstring = webclient.DownloadString(ServiceUrl)
            End If
            documentXML.LoadXml(xmlstring)
            Dim result As String = documentXML.SelectSingleNode("response").SelectSingleNode("header").SelectSingleNode("resultCode").InnerText
            Dim bodyXml As String = documentXML.SelectSingleNode("response").SelectSingleNode("body").OuterXml
            If util.drAT("00", result, False) = 0 Then
                cwh = "[" & c지역 & "] 지역의 날씨정보가 제공되지 않았습니다. - 서비스 제공 측의 문제입니다."
                Return False
            End If
            documentXML.LoadXml(bodyXml)
            Dim nodeitems As XmlNodeList
            Dim nodeitem As XmlNode = documentXML.SelectSingleNode("body")
            If Not nodeitem.HasChildNodes Then
                cwh = "[" & c지역 & "] 지역의 날씨정보가 존재하지 않습니다."
                Return False
            End If
            Dim nsize As Integer
            Dim nodeitem2 As XmlNode
            Dim nodeValue As XmlNodeList
            nodeitems = nodeitem.ChildNodes
            ' Only the first child of body is read, and its children are treated as the
            ' observation items.
            nodeitem2 = nodeitems(0)

            nodeValue = nodeitem2.ChildNodes
            nsize = nodeValue.Count
            ' Fewer than eight items stops the method, so a partial set never overwrites the
            ' summary fields.
            If nsize < 8 Then
                cwh = "[" & c지역 & "] 지역의 날씨정보 중 일부 항목값이 존재하지 않습니다."
                Return False
            End If
            For i = 0 To nodeValue.Count - 1
                Dim node As XmlNode = nodeitem2.ChildNodes.Item(i)
                Dim nodeText As XmlNodeList = node.ChildNodes
                ' The heading is built once, from the first item, because every item carries the
                ' same base date and time.
                If [cDate] = "" Then
                    [cDate] = nodeText(0).InnerText
                    [cDate] = util.SUBS([cDate], 1, 4) & "-" & util.SUBS([cDate], 5, 2) & "-" & util.SUBS([cDate], 7, 2)
                    Data = nodeText(1).InnerText
                    ' The time is rebuilt the same way as the date, so "0630" becomes "06:30".
                    Data = util.SUBS(Data, 1, 2) & ":" & util.SUBS(Data, 3, 2)
                    cwh = "[" & c지역 & "]" & [cDate] & " " & util.YOIL([cDate], False) & " " & Data & " 날씨정보 입니다."
                    cwn = util.drLEFT(c지역, 2)
                End If

                ' Each item is read by position: child 2 is the category code and child 5 is its
                ' value.
                code = nodeText(2).InnerText
                value = nodeText(5).InnerText

                Select Case code
                    ' A precipitation value outside the listed codes leaves 강수형태코드 empty, just as
                    ' "0" does.
                    Case "PTY"
                        Select Case value
                            Case "0"
                                강수형태코드 = ""
                            Case "1"
                                강수형태코드 = "비"
                            Case "2"
                                강수형태코드 = "진눈깨비"
                            Case "3"
                                강수형태코드 = "눈"
                            Case "5"
                                강수형태코드 = "빗방울"
                        End Select
                    Case "SKY"
                        Select Case value
                            Case "1"
                                날씨 = "맑음"
                            Case "2"
                                날씨 = "비교적맑음"
                            Case "3"
                                날씨 = "구름많음"
                            Case "4"
                                날씨 = "흐림"
                        End Select
                    ' Only the first five characters of the rainfall value are kept before "mm" is
                    ' added.
                    Case "S1H"
                        강수량 = util.drLEFT(value, 5) & "mm"
                    Case "T1H"
                        기온 = value & "℃"
                    Case "REH"
                        습도 = value & " %"
                    Case "VEC"
                        ' The first matching Case wins, and a value outside 0 to 360 leaves 풍향
                        ' empty. For example, 100 falls in 67 To 112 and gives "동(90°)".
                        Select Case util.drVAL(value, True)
                            Case 0 To 22
                                풍향 = "북(0°)"
                            Case 23 To 67
                                풍향 = "북동(45°)"
                            Case 67 To 112
                                풍향 = "동(90°)"
                            Case 113 To 157
                                풍향 = "남동(135°)"
                            Case 158 To 202
                                풍향 = "남(180°)"
                            Case 203 To 247
                                풍향 = "남서(225°)"
                            Case 248 To 292
                                풍향 = "서(270°)"
                            Case 293 To 337
                                풍향 = "북서(315°)"
                            Case 338 To 360
                                풍향 = "북(360°)"
                        End Select
                    Case "WSD"
                        풍속 = value & "m/s"
                End Select
            Next
            ' With no precipitation the summary uses the sky state. Otherwise it uses the
            ' precipitation type followed by the temperature, so the temperature appears in cwh
            ' only in that case.
            If 강수형태코드 = "" Then
                cwh = cwh & 날씨
                날씨상세 = 날씨
            Else
                cwh = cwh & 강수형태코드 & " " & 기온 & " "
                날씨상세 = 강수형태코드
            End If
            ' The fallback text applies when neither a precipitation type nor a sky state was
            ' found.
            If 날씨상세 = "" Then
                날씨상세 = "비정보 없음"
            End If
            cwh = cwh & " " & 강수량
            cwh = cwh & " " & 습도
            cwh = cwh & " " & 풍향 & "/" & 풍속 & " "
            cwo = 날씨상세
            cwp = 강수량
            cwq = 습도
            cwr = 풍향 & " " & 풍속 & " "
            ' Appending rather than assigning means repeated calls build one line covering several
            ' regions.
            cwg = cwg & c지역 & " " & 날씨상세 & " " & 강수량 & " " & 습도 & " "

        Catch ex As Exception
            ' Any failure while downloading, parsing or reading the items skips WriteXML서버, so the
            ' raw XML is stored only after a full successful parse.
            오류메시지 = "날씨정보를 가져오지 못했습니다. - " & ex.Message
            Return False
        Finally
            webclient.Dispose()
        End Try
        ' The raw downloaded text, not the reloaded body, is written under XML코드.
        WriteXML서버(HostConn, XML코드, xmlstring, True)
        Return True

    End Function

End Class
