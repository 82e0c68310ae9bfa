' Reads a result file as XML into a DataSet, checks it for an error column and for a named table,
' and logs the outcome to history and the per-business totals. It then runs one SQL statement per
' row of the second table over a single open connection, advancing the progress bar and percentage
' label as it goes. A row that fails is reported and logged, and the loop moves on to the next
' row. After the loop, the files matching a pattern in the folder are deleted unless ztt is True.
Imports VelnoLia.util
Imports System.IO

Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    Private Sub zus()
        ' The bar is set to 80 before any work, so the per-row steps in the loop continue from 80
        ' toward Maximum.
        JProgressBar.Value = 80
        ' When ztu is True, the error flag is set and the method returns before the result file is
        ' opened.
        If ztu Then
            ''파일 불러오기에 실패했습니다
            J_config.isErrorExist = True
            MsgBox(J_fnc_pmh(2155398))
            Exit Sub

        End If

        Dim dataFromFile1 As New DataSet()

        ' Both the error check and the row loop below read from this one DataSet, so the file is
        ' read only once.
        dataFromFile1.ReadXml(J_config.resultFilePath)
        ''에러 체크 구간
        If dataFromFile1.Tables(0).Columns.Contains(J_fnc_pmh(2155446)) Then
            ' The message comes from the first row of the first table, with one substring
            ' replaced. It is shown and logged with fifth argument 1, the value the row-failure
            ' path also passes; the missing-table path passes 0.
            Dim WCode As String = Replace(dataFromFile1.Tables(0).Rows(0).Item(J_fnc_pmh(2155456)).ToString, J_fnc_pmh(2155466), J_fnc_pmh(2155482))
            MsgBox(WCode)
            ''히스토리 저장 : 에러발생
            J_config.히스토리저장(zrz, zry, 32, 1, config.xID & J_fnc_pmh(2155496) & System.Net.Dns.GetHostName, cb카드명.Text & J_fnc_pmh(2155506) & WCode, J_config.J_DateFormat(zsc), J_config.J_DateFormat(zsd))
            J_config.isErrorExist = True
            Exit Sub
        End If

        ' A missing table is logged to history and also recorded in the per-business totals with a
        ' count of 0, so both records exist even though nothing is imported.
        If Not dataFromFile1.Tables.Contains(J_fnc_pmh(2155516)) Then
            J_config.isErrorExist = True
            MsgBox(J_fnc_pmh(2155528))
            ''파일 불러오기 성공 : [에러발생]
            J_config.히스토리저장(zrz, zry, 32, 0, config.xID & J_fnc_pmh(2155554) & System.Net.Dns.GetHostName, cb카드명.Text & J_fnc_pmh(2155564), J_config.J_DateFormat(zsc), J_config.J_DateFormat(zsd))
            J_config.사업자별집계_저장(zsa, zrz, J_fnc_pmh(2155596), zsb, After(cb카드명.Text, J_fnc_pmh(2155612)), J_fnc_pmh(2155620), 0)
            J_config.isErrorExist = True
            Exit Sub
        End If

        ''사제 B사업자별 집계
        J_config.사업자별집계_저장(zsa, zrz, J_fnc_pmh(2155638), zsb, After(cb카드명.Text, J_fnc_pmh(2155654)), J_fnc_pmh(2155662), drVAL(dataFromFile1.Tables(1).Rows.Count, True))

        ' One connection serves every row's statement and is disposed after the loop; cmd is
        ' replaced by a fresh command on each iteration.
        Dim cn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        cn.Open()
        Dim cmd As System.Data.OleDb.OleDbCommand = cn.CreateCommand

        Dim isPassReset As Boolean = False
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim cn2 As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim rowCount As Integer = 0
        ' insertResult is overwritten on each successful row, so the value shown and logged after
        ' the loop is the last row's scalar, not a total. A failing row leaves the previous value
        ' in place.
        Dim insertResult As Integer = 0

        ' VB's / divides as Double, and assigning the result to an Integer rounds it. Example:
        ' Value 80 of Maximum 200 gives 0.4 * 100 = 40; Value 81 gives 40.5, which rounds to the
        ' even number 40.
        Dim I3 As Integer = (JProgressBar.Value / JProgressBar.Maximum) * 100    ' 현재 퍼센트 구하기
        lbPer.Text = I3.ToString & J_fnc_pmh(2155680)

        For i As Integer = 0 To dataFromFile1.Tables(1).Rows.Count - 1
            ' PerformStep adds the bar's Step and stops at Maximum, so rows beyond that point
            ' leave the bar full.
            JProgressBar.PerformStep()               ' 값을 1씩 증가
            I3 = (JProgressBar.Value / JProgressBar.Maximum) * 100    ' 현재 퍼센트 구하기
            lbPer.Text = I3.ToString & J_fnc_pmh(2155686)
            rowCount += 1
            Dim strCARD_NO As String
            Dim strSEQ_NO As String
            Dim strCRD_DTE As String
            ' These Object cells are converted to String implicitly, and a DBNull cell makes that
            ' conversion throw. The three values are spliced into the statement at several points
            ' below.
            strSEQ_NO = dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2155692))
            strCARD_NO = dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2155708))
            strCRD_DTE = dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2155724))
            Dim tempAppSeq As String = ""
            ' The statement is built by concatenating fixed fragments with row values. Numeric
            ' fields pass through NullToNum, some text fields have a substring replaced, and the
            ' fragment order defines the statement.
            Dim sql As String = J_fnc_pmh(2155742)
            sql &= J_fnc_pmh(2155800) & strSEQ_NO & J_fnc_pmh(2155950) & strCRD_DTE & J_fnc_pmh(2155990) & zry & J_fnc_pmh(2156026)
            sql &= J_fnc_pmh(2156032)
            sql &= J_fnc_pmh(2156084)
            sql &= J_fnc_pmh(2156102)
            sql &= J_fnc_pmh(2156234)
            sql &= J_fnc_pmh(2156354)
            sql &= J_fnc_pmh(2156480)
            sql &= J_fnc_pmh(2156618)

            sql &= "" & zry & ""

            sql &= J_fnc_pmh(2156642) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2156650))
            sql &= J_fnc_pmh(2156668)
            sql &= J_fnc_pmh(2156674) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2156682))
            sql &= J_fnc_pmh(2156700)
            sql &= J_fnc_pmh(2156706) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2156714))
            sql &= J_fnc_pmh(2156732)
            sql &= J_fnc_pmh(2156738) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2156746))
            sql &= J_fnc_pmh(2156762)
            sql &= J_fnc_pmh(2156768) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2156776))
            sql &= J_fnc_pmh(2156798)
            sql &= J_fnc_pmh(2156804) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2156812))
            sql &= J_fnc_pmh(2156828)
            sql &= J_fnc_pmh(2156834) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2156842)).ToString.Replace(J_fnc_pmh(2156862), J_fnc_pmh(2156868)) & J_fnc_pmh(2156876)
            sql &= J_fnc_pmh(2156882) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2156890)).ToString.Replace(J_fnc_pmh(2156906), "") & J_fnc_pmh(2156912)
            sql &= J_fnc_pmh(2156918) & NullToNum(dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2156926))) & J_fnc_pmh(2156936)
            sql &= J_fnc_pmh(2156942) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2156950))
            sql &= J_fnc_pmh(2156964)
            sql &= J_fnc_pmh(2156970) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2156978))
            sql &= J_fnc_pmh(2156994)
            sql &= J_fnc_pmh(2157000) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157008))
            sql &= J_fnc_pmh(2157026)
            sql &= J_fnc_pmh(2157032) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157040))
            sql &= J_fnc_pmh(2157054)
            sql &= J_fnc_pmh(2157060) & NullToNum(dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157068))) & J_fnc_pmh(2157084)
            sql &= J_fnc_pmh(2157090) & NullToNum(dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157098))) & J_fnc_pmh(2157112)
            sql &= J_fnc_pmh(2157118) & NullToNum(dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157126))) & J_fnc_pmh(2157146)
            sql &= J_fnc_pmh(2157152) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157160)).ToString.Replace(J_fnc_pmh(2157180), J_fnc_pmh(2157186)) & J_fnc_pmh(2157194)
            sql &= J_fnc_pmh(2157200) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157208))
            sql &= J_fnc_pmh(2157226)
            sql &= J_fnc_pmh(2157232) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157240)).ToString.Replace(J_fnc_pmh(2157254), J_fnc_pmh(2157260)) & J_fnc_pmh(2157268)
            sql &= J_fnc_pmh(2157274) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157282)).ToString.Replace(J_fnc_pmh(2157296), J_fnc_pmh(2157302)) & J_fnc_pmh(2157310)
            sql &= J_fnc_pmh(2157316) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157324))
            sql &= J_fnc_pmh(2157334)
            sql &= J_fnc_pmh(2157340) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157348))
            sql &= J_fnc_pmh(2157364)
            sql &= J_fnc_pmh(2157370) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157378))
            sql &= J_fnc_pmh(2157398)
            sql &= J_fnc_pmh(2157404) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157412))
            sql &= J_fnc_pmh(2157430)
            sql &= J_fnc_pmh(2157436) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157444))
            sql &= J_fnc_pmh(2157460)
            sql &= J_fnc_pmh(2157466) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157474))
            sql &= J_fnc_pmh(2157490)
            sql &= J_fnc_pmh(2157496) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157504))
            sql &= J_fnc_pmh(2157520)
            sql &= J_fnc_pmh(2157526) & dataFromFile1.Tables(1).Rows(i).Item(J_fnc_pmh(2157534))
            sql &= J_fnc_pmh(2157554)
            ' The current local time is written into the statement in the decoded format.
            sql &= J_fnc_pmh(2157560) & Date.Now.ToString(J_fnc_pmh(2157568)) & J_fnc_pmh(2157610)
            sql &= J_fnc_pmh(2157616)
            sql &= J_fnc_pmh(2157632)
            sql &= J_fnc_pmh(2157646) & strCARD_NO & J_fnc_pmh(2157698)
            sql &= J_fnc_pmh(2157750)
            sql &= J_fnc_pmh(2157768) & strCARD_NO & J_fnc_pmh(2157836) & strSEQ_NO & J_fnc_pmh(2157876)
            sql &= J_fnc_pmh(2157884)
            sql &= J_fnc_pmh(2157896)
            ' The final filter combines the card date with zry, zsc and zsd, so the same file row
            ' can behave differently under other period values.
            sql &= J_fnc_pmh(2157942) & strCRD_DTE & J_fnc_pmh(2158078) & zry & J_fnc_pmh(2158114) & zsc & J_fnc_pmh(2158162) & zsd & J_fnc_pmh(2158180)
            sql &= J_fnc_pmh(2158188)
            Try
                cmd = cn.CreateCommand
                cmd.CommandText = sql
                ' ExecuteScalar returns the first column of the first row. When the statement
                ' returns no row, it returns Nothing, which converts to 0.
                insertResult = cmd.ExecuteScalar
            Catch ex As Exception
                Dim _th1 As String = ""
                Dim StartIndex As Integer
                Dim EndIndex As Integer
                ' IndexOf returns -1 when a marker is absent, so StartIndex is then 0. Example:
                ' markers at 10 and 25 give StartIndex 11 and a 14-character excerpt; when the
                ' second marker is absent, _th1 stays empty.
                StartIndex = sql.IndexOf(J_fnc_pmh(2158246)) + 1
                EndIndex = sql.IndexOf(J_fnc_pmh(2158266))
                If StartIndex >= 0 AndAlso EndIndex > StartIndex Then
                    _th1 = sql.Substring(StartIndex, EndIndex - StartIndex)
                End If
                Dim rtnmsg As String = J_fnc_pmh(2158278) & _th1.ToString & J_fnc_pmh(2158296) & ex.ToString
                MsgBox(rtnmsg.ToString)
                ''히스토리 저장 : 에러발생
                J_config.히스토리저장(zrz, zry, 32, 1, config.xID & J_fnc_pmh(2158318) & System.Net.Dns.GetHostName, cb카드명.Text & J_fnc_pmh(2158328) & rtnmsg, J_config.J_DateFormat(zsc), J_config.J_DateFormat(zsd))
                ' Statements run one by one with no transaction here, so rows that already
                ' succeeded stay written when a later row fails.
                Continue For
            End Try
        Next
        cn.Dispose()
        Dim sss = J_fnc_pmh(2158338) & insertResult.ToString
        MsgBox(sss)

        ' I3 holds the last percentage computed in the loop, or the value computed before the loop
        ' when the table had no rows.
        lbPer.Text = I3.ToString & J_fnc_pmh(2158372)

        ' When ztt is False, every matching file in the top level of landefenFolderPath is
        ' deleted, whether or not its rows were imported.
        If ztt = True Then
        Else
            Dim fileEntries As String() = Directory.GetFiles(J_config.landefenFolderPath, J_fnc_pmh(2158378), SearchOption.TopDirectoryOnly)
            For Each fileName As String In fileEntries
                '파일 전체 삭제
                File.Delete(fileName)
            Next
        End If
        ' This record is written even when some rows failed, and it carries the last insertResult.
        J_config.히스토리저장(zrz, zry, 32, 0, config.xID & J_fnc_pmh(2158392) & System.Net.Dns.GetHostName, cb카드명.Text & J_fnc_pmh(2158402) & insertResult.ToString & J_fnc_pmh(2158412), J_config.J_DateFormat(zsc), J_config.J_DateFormat(zsd))
    End Sub
End Class
