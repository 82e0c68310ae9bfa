Imports VelnoLia.util
Imports FarPoint.Win.Spread

Partial Module VatUtil

    ''' <summary>
    ''' Saves spreadsheet row nRow as one header record and returns True, or returns False after
    ''' showing an error. autokey works both ways: a positive value is taken as the key of an
    ''' existing record, and otherwise it receives the key of the newly inserted record. al실거래전표
    ''' then replaces the line items stored under that key. InWorkKind only chooses the tday value.
    ''' Each cell is found by column name through f.pos and read as text from fps.
    ''' </summary>
    Public Function F계산서발행기록(ByVal InWorkKind As Integer, ByVal fps As FarPoint.Win.Spread.SheetView, ByVal f As fp유틸, ByVal nRow As Integer, ByRef autokey As Integer, ByVal al실거래전표 As ArrayList) As Boolean
        Dim i As Object
        ' The method opens one connection per call and closes it before each Return. The header
        ' statement, the identity query and the line-item statements all run on this same
        ' connection.
        Dim cn As New OleDb.OleDbConnection(VelnoLia.config.ConnStr)

        cn.Open()
        Dim cm As OleDb.OleDbCommand = cn.CreateCommand

        ' OleDb binds the ? placeholders by position, not by name. The order in which parameters
        ' are added here and in the loop below must therefore match the INSERT column list
        ' exactly. That is 30 single fields, then 4 × 8 item fields, then 5 more, for 67 in all,
        ' which is also the placeholder count.
        cm.Parameters.Add("@rps_key", OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add("@com", OleDb.OleDbType.Integer)
        cm.Parameters.Add("@tax_kind", OleDb.OleDbType.VarChar, 10)
        cm.Parameters.Add("@drive_kind", OleDb.OleDbType.Integer)
        cm.Parameters.Add("@tday", OleDb.OleDbType.Integer)
        cm.Parameters.Add("@svat1", OleDb.OleDbType.Decimal)
        cm.Parameters.Add("@svat2", OleDb.OleDbType.Decimal)
        cm.Parameters.Add("@svat3", OleDb.OleDbType.VarChar, 5)
        cm.Parameters.Add("@svat4", OleDb.OleDbType.VarChar, 5)
        cm.Parameters.Add("@sbiz_no", OleDb.OleDbType.VarChar, 13)
        cm.Parameters.Add("@svat5", OleDb.OleDbType.Integer)
        cm.Parameters.Add("@sup_corp_name", OleDb.OleDbType.VarChar, 70)
        cm.Parameters.Add("@ceo_name", OleDb.OleDbType.VarChar, 20)
        cm.Parameters.Add("@svat6", OleDb.OleDbType.VarChar, 40)
        cm.Parameters.Add("@svat7", OleDb.OleDbType.VarChar, 40)
        cm.Parameters.Add("@bizitem", OleDb.OleDbType.VarChar, 150)
        cm.Parameters.Add("@bizpart", OleDb.OleDbType.VarChar, 40)
        cm.Parameters.Add("@svat8", OleDb.OleDbType.Integer)
        cm.Parameters.Add("@sstaff", OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add("@stel", OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add("@sstaff2", OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add("@stel2", OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add("@svat9", OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add("@bcustomer", OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add("@bsu", OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add("@bzucha", OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add("@bcontact", OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add("@btel", OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add("@baddr", OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add("@el_serial_no", OleDb.OleDbType.VarChar, 255)

        ' Adds the eight fields for item 1, then the eight for item 2, and so on up to item 4. The
        ' resulting order is nada1…sstatus1, nada2…, which is the order of the INSERT columns.
        For i = 1 To 4
            cm.Parameters.Add("@nada" & PSTR(i), OleDb.OleDbType.VarChar, 10)
            cm.Parameters.Add("@sada" & PSTR(i), OleDb.OleDbType.VarChar, 50)
            cm.Parameters.Add("@sdanga" & PSTR(i), OleDb.OleDbType.VarChar, 30)
            cm.Parameters.Add("@nsuryang" & PSTR(i), OleDb.OleDbType.Decimal)
            cm.Parameters.Add("@nprice" & PSTR(i), OleDb.OleDbType.Decimal)
            cm.Parameters.Add("@gongg" & PSTR(i), OleDb.OleDbType.Decimal)
            cm.Parameters.Add("@servat" & PSTR(i), OleDb.OleDbType.Decimal)
            cm.Parameters.Add("@sstatus" & PSTR(i), OleDb.OleDbType.VarChar, 4)
        Next
        cm.Parameters.Add("@vat1", OleDb.OleDbType.VarChar)
        cm.Parameters.Add("@vat2", OleDb.OleDbType.VarChar)
        cm.Parameters.Add("@vat3", OleDb.OleDbType.VarChar)
        cm.Parameters.Add("@vat4", OleDb.OleDbType.VarChar)
        cm.Parameters.Add("@tax_no", OleDb.OleDbType.VarChar, 255)
        With cm.Parameters
            ' Every value is taken from row nRow. Text columns go in as the raw cell text, and
            ' numeric columns are first passed through drVAL with True.
            .Item("@rps_key").Value = fps.Cells(nRow, f.pos("rps_key", True, True)).Text
            ' When SUBS of the tax_kind text with 11 and 1 returns "동", com is sent as 0. In every
            ' other case it is sent as the com cell run through drVAL.
            If SUBS(fps.Cells(nRow, f.pos("tax_kind", True, True)).Text, 11, 1) <> "동" Then
                .Item("@com").Value = drVAL(fps.Cells(nRow, f.pos("com", True, True)).Text, True)
            Else
                .Item("@com").Value = 0
            End If
            .Item("@tax_kind").Value = fps.Cells(nRow, f.pos("tax_kind", True, True)).Text
            .Item("@drive_kind").Value = drVAL(fps.Cells(nRow, f.pos("drive_kind", True, True)).Text, True)
            ' InWorkKind 1, 3 or 22 gives tday 1, and 2, 4 or 23 gives tday 2. Any other value
            ' matches neither case, so @tday is left with no value assigned.
            Select Case InWorkKind
                Case 1, 3, 22 '계산서매출
                    .Item("@tday").Value = 1
                Case 2, 4, 23 '계산서매입
                    .Item("@tday").Value = 2
            End Select
            .Item("@svat1").Value = drVAL(fps.Cells(nRow, f.pos("svat1", True, True)).Text, True)
            .Item("@svat2").Value = drVAL(fps.Cells(nRow, f.pos("svat2", True, True)).Text, True)
            .Item("@svat3").Value = fps.Cells(nRow, f.pos("svat3", True, True)).Text
            .Item("@svat4").Value = fps.Cells(nRow, f.pos("svat4", True, True)).Text
            .Item("@sbiz_no").Value = fps.Cells(nRow, f.pos("sbiz_no", True, True)).Text
            ' This maps the svat5 cell text to a code: "○" gives 0 and "소" gives 1. Any other
            ' text, including an empty cell, gives 2.
            Select Case fps.Cells(nRow, f.pos("svat5", True, True)).Text
                Case "○"
                    .Item("@svat5").Value = 0
                Case "소"
                    .Item("@svat5").Value = 1
                Case Else
                    .Item("@svat5").Value = 2
            End Select

            .Item("@sup_corp_name").Value = fps.Cells(nRow, f.pos("sup_corp_name", True, True)).Text
            .Item("@ceo_name").Value = fps.Cells(nRow, f.pos("ceo_name", True, True)).Text
            .Item("@svat6").Value = fps.Cells(nRow, f.pos("svat6", True, True)).Text
            .Item("@svat7").Value = fps.Cells(nRow, f.pos("svat7", True, True)).Text
            .Item("@bizitem").Value = fps.Cells(nRow, f.pos("bizitem", True, True)).Text
            .Item("@bizpart").Value = fps.Cells(nRow, f.pos("bizpart", True, True)).Text
            ' "일반" maps to 1, "조합" to 2 and "재개발" to 4. The fallback is 3, so an empty or
            ' unrecognised cell is stored as 3 rather than failing.
            Select Case fps.Cells(nRow, f.pos("svat8", True, True)).Text
                Case "일반"
                    .Item("@svat8").Value = 1
                Case "조합"
                    .Item("@svat8").Value = 2
                Case "재개발"
                    .Item("@svat8").Value = 4
                Case Else
                    .Item("@svat8").Value = 3
            End Select

            .Item("@sstaff").Value = fps.Cells(nRow, f.pos("sstaff", True, True)).Text
            .Item("@stel").Value = fps.Cells(nRow, f.pos("stel", True, True)).Text
            .Item("@sstaff2").Value = fps.Cells(nRow, f.pos("sstaff2", True, True)).Text
            ' Unlike the other contact fields, which go in unchanged, stel2 is passed through
            ' drLEFT with 1 before it is stored.
            .Item("@stel2").Value = drLEFT(fps.Cells(nRow, f.pos("stel2", True, True)).Text, 1)
            .Item("@svat9").Value = fps.Cells(nRow, f.pos("svat9", True, True)).Text

            .Item("@bcustomer").Value = fps.Cells(nRow, f.pos("bcustomer", True, True)).Text
            .Item("@bsu").Value = fps.Cells(nRow, f.pos("bsu", True, True)).Text
            .Item("@bzucha").Value = fps.Cells(nRow, f.pos("bzucha", True, True)).Text
            .Item("@bcontact").Value = fps.Cells(nRow, f.pos("bcontact", True, True)).Text
            .Item("@btel").Value = fps.Cells(nRow, f.pos("btel", True, True)).Text
            .Item("@baddr").Value = fps.Cells(nRow, f.pos("baddr", True, True)).Text
            .Item("@el_serial_no").Value = fps.Cells(nRow, f.pos("el_serial_no", True, True)).Text

            ' This fills the four item groups in the order in which their parameters were added.
            ' Quantity, price, gongg and servat go through drVAL, and the remaining four fields
            ' are stored as cell text.
            For i = 1 To 4
                .Item("@nada" & PSTR(i)).Value = fps.Cells(nRow, f.pos("nada" & PSTR(i), True, True)).Text
                .Item("@sada" & PSTR(i)).Value = fps.Cells(nRow, f.pos("sada" & PSTR(i), True, True)).Text
                .Item("@sdanga" & PSTR(i)).Value = fps.Cells(nRow, f.pos("sdanga" & PSTR(i), True, True)).Text
                .Item("@nsuryang" & PSTR(i)).Value = drVAL(fps.Cells(nRow, f.pos("nsuryang" & PSTR(i), True, True)).Text, True)
                .Item("@nprice" & PSTR(i)).Value = drVAL(fps.Cells(nRow, f.pos("nprice" & PSTR(i), True, True)).Text, True)
                .Item("@gongg" & PSTR(i)).Value = drVAL(fps.Cells(nRow, f.pos("gongg" & PSTR(i), True, True)).Text, True)
                .Item("@servat" & PSTR(i)).Value = drVAL(fps.Cells(nRow, f.pos("servat" & PSTR(i), True, True)).Text, True)
                .Item("@sstatus" & PSTR(i)).Value = fps.Cells(nRow, f.pos("sstatus" & PSTR(i), True, True)).Text
            Next

            ' vat1 to vat4 are read through drVAL, just like the other numeric fields.
            .Item("@vat1").Value = drVAL(fps.Cells(nRow, f.pos("vat1", True, True)).Text, True)
            .Item("@vat2").Value = drVAL(fps.Cells(nRow, f.pos("vat2", True, True)).Text, True)
            .Item("@vat3").Value = drVAL(fps.Cells(nRow, f.pos("vat3", True, True)).Text, True)
            .Item("@vat4").Value = drVAL(fps.Cells(nRow, f.pos("vat4", True, True)).Text, True)
            .Item("@tax_no").Value = fps.Cells(nRow, f.pos("tax_no", True, True)).Text
        End With

        ' 계산서매출매입사용.com update
        Try
            If autokey > 0 Then
                ' A positive autokey takes this branch, and no INSERT is run. The statement text
                ' contains no ? placeholders, so only autokey, which is concatenated into the
                ' text, determines what it writes. The same key is then used for the line items
                ' below.
                cm.CommandText = "update 계산서매출매입사용 set com = " & autokey
                cm.ExecuteNonQuery()
            Else
                ' Inserts the header with the 67 bound parameters. The column list and the
                ' placeholder groups line up as 11, 12, 7, 8, 8, 8, 8 and 5.
                cm.CommandText = "INSERT INTO 계산서매출매입사용(rps_key,com,tax_kind,drive_kind,tday,svat1,svat2,svat3,svat4,sbiz_no,svat5" _
                                 & ",sup_corp_name,ceo_name,svat6,svat7,bizitem,bizpart,svat8,sstaff,stel,sstaff2,stel2,svat9" _
                                 & ",bcustomer,bsu,bzucha,bcontact,btel,baddr,el_serial_no" _
                                 & ",nada1,sada1,sdanga1,nsuryang1,nprice1,gongg1,servat1,sstatus1" _
                                 & ",nada2,sada2,sdanga2,nsuryang2,nprice2,gongg2,servat2,sstatus2" _
                                 & ",nada3,sada3,sdanga3,nsuryang3,nprice3,gongg3,servat3,sstatus3" _
                                 & ",nada4,sada4,sdanga4,nsuryang4,nprice4,gongg4,servat4,sstatus4" _
                                 & ",vat1,vat2,vat3,vat4,tax_no" _
                                 & ") values (" _
                                 & "?,?,?,?,?,?,?,?,?,?,?" _
                                 & ",?,?,?,?,?,?,?,?,?,?,?,?" _
                                 & ",?,?,?,?,?,?,?" _
                                 & ",?,?,?,?,?,?,?,?" _
                                 & ",?,?,?,?,?,?,?,?" _
                                 & ",?,?,?,?,?,?,?,?" _
                                 & ",?,?,?,?,?,?,?,?" _
                                 & ",?,?,?,?,? )"
                cm.ExecuteNonQuery()

                cm.CommandText = "select @@IDENTITY"
                ' @@IDENTITY gives the last identity value generated on this connection, which is
                ' why the query runs on cn straight after the INSERT. The result is written back
                ' to the ByRef autokey. For example, if the new row gets key 57, the caller sees
                ' autokey = 57, and every line item below gets parent_no 57.
                autokey = CInt(cm.ExecuteScalar)
            End If
        Catch e As Exception
            ' If the header UPDATE, INSERT or identity query fails, the connection is closed. The
            ' user is then shown the error message followed by the SQL text, and False is returned
            ' before any line item is touched.
            cn.Close()
            MsgBox(e.Message & vbCrLf & cm.CommandText, MsgBoxStyle.Critical, "Query 에러")
            Return False
        End Try

        '실거래전표insert
        If al실거래전표.Count > 0 Then
            ' This point is reached only when at least one slip was passed in. With an empty list,
            ' the line items stored for this key are neither deleted nor changed. The old items
            ' are found by matching parent_no against autokey, and the key is concatenated into the SQL
            ' text.
            cm = cn.CreateCommand
            cm.CommandText = "delete from 계산서매출매입사용품목 where parent_no = " & autokey
            Debug.WriteLine(cm.CommandText)
            Try
                cm.ExecuteNonQuery()
            Catch ex As Exception
                cn.Close()
                MsgBox(ex.Message & vbCrLf & cm.CommandText, MsgBoxStyle.Critical, "Query 에러")
                Return False
            End Try

            '계산서매출매입사용품목insert
            Dim cmDetail As OleDb.OleDbCommand = cn.CreateCommand
            ' The nine parameters are created once and reused for every slip. Each pass overwrites
            ' all nine values before executing, so nothing from the previous slip is carried over.
            cmDetail.Parameters.Add("@parent_no", OleDb.OleDbType.Integer)
            cmDetail.Parameters.Add("@sealdate", OleDb.OleDbType.VarChar, 10)
            cmDetail.Parameters.Add("@sealitem", OleDb.OleDbType.VarChar, 255)
            cmDetail.Parameters.Add("@sealjukyo", OleDb.OleDbType.VarChar, 255)
            cmDetail.Parameters.Add("@ssuryang1", OleDb.OleDbType.Decimal)
            cmDetail.Parameters.Add("@ssuryang2", OleDb.OleDbType.Decimal)
            cmDetail.Parameters.Add("@sprice", OleDb.OleDbType.Decimal)
            cmDetail.Parameters.Add("@thprice", OleDb.OleDbType.Decimal)
            cmDetail.Parameters.Add("@memo", OleDb.OleDbType.VarChar, 255)
            ' Each element is read as an indexed list, and its positions 1 to 8 go, in order, to
            ' sealdate through memo. Position 0 is never read, and every row gets the same
            ' parent_no, autokey.
            For i = 0 To (al실거래전표.Count - 1)
                cmDetail.Parameters("@parent_no").Value = autokey
                cmDetail.Parameters("@sealdate").Value = al실거래전표(i)(1)
                cmDetail.Parameters("@sealitem").Value = al실거래전표(i)(2)
                cmDetail.Parameters("@sealjukyo").Value = al실거래전표(i)(3)
                cmDetail.Parameters("@ssuryang1").Value = al실거래전표(i)(4)
                cmDetail.Parameters("@ssuryang2").Value = al실거래전표(i)(5)
                cmDetail.Parameters("@sprice").Value = al실거래전표(i)(6)
                cmDetail.Parameters("@thprice").Value = al실거래전표(i)(7)
                cmDetail.Parameters("@memo").Value = al실거래전표(i)(8)

                cmDetail.CommandText = "INSERT INTO 계산서매출매입사용품목(parent_no,sealdate,sealitem,sealjukyo,ssuryang1,ssuryang2,sprice,thprice,memo) " _
                    & "values (?,?,?,?,?,?,?,?,?)"
                Try
                    ' There is no transaction here. Rows inserted in earlier passes, and the
                    ' delete above, stay in effect when a later slip fails.
                    cmDetail.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message & vbCrLf & cmDetail.CommandText, MsgBoxStyle.Critical, "Query 에러")
                    cn.Close()
                    ' The report text joins the index directly after "insert1". For example, a
                    ' failure at i = 2 out of 5 slips gives "계산서매출매입사용품목insert12아이템갯수5".
                    F에러리포트("계산서매출매입사용품목insert1" & i & "아이템갯수" & al실거래전표.Count, "F계산서발행기록", False)
                    Return False
                End Try
            Next
        End If

        ' Reaching this point means the header was saved and every slip in the list was inserted
        ' under autokey.
        cn.Close()
        Return True
    End Function

End Module
