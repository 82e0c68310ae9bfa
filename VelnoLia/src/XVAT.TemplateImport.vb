Partial Public Class XVAT
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' When a is True the template comes from the fixed path and no count is shown; when a is False
    ''' the user picks the file and the saved-row count is reported. Either way, each checked row
    ''' becomes one INSERT into C_CRA over a single connection, and F읽기 runs only if every insert
    ''' succeeded.
    ''' </summary>
    Private Sub avmg(ByVal a As Boolean)
        ' Returns before any file or database work when this submenu check fails.
        If Not lic.submenu(5600400, config.MainSystem) Then Exit Sub

        Dim i, n As Integer
        Dim dR As System.Windows.Forms.DialogResult
        Dim cn As System.Data.OleDb.OleDbConnection
        Dim cmd As System.Data.OleDb.OleDbCommand

        ' The spread and sheet exist only in memory and are never shown; they just hold the loaded
        ' template rows. Text cells are the default so each cell's Text is what gets bound below.
        Dim vSpd As New FarPoint.Win.Spread.FpSpread
        Dim vSht As New FarPoint.Win.Spread.SheetView
        vSpd.Sheets.Add(vSht)
        vSht.DefaultStyle.CellType = util_Farpoint.TxtCell

        ' The wrapper takes f's field settings before the XML is loaded, so the loaded sheet is
        ' set up the same way f describes.
        f복사파일 = New fp유틸(vSpd)
        f복사파일.spFIELD = f.spFIELD
        f복사파일.spEXTEND = f.spEXTEND
        f복사파일.fp정의(False, True)

        If a Then
            Try
                ' A load failure is shown and the method ends before the database is touched.
                FarPoint.Win.Spread.Model.SpreadSerializer.OpenXml(vSpd, "C:\dr-c\mdb\" + "국세청TEMPLATE.xml")
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Else
            Dim dlg As New System.Windows.Forms.OpenFileDialog
            dlg.FileName = "국세청TEMPLATE.xml"
            dlg.Filter = "xml files (*.xml)|*.xml"
            dR = dlg.ShowDialog()
            ' Cancelling the dialog, or confirming a blank name, ends the method without any
            ' message.
            If dR = System.Windows.Forms.DialogResult.OK AndAlso dlg.FileName.Trim <> "" Then
                Try
                    FarPoint.Win.Spread.Model.SpreadSerializer.OpenXml(vSpd, dlg.FileName)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            Else
                Exit Sub
            End If
        End If

        ' An empty sheet stops here, so the connection below is opened only when there are rows to
        ' examine.
        If vSht.RowCount = 0 Then
            MsgBox("엑셀파일을 찾을수 없습니다")
            Exit Sub
        End If

        ' One connection serves every insert; it is closed on the first failed insert, after the
        ' loop ends, or when reading a row throws.
        cn = New System.Data.OleDb.OleDbConnection(ConnStr)
        cn.Open()
        Try
        cmd = cn.CreateCommand
        ' OLE DB binds ? placeholders by position, not by name, so the order these parameters are
        ' added must match the column order in the INSERT below. There are 66 columns and 66
        ' parameters; the names only let the loop set values by key.
        cmd.Parameters.Add("CD_CMP", OleDb.OleDbType.VarChar, 10)
        cmd.Parameters.Add("SEQ", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("WORK", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("DT_ACCT", OleDb.OleDbType.Decimal)
        cmd.Parameters.Add("DT_TAX", OleDb.OleDbType.Decimal)
        cmd.Parameters.Add("TP_TAX", OleDb.OleDbType.VarChar, 5)
        cmd.Parameters.Add("TP_MAECH", OleDb.OleDbType.VarChar, 5)
        cmd.Parameters.Add("NO_COMP", OleDb.OleDbType.VarChar, 13)
        cmd.Parameters.Add("NO_IRUKWAN", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("ID_ING1", OleDb.OleDbType.VarChar, 30)
        cmd.Parameters.Add("ID_ING2", OleDb.OleDbType.VarChar, 20)
        cmd.Parameters.Add("ID_ING3", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("ID_ING4", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("ID_ING5", OleDb.OleDbType.VarChar, 80)
        cmd.Parameters.Add("ID_ING6", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("NO_COLLECT", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("SUPPLY1", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("SUPPLY2", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("SUPPLY3", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("SUPPLY4", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("SUPPLY5", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("SUPPLY6", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("SUPPLY7", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("SUPPLY8", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("SUPPLY9", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("SUPPLY10", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("SUPPLY11", OleDb.OleDbType.VarChar, 255)
        cmd.Parameters.Add("SUPPLY12", OleDb.OleDbType.VarChar, 255)

        For i = 1 To 4
            cmd.Parameters.Add("C_CD_ACCT_CR" + PSTR(i), OleDb.OleDbType.VarChar, 10)
            cmd.Parameters.Add("C_NM_ACCT_CR" + PSTR(i), OleDb.OleDbType.VarChar, 50)
            cmd.Parameters.Add("C_ACCT_NO_CR" + PSTR(i), OleDb.OleDbType.VarChar, 30)
            cmd.Parameters.Add("C_AM_SELL_CR" + PSTR(i), OleDb.OleDbType.Decimal)
            cmd.Parameters.Add("C_AM_VAT_CR" + PSTR(i), OleDb.OleDbType.Decimal)
            cmd.Parameters.Add("C_CNT_CR" + PSTR(i), OleDb.OleDbType.Decimal)
            cmd.Parameters.Add("C_AM_SUMIP_CR" + PSTR(i), OleDb.OleDbType.Decimal)
            cmd.Parameters.Add("C_CD_AGREE_CR" + PSTR(i), OleDb.OleDbType.VarChar, 50)
        Next

        ' These four are declared without a size, unlike the other text parameters.
        cmd.Parameters.Add("M_AM_SELL_SUMIP", OleDb.OleDbType.VarChar)
        cmd.Parameters.Add("M_AM_VAT_SUMIP", OleDb.OleDbType.VarChar)
        cmd.Parameters.Add("M_MARK", OleDb.OleDbType.VarChar)
        cmd.Parameters.Add("M_DC_REMARK", OleDb.OleDbType.VarChar)

        ' NO_KEY and MEMO are added last because they are also the last two columns in the INSERT.
        cmd.Parameters.Add("NO_KEY", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("MEMO", OleDb.OleDbType.VarChar, 255)

        With vSht
            ' A row is saved only when its first column holds True. n counts saved rows and is
            ' incremented before the insert runs.
            For i = 0 To .RowCount - 1
                If .Cells(i, 0).Value = True Then
                    n += 1

                    ' Every column index in this block is whatever f.pos returns for the given
                    ' header name, so the template headers must carry exactly these names.
                    cmd.Parameters("CD_CMP").Value = .Cells(i, f.pos("회사코드", True, True)).Text
                    cmd.Parameters("SEQ").Value = .Cells(i, f.pos("SEQ", True, True)).Text
                    ' Every row in a run gets the same WORK value, taken from the public field
                    ' when the row is written.
                    cmd.Parameters("WORK").Value = WORK

                    cmd.Parameters("DT_ACCT").Value = drVAL(.Cells(i, f.pos("전표입력날짜", True, True)).Text, True)
                    cmd.Parameters("DT_TAX").Value = drVAL(.Cells(i, f.pos("승인번호", True, True)).Text, True)
                    cmd.Parameters("TP_TAX").Value = drLEFT(.Cells(i, f.pos("매입매출", True, True)).Text, 5)
                    cmd.Parameters("TP_MAECH").Value = .Cells(i, f.pos("매입매출1", True, True)).Text
                    cmd.Parameters("NO_COMP").Value = .Cells(i, f.pos("사업자번호", True, True)).Text

                    ' The issuer text becomes a code. An empty cell gives 0 and exactly 당해 gives
                    ' 1. Any other text gives 2, including 당해 with a stray space.
                    Dim game As String = .Cells(i, f.pos("당해사업자로부터발급받았는지", True, True)).Text

                    If game = "" Then
                        cmd.Parameters("NO_IRUKWAN").Value = 0
                    ElseIf game = "당해" Then
                        cmd.Parameters("NO_IRUKWAN").Value = 1
                    Else
                        cmd.Parameters("NO_IRUKWAN").Value = 2
                    End If

                    cmd.Parameters("ID_ING1").Value = .Cells(i, f.pos("사업자명", True, True)).Text
                    cmd.Parameters("ID_ING2").Value = .Cells(i, f.pos("대표자성명", True, True)).Text
                    cmd.Parameters("ID_ING3").Value = .Cells(i, f.pos("사업장주소", True, True)).Text
                    cmd.Parameters("ID_ING4").Value = .Cells(i, f.pos("업태", True, True)).Text
                    cmd.Parameters("ID_ING5").Value = .Cells(i, f.pos("종목", True, True)).Text
                    cmd.Parameters("ID_ING6").Value = .Cells(i, f.pos("주민.외국인번호", True, True)).Text

                    ' Empty gives 1, 매입세액공제 gives 2, and 불공제 gives 4. Any other label gives 3, so
                    ' an unrecognised label is stored as 3 rather than rejected.
                    Select Case .Cells(i, f.pos("공제구분", True, True)).Text
                        Case ""
                            cmd.Parameters("NO_COLLECT").Value = 1
                        Case "매입세액공제"
                            cmd.Parameters("NO_COLLECT").Value = 2
                        Case "불공제"
                            cmd.Parameters("NO_COLLECT").Value = 4
                        Case Else
                            cmd.Parameters("NO_COLLECT").Value = 3
                    End Select

                    cmd.Parameters("SUPPLY1").Value = .Cells(i, f.pos("항목1", True, True)).Text
                    cmd.Parameters("SUPPLY2").Value = .Cells(i, f.pos("항목2", True, True)).Text
                    cmd.Parameters("SUPPLY3").Value = STRT(.Cells(i, f.pos("이건무슨항목", True, True)).Text, "-", "")
                    cmd.Parameters("SUPPLY4").Value = drLEFT(.Cells(i, f.pos("항목4", True, True)).Text, 1)
                    cmd.Parameters("SUPPLY5").Value = .Cells(i, f.pos("항목5", True, True)).Text
                    cmd.Parameters("SUPPLY6").Value = .Cells(i, f.pos("항목6", True, True)).Text
                    cmd.Parameters("SUPPLY7").Value = .Cells(i, f.pos("항목7", True, True)).Text
                    cmd.Parameters("SUPPLY8").Value = STRT(.Cells(i, f.pos("항목8", True, True)).Text, "-", "")
                    cmd.Parameters("SUPPLY9").Value = .Cells(i, f.pos("항목9", True, True)).Text
                    cmd.Parameters("SUPPLY10").Value = .Cells(i, f.pos("항목10", True, True)).Text
                    cmd.Parameters("SUPPLY11").Value = .Cells(i, f.pos("항목11", True, True)).Text
                    cmd.Parameters("SUPPLY12").Value = .Cells(i, f.pos("항목12", True, True)).Text

                    ' The four account lines are read by adding the suffix 1 to 4 to each header
                    ' name. For example, ii = 3 reads 공급가액3 into C_AM_SELL_CR3 and 적요3 into
                    ' C_CD_AGREE_CR3.
                    For ii As Integer = 1 To 4
                        cmd.Parameters("C_CD_ACCT_CR" + PSTR(ii)).Value = .Cells(i, f.pos("계정과목코드" + PSTR(ii), True, True)).Text
                        cmd.Parameters("C_NM_ACCT_CR" + PSTR(ii)).Value = .Cells(i, f.pos("계정과목명" + PSTR(ii), True, True)).Text
                        cmd.Parameters("C_ACCT_NO_CR" + PSTR(ii)).Value = .Cells(i, f.pos("관리항목코드" + PSTR(ii), True, True)).Text
                        cmd.Parameters("C_AM_SELL_CR" + PSTR(ii)).Value = drVAL(.Cells(i, f.pos("공급가액" + PSTR(ii), True, True)).Text, True)
                        cmd.Parameters("C_AM_VAT_CR" + PSTR(ii)).Value = drVAL(.Cells(i, f.pos("부가세" + PSTR(ii), True, True)).Text, True)
                        cmd.Parameters("C_CNT_CR" + PSTR(ii)).Value = drVAL(.Cells(i, f.pos("CNT" + PSTR(ii), True, True)).Text, True)
                        cmd.Parameters("C_AM_SUMIP_CR" + PSTR(ii)).Value = drVAL(.Cells(i, f.pos("합계금액" + PSTR(ii), True, True)).Text, True)
                        cmd.Parameters("C_CD_AGREE_CR" + PSTR(ii)).Value = .Cells(i, f.pos("적요" + PSTR(ii), True, True)).Text
                    Next

                    cmd.Parameters("M_AM_SELL_SUMIP").Value = drVAL(.Cells(i, f.pos("합계금액", True, True)).Text, True)
                    cmd.Parameters("M_AM_VAT_SUMIP").Value = drVAL(.Cells(i, f.pos("합계세액", True, True)).Text, True)

                    ' These two values go through drVAL the same way as the amounts above, even
                    ' though their parameters are text.
                    cmd.Parameters("M_MARK").Value = drVAL(.Cells(i, f.pos("합계수정사유", True, True)).Text, True)
                    cmd.Parameters("M_DC_REMARK").Value = drVAL(.Cells(i, f.pos("가산세액", True, True)).Text, True)

                    ' Only the exact text 수정계산서 sets NO_KEY to 2. A blank cell or any other text
                    ' gives 1.
                    Select Case .Cells(i, f.pos("수정계산서여부", True, True)).Text
                        Case "수정계산서"
                            cmd.Parameters("NO_KEY").Value = 2
                        Case Else
                            cmd.Parameters("NO_KEY").Value = 1
                    End Select

                    cmd.Parameters("MEMO").Value = drLEFT(.Cells(i, f.pos("회계날짜", True, True)).Text, 12)

                    ' This command text is identical on every row; only the parameter values
                    ' change between executions.
                    cmd.CommandText = "INSERT INTO C_CRA " _
                                + "(CD_CMP, SEQ, WORK, DT_ACCT, DT_TAX, TP_TAX, TP_MAECH, NO_COMP, NO_IRUKWAN, ID_ING1, ID_ING2, ID_ING3, " _
                                + "ID_ING4, ID_ING5, ID_ING6, NO_COLLECT, SUPPLY1, " _
                                + "SUPPLY2, SUPPLY3, SUPPLY4, SUPPLY5, SUPPLY6, " _
                                + "SUPPLY7, SUPPLY8, SUPPLY9, SUPPLY10, SUPPLY11, " _
                                + "SUPPLY12, C_CD_ACCT_CR1, C_NM_ACCT_CR1, C_ACCT_NO_CR1, C_AM_SELL_CR1, " _
                                + "C_AM_VAT_CR1, C_CNT_CR1, C_AM_SUMIP_CR1, C_CD_AGREE_CR1, C_CD_ACCT_CR2, " _
                                + "C_NM_ACCT_CR2, C_ACCT_NO_CR2, C_AM_SELL_CR2, C_AM_VAT_CR2, C_CNT_CR2, " _
                                + "C_AM_SUMIP_CR2, C_CD_AGREE_CR2, C_CD_ACCT_CR3, C_NM_ACCT_CR3, C_ACCT_NO_CR3, " _
                                + "C_AM_SELL_CR3, C_AM_VAT_CR3, C_CNT_CR3, C_AM_SUMIP_CR3, C_CD_AGREE_CR3, " _
                                + "C_CD_ACCT_CR4, C_NM_ACCT_CR4, C_ACCT_NO_CR4, C_AM_SELL_CR4, " _
                                + "C_AM_VAT_CR4, C_CNT_CR4, C_AM_SUMIP_CR4, C_CD_AGREE_CR4, " _
                                + "M_AM_SELL_SUMIP, M_AM_VAT_SUMIP, " _
                                + "M_MARK, M_DC_REMARK, NO_KEY, MEMO) " _
                                + "VALUES (" + REPL("?, ", 17) + REPL("?, ", 11) + REPL("?, ", 32) + REPL("?, ", 5) + "?)"

                    ' On a failed insert the connection is closed and the method ends. Rows
                    ' already inserted in this run stay in C_CRA, no count is shown and F읽기 is not
                    ' called.
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End If
            Next

            ' The count is shown only on the file-dialog path; loads from the fixed path finish
            ' without a message.
            If a = False Then
                MsgBox(n & "건이 입력 되었습니다")
            End If
        End With
        Finally
            cn.Close()
        End Try

        ' This call is reached only when every checked row was inserted; every earlier exit skips
        ' it.
        F읽기("")

    End Sub

End Class
