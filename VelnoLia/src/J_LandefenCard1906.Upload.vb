Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports VelnoLia.config
Imports VelnoLia.util
Imports System.Net

Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after the upload finishes: bails out on an upload failure, reads the result XML,
    ''' stops on a service error or a missing STR_MED_050 table, records the row count through
    ''' 사업자별집계_저장, tallies cash rows per vendor code, inserts every result row, deletes the
    ''' temporary XML files, logs success with 히스토리저장 and hands over to 다음None.
    ''' </summary>
    Private Sub up_Job()

        ' The bar is set to 80 before any check, so it shows 80 even when the method exits
        ' early below.
        Me.JProgressBar.Value = 80

        ' When the upload itself failed, the result file is never opened and no history entry
        ' is written; only the flag and the message box record the failure.
        If isUploadError = True Then
            '에러가 발생한적 있음
            J_config.isErrorExist = True
            MsgBox("업로드 중 오류가 발생했습니다.  다시 시도해 주세요.")
            Exit Sub
        End If

        Dim ds As New DataSet
        ' ReadXml infers one DataTable per repeating element, so the result rows are later
        ' taken positionally as ds.Tables(2), while their presence is tested by the name
        ' STR_MED_051.
        ds.ReadXml(resultFilePath)
        '에러확인
        If ds.Tables(0).Columns.Contains("STR_ADM_ERR_CODE") = True Then
            ' Only the first row's error text is shown; each "{|}" separator becomes a line
            ' break, so "A{|}B" is displayed as two lines.
            Dim tMsg As String = Replace(ds.Tables(0).Rows(0).Item("STR_ADM_ERR_CODE").ToString, "{|}", vbCrLf)
            MsgBox(tMsg)
            히스토리저장(mBizNo, mXid, 31, 1, config.xID & ":" & Dns.GetHostName(), "데이터 전송실패. 여신아이디:" & Me.lb여신아이디.Text & vbCrLf & tMsg, J_DateFormat(mStartDate), J_DateFormat(mEndDate))
            isErrorExist = True
            Exit Sub
        End If

        ' A result without STR_MED_050 is treated as a failed transfer: the history gets a
        ' failure entry and the per-business summary is saved with a count of 0.
        If ds.Tables.Contains("STR_MED_050") = False Then
            '정상적으로 처리되지 않은 경우
            isErrorExist = True
            MsgBox("업로드 중 오류가 발생했습니다.  다시 시도해 주세요.")
            히스토리저장(mBizNo, mXid, 31, 0, config.xID & ":" & Dns.GetHostName(), "데이터 전송실패 데이터 전송실패 여신아이디:" & Me.lb여신아이디.Text & "", J_DateFormat(mStartDate), J_DateFormat(mEndDate))
            사업자별집계_저장(mSaupjaId, mBizNo, "STR_MED_050", "기본리턴", Me.lb여신아이디.Text, "STRSQLCODE", 0)
            isErrorExist = True
            Exit Sub
        End If

        사업자별집계_저장(mSaupjaId, mBizNo, "STR_MED_050", "기본리턴", Me.lb여신아이디.Text, "STRSQLCODE", drVAL(If(ds.Tables.Contains("STR_MED_051"), ds.Tables(2).Rows.Count, 0), True))

        '성공
        Dim ir As Integer = Me.JProgressBar.Value / Me.JProgressBar.Maximum * 100
        ' With Value 80 and Maximum 100, 80 / 100 * 100 gives 80.0, which is converted to the
        ' Integer 80 and shown as "80%".
        Me.lbPer.Text = ir.ToString & "%"

        ' This single open connection serves every SELECT/INSERT command built in the loop
        ' below.
        Dim conn As New OleDbConnection(config.ConnStr)
        conn.Open()


        Dim cmd As OleDbCommand = conn.CreateCommand()

        Dim sSql As String
        Dim da As OleDbDataAdapter = New OleDbDataAdapter()
        Dim conInsert As New OleDbConnection(config.ConnStr)

        ' Set only in the dated branch, when the SELECT part of a command returns a DAECHUL_ID
        ' greater than zero.
        Dim isExist As Boolean = False  '기존에 신용카드 매입일자로 생성한 계약건이 있는 지
        ' Counts every result row walked in the insert loop, whether or not a row was actually
        ' inserted; it is the total shown to the user and written to the history.
        Dim iAlFound As Integer = 0
        Dim i As Integer

        ' lStr_DAT_EX and lInt_DAT_EX are parallel arrays of vendor code and row count; slot 0
        ' is a placeholder ("" and 0), so tInt starts at 1 and real vendors live from index 1
        ' upward.
        Dim tInt As Integer = 1
        Dim lStr_DAT_EX As String() = {""}
        Dim lInt_DAT_EX As Integer() = {0}

        Try

        If ds.Tables.Contains("STR_MED_051") = True Then


            ' Tally pass: rows with an empty DAT_EXEC are counted per STR_VEN_CODE. For
            ' vendors A, A, B the arrays become {"", "A", "B"} and {0, 2, 1}.
            For i = 0 To ds.Tables(2).Rows.Count - 1
                If ds.Tables(2).Rows(i).Item("DAT_EXEC") = "" Then
                    Dim bValue As Boolean = True
                    For s = 0 To lStr_DAT_EX.Length - 1
                        ' Appending "" turns a null slot into an empty string before
                        ' comparing; a row whose vendor code is itself empty matches the
                        ' placeholder and increments slot 0, which the insert loop never
                        ' reads.
                        If lStr_DAT_EX(s) & "" = ds.Tables(2).Rows(i).Item("STR_VEN_CODE") Then
                            bValue = False
                            lInt_DAT_EX(s) = lInt_DAT_EX(s) + 1
                            Exit For
                        End If
                    Next
                    ' A vendor code not yet seen grows both arrays by one, keeping them the
                    ' same length, and starts its count at 1.
                    If bValue = True Then
                        tInt = tInt + 1
                        Array.Resize(lStr_DAT_EX, tInt)
                        lStr_DAT_EX(tInt - 1) = ds.Tables(2).Rows(i).Item("STR_VEN_CODE")
                        Array.Resize(lInt_DAT_EX, tInt)
                        lInt_DAT_EX(tInt - 1) = 1
                    End If
                End If
            Next
        Else
            ' A missing STR_MED_051 table is flagged as an error, but execution carries on to
            ' the file cleanup and the history entry.
            isErrorExist = True
        End If

        If ds.Tables.Contains("STR_MED_051") = True Then

            ' Maximum grows by the row count so that each row gets its own PerformStep and the
            ' percentage keeps rising as rows are processed.
            JProgressBar.Maximum = JProgressBar.Maximum + ds.Tables(2).Rows.Count
            For iRow = 0 To ds.Tables(2).Rows.Count - 1

                JProgressBar.PerformStep()
                ir = Me.JProgressBar.Value / Me.JProgressBar.Maximum * 100
                Me.lbPer.Text = ir.ToString & "%"
                iAlFound = iAlFound + 1
                ' A non-empty DAT_TRADE selects the dated branch; an empty one selects the
                ' cash branch, which matches the row by vendor code.
                Dim str매입월 As String = ds.Tables(2).Rows(iRow).Item("DAT_TRADE")
                If str매입월 <> "" Then
                    ' The command text holds a SELECT for an existing DAECHUL_ID with the same
                    ' Cha_SujinName and XID, followed by the INSERT, and both go to the server
                    ' as one batch.
                    sSql = "SELECT innerSql.DAECHUL_ID "
                    sSql = sSql + " FROM (SELECT T101.num_deal_id, T101.DAECHUL_ID " _
                                + "        FROM (SELECT * FROM REG_DR_GAECHUL_HANGJOK  " _
                                + "             WHERE Cha_SujinName='" + Replace(str매입월, "'", "''") + "' AND XID='" + CStr(mXid) + "'"
                    sSql = sSql + "             ) T101) innerSql "
                    sSql = sSql & "INSERT INTO REG_DR_GAECHUL_HANGJOK (XID, Num_Deal_Id, Daechul_Id, Cha_SaupjaId, Cha_SaupjaName, Cha_CheckSaupjaId, Cha_SujinName, "
                    sSql = sSql & " Cha_GaeName, Cha_WaeName, Cha_ItemName, Cha_BaljuName, Cha_BaljuDate, Cha_BaljuNum, Cha_BaljuCode, Cha_BaljuPrice, "
                    sSql = sSql & " Cha_BaljuVat, Cha_BaljuConfirm, Cha_BaljuPay, Cha_BaljuNonpay, Cha_BaljuMisu, "
                    sSql = sSql & " Cha_BundleCode, Is_Misupram, Use_Yn, Is_upload, Daechul_Date, chk_temp) "
                    sSql = sSql & "VALUES ("
                    sSql = sSql & "" & CStr(mXid) & ","
                    ' Every value has its apostrophes doubled so it stays inside its quoted
                    ' literal, e.g. O'Neil becomes 'O''Neil'.
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_UPLOAD_SEQ").ToString, "'", "''") & "',"
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_VEN_CODE").ToString, "'", "''") & "',"    '거래처코드
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_BIZ_NO").ToString, "'", "''") & "',"    '사업자번호
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_BIZ_NAME").ToString, "'", "''") & "',"    '거래처명
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("DAT_ELEXT_ISSUE").ToString, "'", "''") & "',"    '발급일자(계산서작성일자
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_ELE_NO").ToString, "'", "''") & "',"    '전자계산서번호
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("AMT_REG_TAX").ToString, "'", "''") & "',"    '과세금액
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("AMT_ELETAX").ToString, "'", "''") & "',"    '부가세
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_OWN_CODE").ToString, "'", "''") & "',"    '거래처 전자계산서
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_OWN_NAME").ToString, "'", "''") & "',"    '품목명
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("AMT_QTY").ToString, "'", "''") & "',"    '품목수량
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("CRE_ITEM").ToString, "'", "''") & "',"    '규격
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("CRE_UNIT_PRICE").ToString, "'", "''") & "',"    '단가
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("AMT_SUPPLY").ToString, "'", "''") & "',"    '공급가
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("AMT_SUMTAX").ToString, "'", "''") & "',"    '세액
                    sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("DAT_EXEC").ToString, "'", "''") & "',"    '지급(예정)일자
                    ' The row is stamped with today's date in yyyy-MM-dd form, not with a date
                    ' taken from the result file.
                    sSql = sSql & "'" & System.DateTime.Now.ToString("yyyy-MM-dd") & "',"
                    sSql = sSql & "'','N',"
                    sSql = sSql & "'N',"
                    sSql = sSql & "'')"

                    cmd = conn.CreateCommand
                    cmd.CommandText = sSql

                    ' ExecuteScalar returns the first column of the SELECT's first row; when
                    ' there is no row it returns Nothing, which converts to 0 and leaves
                    ' isExist unchanged.
                    Dim iCommandRvalue As Integer = cmd.ExecuteScalar
                    If iCommandRvalue > 0 Then
                        isExist = True
                    End If
                Else
                    ' This branch is chosen by an empty DAT_TRADE, while the tallies came from
                    ' rows with an empty DAT_EXEC, so a vendor code that has no tally slot
                    ' inserts nothing here.
                    Dim sasd As String = ds.Tables(2).Rows(iRow).Item("STR_VEN_CODE")
                    ' k starts at 1 to skip the placeholder slot, and each vendor code
                    ' occupies only one slot, so a row leads to at most one insert.
                    For k = 1 To lStr_DAT_EX.Length - 1
                        If sasd = lStr_DAT_EX(k) Then

                            sSql = "SELECT innerSql.DAECHUL_ID "
                            sSql = sSql + " FROM (SELECT T101.num_deal_id, T101.DAECHUL_ID " _
                                        + "        FROM (SELECT * FROM REG_DR_GAECHUL_HANGJOK  " _
                                        + "             WHERE Cha_SaupjaId='" + Replace(sasd, "'", "''") + "' AND Cha_SujinName='현금' AND XID='" + CStr(mXid) + "'"
                            ' The SELECT is limited to the vendor's existing '현금' rows whose
                            ' Num_Deal_Id is at most that vendor's tally; for vendor B with a
                            ' count of 1 the bound is '1'.
                            sSql = sSql + "             AND Num_Deal_Id<='" + CStr(lInt_DAT_EX(k)) + "'"
                            sSql = sSql + "             ) T101) innerSql "
                            sSql = sSql & "INSERT INTO REG_DR_GAECHUL_HANGJOK (XID, Num_Deal_Id, Daechul_Id, Cha_SaupjaId, Cha_SaupjaName, Cha_CheckSaupjaId, Cha_SujinName, "
                            sSql = sSql & " Cha_GaeName, Cha_WaeName, Cha_ItemName, Cha_BaljuName, Cha_BaljuDate, Cha_BaljuNum, Cha_BaljuCode, Cha_BaljuPrice, "
                            sSql = sSql & " Cha_BaljuVat, Cha_BaljuConfirm, Cha_BaljuPay, Cha_BaljuNonpay, Cha_BaljuMisu, "
                            sSql = sSql & " Cha_BundleCode, Is_Misupram, Use_Yn, Is_upload, Daechul_Date, chk_temp) "
                            sSql = sSql & "VALUES ("
                            sSql = sSql & "" & CStr(mXid) & ","
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_UPLOAD_SEQ").ToString, "'", "''") & "',"
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_VEN_CODE").ToString, "'", "''") & "',"    '거래처코드
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_BIZ_NO").ToString, "'", "''") & "',"    '사업자번호
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_BIZ_NAME").ToString, "'", "''") & "',"    '거래처명
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("DAT_ELEXT_ISSUE").ToString, "'", "''") & "',"    '발급일자(계산서작성일자
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_ELE_NO").ToString, "'", "''") & "',"    '전자계산서번호
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("AMT_REG_TAX").ToString, "'", "''") & "',"    '과세금액
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("AMT_ELETAX").ToString, "'", "''") & "',"    '부가세
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_OWN_CODE").ToString, "'", "''") & "',"    '거래처 전자계산서
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("STR_OWN_NAME").ToString, "'", "''") & "',"    '품목명
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("AMT_QTY").ToString, "'", "''") & "',"    '품목수량
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("CRE_ITEM").ToString, "'", "''") & "',"    '규격
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("CRE_UNIT_PRICE").ToString, "'", "''") & "',"    '단가
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("AMT_SUPPLY").ToString, "'", "''") & "',"    '공급가
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("AMT_SUMTAX").ToString, "'", "''") & "',"    '세액
                            sSql &= "'" & Replace(ds.Tables(2).Rows(iRow).Item("DAT_EXEC").ToString, "'", "''") & "',"    '지급(예정)일자
                            sSql = sSql & "'" & System.DateTime.Now.ToString("yyyy-MM-dd") & "',"
                            sSql = sSql & "'','N',"
                            sSql = sSql & "'N',"
                            sSql = sSql & "'')"

                            cmd = conn.CreateCommand
                            cmd.CommandText = sSql

                            ' The scalar from the cash branch is not used, so isExist is never
                            ' set by cash rows.
                            Dim iCommandRvalue As Integer = cmd.ExecuteScalar
                        End If

                    Next

                End If
            Next
            ' The message box blocks until it is dismissed, so the file cleanup and the
            ' history entry run only after the user closes it.
            MsgBox("총 :  " & iAlFound.ToString)

            Me.lbPer.Text = ir.ToString & "%"
        Else
            isErrorExist = True
        End If
        Finally
            conn.Close()
        End Try

        ' Every *.xml file directly in landefenFolderPath is removed, not only resultFilePath;
        ' subfolders are left untouched.
        If isKeepXmlFile = False Then
            Dim sFile_ As String
            For Each sFile_ In Directory.GetFiles(landefenFolderPath, "*.xml", SearchOption.TopDirectoryOnly)
                File.Delete(sFile_)
            Next
        End If

        히스토리저장(mBizNo, mXid, 31, 0, config.xID & ":" & Dns.GetHostName(), "데이터 전송성공. 여신아이디:" & Me.lb여신아이디.Text & " 건수:" & iAlFound.ToString, J_DateFormat(mStartDate), J_DateFormat(mEndDate))

        ' 다음None is reached on every path that got past the early exits above, including the
        ' one where STR_MED_051 was missing.
        Call 다음None()

    End Sub

End Class
