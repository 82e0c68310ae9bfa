Imports System.Net
Imports System.Xml
Imports System.Data.OleDb

Partial Public Class CWeather직원업로드용

    Private cwg As String
    Private cwh As String
    Private cwn As String
    Private cwo As String
    Private cwp As String
    Private cwq As String
    Private cwr As String

    Private 오류메시지 As String

    Public Function F현재날씨XML_SUB_초단기예보_직원업로드(ByVal HostConn As OleDbConnection, ByVal c지역 As String, ByVal XML코드 As String, ByVal ServiceUrl As String) As String
        Dim Client As New WebClient
        Dim xData As Object = New XmlDocument
        Dim VIL코드, VIL값, 날자, 시간 As String
        VIL코드 = "" : VIL값 = "" : 날자 = "" : 시간 = ""

        Dim strWeather As String = "" '날씨
        Dim 날씨변수 As String = ""
        Dim 날씨상태 As String = ""
        Dim strWind_Direction As String = ""
        Dim strHumidity As String = ""
        Dim strWind_Falling As String = ""
        Dim strWind_Grade As String = ""
        Dim strRain As String = ""
        Dim XmlData As String = ""

        Try
            ' The condition always holds because XmlData was just set to an empty string, so every
            ' call downloads the feed as UTF-8 before parsing.
            If XmlData = "" OrElse XmlData.Length < 1000 Then
                Client.Encoding = System.Text.Encoding.UTF8
                XmlData = Client.DownloadString(ServiceUrl)
            End If

            xData.LoadXml(XmlData)

            Dim xItems As XmlNodeList, xItem As XmlNode
            Dim xSubItems As XmlNodeList, xSubItem As XmlNode
            Dim xRowItems As XmlNodeList, xRowItem As XmlNode

            ' The result code is read from the last child of the first child of the document's
            ' last node. That last node's full markup is kept so it can be parsed on its own as a
            ' new document.
            Dim C코드 As String : C코드 = xData.LastChild.FirstChild.LastChild.InnerText
            Dim A지역 As String : A지역 = xData.LastChild.LastChild.OuterXml

            ' A positive drAT result stores an error label in cwh and exits before the database
            ' write at the end.
            If drAT("resultCode", C코드) > 0 Then
                cwh = "[" & c지역 & "] 기상청 오류"
                F현재날씨XML_SUB_초단기예보_직원업로드 = False : Exit Function
            End If

            xData.LoadXml(A지역)
            xItem = xData.DocumentElement

            If xItem.HasChildNodes = False Then
                cwh = "[" & c지역 & "] 기상청 정보없음"
                F현재날씨XML_SUB_초단기예보_직원업로드 = False : Exit Function
            End If

            xItems = xItem.ChildNodes
            ' Only the first child's children are read as rows. Fewer than eight rows exits the
            ' same way, without storing the XML.
            xSubItem = xItems(0)
            xSubItems = xSubItem.ChildNodes

            If xSubItems.Count < 8 Then
                cwh = "[" & c지역 & "] 기상청 항목부족"
                F현재날씨XML_SUB_초단기예보_직원업로드 = False
                Exit Function
            End If

            ' Each row is read as date at child 0, time at child 1, category code at child 2 and
            ' value at child 5. A shorter row throws and lands in the Catch.
            For i As Integer = 0 To xSubItems.Count - 1
                xRowItem = xSubItem.ChildNodes(i)
                xRowItems = xRowItem.ChildNodes

                ' Only the first row sets the date and time, and cwh is replaced here with the
                ' bracketed header. Date and time in later rows are ignored.
                If 날자 = "" Then  '첫번째 읽어서 날자와 지역을 한번만 넣어준다
                    날자 = xRowItems(0).InnerText
                    날자 = SUBS(날자, 1, 4) + "-" + SUBS(날자, 5, 2) + "-" + SUBS(날자, 7, 2)
                    시간 = xRowItems(1).InnerText
                    시간 = SUBS(시간, 1, 2) + "시 " + SUBS(시간, 3, 2)
                    cwh = "[" & c지역 & " " & 날자 & "  " & YOIL(날자) & "-" & 시간 & "]"
                    cwn = drLEFT(c지역, 2)
                End If

                VIL코드 = xRowItems(2).InnerText
                VIL값 = xRowItems(5).InnerText

                Select Case (VIL코드)
                    Case "PTY"     ' 강수형태 없음 (0) 비(1) 비/눈(2) 눈(3)
                        Select Case (VIL값)
                            Case "0"
                                strWeather = ""
                            Case "1"
                                strWeather = "(비)"
                            Case "2"
                                strWeather = "(비/눈)"
                            Case "3"
                                strWeather = "(눈)"
                        End Select
                    Case "SKY"   '하늘 상태 맑음(1) 구름조금(2) 구름많음(3) 흐림(4)
                        Select Case (VIL값)
                            Case "1"
                                날씨변수 = "(맑음)"
                            Case "2"
                                날씨변수 = "(구름조금)"
                            Case "3"
                                날씨변수 = "(구름많음)"
                            Case "4"
                                날씨변수 = "(흐림)"
                        End Select
                    Case "REH" '습도  습도 값
                        strHumidity = drLEFT(VIL값, 5) + "%"
                    Case "T1H"  '기온 온도 값
                        ' The temperature goes into strWind_Direction despite the name. It reaches
                        ' cwh only when a precipitation type is present.
                        strWind_Direction = VIL값 + "℃"
                    Case "WSD"   '풍속 풍속 값
                        strWind_Falling = VIL값 + "m/s"
                    Case "VEC" '풍향 풍향 값
                        ' Degrees map to eight 45-degree sectors, with both ends of the circle
                        ' giving north. Select Case takes the first matching range, so 67 lands in
                        ' 23 To 67 and 100 gives (동진). Values outside 0 to 360 leave strWind_Grade
                        ' unchanged.
                        Select Case (drVAL(VIL값))
                            Case 0 To 22
                                strWind_Grade = "(북진)"
                            Case 23 To 67
                                strWind_Grade = "(북동진)"
                            Case 67 To 112
                                strWind_Grade = "(동진)"
                            Case 113 To 157
                                strWind_Grade = "(남동진)"
                            Case 158 To 202
                                strWind_Grade = "(남진)"
                            Case 203 To 247
                                strWind_Grade = "(남서진)"
                            Case 248 To 292
                                strWind_Grade = "(서진)"
                            Case 293 To 337
                                strWind_Grade = "(북서진)"
                            Case 338 To 360
                                strWind_Grade = "(북진)"
                        End Select
                    Case "RN1"   '강수량 값
                        strRain = VIL값 + "mm"
                End Select
            Next i

            ' With no precipitation, only the sky text is appended. Otherwise the precipitation
            ' text and the temperature are appended, followed by a closing bracket.
            If strWeather = "" Then
                cwh = cwh + 날씨변수
                날씨상태 = 날씨변수
            Else
                cwh = cwh & strWeather & " " & strWind_Direction & "]"
                날씨상태 = strWeather
            End If

            If 날씨상태 = "" Then 날씨상태 = "(비/눈확률없음)"

            ' For example, humidity 85%, speed 2m/s, direction (동진) and rain 0mm append " 85%/2m/s
            ' (동진) 0mm]".
            cwh = cwh & " " & strHumidity
            cwh = cwh & "/" & strWind_Falling
            cwh = cwh & " " & strWind_Grade & " " & strRain & "]"

            cwo = 날씨상태
            cwp = strHumidity
            cwq = strWind_Falling
            cwr = strWind_Grade & " " & strRain & " "

            ' cwg is appended to rather than replaced, so repeated calls for several regions build
            ' one running line of region:state entries.
            cwg = cwg & c지역 & ":" & 날씨상태 & " " & strHumidity & " " & strWind_Falling & " "

        Catch ex As Exception
            ' Any exception, including a failed download or a missing child node, records its
            ' message in 오류메시지 and skips the database write.
            오류메시지 = "오류:" & ex.Message
            Return False
        Finally
            Client.Dispose()
        End Try

        ' This line is reached only after the whole response has been parsed, so the raw text is
        ' stored only for successful fetches.
        WriteXML서버(HostConn, XML코드, XmlData, True)
        Return True
    End Function

End Class
