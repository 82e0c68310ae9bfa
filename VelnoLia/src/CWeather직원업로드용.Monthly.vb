Partial Public Class CWeather직원업로드용
	Dim cwi As String
	Dim cwl As String

	Dim cwt, cwu, cwv As String

	''' <summary>
	''' Fetches the month containing strFromDate and rebuilds cwi, cwt, cwu and cwv. It returns True
	''' only after the received XML has been passed to WriteXML서버; every early exit returns False
	''' without saving.
	''' </summary>
	Private Function F월간날씨_직원업로드용(ByVal conAccess As OleDb.OleDbConnection, ByVal strFromDate As String) As Boolean
        Dim strATCODE, strTmp, strDIVIDE As String
        Dim strCODE, strCODE3, strCARNO, strNAME, strNAMEKOR, strNAMEENG As String
        Dim ArryQUERY() As String

        Dim clsWeather As New Net.WebClient
        Dim strResult As String

        Dim xmlDoc = New Xml.XmlDocument()
        Dim intCount As Integer
        Dim intCount1 As Integer
        Dim strURL As String
        Dim arrdate() As Integer

        ' The first two elements of the returned array become the from and to query values.
        arrdate = Y년M월_첫마지막_구하기(strFromDate)
        strURL = "https://weather.example/daily?from=" & arrdate(0) & "&to=" & arrdate(1)

        ArryQUERY = {"", "기아", "현대 대형", "대성", "현대 모닝"}

        ' These fields are cleared so each call starts fresh. 오류메시지 is not cleared, so an earlier
        ' error message stays until a later failure overwrites it.
        cwi = ""

        cwt = ""
        cwu = ""
        cwv = ""

        strDIVIDE = ""

        Dim strDATE As String
        strDATE = "월간홈텍스 출근부 " & strFromDate

        Try

            clsWeather.Encoding = System.Text.Encoding.UTF8
            strResult = clsWeather.DownloadString(strURL)
            xmlDoc.LoadXml(strResult)

            strATCODE = xmlDoc.LastChild.FirstChild.LastChild.InnerText
            strTmp = xmlDoc.LastChild.FirstChild.FirstChild.InnerText

            ' cwl later takes the first nonempty cardType result in the document.
            cwl = ""

            strCARNO = xmlDoc.LastChild.LastChild.OuterXml
            ' Reparses only the root's last child, so DocumentElement below is that node and its
            ' children are the per-person items.
            xmlDoc.LoadXml(strCARNO)

            Dim xmlNode1 As Xml.XmlNode
            Dim xmlNode2 As Xml.XmlNode
            Dim xmlItem As Xml.XmlNode
            Dim xmlField As Xml.XmlNode
            Dim xmlNodelist As Xml.XmlNodeList
            Dim xmlNodelist1 As Xml.XmlNodeList

            xmlNode1 = xmlDoc.DocumentElement
            xmlNode2 = xmlDoc.DocumentElement


            If xmlNode1.HasChildNodes = False Then
                Return False
            End If

            xmlNodelist1 = xmlNode1.ChildNodes()

            ' A document with fewer than ten items is rejected and nothing is saved.
            If xmlNodelist1.Count < 10 Then
                Return False
            End If

            For intCount = 0 To xmlNodelist1.Count - 1
                xmlItem = xmlNodelist1(intCount)
                xmlNodelist = xmlItem.ChildNodes
                For intCount1 = 0 To xmlNodelist.Count - 1
                    ' Field variables are not reset per item, so an item lacking a field reuses
                    ' the previous item's value.
                    xmlField = xmlItem.ChildNodes(intCount1)


                    Select Case xmlField.Name
                        Case "persAge"
                            strCODE3 = xmlField.InnerText

                            ' Example: "true" gives 동, "false" gives 호, and anything else gives
                            ' 기타; this group decides which list the person joins below.
                            strDIVIDE = util.StrIF(strCODE3 = "true", "동", util.StrIF(strCODE3 = "false", "호", "기타"))

                        Case "clockIn"
                            strCODE = xmlField.InnerText + " "
                        Case "cardId"
                            strNAME = util.TRANS(util.drVAL(xmlField.InnerText, True), "인천")
                            strNAME = strNAME.Trim + " "
                        Case "cols"
                            strNAMEKOR = xmlField.InnerText
                            strNAMEKOR = util.StrIF(strNAMEKOR = "", "", strNAMEKOR + " ")

                        Case "cardType"
                            strNAMEENG = util.STRT(xmlField.InnerText, "-A,-B,-C", "")


                            ' A STRT result of -B is shortened to B; other results pass through
                            ' unchanged.
                            If strNAMEENG = "-B" Then
                                strNAMEENG = "B"
                            End If

                            If cwl = "" Then cwl = strNAMEENG
                    End Select
                Next

                ' Every person adds one CRLF-terminated line whatever the group, led by the group
                ' word.
                cwi = cwi + strDIVIDE + util.RSPACE(strCODE, 3) + util.RSPACE(strNAME, 6) + util.RSPACE(strNAMEKOR, 4) + "오늘의 날씨:" + strNAMEENG + vbCrLf
                Select Case strDIVIDE
                    Case "동"

                        cwt = cwt + strCODE + "님," + strNAME + "호차," + strNAMEKOR + "," + strNAMEENG + " "
                    Case "호"

                        cwu = cwu + strCODE + "님," + strNAME + "호차," + strNAMEKOR + "," + strNAMEENG + " "
                    Case "기타"

                        cwv = cwv + strCODE + "님," + strNAME + "호차," + strNAMEKOR + "," + strNAMEENG + " "
                End Select


            Next


        Catch EX As Exception
            ' Download, parse and field failures all land here. cwi and the lists keep whatever
            ' was appended before the failure, and nothing is saved.
            오류메시지 = "처리중 오류발생" + EX.Message
            Return False
        Finally
            clsWeather.Dispose()
        End Try


        If util.drRIGHT(cwt, 1) = "," Then cwt = util.drLEFT(cwt, cwt.Length - 1)
        If util.drRIGHT(cwu, 1) = "," Then cwu = util.drLEFT(cwu, cwu.Length - 1)
        If util.drRIGHT(cwv, 1) = "," Then cwv = util.drLEFT(cwv, cwv.Length - 1)

        ' Reached only on success. strResult is the full downloaded text, not the reparsed
        ' fragment.
        WriteXML서버(conAccess, strDATE, strResult, True)
        Return True
    End Function

End Class
