' Reads an XML result file into a DataSet, checks it for stop conditions, and runs one SQL
' statement for each row of its third table. The fields aafd, aafe, aaff and aaez go into every
' history entry, aaft can stop the run before any work, and aafs decides whether files are deleted
' at the end. Every failure path sets J_config.isErrorExist, shows a message, writes a history
' entry with status 1 and exits. The success path writes status 0 instead. JProgressBar and lbPer
' are updated as the rows are processed.
Imports System.Data.Odbc
Imports System.Windows.Forms
Imports System
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Data
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing
Imports WOWLormeLia.J_Modules
Imports System.ServiceProcess
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
Imports BarcodeLib.Barcode
Imports System.Net
Imports Microsoft.Office.Interop
Imports AxLGUBASEOPENAPILib

Partial Public Class J_CustTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed first to every J_config.히스토리저장 call in LoadAccessExcutor1, with aaez.
    ''' </summary>
    Private aafd As String
    ''' <summary>
    ''' Formatted by J_config.J_DateFormat and passed as the first date argument of each history
    ''' entry; aaff fills the second.
    ''' </summary>
    Private aafe As String
    Private aaff As String
    ''' <summary>
    ''' When False, files matching the pattern in J_config.landefenFolderPath are deleted after
    ''' processing, even if the third table had no rows.
    ''' </summary>
    Private aafs As Boolean
    ''' <summary>
    ''' When True, LoadAccessExcutor1 sets the error flag and exits before reading the result file.
    ''' </summary>
    Private aaft As Boolean

#Region "#### 금융연동 일계산함수 ####"

    ''' <summary>
    ''' Processes J_config.resultFilePath against the config.ConnStr database. It reports its
    ''' outcome only through message boxes, history entries and J_config.isErrorExist, so callers
    ''' must check that flag.
    ''' </summary>
    Private Sub LoadAccessExcutor1()
        Dim dataadapter As System.Data.OleDb.OleDbDataAdapter
        Dim connect As System.Data.OleDb.OleDbConnection
        Dim dataset As DataSet
        Dim LSA_TR_NO1 As String
        Dim LSA_TR_NO2 As String
        Dim LSA_BA_CODE As String
        Dim LSC_BA_CODE As String
        Dim LSA_STOCK As String
        Dim LSA_MATNR As String
        Dim LSA_QTY As String
        Dim flag As Boolean
        Dim cnt As Integer
        Dim LSA_TR_NO As String
        Dim proccnt As Integer
        Dim IntPercent As Integer
        Dim ment As String
        ' The whole body is skipped when this Boolean check returns False, leaving progress, flags
        ' and history untouched.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(12144) Then

            Try

                ' Progress starts at 80 here, and the row loop later adds one step per row toward
                ' the enlarged Maximum.
                JProgressBar.Value = 80

                If aaft Then
                    J_config.isErrorExist = True
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213282))
                    Exit Sub

                End If

                ' A missing or unreadable file, or a file with no tables, throws here or at
                ' Tables(0) and ends in the Catch block.
                dataset = New DataSet

                dataset.ReadXml(J_config.resultFilePath)

                ' If table 0 has this column, the text from its first row, after a Replace
                ' substitution, is shown and logged as a failure, and nothing is written to the
                ' database.
                If dataset.Tables(0).Columns.Contains(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213330)) Then

                    ment = Replace(dataset.Tables(0).Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213340)).ToString, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213350), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213366))
                    J_config.isErrorExist = True

                    MsgBox(ment)

                    J_config.히스토리저장(aafd, aaez, 30, 1, config.xID & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213380) & Dns.GetHostName, cb은행명.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213390) & ment, J_config.J_DateFormat(aafe), J_config.J_DateFormat(aaff))
                    Exit Sub

                End If


                ' The connection is opened before the table check, so the early exits below rely
                ' on the Finally block to close it.
                connect = New System.Data.OleDb.OleDbConnection(config.ConnStr)
                connect.Open()

                Dim command As System.Data.OleDb.OleDbCommand = connect.CreateCommand

                dataadapter = New System.Data.OleDb.OleDbDataAdapter
                Dim connect2 As System.Data.OleDb.OleDbConnection
                connect2 = New System.Data.OleDb.OleDbConnection(config.ConnStr)
                flag = False

                ' Besides this named-table check, the code below reads table indexes 0 and 2
                ' directly, so a file with fewer than three tables throws and is caught below.
                If Not dataset.Tables.Contains(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213400)) Then

                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213410))

                    J_config.히스토리저장(aafd, aaez, 30, 1, config.xID & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213436) & Dns.GetHostName, cb은행명.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213446), J_config.J_DateFormat(aafe), J_config.J_DateFormat(aaff))
                    J_config.isErrorExist = True
                    Exit Sub

                End If

                ' Both keys are rebuilt for each row inside the loop.
                LSA_TR_NO1 = ""
                LSA_TR_NO2 = ""

                ' Maximum grows by the row count so that the PerformStep call for each row lands
                ' on the new Maximum. Example: Maximum 100 with 20 rows gives 120, and the start
                ' of 80 shows (80/120)*100 = 66.67, stored as 67.
                JProgressBar.Maximum = JProgressBar.Maximum + dataset.Tables(2).Rows.Count

                ' "/" is floating-point division, so the result is rounded when it is assigned to
                ' the Integer rather than truncated.
                IntPercent = (JProgressBar.Value / JProgressBar.Maximum) * 100
                lbPer.Text = IntPercent.ToString & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213478)

                ' With no rows, the queries and the count message are skipped, and control goes
                ' straight to file cleanup and the success entry.
                If dataset.Tables(2).Rows.Count > 0 Then
                    Dim tempSql As String
                    ' This statement is built only from fixed fragments, so its scalar result does
                    ' not depend on the file's rows.
                    tempSql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213484)

                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213564)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213662)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213712)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213828)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213946)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2213986)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2214038)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2214118)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2214216)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2214266)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2214382)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2214500)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2214540)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2214596)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2214650)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2214768)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2214882)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2214998)
                    tempSql = tempSql & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215042)

                    command = connect.CreateCommand
                    command.CommandText = tempSql
                    ' The scalar is passed through util.NullToNum before the Int32 conversion.
                    proccnt = Convert.ToInt32(util.NullToNum(command.ExecuteScalar))
                    ' A positive count stops the run before any row is processed, and that count
                    ' is written into the history message.
                    If proccnt > 0 Then
                        J_config.히스토리저장(aafd, aaez, 30, 1, config.xID & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215116) & Dns.GetHostName, cb은행명.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215126) & proccnt.ToString, J_config.J_DateFormat(aafe), J_config.J_DateFormat(aaff))
                        MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215204))
                        J_config.isErrorExist = True
                        Exit Sub
                    Else
                        ' proccnt is reused for the scalar returned by each row's statement.
                        proccnt = 0

                        Dim k As Integer
                        ' cnt counts each row visited and is reported in the final message and
                        ' history entry.
                        For k = 0 To dataset.Tables(2).Rows.Count - 1
                            JProgressBar.PerformStep()
                            IntPercent = (JProgressBar.Value / JProgressBar.Maximum) * 100
                            lbPer.Text = IntPercent.ToString & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215280)
                            cnt = cnt + 1
                            ' The first key is one column as-is, then values zero-padded by
                            ' util.STRZERO to widths 6, 12, 12 and 12, then aaez padded to 5. With
                            ' a 4-character first column this gives 4+6+36+5 = 51 characters.
                            LSA_TR_NO = dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215286))
                            LSA_TR_NO = LSA_TR_NO & util.STRZERO(dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215298)), 6)
                            LSA_TR_NO = LSA_TR_NO & util.STRZERO(util.NullToNum(dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215312))), 12)
                            LSA_TR_NO = LSA_TR_NO & util.STRZERO(util.NullToNum(dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215324))), 12)
                            LSA_TR_NO = LSA_TR_NO & util.STRZERO(util.NullToNum(dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215334))), 12)
                            LSA_TR_NO = LSA_TR_NO & util.STRZERO(aaez, 5)
                            LSA_TR_NO1 = LSA_TR_NO
                            ' The second key follows the same layout from its own set of columns,
                            ' then adds a value from the first row of table 0, padded to 30.
                            LSA_TR_NO = dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215352))
                            LSA_TR_NO = LSA_TR_NO & util.STRZERO(dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215364)), 6)
                            LSA_TR_NO = LSA_TR_NO & util.STRZERO(util.NullToNum(dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215378))), 12)
                            LSA_TR_NO = LSA_TR_NO & util.STRZERO(util.NullToNum(dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215390))), 12)
                            LSA_TR_NO = LSA_TR_NO & util.STRZERO(util.NullToNum(dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215400))), 12)
                            LSA_TR_NO = LSA_TR_NO & util.STRZERO(aaez, 5)
                            LSA_TR_NO = LSA_TR_NO & util.STRZERO(util.NullToNum(dataset.Tables(0).Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215418))), 30)
                            LSA_TR_NO2 = LSA_TR_NO

                            ' Each Item is implicitly converted to String, so a DBNull in any of
                            ' these columns throws and is handled by the Catch block.
                            LSA_BA_CODE = dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215436))

                            LSC_BA_CODE = dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215450))
                            LSA_STOCK = dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215462))
                            LSA_MATNR = dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215474))
                            LSA_QTY = dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215484))

                            ' Both keys, aaez, values from table 0's first row, values from row k
                            ' (some passed through util.drVAL) and the current time formatted by a
                            ' fixed pattern are joined into the statement text. Any edit to a
                            ' fragment must keep the text around each inserted value in step.
                            tempSql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215502)

                            tempSql = tempSql &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215540) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215584) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215738) & LSA_TR_NO1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215758) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215802) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215840) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215856) & LSA_TR_NO2 &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215914) & LSA_TR_NO1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215948) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215954) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2215966) & LSA_TR_NO2 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216132) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216140) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216172) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216190) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216244) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216378) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216474) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216498) & LSA_TR_NO2 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216504) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216510) & aaez & "'" &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216516) & dataset.Tables(0).Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216524)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216542) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216548) & dataset.Tables(0).Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216556)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216576) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216582) & dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216588)) & "" &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216602) & dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216610)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216622) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216628) & dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216636)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216650) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216656) & dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216664)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216676) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216682) & dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216690)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216704) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216710) & util.drVAL(dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216718)), True) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216730) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216736) & util.drVAL(dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216744)), True) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216754) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216760) & util.drVAL(dataset.Tables(2).Rows(k).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216768)), True) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216786) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216792) & Date.Now.ToString(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216800)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216842) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216854) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216918) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216932) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216948) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2216966) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2217014) &
                            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2217026)

                            ' The scalar is implicitly converted to Integer. A Nothing result
                            ' becomes 0, so flag stays False for that row.
                            command = connect.CreateCommand
                            command.CommandText = tempSql
                            proccnt = command.ExecuteScalar
                            If proccnt > 0 Then
                                flag = True
                            End If

                        Next

                    End If
                    ' cnt equals the number of rows in table 2 whenever this point is reached,
                    ' because a failing row jumps to Catch.
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2217100) & cnt.ToString)
                    ' IntPercent still holds the value from the last loop step here.
                    lbPer.Text = IntPercent.ToString & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2217134)

                End If

                If aafs = False Then
                    Dim sFilename As String
                    ' Only the top level of the folder is searched. A failed delete throws and is
                    ' logged as a failure, even though the database work already ran.
                    For Each sFilename In System.IO.Directory.GetFiles(J_config.landefenFolderPath, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2217140), System.IO.SearchOption.TopDirectoryOnly)
                        System.IO.File.Delete(sFilename)
                    Next

                End If


                lbPer.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2217154)
                ' The fourth argument is 0 on this success path and 1 on every failure path.
                J_config.히스토리저장(aafd, aaez, 30, 0, config.xID & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2217166) & Dns.GetHostName, cb은행명.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2217176) & cnt.ToString & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2217186), J_config.J_DateFormat(aafe), J_config.J_DateFormat(aaff))


            Catch ex As Exception
                ' The full exception text, including the stack trace, is both shown and written
                ' into the history message.
                MsgBox(ex.ToString)

                J_config.히스토리저장(aafd, aaez, 30, 1, config.xID & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2217214) & Dns.GetHostName, cb은행명.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2217224) & ex.ToString, J_config.J_DateFormat(aafe), J_config.J_DateFormat(aaff))

                J_config.isErrorExist = True
                Exit Sub

            Finally
                If connect IsNot Nothing Then connect.Close()
            End Try


        End If

    End Sub
#End Region

End Class
