' Exports the form's spread to an Excel file through an external converter, shows or hides the
' voucher columns, builds remark text from journal and account tables, and runs automatic
' account-holder matching over grid rows. The export clones every sheet so that its changes never
' touch the visible grid, saves the clones as XML, and passes that file to a separate program that
' writes the XLS. The matching handler resets n자동매칭건수 and aarr before calling Ck거래처중복 and reads
' them afterwards to choose its closing message. getBigo leaves its latest text in the shared
' field c적요.
Imports FarPoint.Win.Spread
Imports System.Runtime.InteropServices

Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Folder that holds the converter program; the executable path is this value plus a backslash
    ''' and the file name.
    ''' </summary>
    Dim aanm As String

    ''' <summary>
    ''' Class-level remark text that getBigo overwrites on every row it reads, so it keeps the value
    ''' from the last row processed.
    ''' </summary>
    Dim c적요 As String

    ''' <summary>
    ''' The matching handler sets aarr to False and n자동매칭건수 to 0 before any matching starts, and
    ''' checks both afterwards to pick one of three messages.
    ''' </summary>
    Dim aarr As Boolean
    Dim n자동매칭건수 As Integer

    ''' <summary>
    ''' Returns False when the .NET check or the converter download fails, or when cloning or saving
    ''' throws, and True once the converted file has been opened.
    ''' </summary>
    Private Function aaus() As Boolean
        If C닷넷버전.닷넷46이상체크() = False Then
            Return False
        End If

        Dim 시트 As String
        Dim 실행EXE As String = "xml2xls.exe"
        Dim 실행파일 As String
        실행파일 = aanm + "\" + 실행EXE

        ' The converter must be available before Process.Start runs it further down.
        If J_config.xml_convert_다운로드() = False Then Return False

        Dim sp As frmSIGN = New frmSIGN
        sp = util.SIGN("make excel", -1, "", False, False, True)
        Application.DoEvents()

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim j, i As Integer
        Dim tmpFP As FarPoint.Win.Spread.FpSpread
        Dim bp1 As System.Drawing.Font
        Dim bp2 As System.Drawing.Font
        Dim success As Boolean
        Dim dzpool As String

        Dim lngColmax As Integer
        lngColmax = fpS.ColumnCount - 1

        ' Scans from the right and stops at the first visible column, so lngColmax ends as the
        ' index of the rightmost visible column, or ColumnCount - 1 if none is visible.
        For j = fpS.ColumnCount - 1 To 0 Step -1
            If fpS.Columns(j).Visible = True Then
                lngColmax = j
                Exit For
            End If
        Next

        bp1 = New System.Drawing.Font("굴림", 14, System.Drawing.FontStyle.Bold)
        bp2 = New System.Drawing.Font("굴림", 10, System.Drawing.FontStyle.Bold)


        tmpFP = New FpSpread
        For i = 0 To Me.fp.Sheets.Count - 1

            ' On a clone failure the cursor is restored and the sign dialog closed before
            ' returning, so neither is left behind.
            Try
                tmpFP.Sheets.Add(VelnoLia.fpUTIL.fpClone(Me.fp.Sheets(i)))
            Catch ex As Exception
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                sp.Close()
                util.F에러리포트("cb_balchase_fpExp Error 1 : " & ex.Message, "J_CustTeltaDex1906", False)
                MsgBox("cb_balchase_fpExp Error 1 : " & ex.Message)
                Return False
            End Try

            ' Skin, protection, frozen columns and cell types are cleared only on the clone, so
            ' the export carries plain text cells.
            tmpFP.Sheets(i).ActiveSkin = Nothing
            tmpFP.Sheets(i).Protect = False
            tmpFP.Sheets(i).FrozenColumnCount = 0
            tmpFP.Sheets(i).DefaultStyle.CellType = util_Farpoint.TxtCell

            '(외부보관용) 엑셀 헤더가 필요할때
            If is엑셀헤더표시 = True Then
                ' Inserts one title row plus one row per header row at the top. With a two-row
                ' column header, three rows are added: row 0 takes the title, header row 1 is
                ' copied into row 2, and row 1 stays empty.
                tmpFP.Sheets(i).Rows.Add(0, (1 + Me.fp.Sheets(i).ColumnHeader.RowCount))
                For j = 1 To Me.fp.Sheets(i).ColumnHeader.RowCount - 1
                    tmpFP.Sheets(i).Rows(1 + j).Font = bp2
                    For k As Integer = 0 To Me.fp.Sheets(i).ColumnCount - 1
                        tmpFP.Sheets(i).Cells(1 + j, k).CellType = util_Farpoint.TxtCell
                        tmpFP.Sheets(i).Cells(1 + j, k).Text = Me.fp.Sheets(i).ColumnHeader.Cells(j, k).Text
                        dzpool = tmpFP.Sheets(i).Cells(1 + j, k).Text
                    Next
                Next

                ' The 비밀번호 column is removed from the export unless ChkPass allows it; the column
                ' for the empty name is then removed in every case.
                If config.ChkPass("u198", 92, "") = False Then
                    tmpFP.Sheets(i).RemoveColumns(aapd.pos("비밀번호", True, True), 1)
                End If

                tmpFP.Sheets(i).RemoveColumns(aapd.pos("", True, True), 1)


                ' The span uses the original sheet's column count, taken before the columns above
                ' were removed from the clone.
                tmpFP.Sheets(i).Cells(0, 0).ColumnSpan = fp.Sheets(i).ColumnCount
                tmpFP.Sheets(i).Cells(0, 0).Font = bp2

                tmpFP.Sheets(i).Rows(0).CellType = util_Farpoint.TxtCell
                tmpFP.Sheets(i).Cells(0, 0).HorizontalAlignment = CellHorizontalAlignment.Center
                tmpFP.Sheets(i).Cells(0, 0).Text = "General Ledger of Credit for " & cb은행명.Text & " ( " & dt1.Text & " ~ " & dt2.Text
            End If
        Next

        Dim ss As String
        ss = util.F엑셀파일저장폴더()
        시트 = ss + "\virtual" & Format(config.x가상시계, "yyMMdd-HHmmss")
        Dim xmlFileName As String = 시트 + "\xml.xml"
        Dim xlsFileName As String = 시트 + "\xls.xls"

        Dim bGardview As Boolean

        Try
            System.IO.Directory.CreateDirectory(시트)
            ' Grid lines are printed only when the configured number equals 1.
            bGardview = util.cfg숫자("xml파일에 그리드선 설정", "칼럼", "") = 1

            For j = 0 To tmpFP.Sheets.Count - 1
                With tmpFP.Sheets(j)
                    .PrintInfo.ShowGrid = bGardview
                    .PrintInfo.ShowRowHeaders = False
                    .PrintInfo.ShowColumnHeaders = False
                End With
            Next

            ' SaveXml writes all sheets of the temporary spread to one XML file, which is the
            ' converter's input.
            success = FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(tmpFP, xmlFileName, False)

        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            sp.Close()
            util.F에러리포트("cb_balchase_fpExp Error 3 : " & ex.Message, "J_CustTeltaDex1906", False)
            MsgBox("cb_balchase_fpExp Error 3 : " & ex.Message)
            Return False
        End Try

        Dim pResult As Object
        ' WaitForExit blocks until the converter finishes, so the XLS file exists before it is
        ' opened; the XML file is then deleted, and a failed delete is ignored.
        pResult = System.Diagnostics.Process.Start(실행파일, xmlFileName)
        pResult.WaitForExit()
        Try
            System.IO.File.Delete(xmlFileName)
        Catch ex As Exception

        End Try

        util.F엑셀실행(xlsFileName)

        Me.Cursor = System.Windows.Forms.Cursors.Arrow

        sp.Close()
        Return True
    End Function

    ''' <summary>
    ''' Columns(a, b) addresses the range from the named column to the last one. When the box is
    ''' unchecked, the range from 전표내용 is shown first and the range from 전표번호 is hidden afterwards,
    ''' so the overlap ends hidden.
    ''' </summary>
    Private Sub chk전표입력숨기기_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk전표입력숨기기.CheckedChanged
        Dim lCntLastCol As Integer

        lCntLastCol = Me.fpS.Columns.Count - 1

        If chk전표입력숨기기.Checked = False Then
            Me.fpS.Columns(aapd.pos("전표내용", True, True), lCntLastCol).Visible = True
            Me.fpS.Columns(aapd.pos("전표번호", True, True), lCntLastCol).Visible = False
        Else
            Me.fpS.Columns(aapd.pos("전표내역", True, True), lCntLastCol).Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the text found for the last row that meets the test below; when no row does, the
    ''' function returns Nothing.
    ''' </summary>
    Public Function getBigo(ByVal autokey3 As Integer, ByVal ddate As String) As String
        Dim nrow As Integer
        Dim dt As DataTable
        Dim sql1 As String

        Dim cmd As OleDb.OleDbCommandBuilder
        ' Removing single quotes and then wrapping the value in quotes keeps the date inside one
        ' SQL string literal.
        ddate = ddate.Replace("'", "")
        ddate = "'" & ddate & "'"

        Dim objConn As OleDb.OleDbConnection
        Dim da As OleDb.OleDbDataAdapter
        da = New OleDb.OleDbDataAdapter
        objConn = New OleDb.OleDbConnection(config.ConnStr)
        sql1 = "Select autokey, 적요, referbed, j_ddate From jnlday Where " & _
               "Autokey3=" & autokey3 & " And j_ddate = " & ddate & " and cashflagA='" & aapx & "'"
        da = New OleDb.OleDbDataAdapter(sql1, objConn)
        cmd = New OleDb.OleDbCommandBuilder(da)
        dt = New DataTable
        da.Fill(dt)
        Dim dr As DataRowView
        If dt.DefaultView.Count > 0 Then
            For nrow = 0 To dt.DefaultView.Count - 1
                dr = dt.DefaultView.Item(nrow)

                c적요 = ""
                c적요 = util.NullToStr(dr.Item("적요"))

                Dim arSt() As String
                ' The remark is split on the pipe character; field 11 and field 7 decide whether a
                ' lookup runs and which query text is used.
                arSt = util.drSPLIT(c적요, "|", 13, 1000)

                If arSt(11) = "" And util.NullToNum(dr.Item("referbed")) > 0 Then
                    Dim strJDdate As String = util.NullToStr(dr.Item("j_ddate"))
                    ' Turns an eight-character date into yy/MM/dd form: for example "12345678"
                    ' becomes "34/56/78". This value fills the first two date parameters.
                    strJDdate = strJDdate.Substring(2, 2) & "/" & strJDdate.Substring(4, 2) & "/" & strJDdate.Substring(6, 2)
                    Dim objConn2 As OleDb.OleDbConnection
                    Dim cmd2 As OleDb.OleDbCommand
                    Dim VOICHT_Str As String
                    Dim JnlVoicht As String
                    Dim result As String
                    objConn2 = New OleDb.OleDbConnection(config.ConnStr)
                    objConn2.Open()
                    cmd2 = objConn2.CreateCommand()

                    If arSt(7) = "" Then
                        JnlVoicht = "[충당금환입]"
                        VOICHT_Str = "select accname from accmst Where voichtbed=73 and type='d' and (autokey>=1120 and autokey<=1384)"
                        VOICHT_Str = VOICHT_Str + " UNION"
                        VOICHT_Str = VOICHT_Str + " select accname from accmst Where voichtbed=172 and type='d' and (autokey>=1461 and autokey<=1467) and autokey<>1463"
                        VOICHT_Str = VOICHT_Str + " UNION select jnlvoicht from jnlday where j_ddate=? and Referbed='" + CStr(util.NullToNum(dr.Item("Autokey"))) + "'"
                        VOICHT_Str = VOICHT_Str + " UNION"
                        VOICHT_Str = VOICHT_Str + " select accname from accmst Where voichtbed=259 and type='d' and (autokey=1594 )"
                        VOICHT_Str = VOICHT_Str + " UNION"
                        VOICHT_Str = VOICHT_Str + " select voicht2 from voicht2 Where autokey1=73"
                        VOICHT_Str = VOICHT_Str + " UNION"
                        VOICHT_Str = VOICHT_Str + " select voicht2 from voicht2 Where autokey1=172 and autokey2=1997 and Autokey3=120"
                        VOICHT_Str = VOICHT_Str + " UNION"
                        VOICHT_Str = VOICHT_Str + " select jnlvoicht from jnlday where j_ddate=? and autokey='" + CStr(util.NullToNum(dr.Item("Autokey"))) + "'"
                        VOICHT_Str = VOICHT_Str + " UNION"
                        VOICHT_Str = VOICHT_Str + " select voicht2 from voicht2 Where autokey1=259 and autokey2=2123 and Autokey3=158"
                        VOICHT_Str = VOICHT_Str + " UNION select ? as 적요 from jnlday where jnlvoicht='" + JnlVoicht + "'"
                        VOICHT_Str = VOICHT_Str + " UNION select ? as 적요 from jnlday where jnlvoicht='" + JnlVoicht + "' and j_ddate=?"
                        VOICHT_Str = VOICHT_Str + " UNION"
                        VOICHT_Str = VOICHT_Str + " select '( '+ dptname+' )' as dptname from dptmst where idxgbn=3"
                    Else
                        VOICHT_Str = " select voicht2 from voicht2 Where autokey1=73"
                        VOICHT_Str = VOICHT_Str + " UNION"
                        VOICHT_Str = VOICHT_Str + " select voicht2 from voicht2 Where autokey1=172 and autokey2=1997 and Autokey3=120"
                        VOICHT_Str = VOICHT_Str + " UNION select jnlvoicht from jnlday where j_ddate=? and Referbed='" + CStr(util.NullToNum(dr.Item("Autokey"))) + "'"
                        VOICHT_Str = VOICHT_Str + " UNION"
                        VOICHT_Str = VOICHT_Str + " select jnlvoicht from jnlday where j_ddate=? and autokey='" + CStr(util.NullToNum(dr.Item("Autokey"))) + "'"
                        VOICHT_Str = VOICHT_Str + " UNION"
                        VOICHT_Str = VOICHT_Str + " select voicht2 from voicht2 Where autokey1=259 and autokey2=2123 and Autokey3=158"
                        VOICHT_Str = VOICHT_Str + " UNION select ? as 적요 from jnlday where jnlvoicht='" + JnlVoicht + "'"
                        VOICHT_Str = VOICHT_Str + " UNION select ? as 적요 from jnlday where jnlvoicht='" + JnlVoicht + "' and j_ddate=?"
                        VOICHT_Str = VOICHT_Str + " UNION"
                        VOICHT_Str = VOICHT_Str + " select '( '+ dptname+' )' as dptname from dptmst where idxgbn=3"
                    End If

                    cmd2 = objConn2.CreateCommand()
                    cmd2.CommandText = VOICHT_Str
                    ' OleDb binds ? placeholders by position, so these five values must follow the
                    ' order of the ? marks in both query texts: date, date, remark, remark, then
                    ' the unformatted j_ddate.
                    cmd2.Parameters.AddWithValue("?", strJDdate)
                    cmd2.Parameters.AddWithValue("?", strJDdate)
                    cmd2.Parameters.AddWithValue("?", c적요)
                    cmd2.Parameters.AddWithValue("?", c적요)
                    cmd2.Parameters.AddWithValue("?", util.NullToStr(dr.Item("j_ddate")))
                    ' ExecuteScalar returns the first column of the first row of the combined
                    ' UNION result, and that value replaces c적요.
                    result = CStr(cmd2.ExecuteScalar())
                    objConn2.Close()

                    c적요 = result
                    getBigo = c적요
                End If

                dr = Nothing
            Next
        End If
    End Function

    Private Sub btn예금주자동매칭_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn예금주자동매칭.Click
        Dim checkCnt As Boolean

        ' Nothing happens on an empty grid, and the counters keep their earlier values.
        If fpS.RowCount = 0 Then Exit Sub

        n자동매칭건수 = 0 '자동 매칭 완료건수
        aarr = False

        If chk다중선택.Checked = True Then
            Dim i, lngper, j As Integer
            For i = 0 To fpS.RowCount - 1
                If fpS.Cells(i, aapd.pos("", True, True)).Value = True Then
                    checkCnt = True
                End If
            Next

            ' In multi-select mode at least one checked row is needed before any matching starts.
            If checkCnt = False Then
                MsgBox("최소한 한건의 내역을 선택해 주세요")
                Exit Sub
            End If

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            lngper = CInt(Me.JProgressBar.Value / (Me.JProgressBar.Maximum) * 100)
            lbPer.Text = lngper.ToString & "%"
            ' Maximum grows by RowCount - 1 while PerformStep runs once per row, and the
            ' percentage is Value / Maximum × 100 rounded by CInt.
            Me.JProgressBar.Maximum = Me.JProgressBar.Maximum + (fpS.RowCount - 1)
            For j = 0 To fpS.RowCount - 1
                JProgressBar.PerformStep()
                lngper = CInt(Me.JProgressBar.Value / (Me.JProgressBar.Maximum) * 100)
                lbPer.Text = lngper.ToString & "%"

                If fpS.Cells(j, aapd.pos("", True, True)).Value = True Then
                    Dim chk As Boolean = False
                    ' VB's And binds tighter than Or, so a row is skipped when both type tests
                    ' differ, when 매칭 equals 1, or when the aaqx cell has text. CDbl throws if the
                    ' 매칭 cell holds non-numeric text.
                    If fpS.Cells(j, aapd.pos("내부구분", True, True)).Text <> "고객" And fpS.Cells(j, aapd.pos("보험사구분", True, True)).Text <> "은행" Or _
                                    CDbl(fpS.Cells(j, aapd.pos("매칭", True, True)).Text) = 1 Or _
                                    fpS.Cells(j, aaqx).Text <> "" Then
                        fpS.Cells(j, aapd.pos("", True, True)).Value = False
                        chk = True
                    End If

                    If chk = False Then
                        Ck거래처중복(j)
                    Else
                        fpS.Cells(j, aapd.pos("", True, True)).Value = False
                    End If
                End If
            Next

            ' Clears the header checkbox after each row's own check has been cleared.
            fpS.ColumnHeader.Cells(1, 0).Value = False

            Me.Cursor = System.Windows.Forms.Cursors.Default

            Call cProgress()
        Else

            ' Same skip test as above, negated, and applied only to the active row.
            If Not (fpS.Cells(fpS.ActiveRowIndex, aapd.pos("내부구분", True, True)).Text <> "고객" And _
                    fpS.Cells(fpS.ActiveRowIndex, aapd.pos("보험사구분", True, True)).Text <> "은행" Or _
                    CDbl(fpS.Cells(fpS.ActiveRowIndex, aapd.pos("매칭", True, True)).Text) = 1 Or _
                    fpS.Cells(fpS.ActiveRowIndex, aaqx).Text <> "") Then
                Ck거래처중복(fpS.ActiveRowIndex)
            End If
        End If

        ' The messages depend on n자동매칭건수 and aarr as they stand after the Ck거래처중복 calls, because
        ' this handler only resets them.
        If n자동매칭건수 > 0 Then
            If aarr Then
                MsgBox("자동 매칭되는 갯수가 존재하지 않습니다" + n자동매칭건수.ToString + "건이 매칭")
            Else
                MsgBox("자동 매칭을 몽두 완료 했습니다  " + n자동매칭건수.ToString + "건이 매칭되었습니다")
            End If
        Else
            MsgBox("매칭 대상이 없습니다")
        End If

    End Sub

End Class
