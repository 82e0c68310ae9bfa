Imports System.Data.OleDb

Partial Public Class frmEDI
    Inherits Form

    ''' <summary>
    ''' Builds one electronic invoice from row nRow of the first sheet of Fp외부. It writes a header
    ''' and then a detail through conJEGO inside one transaction, and afterwards marks the source
    ''' sales record through con매출. It returns False if the sequence fetch fails or if either write
    ''' fails. It returns True once the transaction commits, even when the final update of the sales
    ''' record fails.
    ''' </summary>
    Private Function 전자계산서작성(ByVal con매출 As OleDbConnection, ByVal conJEGO As OleDbConnection, ByVal nRow As Integer) As Boolean
        Dim sv외부 As FarPoint.Win.Spread.SheetView
        Dim cmd매출 As OleDbCommand
        Dim cmdPLC매출 As OleDbCommand

        Dim nSede As Integer
        Dim nACPNO As String
        Dim 임시로 As Integer

        Dim nKijunNo As Integer
        Dim nPOLNo As Integer

        Dim 수금금액 As Decimal
        Dim 현금금액 As Decimal


        Dim nPernum As Integer
        Dim nClsd As Integer
        Dim i As Integer
        Dim tx As OleDbTransaction

        ' These words are searched for in the DESCR and DESC1 values further down; a match in each
        ' text sets is물건 or is무상.
        Dim arrWord As String() = New String() {"DC-BB", "할인", "VALUE", "저작권"}
        Dim is물건 As Boolean
        Dim is무상 As Boolean

        ' cmd매출 is not bound to tx, so the closing update on con매출 runs outside the header and
        ' detail transaction.
        cmd매출 = con매출.CreateCommand
        ' OleDb requires every command on a connection with an open transaction to carry that
        ' transaction, so cmdPLC매출 is bound to tx before anything executes, including the sequence
        ' call.
        tx = conJEGO.BeginTransaction
        cmdPLC매출 = conJEGO.CreateCommand
        cmdPLC매출.Transaction = tx
        Dim tmp전번호 As String
        Try
            ' The NEXTVAL procedure returns the new invoice number as a scalar. A result of 0
            ' counts as a failure, and any exception does too; in both cases the function returns
            ' False before any header is written.
            cmdPLC매출.CommandType = CommandType.StoredProcedure
            cmdPLC매출.CommandText = "NEXTVAL"
            nPOLNo = cmdPLC매출.ExecuteScalar
            If nPOLNo = 0 Then
                tmp전번호 = "ERROR1"
                tx.Rollback()
                Return False
            End If
        Catch ex As Exception
            tmp전번호 = "ERROR2;" & ex.Message
            tx.Rollback()
            Return False
        End Try

        ' cmdPLC매출 is reused for both writes. OleDbCommand binds parameters by position, so the
        ' order of these Add calls is the order the values reach the command; the names only serve
        ' the assignments below.
        With cmdPLC매출
            .CommandType = CommandType.Text
            .Parameters.Clear()
            .Parameters.Add("SERA", OleDbType.Integer)
            .Parameters.Add("ACPNO", OleDbType.VarChar, 24)
            .Parameters.Add("SHOSD", OleDbType.VarChar, 3)
            .Parameters.Add("SHODM", OleDbType.VarChar, 3)
            .Parameters.Add("SHOSN", OleDbType.VarChar, 3)
            .Parameters.Add("SHODN", OleDbType.VarChar, 3)
            .Parameters.Add("BALPD", OleDbType.VarChar, 8)
            .Parameters.Add("BALRQ", OleDbType.VarChar, 8)
            .Parameters.Add("GUBUN", OleDbType.VarChar, 10)
            .Parameters.Add("CHEJI", OleDbType.VarChar, 3)
            .Parameters.Add("SABWN", OleDbType.VarChar, 13)
            .Parameters.Add("SANAM", OleDbType.VarChar, 70)
            .Parameters.Add("DAMNM", OleDbType.VarChar, 30)
            .Parameters.Add("CHLPC", OleDbType.VarChar, 150)
            .Parameters.Add("SAJAN", OleDbType.VarChar, 40)
            .Parameters.Add("JORSE", OleDbType.VarChar, 40)
            .Parameters.Add("GDEPT", OleDbType.VarChar, 40)
            .Parameters.Add("GDAMN", OleDbType.VarChar, 30)
            .Parameters.Add("GTELN", OleDbType.VarChar, 40)
            .Parameters.Add("EMAIL", OleDbType.VarChar, 20)
            .Parameters.Add("YUTYP", OleDbType.VarChar, 3)
            .Parameters.Add("CDCOD", OleDbType.VarChar, 4)
            .Parameters.Add("CVCOD", OleDbType.VarChar, 4)
            .Parameters.Add("SAUPN", OleDbType.VarChar, 13)
            .Parameters.Add("SSANAM", OleDbType.VarChar, 70)
            .Parameters.Add("SSADMN", OleDbType.VarChar, 30)
            .Parameters.Add("SSALPC", OleDbType.VarChar, 150)
            .Parameters.Add("SSAJAN", OleDbType.VarChar, 40)
            .Parameters.Add("SSORSE", OleDbType.VarChar, 40)
            .Parameters.Add("SGDEPT", OleDbType.VarChar, 40)
            .Parameters.Add("SGDAMN", OleDbType.VarChar, 32)
            .Parameters.Add("SGTELN", OleDbType.VarChar, 40)
            .Parameters.Add("SEMAIL", OleDbType.VarChar, 20)
            .Parameters.Add("CCOD1", OleDbType.VarChar, 40)
            .Parameters.Add("MULAM", OleDbType.Double, 18, 2)
            .Parameters.Add("JANGONET", OleDbType.Double, 18, 2)
            .Parameters.Add("VATAM", OleDbType.Double, 18, 2)
            ' nPernum stays 0 until the header insert succeeds and then takes nPOLNo. It becomes
            ' the detail key and the id1 written back to the sales record.
            nPernum = 0

            .Parameters.Add("DESCR", OleDbType.VarChar, 128)
            .Parameters.Add("SODOM", OleDbType.VarChar, 3)
            .Parameters.Add("SODSG", OleDbType.VarChar, 3)
            .Parameters.Add("GBHAP", OleDbType.VarChar, 1)
            .Parameters.Add("DESC1", OleDbType.VarChar, 256)
            .Parameters.Add("STIME", OleDbType.VarChar, 14)
            .Parameters.Add("ETIME", OleDbType.VarChar, 14)
            .Parameters.Add("DANGA", OleDbType.Double, 18, 2)
            .Parameters.Add("MEYN2", OleDbType.Double, 18, 2)
            .Parameters.Add("GESAM2", OleDbType.Double, 18, 2)
            .Parameters.Add("GESUM2", OleDbType.Double, 18, 2)
            .Parameters.Add("JORCOD", OleDbType.VarChar, 24)

            .Parameters("SERA").Value = nPOLNo
            ' ACPNO is the same sequence number, formatted by util.STRZERO with width 20.
            .Parameters("ACPNO").Value = util.STRZERO(nPOLNo, 20)
            .Parameters("SHOSD").Value = "000"
            .Parameters("SHODM").Value = 380
            .Parameters("SHOSN").Value = "000"
            .Parameters("SHODN").Value = "000"
            .Parameters("BALPD").Value = ""
            .Parameters("BALRQ").Value = ""
            .Parameters("GUBUN").Value = ""
            .Parameters("CHEJI").Value = " "

            Dim nDate As String

            ' Each source value is read from row nRow in the column that fp외부유틸.pos finds for the
            ' given column descriptor string.
            sv외부 = Fp외부.Sheets(0)
            ' nSede is the row's key for the closing update (WHERE SERA=).
            nSede = util.drVAL(sv외부.Cells(nRow, fp외부유틸.pos("매출 횟수,int;#4;0; ;0", True, True)).Text, True)

            nACPNO = sv외부.Cells(nRow, fp외부유틸.pos("매출번호,text;L15;0; ;0", True, True)).Text.Trim
            ' nDate is the date cell text from its third character onward; STIME and AC01ACPN are
            ' both derived from it.
            nDate = util.SUBS(sv외부.Cells(nRow, fp외부유틸.pos("일자,text;L10;0; ;0", True, True)).Text, 3, 10000000).Trim
            nKijunNo = util.drVAL(sv외부.Cells(nRow, fp외부유틸.pos("번호,numc;L6;0; ;0", True, True)).Text, True)
            임시로 = sv외부.Cells(nRow, fp외부유틸.pos("일자구분,text;L1;0; ;0", True, True)).Value

            수금금액 = util.ROUND(util.drVAL(sv외부.Cells(nRow, fp외부유틸.pos("총금액,num;L15;0; ;0", True, True)).Text, True) / 1.1, 0)
            현금금액 = util.drVAL(sv외부.Cells(nRow, fp외부유틸.pos("총금액,num;L15;0; ;0", True, True)).Text, True) - 수금금액

            Dim nCss사업자 As String


            ' The company number from config is passed to every VatUtil.sv공급자대체 call, each of
            ' which asks for a pair of field labels for the supplier.
            nCss사업자 = config.svCOMPNO

            ' The supplier's business number has its spaces removed. The other supplier fields are
            ' cut by util.prtSUBS to the sizes declared for their parameters.
            .Parameters("SABWN").Value = util.STRT(VatUtil.sv공급자대체("사업자번호", "공급자사업자번호", nCss사업자, True, 0), " ", "")
            .Parameters("SANAM").Value = util.prtSUBS(VatUtil.sv공급자대체("업체명", "공급자업체명", nCss사업자, False, 0), 1, 70)
            .Parameters("DAMNM").Value = util.prtSUBS(VatUtil.sv공급자대체("대표자", "공급자대표자", nCss사업자, False, 0), 1, 30)
            .Parameters("CHLPC").Value = util.prtSUBS(VatUtil.sv공급자대체("주소", "공급자주소", nCss사업자, False, 0), 1, 150)
            .Parameters("SAJAN").Value = util.prtSUBS(VatUtil.sv공급자대체("업태", "공급자업태", nCss사업자, False, 0), 1, 40)
            .Parameters("JORSE").Value = util.prtSUBS(VatUtil.sv공급자대체("업종", "공급자업종", nCss사업자, False, 0), 1, 40)
            .Parameters("GDEPT").Value = util.prtSUBS(config.SV부서, 1, 40)
            .Parameters("GDAMN").Value = util.prtSUBS(config.SV담당, 1, 30)
            .Parameters("GTELN").Value = util.prtSUBS(VatUtil.sv공급자대체("TEL", "공급자TEL", nCss사업자, False, 0), 1, 40)
            .Parameters("EMAIL").Value = util.prtSUBS(VatUtil.sv공급자대체("메일", "공급자메일", nCss사업자, False, 0), 1, 20)

            Dim t상호 As String
            Dim tmp상호 As String

            ' Buyer fields are looked up with DBUtil.GuraeReadFast on con매출, keyed by 임시로, the
            ' value of the row's "일자구분" cell.
            tmp상호 = DBUtil.GuraeReadFast(con매출, "거래처명", 임시로, False, False)
            ' YUTYP depends on the buyer name with "주식회사" and "(주)" removed. A stripped length of
            ' exactly 10 gives "[". A match with the string from util.REPL("[", 13) gives "]".
            ' Anything else gives "/". For example, "(주)ABCDEFGHIJ" strips to 10 characters and
            ' yields "[".
            t상호 = util.STRT(util.STRT(tmp상호, "주식회사", ""), "(주)", "")
            If t상호.Length = 10 Then
                .Parameters("YUTYP").Value = "["
            ElseIf t상호 = util.REPL("[", 13) Then
                .Parameters("YUTYP").Value = "]"
            Else
                .Parameters("YUTYP").Value = "/"
            End If


            .Parameters("CDCOD").Value = ""
            .Parameters("CVCOD").Value = ""

            ' SAUPN receives the same stripped buyer name that t상호 holds.
            .Parameters("SAUPN").Value = util.STRT(util.STRT(tmp상호, "주식회사", ""), "(주)", "")
            .Parameters("SSANAM").Value = util.prtSUBS(DBUtil.GuraeReadFast(con매출, "UP", 임시로, False, False), 1, 70)
            .Parameters("SSADMN").Value = util.prtSUBS(DBUtil.GuraeReadFast(con매출, "JONG", 임시로, False, False), 1, 30)
            .Parameters("SSALPC").Value = util.prtSUBS(DBUtil.GuraeReadFast(con매출, "JEM", 임시로, False, False), 1, 150)

            .Parameters("SSAJAN").Value = util.prtSUBS(DBUtil.GuraeReadFast(con매출, "SANGDAM", 임시로, False, False), 1, 40)
            .Parameters("SSORSE").Value = util.prtSUBS(DBUtil.GuraeReadFast(con매출, "TEL", 임시로, False, False), 1, 40)
            .Parameters("SGDEPT").Value = ""
            .Parameters("SGDAMN").Value = ""
            .Parameters("SGTELN").Value = util.prtSUBS(DBUtil.GuraeReadFast(con매출, "HP", 임시로, False, False), 1, 40)

            .Parameters("SEMAIL").Value = util.prtSUBS(DBUtil.GuraeReadFast(con매출, "EMAIL", 임시로, False, False), 1, 20)
            .Parameters("CCOD1").Value = ""
            ' MULAM carries the net, JANGONET the tax and VATAM their sum, which is the original
            ' row total (11000 in the example above).
            .Parameters("MULAM").Value = 수금금액
            .Parameters("JANGONET").Value = 현금금액
            .Parameters("VATAM").Value = 수금금액 + 현금금액
            Dim jeci As String = ""
            .Parameters("DESCR").Value = jeci

            .Parameters("SODOM").Value = ""
            .Parameters("SODSG").Value = ""
            .Parameters("GBHAP").Value = "P"
            .Parameters("DESC1").Value = ""
            Dim tmp년 As String
            ' STIME is the year string from util.YEAR4(nDate) without spaces, and ETIME stamps the
            ' moment of sending.
            tmp년 = util.YEAR4(nDate)
            .Parameters("STIME").Value = util.STRT(tmp년, " ", "")
            .Parameters("ETIME").Value = Format(Now, "yyyyMMddHHmmss")
            ' DANGA also carries the full total, while the three second-amount fields are zero.
            .Parameters("DANGA").Value = 수금금액 + 현금금액
            .Parameters("MEYN2").Value = 0
            .Parameters("GESAM2").Value = 0
            .Parameters("GESUM2").Value = 0


            .Parameters("JORCOD").Value = ""
            ' Every word is checked in both texts after lowercasing, and util.drAT must return
            ' above 0 to count as a hit. JORCOD is reassigned only when both flags end up set.
            For i = 0 To arrWord.GetUpperBound(0)
                If util.drAT(arrWord(i), .Parameters("DESCR").Value.ToString.ToLower, False) > 0 Then
                    is물건 = True
                End If
            Next
            For i = 0 To arrWord.GetUpperBound(0)
                If util.drAT(arrWord(i), .Parameters("DESC1").Value.ToString.ToLower, False) > 0 Then
                    is무상 = True
                End If
            Next
            If is물건 And is무상 Then
                .Parameters("JORCOD").Value = ""
            End If

            Try
                ' The header is executed first. Only on success does the number pass to nPernum,
                ' and the same command is then rebuilt for the detail so that it stays in tx.
                .CommandText = "[teltanor]" & util.REPL("필드", 48) & ")"
                .ExecuteNonQuery()
                nPernum = nPOLNo
                .Parameters.Clear()
                .Parameters.Add("AC01SERA", OleDbType.Integer)
                .Parameters.Add("AC01CLSD", OleDbType.Integer)
                .Parameters.Add("AC01ACPN", OleDbType.VarChar, 8)
                .Parameters.Add("AC01DESC", OleDbType.VarChar, 90)
                .Parameters.Add("AC01PUCD", OleDbType.VarChar, 60)
                .Parameters.Add("AC01PUAM", OleDbType.Double, 16, 2)
                .Parameters.Add("AC01PUVT", OleDbType.Double, 18, 2)
                .Parameters.Add("AC01JEAM", OleDbType.Double, 18, 2)
                .Parameters.Add("AC01SUAM", OleDbType.Double, 18, 2)
                .Parameters.Add("AC01NoteTag", OleDbType.VarChar, 100)
                ' The detail carries the header's sequence number as AC01SERA, which ties the two
                ' rows together.
                .Parameters("AC01SERA").Value = nPernum
                .Parameters("AC01CLSD").Value = nClsd

                Dim nySet1 As String
                ' AC01ACPN repeats the year string used for STIME.
                nySet1 = util.STRT(util.YEAR4(nDate), " ", "")
                .Parameters("AC01ACPN").Value = nySet1
                .Parameters("AC01DESC").Value = util.drLEFT(sv외부.Cells(nRow, fp외부유틸.pos("내용,text;L30;0; ;0", True, True)).Text, 90)
                .Parameters("AC01PUCD").Value = ""
                ' The two PU amounts are sent empty; the net goes to AC01JEAM and the tax to
                ' AC01SUAM.
                .Parameters("AC01PUAM").Value = Nothing
                .Parameters("AC01PUVT").Value = Nothing
                .Parameters("AC01JEAM").Value = 수금금액
                .Parameters("AC01SUAM").Value = 현금금액
                .Parameters("AC01NoteTag").Value = ""
                .CommandText = "SP_JUMASTER081221"
                .ExecuteNonQuery()
                ' The commit is reached only after both the header and the detail have executed,
                ' so either both rows persist or neither does.
                tx.Commit()

            Catch ex As Exception
                ' A failure in either write is reported with the "수금" prefix and rolled back,
                ' leaving no partial invoice, and the sales record is not touched.
                util.F에러리포트("수금 : " & ex.Message, "F1", False)
                tx.Rollback()
                Return False
            End Try

            Dim strI_exx As String = ""
            Try
                ' After the commit, the sales record whose SERA equals nSede gets DCSW = -1 and
                ' id1 = nPernum, marking it as sent. An error here is only kept in strI_exx and is
                ' not reported.
                cmd매출.CommandText = "update ACM18 set DCSW=-1,id1 ='" & nPernum & "' where SERA=" & nSede
                cmd매출.ExecuteNonQuery()
            Catch ex As Exception
                strI_exx = ex.Message
            End Try

            sv외부 = Nothing
            ' True means the invoice transaction committed, whether or not the sales record update
            ' above succeeded.
            Return True
        End With
    End Function

End Class
