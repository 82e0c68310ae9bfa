Imports VelnoLia.util
Partial Module VatUtil

    ''' <summary>
    ''' Fills one command's parameters from grid row nRow of FPS. It then updates TB_BILL_INFO when
    ''' autokey is positive, or inserts a row and writes the new key back to autokey. If al실거래전표 has
    ''' entries, it then replaces that bill's TB_BILL_REAL rows. The result is an empty string on
    ''' success, or an error text with the exception message and the SQL that failed. The caller
    ''' gets the saved key only through autokey.
    ''' </summary>
    Public Function F계산서발행기록(ByVal oDr As Dr_Web, ByVal InWorkKind As Integer, ByVal FPS As Cfps, ByVal nRow As Integer, ByRef autokey As Integer, ByVal al실거래전표 As ArrayList) As String
        Dim sql As String
        Dim i As Object
        Dim cmd As OleDb.OleDbCommand
        ' One command carries every bill parameter, so the same values serve whichever UPDATE or
        ' INSERT text is chosen below. All parameters are added first and given values afterwards,
        ' because a value can only be set on a name that has already been added.
        cmd = oDr.Conn.CreateCommand
        With cmd.Parameters
            .Add("@nCardCode", OleDb.OleDbType.VarChar, 255)
            .Add("@nWorkKind", OleDb.OleDbType.Integer)
            .Add("@dRegDate", OleDb.OleDbType.VarChar, 10)
            .Add("@nIsBook", OleDb.OleDbType.Integer)

            .Add("@nBillKind", OleDb.OleDbType.Integer)
            .Add("@nAmount_Temp", OleDb.OleDbType.Decimal)
            .Add("@nVat_Temp", OleDb.OleDbType.Decimal)

            .Add("@bMaketCode", OleDb.OleDbType.VarChar, 5)
            .Add("@bMaketCode_Origin", OleDb.OleDbType.VarChar, 5)
            .Add("@bLicence", OleDb.OleDbType.VarChar, 13)
            .Add("@bNation", OleDb.OleDbType.Integer)

            .Add("@bComp", OleDb.OleDbType.VarChar, 70)
            .Add("@bCeo", OleDb.OleDbType.VarChar, 20)
            .Add("@bCompType", OleDb.OleDbType.VarChar, 40)
            .Add("@bCompClass", OleDb.OleDbType.VarChar, 40)
            .Add("@bAdress", OleDb.OleDbType.VarChar, 150)
            .Add("@bTel", OleDb.OleDbType.VarChar, 40)
            .Add("@nItemCount", OleDb.OleDbType.Integer)

            .Add("@sMaketName", OleDb.OleDbType.VarChar, 255)
            .Add("@sLicence", OleDb.OleDbType.VarChar, 255)
            .Add("@sCeoName", OleDb.OleDbType.VarChar, 255)
            .Add("strDanmi", OleDb.OleDbType.VarChar, 255)
            .Add("strVAT", OleDb.OleDbType.VarChar, 255)
            .Add("strAmount", OleDb.OleDbType.VarChar, 255)
            .Add("strTotalAmount", OleDb.OleDbType.VarChar, 255)
            .Add("@nVAT", OleDb.OleDbType.VarChar, 255)
            .Add("@nTAX", OleDb.OleDbType.VarChar, 255)
            .Add("@nTAXSKIP", OleDb.OleDbType.VarChar, 255)
            .Add("@nTotalAmount", OleDb.OleDbType.VarChar, 255)
            .Add("@sBookNumber", OleDb.OleDbType.VarChar, 255)

            ' The four item lines get the same parameter set, named with the suffix PSTR(i), so
            ' the value loop below can reach them by building the same names.
            For i = 1 To 4
                .Add("Date_" & PSTR(i), OleDb.OleDbType.VarChar, 10)
                .Add("ItemName_" & PSTR(i), OleDb.OleDbType.VarChar, 50)
                .Add("Standard_" & PSTR(i), OleDb.OleDbType.VarChar, 30)
                .Add("Cnt_" & PSTR(i), OleDb.OleDbType.Decimal)
                .Add("nPrice_" & PSTR(i), OleDb.OleDbType.Decimal)
                .Add("nItemAmount_" & PSTR(i), OleDb.OleDbType.Decimal)
                .Add("nItemVAT_" & PSTR(i), OleDb.OleDbType.Decimal)
                .Add("nItemTAX_" & PSTR(i), OleDb.OleDbType.VarChar, 4)
            Next

            .Add("@sEtc", OleDb.OleDbType.VarChar)
            .Add("@sFishermanName", OleDb.OleDbType.VarChar)
            .Add("@sFishermanPhone", OleDb.OleDbType.VarChar)
            .Add("@bSend", OleDb.OleDbType.VarChar)


            .Add("@nAmount", OleDb.OleDbType.VarChar, 255)


            .Item("@nCardCode").Value = FPS.Cells(nRow, FPS.Pos("nCardCode")).Text
            ' When SUBS applied to the date cell with 11 and 1 yields "*", the grid's work kind is
            ' ignored and 0 is stored; any other result stores the nWorkKind cell converted
            ' through drVAL.
            If SUBS(FPS.Cells(nRow, FPS.Pos("dRegDate")).Text, 11, 1) <> "*" Then
                .Item("@nWorkKind").Value = drVAL(FPS.Cells(nRow, FPS.Pos("nWorkKind")).Text, True)
            Else
                .Item("@nWorkKind").Value = 0
            End If
            .Item("@dRegDate").Value = FPS.Cells(nRow, FPS.Pos("dRegDate")).Text
            .Item("@nIsBook").Value = drVAL(FPS.Cells(nRow, FPS.Pos("nIsBook")).Text, True)

            ' Bill kind comes from the caller's InWorkKind, not from the grid: 1, 3 or 22 give 1,
            ' and 2, 4 or 23 give 2, so InWorkKind 23 stores 2. Any other value assigns nothing to
            ' @nBillKind here.
            Select Case InWorkKind
                Case 1, 3, 22 : .Item("@nBillKind").Value = 1 '1- 매출
                Case 2, 4, 23 : .Item("@nBillKind").Value = 2 '2- 매입
            End Select

            .Item("@nAmount_Temp").Value = drVAL(FPS.Cells(nRow, FPS.Pos("CalcAmount")).Text, True)
            .Item("@nVat_Temp").Value = drVAL(FPS.Cells(nRow, FPS.Pos("CalcVat")).Text, True)

            .Item("@bMaketCode").Value = FPS.Cells(nRow, FPS.Pos("bMaketCode")).Text
            .Item("@bMaketCode_Origin").Value = FPS.Cells(nRow, FPS.Pos("bMaketCode_Origin")).Text
            .Item("@bLicence").Value = FPS.Cells(nRow, FPS.Pos("bLicence")).Text
            ' Only the two exact texts map to 0 and 1; every other text, including an empty cell,
            ' stores 2.
            Select Case FPS.Cells(nRow, FPS.Pos("bNation")).Text
                Case "내국인" : .Item("@bNation").Value = 0
                Case "법인" : .Item("@bNation").Value = 1
                Case Else : .Item("@bNation").Value = 2 '외국인
            End Select
            .Item("@bComp").Value = FPS.Cells(nRow, FPS.Pos("bComp")).Text
            .Item("@bCeo").Value = FPS.Cells(nRow, FPS.Pos("bCeo")).Text
            .Item("@bCompType").Value = FPS.Cells(nRow, FPS.Pos("bCompType")).Text
            .Item("@bCompClass").Value = FPS.Cells(nRow, FPS.Pos("bCompClass")).Text
            .Item("@bAdress").Value = FPS.Cells(nRow, FPS.Pos("bAdress")).Text
            .Item("@bTel").Value = FPS.Cells(nRow, FPS.Pos("bTel")).Text

            ' The grid's item-count text is raised by one band: "0" stores 1, "1" stores 2, "3+"
            ' stores 4, and anything else, such as "2", "3" or an empty cell, stores 3.
            Dim sx = FPS.Cells(nRow, FPS.Pos("nItemCount")).Text
            Select Case sx
                Case "0" : .Item("@nItemCount").Value = 1
                Case "1" : .Item("@nItemCount").Value = 2
                Case "3+" : .Item("@nItemCount").Value = 4
                Case Else : .Item("@nItemCount").Value = 3 '2~3
            End Select

            .Item("@sMaketName").Value = FPS.Cells(nRow, FPS.Pos("sMaketName")).Text
            .Item("@sLicence").Value = FPS.Cells(nRow, FPS.Pos("sLicence")).Text

            .Item("@sEtc").Value = STRT(FPS.Cells(nRow, FPS.Pos("sEtc")).Text)
            .Item("@sFishermanName").Value = drLEFT(FPS.Cells(nRow, FPS.Pos("sFishermanName")).Text, 1)

            .Item("@sFishermanPhone").Value = FPS.Cells(nRow, FPS.Pos("sFishermanPhone")).Text
            .Item("@bSend").Value = FPS.Cells(nRow, FPS.Pos("bSend")).Text
            .Item("@sCeoName").Value = FPS.Cells(nRow, FPS.Pos("sCeoName")).Text

            .Item("@nAmount").Value = STRT(FPS.Cells(nRow, FPS.Pos("nAmount")).Text)

            .Item("strDanmi").Value = FPS.Cells(nRow, FPS.Pos("strDanmi")).Text
            .Item("strVAT").Value = FPS.Cells(nRow, FPS.Pos("strVAT")).Text
            .Item("strAmount").Value = FPS.Cells(nRow, FPS.Pos("strAmount")).Text
            .Item("strTotalAmount").Value = FPS.Cells(nRow, FPS.Pos("strTotalAmount")).Text
        End With
        ' All four item lines are read from their own suffixed grid columns even when fewer lines
        ' are in use; text cells go in as read, and numeric cells pass through drVAL.
        For i = 1 To 4
            cmd.Parameters("Date_" & PSTR(i)).Value = FPS.Cells(nRow, FPS.Pos("Date_" & PSTR(i))).Text
            cmd.Parameters("ItemName_" & PSTR(i)).Value = FPS.Cells(nRow, FPS.Pos("ItemName_" & PSTR(i))).Text
            cmd.Parameters("Standard_" & PSTR(i)).Value = FPS.Cells(nRow, FPS.Pos("Standard_" & PSTR(i))).Text
            cmd.Parameters("Cnt_" & PSTR(i)).Value = drVAL(FPS.Cells(nRow, FPS.Pos("Cnt_" & PSTR(i))).Text, True)
            cmd.Parameters("nPrice_" & PSTR(i)).Value = drVAL(FPS.Cells(nRow, FPS.Pos("nPrice_" & PSTR(i))).Text, True)
            cmd.Parameters("nItemAmount_" & PSTR(i)).Value = drVAL(FPS.Cells(nRow, FPS.Pos("nItemAmount_" & PSTR(i))).Text, True)
            cmd.Parameters("nItemVAT_" & PSTR(i)).Value = drVAL(FPS.Cells(nRow, FPS.Pos("nItemVAT_" & PSTR(i))).Text, True)
            cmd.Parameters("nItemTAX_" & PSTR(i)).Value = FPS.Cells(nRow, FPS.Pos("nItemTAX_" & PSTR(i))).Text
        Next


        cmd.Parameters("@nVAT").Value = drVAL(FPS.Cells(nRow, FPS.Pos("nVAT")).Text, True)
        cmd.Parameters("@nTAX").Value = drVAL(FPS.Cells(nRow, FPS.Pos("nTAX")).Text, True)
        cmd.Parameters("@nTAXSKIP").Value = drVAL(FPS.Cells(nRow, FPS.Pos("nTAXSKIP")).Text, True)
        cmd.Parameters("@nTotalAmount").Value = drVAL(FPS.Cells(nRow, FPS.Pos("nTotalAmount")).Text, True)

        cmd.Parameters("@sBookNumber").Value = FPS.Cells(nRow, FPS.Pos("sBookNumber")).Text
        Try

            ' A positive autokey means the bill already exists and is rewritten in place; zero or
            ' a negative value takes the insert path. The UPDATE leaves bMaketCode_Origin,
            ' nItemCount and the item-line columns other than nItemTAX_1 to nItemTAX_3 untouched,
            ' so edits to those cells reach the database only on insert.
            If autokey > 0 Then
                cmd.CommandText = "UPDATE TB_BILL_INFO SET " & _
                   " nCardCode = @nCardCode,nWorkKind = @nWorkKind,dRegDate = @dRegDate,nIsBook = @nIsBook, " & _
                  " nBillKind = @nBillKind,nAmount_Temp = @nAmount_Temp, nVat_Temp = @nVat_Temp, " & _
                  " bMaketCode = @bMaketCode, bLicence = @bLicence, bComp = @bComp, bCeo = @bCeo,bCompClass = @bCompClass,bCompType = @bCompType,bAdress = @bAdress,bLegalAddress = @bLegalAddress," & _
                 " bNation = @bNation,bTel = @bTel,sMaketName = @sMaketName,sLicence = @sLicence,sCeoName = @sCeoName,sCompAddress = @sCompAddress,sCompType = @sCompType,sCompClass = @sCompClass," & _
                  " sEtc = @sEtc, sFishermanName = @sFishermanName, sFishermanPhone = @sFishermanPhone, bSend = @bSend, sBookNumber = @sBookNumber,nItemTAX_1 = @nItemTAX_1,nItemTAX_2 = @nItemTAX_2,nItemTAX_3 = @nItemTAX_3," & _
                  " nAmount = @nAmount, nVAT = @nVAT, nTAX = @nTAX, nTAXSKIP = @nTAXSKIP, nTotalAmount = @nTotalAmount," & _
                  " strDanmi = @strDanmi, strVAT = @strVAT,strAmount = @strAmount, strTotalAmount = @strTotalAmount " & _
                  " WHERE nAutoKey = " & autokey

                ' The affected-row count is not checked, so an autokey that matches no row still
                ' goes on to the slip step.
                cmd.ExecuteNonQuery()
            Else
                ' The insert writes the columns the update sets, apart from the book number and
                ' the amount totals, plus the origin market code, the item count and all four item
                ' lines.
                sql = "INSERT INTO TB_BILL_INFO(nCardCode,nWorkKind,dRegDate,nIsBook,nBillKind,nAmount_Temp, nVat_Temp, " & _
                  " bMaketCode,bMaketCode_Origin,bLicence,bNation,bComp,bCeo,bCompClass,bCompType,bAdress,bLegalAddress,bTel,sMaketName,sLicence,sCeoName,sCompAddress,sCompType,sCompClass," & _
                  " nItemCount," & _
                   "Date_1,ItemName_1,Standard_1,Cnt_1,nPrice_1,nItemAmount_1,nItemVAT_1,nItemTAX_1," & _
                   "Date_2,ItemName_2,Standard_2,Cnt_2,nPrice_2,nItemAmount_2,nItemVAT_2,nItemTAX_2," & _
                   "Date_3,ItemName_3,Standard_3,Cnt_3,nPrice_3,nItemAmount_3,nItemVAT_3,nItemTAX_3," & _
                   "Date_4,ItemName_4,Standard_4,Cnt_4,nPrice_4,nItemAmount_4,nItemVAT_4,nItemTAX_4," & _
                  " sEtc,sFishermanName, sFishermanPhone,bSend,nAmount, strDanmi, strVAT, strAmount, strTotalAmount) " & _
                  " VALUES (@nCardCode,@nWorkKind,@dRegDate,@nIsBook,@nBillKind,@nAmount_Temp,@nVat_Temp, " & _
                  "@bMaketCode,@bMaketCode_Origin,@bLicence,@bNation,@bComp,@bCeo,@bCompClass,@bCompType,@bAdress,@bLegalAddress,@bTel,@sMaketName,@sLicence,@sCeoName,@sCompAddress,@sCompType,@sCompClass," & _
                   "@nItemCount," & _
                   "@Date_1,@ItemName_1,@Standard_1,@Cnt_1,@nPrice_1,@nItemAmount_1,@nItemVAT_1,@nItemTAX_1," & _
                   "@Date_2,@ItemName_2,@Standard_2,@Cnt_2,@nPrice_2,@nItemAmount_2,@nItemVAT_2,@nItemTAX_2," & _
                   "@Date_3,@ItemName_3,@Standard_3,@Cnt_3,@nPrice_3,@nItemAmount_3,@nItemVAT_3,@nItemTAX_3," & _
                   "@Date_4,@ItemName_4,@Standard_4,@Cnt_4,@nPrice_4,@nItemAmount_4,@nItemVAT_4,@nItemTAX_4," & _
                  " @sEtc,@sFishermanName,@sFishermanPhone,@bSend,@nAmount,@strDanmi, @strVAT, @strAmount,@strTotalAmount)"

                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
                ' This runs on the same connection straight after the insert, so it returns the
                ' key that insert generated. The key goes into the ByRef autokey, which both the
                ' slip rows below and the caller use. Any insert run on the connection between the
                ' two statements would change the key returned.
                cmd.CommandText = "SELECT @@IDENTITY"
                autokey = cmd.ExecuteScalar()
            End If
        Catch ex As Exception
            ' Both paths share this handler, so the message names whichever statement failed.
            ' Returning here means no slip rows are touched when the bill itself was not saved.
            Return "계산서 발행정보 기록 실패" & ex.Message & ": " & cmd.CommandText
        End Try

        ' An empty slip list leaves the bill's existing TB_BILL_REAL rows as they are; a non-empty
        ' list replaces all of them.
        If al실거래전표.Count > 0 Then

            ' A fresh command runs the delete without the bill parameters. It sits outside any
            ' Try, so a delete failure reaches the caller as an exception rather than an error
            ' string.
            cmd = oDr.Conn.CreateCommand
            cmd.CommandText = "DELETE FROM TB_BILL_REAL WHERE nAutokey_Bill = " & autokey
            cmd.ExecuteNonQuery()

            ' cmd2 is built once and its parameter values are overwritten on every pass, so each
            ' insert sends only the current slip's values.
            Dim cmd2 = oDr.Conn.CreateCommand
            With cmd2.Parameters
                .Add("@nAutokey_Bill", OleDb.OleDbType.Integer)
                .Add("@dRegDate", OleDb.OleDbType.VarChar, 10)
                .Add("@sBookNumber", OleDb.OleDbType.VarChar, 255)
                .Add("@sRealBookNumber", OleDb.OleDbType.VarChar, 255)
                .Add("@nAmount", OleDb.OleDbType.Decimal)
                .Add("@nVAT", OleDb.OleDbType.Decimal)
                .Add("@nTAX", OleDb.OleDbType.Decimal)
                .Add("@nTAXSKIP", OleDb.OleDbType.Decimal)
                .Add("@bSuplyComp", OleDb.OleDbType.VarChar, 255)
            End With
            ' Each slip element is read at indices 1 to 8, in parameter order. Index 0 is never
            ' read, so every element needs at least nine entries.
            For i = 0 To al실거래전표.Count - 1
                cmd2.Parameters("@nAutokey_Bill").Value = autokey
                cmd2.Parameters("@dRegDate").Value = al실거래전표(i)(1)
                cmd2.Parameters("@sBookNumber").Value = al실거래전표(i)(2)
                cmd2.Parameters("@sRealBookNumber").Value = al실거래전표(i)(3)
                cmd2.Parameters("@nAmount").Value = al실거래전표(i)(4)
                cmd2.Parameters("@nVAT").Value = al실거래전표(i)(5)
                cmd2.Parameters("@nTAX").Value = al실거래전표(i)(6)
                cmd2.Parameters("@nTAXSKIP").Value = al실거래전표(i)(7)
                cmd2.Parameters("@bSuplyComp").Value = al실거래전표(i)(8)

                cmd2.CommandText = "INSERT INTO TB_BILL_REAL(" & _
                                   " nAutokey_Bill,dRegDate,sBookNumber,sRealBookNumber,nAmount,nVAT,nTAX,nTAXSKIP,bSuplyComp)" & _
                        " VALUES (@nAutokey_Bill,@dRegDate,@sBookNumber,@sRealBookNumber,@nAmount,@nVAT,@nTAX,@nTAXSKIP,@bSuplyComp)"
                ' A failing insert returns at once: slips before it stay inserted, slips after it
                ' are skipped, and the earlier delete has already run.
                Try
                    cmd2.ExecuteNonQuery()

                Catch ex As Exception
                    Return "계산서 발행정보 기록 실패" & ex.Message & ": " & cmd2.CommandText
                End Try
            Next


        End If

        ' An empty string is the success signal; every failure path returns a non-empty message.
        Return ""
    End Function
End Module
