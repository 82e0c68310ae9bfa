Imports System.Data.OleDb
Imports System.Net
Imports System.Text
Imports System.Xml

Partial Public Class CWeather직원업로드용
    ''' <summary>
    ''' Downloads the weather service's XML for today (F현재예보_직원업로드용) and tomorrow (F내일예보_직원업로드용) and a bank's
    ''' exchange-rate page (F환율정보_직원업로드용), reduces each to summary text, and stores the raw text
    ''' through WriteXML서버 on the given connection. Results are handed back through shared fields
    ''' rather than return values: 날씨줄 holds the weather line, 환율시각 the rate timestamp, 환율줄목록 the coded
    ''' rate entries and 환율문자열 those entries joined. 오류메시지 receives error messages, and 내일예보기록 is only ever
    ''' appended to, so it grows across calls to F내일예보_직원업로드용. Both weather methods reset 날씨줄 at the start,
    ''' so a caller must read 날씨줄 after one weather call before making the next.
    ''' </summary>
    Dim 날씨줄, 환율시각, 환율문자열 As String
    ''' <summary>
    ''' One entry for each rate line from index 3 on, each prefixed with a code so that Array.Sort
    ''' puts the listed currencies first, in code order, and every other currency after them.
    ''' </summary>
    Dim 환율줄목록() As String

    ''' <summary>
    ''' Downloads the current forecast on every call, with no lookup in the store, and leaves the
    ''' temperature and humidity line in 날씨줄. Returns False when the reply is empty, too short or
    ''' fails to parse.
    ''' </summary>
    Private Function F현재예보_직원업로드용(ByVal a As OleDbConnection) As Boolean
        Dim c1, c2, c3, c4 As String

        Dim aa As XmlNodeList
        Dim aaa As XmlDocument
        Dim e0, e1, e2 As XmlNodeList

        Dim url, ss As String
        Dim bbb As String = "한국내일날씨_오늘"
        ' The t parameter is built from the current time, so the request URL changes from minute
        ' to minute.
        url = "http://www.kma.go.kr/wid/queryDFS.jsp?gridx=60&gridy=127&t=" & Format(Now(), "yyyyMMddhhmm") & "&0"
        c1 = "" : c2 = "" : c3 = "" : c4 = ""
        Dim cS As WebClient = New WebClient
        aaa = New XmlDocument
        Dim xxw = ""
        날씨줄 = ""
        Try
            cS.Encoding = Encoding.UTF8
            ss = cS.DownloadString(url)
            ' An empty reply stops here, before LoadXml would throw on it.
            If ss.Length = 0 Then
                날씨줄 = "한반도 날씨에 접근할 수 없습니다. Return 0" : Return False
            End If
            aaa.LoadXml(ss)
            ' ta is read before the length check so that the short-reply message can report it.
            Dim ta As String = aaa.LastChild.FirstChild.LastChild.InnerText
            Dim tb As String = aaa.LastChild.LastChild.InnerText
            ' A reply under 250 characters is treated as carrying no forecast, even though it
            ' parsed.
            If ss.Length < 250 Then
                날씨줄 = "기상청 정보 없음 : 제공시간:" & ta & vbCrLf : Return False
            End If
            aa = aaa.GetElementsByTagName("TEMP")
            e2 = aaa.GetElementsByTagName("REH")
            e0 = aaa.GetElementsByTagName("WS")
            e1 = aaa.GetElementsByTagName("WD")
            ' Without a TEMP element the placeholder text becomes the result and the method still
            ' returns True, but it skips the write to the store below.
            If aa.Count = 0 Then
                c4 = "#002.기온(☃) 정보 없음"

                날씨줄 = c4
                Return True
            End If
            ' Only the first TEMP, REH, WS and WD elements in document order are read.
            c1 = util.STRT(aa(0).InnerText, "<TEMP>", "</TEMP>")
            c1 = util.STRT(c1, "[C]", "").Trim

            c4 = e2(0).InnerText
            c4 = util.STRT(c4, "<REH>", "").Trim

            c4 = "기온:" & c1 & ",습도:" & util.STRT(c4, "</REH>", "").Trim

            c2 = e0(0).InnerText
            c2 = util.STRT(c2, "</WS>", "").Trim
            c2 = "풍속 : " & util.STRT(c2, "<ws>m/s</ws>", "").Trim

            c3 = e1(0).InnerText
            c3 = util.STRT(c3, "</WD>", "")
            c3 = util.STRT(c3, "[8방위]", "") ' [16방위] 도 도입가능
            c3 = util.STRT(c3, " [16방위]", "")
            c3 = c3 & "간)"

            날씨줄 = c4
        Catch ex As Exception
            오류메시지 = "기상청 자료 오류 발생  : " & ex.Message : Return False
        Finally
            cS.Dispose()
        End Try
        ' The raw reply is stored only after a successful parse.
        WriteXML서버(a, bbb, ss, True)
        Return True
    End Function
    ''' <summary>
    ''' Gets tomorrow's forecast from a copy stored under an hour-stamped key when there is one,
    ''' downloads it when there is not, and otherwise falls back to older stored keys. The parsed
    ''' line goes to 날씨줄 in the same way as in F현재예보_직원업로드용.
    ''' </summary>
    Private Function F내일예보_직원업로드용(ByVal a As OleDbConnection) As Boolean
        Dim c1, c2, c3, c4 As String

        Dim aa As XmlNodeList
        Dim aaa As XmlDocument
        Dim d4 As Boolean
        Dim e0, e1, e2 As XmlNodeList

        Dim tk, ss As String
        Dim bbb As String = "한국내일날씨_내일"
        c1 = "" : c2 = "" : c3 = "" : c4 = ""
        Dim cS As WebClient = New WebClient
        aaa = New XmlDocument
        Dim t1, t2, t3 As String
        ' There are three candidate keys: the current date and hour, the same date with 06, and
        ' the previous date with 22.
        t1 = Format(Now(), "yyyyMMddHH")
        t2 = Format(Now(), "yyyyMMdd") & "06"
        t3 = Format(Now().AddDays(-1), "yyyyMMdd") & "22" ' 전날 22시 자료. 1시간 적은 수임
        tk = t1
        ss = ReadXML서버(a, tk)
        날씨줄 = ""
        Try
            ' Stored text under 300 characters counts as absent, so the forecast is downloaded.
            ' Otherwise d4 records that the data came from the store.
            If ss.Length < 300 Then
                Dim fff = Format(Now(), "yyyyMMdd")
                Dim xurl As String = "http://www.kma.go.kr/wid/queryDFSRSS.jsp?gridx=60&gridy=127&day=1&hour=" & fff & "24"
                cS.Encoding = Encoding.UTF8
                Try
                    ss = cS.DownloadString(xurl)
                Catch ex As Exception
                    오류메시지 = "기상청 자료 오류 발생  : " & ex.Message
                End Try
            Else
                d4 = True
            End If

            ' If the download is also short, the code tries the same-day 06 key and then the
            ' previous-day 22 key. d4 becomes True whenever a stored copy is used.
            If ss.Length < 300 Then
                tk = t2
                ss = ReadXML서버(a, tk)

                If ss.Length < 300 Then
                    tk = t3
                    ss = ReadXML서버(a, tk)
                    If ss.Length > 0 Then
                        d4 = True
                    End If
                Else
                    d4 = True
                End If
            End If
            If ss.Length = 0 Then
                날씨줄 = "한반도 날씨에 접근할 수 없습니다. Return 0"
                ' The trace in 내일예보기록 records d4 and the last key tried, so the path through the
                ' fallbacks can be followed.
                내일예보기록 = 내일예보기록 & " ... " & d4.ToString & " " & tk & " " & 날씨줄
                Return False
            End If
            aaa.LoadXml(ss)
            Dim ta As String = aaa.LastChild.FirstChild.LastChild.InnerText
            Dim tb As String = aaa.LastChild.LastChild.InnerText
            내일예보기록 = 내일예보기록 & " ... " & d4.ToString & " " & tk & " " & util.drLEFT(tb, 17)
            If ss.Length < 250 Then
                날씨줄 = "기상청 정보 없음 : 제공시간:" & ta
                Return False
            End If
            aa = aaa.GetElementsByTagName("TEMP")
            e2 = aaa.GetElementsByTagName("REH")
            e0 = aaa.GetElementsByTagName("WS")
            e1 = aaa.GetElementsByTagName("WD")
            If aa.Count = 0 Then
                c4 = "#002.기온(☃) 정보 없음"

                날씨줄 = c4
                Return True
            End If
            c1 = util.STRT(aa(0).InnerText, "<TEMP>", "</TEMP>")
            c1 = util.STRT(c1, "[C]", "").Trim

            c4 = e2(0).InnerText
            c4 = util.STRT(c4, "<REH>", "").Trim

            c4 = "기온:" & c1 & ",습도:" & util.STRT(c4, "</REH>", "").Trim

            c2 = e0(0).InnerText
            c2 = util.STRT(c2, "</WS>", "").Trim
            c2 = "풍속 : " & util.STRT(c2, "<ws>m/s</ws>", "").Trim

            c3 = e1(0).InnerText
            c3 = util.STRT(c3, "</WD>", "")
            c3 = util.STRT(c3, "[8방위]", "") ' [16방위] 도 도입가능
            c3 = util.STRT(c3, " [16방위]", "")
            c3 = c3 & "간)"

            날씨줄 = c4
        Catch ex As Exception
            오류메시지 = "기상청 자료 오류 발생  : " & ex.Message : Return False
        Finally
            cS.Dispose()
        End Try
        ' Only a fresh download is stored. It goes under both the current-hour key and the 06 key,
        ' so later calls on the same day find it under either.
        If d4 = False Then
            WriteXML서버(a, t1, ss, False)
            WriteXML서버(a, t2, ss, True)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Downloads the rate page as lines of text, puts its timestamp in 환율시각 and builds 환율문자열 from the
    ''' coded, sorted rate lines. Returns False when the page has fewer than seven lines or parsing
    ''' fails.
    ''' </summary>
    Public Function F환율정보_직원업로드용(ByVal HostConn As OleDbConnection) As Boolean
        Dim xxr As String
        Dim cS As WebClient = New WebClient
        Dim f1 As ArrayList = New ArrayList
        Dim i As Integer
        Dim url As String
        Dim bbb As String
        url = "http://spot.wooribank.com/pot/Dream?withyou=CMCOM0009&__ID=c005248" ' 우리은행
        bbb = "환율_우리은행_달러"
        Try
            xxr = cS.DownloadString(url)
        Catch ex As Exception
            오류메시지 = "#003.환율 다운로드 오류  : " & ex.Message
            Return False
        Finally
            cS.Dispose()
        End Try

        ' The page is split on LF first. If that gives fewer than seven pieces, it is split again
        ' on CRLF before the method gives up.
        Dim xs() As String = util.drSPLIT(xxr, ControlChars.Lf, 0, 1000)
        If xs.Length < 7 Then

            오류메시지 = "#003.환율값 전체 줄수 오류"
            xs = util.drSPLIT(xxr, ControlChars.CrLf, 0, 1000)
            If xs.Length < 7 Then Return False
        End If

        For i = 0 To xs.Length - 1
            f1.Add(xs(i))
        Next
        Try
            ' Line index 1 carries the timestamp after the preserve marker. Lines from index 3 on
            ' are the rates.
            환율시각 = util.STRT(f1.Item(1).ToString, "xml:space=""preserve"">", "")
            환율시각 = util.STRT(환율시각, "<br>", "T")
            환율시각 = 환율시각 & " " & util.YOIL(환율시각, False) & "00"
            ' An upper bound of Count minus 4 gives one slot for each line from index 3. For
            ' example, 10 lines give bound 6, which is 7 slots for indices 3 to 9.
            ReDim 환율줄목록(f1.Count - 1 - 3)
            For i = 3 To f1.Count - 1
                Dim 증권값 As String
                증권값 = util.drLEFT(f1.Item(i), 3)
                If 증권값 = "AED" Then
                    환율줄목록(i - 3) = "#102" & f1.Item(i)
                ElseIf 증권값 = "USD" Then
                    환율줄목록(i - 3) = "#104" & f1.Item(i)
                ElseIf 증권값 = "EUR" Then
                    환율줄목록(i - 3) = "#106" & f1.Item(i)
                ElseIf 증권값 = "GBP" Then
                    환율줄목록(i - 3) = "#108" & f1.Item(i)
                ElseIf 증권값 = "CAD" Then
                    환율줄목록(i - 3) = "#110" & f1.Item(i)
                ElseIf 증권값 = "CHF" Then
                    환율줄목록(i - 3) = "#112" & f1.Item(i)
                ElseIf 증권값 = "SEK" Then
                    환율줄목록(i - 3) = "#114" & f1.Item(i)
                ElseIf 증권값 = "AUD" Then
                    환율줄목록(i - 3) = "#116" & f1.Item(i)
                ElseIf 증권값 = "DKK" Then
                    환율줄목록(i - 3) = "#118" & f1.Item(i)
                Else
                    환율줄목록(i - 3) = "#130" & f1.Item(i)
                End If
            Next
            Array.Sort(환율줄목록)
            환율문자열 = ""
            For i = 0 To 환율줄목록.Length - 1
                ' Every entry, including the last one, is followed by the same fixed suffix.
                환율문자열 = 환율문자열 & 환율줄목록(i) & "#160CTI#162개#128T/"
            Next
            If util.drRIGHT(환율문자열, 1) = "T" Then 환율문자열 = util.drLEFT(환율문자열, 환율문자열.Length - 1)


        Catch ex As Exception
            오류메시지 = "#003.환율 파일 부분읽기 오류  : " & ex.Message
            Return False
        End Try
        ' The raw page is stored under the bank key only when it is longer than 250 characters and
        ' parsing has already succeeded.
        If xxr.Length > 250 Then Call WriteXML서버(HostConn, bbb, xxr, True)
        Return True

    End Function

End Class
