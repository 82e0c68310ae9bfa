Option Strict Off
Option Explicit On

Imports System.Xml
Imports system.data
Imports System.Data.odbc
Imports System.Data.OleDb

Partial Public Class CWeather직원업로드용


    ''' <summary>
    ''' Downloads a schedule XML document, or reuses a copy read through ReadXML서버, and flattens its
    ''' entries into a DataTable. It then formats the entries whose date column sorts after pdate
    ''' into text. Both functions run the same steps: read the SCHDID header into cwj, reparse only
    ''' the body, build rows, then sort, filter and format the rows into cwk and cwm. Callers get
    ''' results only through these fields and a True/False return.
    ''' </summary>
    Private cwj As String
    Private cwk As String
    Private cwm As String

    Private 내일예보기록 As String

    ''' <summary>
    ''' Always downloads, and always writes the stored copy under a fixed name. Any exception
    ''' returns False before anything is stored. The Boolean result is returned boxed as Object.
    ''' </summary>
    Private Function RUN_GagetEventOnline(ByVal cn As System.Data.OleDb.OleDbConnection, ByVal pdate As String) As Object
        Dim LOADSTR As String
        Dim wcin As New System.Net.WebClient()
        Dim xmlDoc As Object
        Dim i, j, k As Integer

        Dim xmlFilename As String
        Dim bodyXml As String

        xmlDoc = New System.Xml.XmlDocument
        xmlFilename = "http://schedule.example/chart/selectInTime.php"

        Dim xfilename As String = "011213.开"

        Try

            wcin.Encoding = System.Text.Encoding.UTF8
            LOADSTR = wcin.DownloadString(xmlFilename)

            xmlDoc.LoadXml(LOADSTR)

            Dim xdoc As New XmlDocument

            ' Expects the root's last child to hold a header as its first child, with the SCHDID
            ' text in that header's last child. A missing node throws, and the function returns
            ' False.
            cwj = xmlDoc.LastChild.FirstChild.LastChild.InnerText
            cwj = STRT(cwj, "<SCHDID>", "</SCHDID>")

            ' Only the root's last child is reparsed, so after this line xmlDoc holds just the
            ' body and the header can no longer be reached.
            bodyXml = xmlDoc.LastChild.LastChild.OuterXml
            xmlDoc.LoadXml(bodyXml)

            Dim xItems As XmlNode = xmlDoc.DocumentElement
            Dim xroot As XmlNode = xmlDoc.DocumentElement

            'DataSet Create and Start
            Dim xValues As XmlNodeList
            Dim xValue As XmlNode
            Dim xValues2 As XmlNodeList
            Dim xValue2 As XmlNode
            Dim xName As XmlNode
            Dim xEntry As XmlNode
            Dim tbl As DataTable
            Dim Row As DataRow
            tbl = New DataTable

            tbl = New DataTable()

            ' Column order matters because the entry loop writes by index: child k goes to column
            ' k.
            tbl.Columns.Add(New DataColumn("między_dniami", Type.GetType("System.String")))
            tbl.Columns.Add(New DataColumn("idem", Type.GetType("System.String")))
            tbl.Columns.Add(New DataColumn("curid", Type.GetType("System.String")))
            tbl.Columns.Add(New DataColumn("schdid", Type.GetType("System.String")))
            tbl.Columns.Add(New DataColumn("doc", Type.GetType("System.String")))
            tbl.Columns.Add(New DataColumn("telno", Type.GetType("System.String")))
            tbl.Columns.Add(New DataColumn("schdmsg", Type.GetType("System.String")))

            오류메시지 = "프로그램"
            If xItems.HasChildNodes Then
                xValues = xItems.ChildNodes
                ' In each group, child 0 is skipped, child 1 gives the doc value for every row,
                ' and children from index 2 on are entries. A group with five children yields
                ' three rows, and a group with two or fewer yields none.
                For i = 0 To xValues.Count - 1
                    xValue = xValues(i)
                    xValues2 = xValue.ChildNodes
                    xValue2 = xValue.ChildNodes(0)
                    xName = xValue.ChildNodes(1)

                    For j = 2 To xValues2.Count - 1
                        xEntry = xValue.ChildNodes.Item(j)
                        Row = tbl.NewRow()
                        Row("doc") = xName.InnerText
                        xdoc.LoadXml(xEntry.OuterXml)
                        xroot = xdoc.DocumentElement

                        Dim telcall As XmlNodeList
                        telcall = xroot.ChildNodes

                        ' An entry with four children fills the date column, idem, curid and
                        ' schdid. A fifth child overwrites doc and a sixth sets telno. An eighth
                        ' child would index past the last column and throw.
                        For k = 0 To telcall.Count - 1
                            Dim xitem As XmlNode = telcall(k)
                            Row(k) = xitem.InnerText
                        Next
                        ' schdmsg is always recomputed from telno, so any seventh child written
                        ' into it above is lost.
                        Row("schdmsg") = STRT(Row("telno"), "(", "-")
                        tbl.Rows.Add(Row)

                    Next
                Next
            End If
            오류메시지 = "데이타변경"

            tbl.DefaultView.Sort = "między_dniami"

            ' RowFilter compares strings, so "after pdate" means lexically greater. The Sort on
            ' the same column fixes the order in which the loop reads rows.
            tbl.DefaultView.RowFilter = "między_dniami>'" & pdate & "'"
            cwk = "날짜>'" & pdate & "'"
            cwm = ""
            For i = 0 To tbl.DefaultView.Count - 1
                Dim drv As DataRowView = tbl.DefaultView.Item(i)
                Dim cd As Date = CTOD(drv.Item("między_dniami"))
                ' Each line joins the day of month (RSPACE width 2), the YOIL weekday, idem and
                ' curid (RSPACE width 3), and doc, then ends with CrLf.
                cwk = cwk & (RSPACE(cd.Day.ToString, 2) & "일" & YOIL(cd, False) & " " & RSPACE(drv.Item("idem"), 3) & " " & RSPACE(drv.Item("curid"), 3) & " " & drv.Item("doc") & vbCrLf)

                ' cwm keeps the first non-empty STRT result from the sorted rows. Later rows are
                ' ignored once it holds text.
                If cwm = "" Then
                    cwm = STRT(drv.Item("schdid"), "*", "")
                End If
                drv = Nothing
            Next
            cwm = STRT(cwm, "+", "")

        Catch ex As Exception
            ' On failure, cwj, cwk and cwm may still hold partial or earlier values, and nothing
            ' is stored.
            RUN_GagetEventOnline = False
            Exit Function
        Finally
            wcin.Dispose()
        End Try

        ' Reached only when the whole Try completes, so only a fully processed download is
        ' written.
        Call WriteXML서버(cn, xfilename, LOADSTR, True)

        RUN_GagetEventOnline = True
        Exit Function
    End Function

    ''' <summary>
    ''' Runs the same steps as RUN_GagetEventOnline, but first reads the stored copy under a dated
    ''' name. It downloads only when that read returns an empty string.
    ''' </summary>
    Private Function RUN_GagetEventCached(ByVal cn As System.Data.OleDb.OleDbConnection, ByVal pdate As String) As Object
        Dim hadread As Boolean

        Dim LOADSTR As String
        Dim wcin As New System.Net.WebClient()
        Dim xmlDoc As Object
        Dim i, j, k As Integer

        Dim xmlFilename As String
        Dim bodyXml As String

        xmlDoc = New System.Xml.XmlDocument
        xmlFilename = "http://schedule.example/chart/selectInTime.php"

        ' The Format output for the current time is prefixed to the fixed suffix, so this name
        ' differs from the one the online function writes.
        Dim xfilename As String = Format(Now, "yyyy-MM-dd") & "011213.开"
        LOADSTR = ReadXML서버(cn, xfilename)

        Try

            If LOADSTR = "" Then
                wcin.Encoding = System.Text.Encoding.UTF8
                LOADSTR = wcin.DownloadString(xmlFilename)
            Else
                hadread = True
            End If
            xmlDoc.LoadXml(LOADSTR)

            ' Runs on every call and adds a query-style fragment to 내일예보기록, including the header text
            ' passed through drLEFT with 21. Nothing in this class clears 내일예보기록.
            내일예보기록 = 내일예보기록 & "&hadread=" & hadread.ToString & "&filedate=" & xfilename & "&reqnumber=" & drLEFT(xmlDoc.LastChild.FirstChild.InnerText, 21) & "&schdid="

            Dim xdoc As New XmlDocument

            cwj = xmlDoc.LastChild.FirstChild.LastChild.InnerText
            cwj = STRT(cwj, "<SCHDID>", "</SCHDID>")

            bodyXml = xmlDoc.LastChild.LastChild.OuterXml
            xmlDoc.LoadXml(bodyXml)

            Dim xItems As XmlNode = xmlDoc.DocumentElement
            Dim xroot As XmlNode = xmlDoc.DocumentElement

            'DataSet Create and Start
            Dim xValues As XmlNodeList
            Dim xValue As XmlNode
            Dim xValues2 As XmlNodeList
            Dim xValue2 As XmlNode
            Dim xName As XmlNode
            Dim xEntry As XmlNode
            Dim tbl As DataTable
            Dim Row As DataRow
            tbl = New DataTable

            tbl = New DataTable()

            tbl.Columns.Add(New DataColumn("między_dniami", Type.GetType("System.String")))
            tbl.Columns.Add(New DataColumn("idem", Type.GetType("System.String")))
            tbl.Columns.Add(New DataColumn("curid", Type.GetType("System.String")))
            tbl.Columns.Add(New DataColumn("schdid", Type.GetType("System.String")))
            tbl.Columns.Add(New DataColumn("doc", Type.GetType("System.String")))
            tbl.Columns.Add(New DataColumn("telno", Type.GetType("System.String")))
            tbl.Columns.Add(New DataColumn("schdmsg", Type.GetType("System.String")))

            오류메시지 = "프로그램"
            If xItems.HasChildNodes Then
                xValues = xItems.ChildNodes
                For i = 0 To xValues.Count - 1
                    xValue = xValues(i)
                    xValues2 = xValue.ChildNodes
                    xValue2 = xValue.ChildNodes(0)
                    xName = xValue.ChildNodes(1)

                    For j = 2 To xValues2.Count - 1
                        xEntry = xValue.ChildNodes.Item(j)
                        Row = tbl.NewRow()
                        Row("doc") = xName.InnerText
                        xdoc.LoadXml(xEntry.OuterXml)
                        xroot = xdoc.DocumentElement

                        Dim telcall As XmlNodeList
                        telcall = xroot.ChildNodes

                        For k = 0 To telcall.Count - 1
                            Dim xitem As XmlNode = telcall(k)
                            Row(k) = xitem.InnerText
                        Next
                        Row("schdmsg") = STRT(Row("telno"), "(", "-")

                        tbl.Rows.Add(Row)

                    Next
                Next
            End If
            오류메시지 = "데이타변경"


            tbl.DefaultView.Sort = "między_dniami"

            tbl.DefaultView.RowFilter = "między_dniami>'" & pdate & "'"
            cwk = "날짜>'" & pdate & "'"
            cwm = ""

            For i = 0 To tbl.DefaultView.Count - 1
                Dim drv As DataRowView = tbl.DefaultView.Item(i)
                Dim cd As Date = CTOD(drv.Item("między_dniami"))
                cwk = cwk & (RSPACE(cd.Day.ToString, 2) & "일" & YOIL(cd, False) & " " & RSPACE(drv.Item("idem"), 3) & " " & RSPACE(drv.Item("curid"), 3) & " " & drv.Item("doc") & vbCrLf)

                If cwm = "" Then
                    cwm = STRT(drv.Item("schdid"), "*", "")
                End If
                drv = Nothing
            Next
            cwm = STRT(cwm, "+", "")

        Catch ex As Exception
            ' No write happens on this path, so a stored copy that fails to parse is not replaced
            ' by this call.
            RUN_GagetEventCached = False
            Exit Function
        Finally
            wcin.Dispose()
        End Try

        ' Writes only text that was downloaded, and passes False where the online function passes
        ' True. A copy that was read from storage is never rewritten.
        If hadread = False Then
            Call WriteXML서버(cn, xfilename, LOADSTR, False)
        End If
        RUN_GagetEventCached = True
        Exit Function
    End Function

End Class
