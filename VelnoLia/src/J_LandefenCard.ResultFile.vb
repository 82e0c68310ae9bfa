' Reads a result XML file and turns its rows into tm_YD_LandefenWork records for the business key
' n사업자번호키. F결과파일읽기 stops early on a result message or a missing INPUT_DATA table. Otherwise it
' tallies road addresses from the third table and inserts each row of that table. A row goes in
' under its own 적용도로명주소, or under a tallied name matched by its 읍면동명. Errors are flagged through
' J_config.isErrorExist, each outcome is logged by J_config.히스토리저장, and unless it stops early the
' method deletes the folder's XML files and calls F그리드정의.
Imports System.Data.OleDb

Partial Public Class J_LandefenCard
    Inherits System.Windows.Forms.Form

    Private Sub F결과파일읽기()
        JProgressBar.Value = 80
        Dim adp As OleDbDataAdapter
        Dim recordCnt As Integer
        Dim conn As OleDbConnection
        Dim isTelExist As Boolean
        Dim dsData As New DataSet

        ' The checks below read Tables(0) and Tables(2) by position, so the file's table order is
        ' part of what this method relies on.
        dsData.ReadXml(J_config.resultFilePath)

        ' A result column means the file holds a message instead of data. \lgu markers become line
        ' breaks, the text is shown and logged with 1 where the no-data case passes 0, and the
        ' method stops with the XML files left in place.
        If dsData.Tables(0).Columns.Contains("result") = True Then
            Dim strMsg As String
            strMsg = Replace(dsData.Tables(0).Rows(0).Item("result").ToString, "\lgu", vbCrLf)
            MsgBox(strMsg)
            J_config.히스토리저장(c사업자번호, n사업자번호키, 31, 1, config.xID & " / " & System.Net.Dns.GetHostName(), "여신아이디 : " & lb여신아이디.Text & "/ " & strMsg, J_config.J_DateFormat(c조회시작일), J_config.J_DateFormat(c조회종료일))
            J_config.isErrorExist = True
            Exit Sub
        End If

        ' Without INPUT_DATA the run ends the same way, before any database work or file deletion.
        If dsData.Tables.Contains("INPUT_DATA") = False Then
            J_config.isErrorExist = True
            MsgBox("데이타 없음")
            J_config.히스토리저장(c사업자번호, n사업자번호키, 31, 0, config.xID & " / " & System.Net.Dns.GetHostName(), "여신아이디 : " & lb여신아이디.Text & "/ 데이타 없음", J_config.J_DateFormat(c조회시작일), J_config.J_DateFormat(c조회종료일))
            J_config.isErrorExist = True
            Exit Sub
        End If


        Dim strSQL As String
        Dim dbRow As Integer

        Dim cnt%


        ' cnt is an Integer, so the Double quotient is rounded on assignment: Value 80 of Maximum
        ' 100 shows 80%.
        cnt = (JProgressBar.Value / JProgressBar.Maximum) * 100
        lbPer.Text = cnt.ToString & "%"

        ' All inserts run on this one open connection, which the Using block closes before the XML
        ' files are removed.
        Using dbconn As New OleDbConnection(config.ConnStr)
        dbconn.Open()
        Dim dbcmd As OleDbCommand = dbconn.CreateCommand


        adp = New OleDbDataAdapter
        conn = New OleDbConnection(config.ConnStr)

        isTelExist = False

        recordCnt = 0

        Dim applyDate As String

        ' The tally is two parallel arrays seeded with a placeholder at index 0 ("" with count 0),
        ' and iApplyCnt is their length. Real addresses therefore start at index 1, which is why
        ' the insert loop scans from 1.
        Dim iApplyCnt As Integer = 1
        Dim aApplyDate() As String = {""}
        Dim aApplyCnt() As Integer = {0}

        If dsData.Tables.Contains("NEW_DATA") = True Then
            ' Only rows with an empty 분류코드 are tallied. Rows with addresses A, B, A give
            ' aApplyDate {"", A, B} and aApplyCnt {0, 2, 1}. An empty address matches the
            ' placeholder and only raises aApplyCnt(0), which the insert loop skips.
            For i2 As Integer = 0 To dsData.Tables(2).Rows.Count - 1
                If dsData.Tables(2).Rows(i2).Item("분류코드") = "" Then
                    Dim bExist As Boolean = True
                    For j2 As Integer = 0 To aApplyDate.Length - 1
                        If String.Concat(aApplyDate(j2)) = dsData.Tables(2).Rows(i2).Item("도로명주소") Then
                            bExist = False
                            aApplyCnt(j2) += 1
                            Exit For
                        End If
                    Next
                    ' ReDim Preserve grows both arrays by one and keeps their contents, so each
                    ' index still pairs an address with its count.
                    If bExist = True Then
                        iApplyCnt += 1
                        ReDim Preserve aApplyDate(iApplyCnt - 1)
                        aApplyDate(iApplyCnt - 1) = dsData.Tables(2).Rows(i2).Item("도로명주소")
                        ReDim Preserve aApplyCnt(iApplyCnt - 1)
                        aApplyCnt(iApplyCnt - 1) = 1
                    End If
                End If
            Next
        Else
            ' A missing NEW_DATA table flags an error but does not stop the method; the 읍면동명
            ' branch below then finds no match.
            J_config.isErrorExist = True
        End If

        Dim tmpName As String

        If dsData.Tables.Contains("INSERT_TBEMPLOYEE_ORG") Then

            ' Maximum grows by one unit per row so the per-row PerformStep calls move the bar
            ' through the insert phase.
            JProgressBar.Maximum += dsData.Tables(2).Rows.Count

            For i2 As Integer = 0 To dsData.Tables(2).Rows.Count - 1
                JProgressBar.PerformStep()
                cnt = (JProgressBar.Value / JProgressBar.Maximum) * 100
                lbPer.Text = cnt.ToString & "%"

                ' recordCnt counts every row visited, inserted or not, and that number is what the
                ' message and the history entry report.
                recordCnt += 1
                applyDate = dsData.Tables(2).Rows(i2).Item("적용도로명주소")
                If applyDate <> "" Then

                    ' One batch checks and inserts: if a row with this applyDate and RELATION_ID
                    ' exists it selects 0, otherwise it inserts and selects @@ROWCOUNT, so
                    ' ExecuteScalar returns 1 for a new row and 0 for a duplicate. Quotes in each
                    ' value are doubled to stay inside its N'' literal, and reg_date is the local
                    ' clock time.
                    strSQL = "if not exists (select sid from tm_YD_LandefenWork with(nolock)"
                    strSQL += " where applyDate = N'" & Replace(applyDate, "'", "''") & "' and RELATION_ID = " & n사업자번호키 & ")"
                    strSQL += " begin"
                    strSQL += " insert into tm_YD_LandefenWork ("
                    strSQL += " RELATION_ID, applyDate, applyCnt, bd_mgt_sn,"
                    strSQL += " sig_cd, emd_cd, rd_cd, undgrnd_yn,"
                    strSQL += " buld_main_no, buld_slno, Reserved_field_1, Reserved_field_2,"
                    strSQL += " sig_bjd_cd, sig_buld_nm, Reserved_field_10, pvdr_id, reg_date)"
                    strSQL += " values ("
                    strSQL += "" & n사업자번호키 & ""
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("적용도로명주소").ToString, "'", "''") & ""
                    strSQL += "', N'" & Replace(dsData.Tables(2).Rows(i2).Item("applyCnt").ToString, "'", "''") & "'"
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("bd_mgt_sn").ToString, "'", "''") & "'"
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("sig_cd").ToString, "'", "''") & "'"
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("emd_cd").ToString, "'", "''") & "'"
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("rd_cd").ToString, "'", "''") & "'"
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("undgrnd_yn").ToString, "'", "''") & "'"
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("buld_main_no").ToString, "'", "''") & "'"
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("buld_slno").ToString, "'", "''") & "'"
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("Reserved_field_1").ToString, "'", "''") & "'"
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("Reserved_field_2").ToString, "'", "''") & "'"
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("sig_bjd_cd").ToString, "'", "''") & "'"
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("sig_buld_nm").ToString, "'", "''") & "'"
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("Reserved_field_10").ToString, "'", "''") & "'"
                    strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("pvdr_id").ToString, "'", "''") & "'"
                    strSQL += ", '" & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "'"
                    strSQL += ")"
                    strSQL += " select @@ROWCOUNT"
                    strSQL += " end"
                    strSQL += " else"
                    strSQL += " begin"
                    strSQL += " select"
                    strSQL += " 0"
                    strSQL += " end"

                    dbcmd = dbconn.CreateCommand
                    dbcmd.CommandText = strSQL
                    dbRow = dbcmd.ExecuteScalar()
                    If dbRow > 0 Then

                        isTelExist = True
                    End If

                Else

                    ' The row's 읍면동명 is looked up in the tally from index 1, and a match is
                    ' inserted with the tallied count as applyCnt. This duplicate check also
                    ' compares applyCnt, so the same name with a different count is inserted
                    ' again.
                    tmpName = dsData.Tables(2).Rows(i2).Item("읍면동명")
                    For j As Integer = 1 To aApplyDate.Length - 1
                        If tmpName = aApplyDate(j) Then

                            strSQL = "if not exists (select sid from tm_YD_LandefenWork with(nolock)"
                            strSQL += " where applyDate = N'" & Replace(tmpName, "'", "''") & "' and RELATION_ID = " & n사업자번호키 & " and"
                            strSQL += " applyCnt = " & aApplyCnt(j) & ")"
                            strSQL += " begin"
                            strSQL += " insert into tm_YD_LandefenWork (RELATION_ID, applyDate, applyCnt, bd_mgt_sn,"
                            strSQL += " sig_cd, emd_cd, rd_cd, undgrnd_yn,"
                            strSQL += " buld_main_no, buld_slno, Reserved_field_1, Reserved_field_2,"
                            strSQL += " sig_bjd_cd, sig_buld_nm, Reserved_field_10, pvdr_id, reg_date)"
                            strSQL += " values ("
                            strSQL += "" & n사업자번호키 & ""
                            strSQL += ", N'" & Replace(tmpName, "'", "''") & ""
                            strSQL += "', N'" & aApplyCnt(j) & "'"
                            strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("bd_mgt_sn").ToString, "'", "''") & "'"
                            strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("sig_cd").ToString, "'", "''") & "'"
                            strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("emd_cd").ToString, "'", "''") & "'"
                            strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("rd_cd").ToString, "'", "''") & "'"
                            strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("undgrnd_yn").ToString, "'", "''") & "'"
                            strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("buld_main_no").ToString, "'", "''") & "'"
                            strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("buld_slno").ToString, "'", "''") & "'"
                            strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("Reserved_field_1").ToString, "'", "''") & "'"
                            strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("Reserved_field_2").ToString, "'", "''") & "'"
                            strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("sig_bjd_cd").ToString, "'", "''") & "'"
                            strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("sig_buld_nm").ToString, "'", "''") & "'"
                            strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("Reserved_field_10").ToString, "'", "''") & "'"
                            strSQL += ", N'" & Replace(dsData.Tables(2).Rows(i2).Item("pvdr_id").ToString, "'", "''") & "'"
                            strSQL += ", '" & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "'"
                            strSQL += ")"
                            strSQL += " select @@ROWCOUNT"
                            strSQL += " end"
                            strSQL += " else"
                            strSQL += " begin"
                            strSQL += " select"
                            strSQL += " 0"
                            strSQL += " end"

                            dbcmd = dbconn.CreateCommand
                            dbcmd.CommandText = strSQL
                            ' Unlike the branch above, this result does not set isTelExist.
                            dbRow = dbcmd.ExecuteScalar()

                        End If
                    Next
                End If

            Next

            MsgBox("기존데이터" & recordCnt.ToString)
            lbPer.Text = cnt.ToString & "%"
        Else
            ' A missing INSERT_TBEMPLOYEE_ORG table flags an error, yet the XML files are still
            ' deleted and a total of 0 is logged.
            J_config.isErrorExist = True
        End If
        End Using

        Dim files As String
        ' Every .xml file directly in J_config.landefenFolderPath is deleted; subfolders are not
        ' searched.
        For Each files In System.IO.Directory.GetFiles(J_config.landefenFolderPath, "*.xml", System.IO.SearchOption.TopDirectoryOnly)
            System.IO.File.Delete(files)
        Next


        J_config.히스토리저장(c사업자번호, n사업자번호키, 31, 0, config.xID & " / " & System.Net.Dns.GetHostName(), "여신아이디 : " & lb여신아이디.Text & "/ 총 " & recordCnt.ToString & "건 추가 완료", J_config.J_DateFormat(c조회시작일), J_config.J_DateFormat(c조회종료일))

        '올디스변경내역에 추가

        F그리드정의()


    End Sub

End Class
