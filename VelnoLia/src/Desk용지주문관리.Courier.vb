Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after the label row and its PTLOGMAIN row are both committed; every
    ''' earlier failure returns False and leaves the reason in 처리결과. The steps run in a fixed order:
    ''' take a sequence number, insert the two rows in one transaction, update 시스템기준 through dpcmd,
    ''' write the work log, store the sequence in ibd.SEQ, then link the order details through
    ''' pz합포장Detail.
    ''' </summary>
    Private Function 하나로택배Insert(ByVal dpcn As OleDb.OleDbConnection, ByVal dpcmd As OleDb.OleDbConnection) As Boolean
        Dim iSeq As Integer
        Dim cmd As OleDb.OleDbCommand
        Dim dbcmd As OleDb.OleDbCommand
        Dim sDate As String, sInDate As String
        Dim sPY As String
        Dim iCnt As Integer
        Dim sPhone As String, sCustNo As String
        Dim tran As OleDb.OleDbTransaction
        ' Both flags start as False, the Boolean default, and become True only when an allowList
        ' entry is found in @BOXTYPE or @CUSTBOX.
        Dim bvalue As Boolean, bvalue1 As Boolean
        Dim sMsg As String
        ' Each entry is searched for as a substring in the @BOXTYPE and @CUSTBOX values further
        ' down.
        Dim allowList As String() = {"서울", "경기", "인천", "충북"}

        Dim iErr As Integer

        ' sMsg holds the trimmed client code, which is reused below as sPY for the @D_NRID choice
        ' and for @BOXTYPE.
        sMsg = read거래처정보("거래처코드").Trim
        ' If either value is blank, the method stops before any connection or transaction is
        ' opened.
        If sMsg = "" Or ibd.입금일자 = "" Then
            처리결과 = "송장출력오류[거래처명,입금일자]"
            Return False
        End If

        ' dbcmd belongs to the dpcmd connection, not to scn, so the counter update that uses it
        ' later runs outside the transaction.
        dbcmd = dpcmd.CreateCommand

        '2. insert Data
        Dim scn = New OleDb.OleDbConnection(CONFIG.HOSTTAXNEWCONNSTR)
        scn.Open()
        ' Both inserts below run on scn under this one transaction, so they commit or roll back
        ' together.
        tran = scn.BeginTransaction()

        cmd = scn.CreateCommand()
        cmd.Transaction = tran

        '순번을 따서 insert하면 됨.
        Try
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "PTLOGMAINSEQ"
            ' The scalar from PTLOGMAINSEQ is converted to Integer, and a result of 0 counts as a
            ' failed lookup. A value that cannot be converted throws and is reported by the Catch
            ' with its message.
            iSeq = cmd.ExecuteScalar()
            If iSeq = 0 Then
                처리결과 = "순번조회오류"
                tran.Rollback()
                scn.Close()
                Return False
            End If
        Catch ex As Exception
            처리결과 = "순번조회오류" & ex.Message
            tran.Rollback()
            scn.Close()
            Return False
        End Try
        ' The command switches back to text so that the positional ? placeholders can be used for
        ' the inserts.
        cmd.CommandType = CommandType.Text

        cmd.Parameters.Clear()

        ' OleDb binds parameters by position, not by name, so the order of these Add calls must
        ' match the column order in the insert text. There are 49 parameters in all, and the names
        ' are only used to set the values.
        cmd.Parameters.Add("@Seq", OleDb.OleDbType.Integer)
        cmd.Parameters.Add("@CURI", OleDb.OleDbType.VarChar, 24)
        cmd.Parameters.Add("@HEADCD", OleDb.OleDbType.VarChar, 3)
        cmd.Parameters.Add("@GOODCD", OleDb.OleDbType.VarChar, 3)
        cmd.Parameters.Add("@PAYCD", OleDb.OleDbType.VarChar, 3)
        cmd.Parameters.Add("@CARCD", OleDb.OleDbType.VarChar, 3)
        cmd.Parameters.Add("@PREDT", OleDb.OleDbType.VarChar, 8)
        cmd.Parameters.Add("@PREHH", OleDb.OleDbType.VarChar, 8)
        cmd.Parameters.Add("@ZIP", OleDb.OleDbType.VarChar, 10)
        cmd.Parameters.Add("@DLVADDR", OleDb.OleDbType.VarChar, 3)
        cmd.Parameters.Add("@CURITEL", OleDb.OleDbType.VarChar, 13)
        cmd.Parameters.Add("@DLVCUST", OleDb.OleDbType.VarChar, 70)
        cmd.Parameters.Add("@DLVTEL", OleDb.OleDbType.VarChar, 30)
        cmd.Parameters.Add("@R_HOCHO", OleDb.OleDbType.VarChar, 150)
        cmd.Parameters.Add("@R_BLDG", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("@R_NRID", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("@R_DONG", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("@R_AREA", OleDb.OleDbType.VarChar, 30)
        cmd.Parameters.Add("@D_HOCHO", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("@D_BLDG", OleDb.OleDbType.VarChar, 20)
        cmd.Parameters.Add("@D_NRID", OleDb.OleDbType.VarChar, 3)
        cmd.Parameters.Add("@D_DONG", OleDb.OleDbType.VarChar, 4)
        cmd.Parameters.Add("@D_AREA", OleDb.OleDbType.VarChar, 4)
        cmd.Parameters.Add("@BOXTYPE", OleDb.OleDbType.VarChar, 13)
        cmd.Parameters.Add("@CUSTBOX", OleDb.OleDbType.VarChar, 70)
        cmd.Parameters.Add("@TBOXQTY", OleDb.OleDbType.VarChar, 30)
        cmd.Parameters.Add("@ITEMCD", OleDb.OleDbType.VarChar, 150)
        cmd.Parameters.Add("@GOODCD1", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("@TEMPCD", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("@BOXQTY", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("@BOXQTY1", OleDb.OleDbType.VarChar, 32)
        cmd.Parameters.Add("@Custom", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("@TOBOXTYPE", OleDb.OleDbType.VarChar, 20)
        cmd.Parameters.Add("@TCustom", OleDb.OleDbType.VarChar, 40)
        cmd.Parameters.Add("@BoxOrder", OleDb.OleDbType.Double, 18, 2)
        cmd.Parameters.Add("@BoxPaper", OleDb.OleDbType.Double, 18, 2)
        cmd.Parameters.Add("@TBoxC", OleDb.OleDbType.Double, 18, 2)
        ' iCnt stays 0 until the label insert succeeds, and then it takes the sequence number.
        iCnt = 0
        cmd.Parameters.Add("@Memo", OleDb.OleDbType.VarChar, 128)

        cmd.Parameters.Add("@LCCD", OleDb.OleDbType.VarChar, 3)
        cmd.Parameters.Add("@LNCD", OleDb.OleDbType.VarChar, 3)
        cmd.Parameters.Add("@BCCD", OleDb.OleDbType.VarChar, 1)
        cmd.Parameters.Add("@BOXMEMO", OleDb.OleDbType.VarChar, 256)
        cmd.Parameters.Add("@TIDc", OleDb.OleDbType.VarChar, 14)       'CongNo 채우기
        cmd.Parameters.Add("@TIDs", OleDb.OleDbType.VarChar, 14)       'CongNo 채우기
        cmd.Parameters.Add("@V카드", OleDb.OleDbType.Double, 18, 2)
        cmd.Parameters.Add("@V현금", OleDb.OleDbType.Double, 18, 2)
        cmd.Parameters.Add("@V수수료", OleDb.OleDbType.Double, 18, 2)
        cmd.Parameters.Add("@V기타", OleDb.OleDbType.Double, 18, 2)
        cmd.Parameters.Add("@V송장번호", OleDb.OleDbType.VarChar, 24)

        cmd.Parameters("@Seq").Value = iSeq
        cmd.Parameters("@CURI").Value = util.STRZERO(iSeq, 20)
        cmd.Parameters("@HEADCD").Value = "380"
        cmd.Parameters("@GOODCD").Value = 380
        cmd.Parameters("@PAYCD").Value = "050"
        cmd.Parameters("@CARCD").Value = "050"
        cmd.Parameters("@PREDT").Value = ""
        cmd.Parameters("@PREHH").Value = ""
        cmd.Parameters("@ZIP").Value = ""
        cmd.Parameters("@DLVADDR").Value = ""

        ' The fields from @CURITEL to @D_BLDG describe the company in CONFIG.svCOMPNO, taken from
        ' VatUtil.sv공급자대체. Each prtSUBS length matches the declared size of its parameter.
        sCustNo = CONFIG.svCOMPNO
        cmd.Parameters("@CURITEL").Value = util.STRT(VatUtil.sv공급자대체("사업자번호", "", sCustNo, True, 0), "-", "")
        cmd.Parameters("@DLVCUST").Value = util.prtSUBS(VatUtil.sv공급자대체("업체명", "", sCustNo, False, 0), 1, 70)
        cmd.Parameters("@DLVTEL").Value = util.prtSUBS(VatUtil.sv공급자대체("대표", "", sCustNo, False, 0), 1, 30)
        cmd.Parameters("@R_HOCHO").Value = util.prtSUBS(VatUtil.sv공급자대체("주소1", "", sCustNo, False, 0), 1, 150)
        cmd.Parameters("@R_BLDG").Value = util.prtSUBS(VatUtil.sv공급자대체("주소2", "", sCustNo, False, 0), 1, 40)
        cmd.Parameters("@R_NRID").Value = util.prtSUBS(VatUtil.sv공급자대체("업태", "", sCustNo, False, 0), 1, 40)
        cmd.Parameters("@R_DONG").Value = util.prtSUBS(CONFIG.SV부서, 1, 40)
        cmd.Parameters("@R_AREA").Value = util.prtSUBS(CONFIG.SV담당, 1, 30)
        cmd.Parameters("@D_HOCHO").Value = util.prtSUBS(VatUtil.sv공급자대체("종목", "", sCustNo, False, 0), 1, 40)
        cmd.Parameters("@D_BLDG").Value = util.prtSUBS(VatUtil.sv공급자대체("TEL", "", sCustNo, False, 0), 1, 20)

        sPY = sMsg
        sPhone = util.STRT(util.STRT(sPY, "-", ""), " ", "")
        If (sPhone.Length = 10) Then
            cmd.Parameters("@D_NRID").Value = "02"
        ElseIf sPhone = util.REPL("0", 13) Then
            cmd.Parameters("@D_NRID").Value = "044"
        Else
            cmd.Parameters("@D_NRID").Value = "041"
        End If
        cmd.Parameters("@D_DONG").Value = ""        '거래처팩스번호
        cmd.Parameters("@D_AREA").Value = ""        '거래처사업자번호
        ' This value is searched against allowList below to set bvalue.
        cmd.Parameters("@BOXTYPE").Value = util.STRT(util.STRT(sPY, "(", ""), ")", "")         'AREA

        'ItemCD, GoodCD, TempCD 는 향후 코드화 되었을 때 사용할  outarea
        '현재 사용하는 outarea. custbox,tcustbox,tboxqty 에 사용.

        cmd.Parameters("@CUSTBOX").Value = util.prtSUBS(read거래처정보("거래처코드"), 1, 70)
        ' @CUSTBOX, this field and several after it all carry the same client code, each cut to
        ' its own parameter width. Only @CUSTBOX is then searched against allowList.
        cmd.Parameters("@TBOXQTY").Value = util.prtSUBS(read거래처정보("거래처코드"), 1, 30)
        cmd.Parameters("@ITEMCD").Value = util.prtSUBS(read거래처정보("거래처코드"), 1, 150)
        cmd.Parameters("@GOODCD1").Value = util.prtSUBS(read거래처정보("거래처코드"), 1, 40)  '거래처분류
        cmd.Parameters("@TEMPCD").Value = util.prtSUBS(read거래처정보("거래처코드"), 1, 40)   '거래처분류
        cmd.Parameters("@BOXQTY").Value = ""
        cmd.Parameters("@BOXQTY1").Value = ""
        cmd.Parameters("@Custom").Value = util.prtSUBS(read거래처정보("거래처코드"), 1, 40)   '거래처 성명 대표.2009.01.06
        cmd.Parameters("@TOBOXTYPE").Value = util.prtSUBS(read거래처정보("거래처코드"), 1, 20) '최초거래일
        cmd.Parameters("@TCustom").Value = ""       '최종거래일 2012.06 주석처리
        cmd.Parameters("@BoxOrder").Value = 결제금액
        cmd.Parameters("@BoxPaper").Value = 수수료금액
        ' The total is the payment plus the fee. For example, 결제금액 10000 and 수수료금액 500 give 10500,
        ' and the same total goes to @V카드 below while the cash, fee and other fields stay 0.
        cmd.Parameters("@TBoxC").Value = 결제금액 + 수수료금액
        sDate = ""
        cmd.Parameters("@Memo").Value = sDate

        cmd.Parameters("@LCCD").Value = ""
        cmd.Parameters("@LNCD").Value = ""
        cmd.Parameters("@BCCD").Value = ""
        cmd.Parameters("@BOXMEMO").Value = ""

        '================================
        sInDate = ibd.입금일자4자리DOT
        ' The deposit date is passed through util.STRT with "." the same way as @InDay in the log
        ' row, and @TIDs records the time of the insert.
        cmd.Parameters("@TIDc").Value = util.STRT(sInDate, ".", "")
        cmd.Parameters("@TIDs").Value = Format(Now, "HH:mm:ss")

        cmd.Parameters("@V카드").Value = 결제금액 + 수수료금액
        cmd.Parameters("@V현금").Value = 0
        cmd.Parameters("@V수수료").Value = 0
        cmd.Parameters("@V기타").Value = 0
        cmd.Parameters("@V송장번호").Value = ""

        ' Walks every entry without stopping early, and bvalue becomes True if any entry is found
        ' by util.drAT in the lower-cased @BOXTYPE text.
        For i As Integer = 0 To allowList.GetUpperBound(0)
            If util.drAT(allowList(i), cmd.Parameters("@BoxType").Value.ToString.ToLower, False) > 0 Then
                bvalue = True
            End If
        Next

        ' Runs the same search on @CUSTBOX to set bvalue1.
        For i As Integer = 0 To allowList.GetUpperBound(0)
            If util.drAT(allowList(i), cmd.Parameters("@CustBox").Value.ToString.ToLower, False) > 0 Then
                bvalue1 = True
            End If
        Next

        If bvalue = True And bvalue1 = True Then
            cmd.Parameters("@V송장번호").Value = ""
        End If

        Try
            ' The statement text comes from the MysqlInsert resource followed by generated
            ' placeholders, and their count must equal the 49 parameters added above.
            cmd.CommandText = My.Resources.MysqlInsert & util.REPL("?,", 48) & "?)"
            cmd.ExecuteNonQuery()

            ' From here on iCnt is the sequence number. It is used as the log row's Seq, as the
            ' value written to TX일련번호 and as ibd.SEQ.
            iCnt = iSeq

            ' The same command and transaction are reused for the log row, with a new set of 10
            ' parameters in the order of the 10 placeholders in the INSERT below.
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@Seq", OleDb.OleDbType.Integer)
            cmd.Parameters.Add("@RSeq", OleDb.OleDbType.Integer)
            cmd.Parameters.Add("@InDay", OleDb.OleDbType.VarChar, 8)

            cmd.Parameters.Add("@OrgCD", OleDb.OleDbType.VarChar, 90)
            cmd.Parameters.Add("@TAreaCD", OleDb.OleDbType.VarChar, 60)

            cmd.Parameters.Add("@V매출", OleDb.OleDbType.Double, 16, 2)
            cmd.Parameters.Add("@V카드", OleDb.OleDbType.Double, 18, 2)
            cmd.Parameters.Add("@V현금", OleDb.OleDbType.Double, 18, 2)
            cmd.Parameters.Add("@V수수료", OleDb.OleDbType.Double, 18, 2)
            cmd.Parameters.Add("@송장번호", OleDb.OleDbType.VarChar, 100)

            cmd.Parameters("@Seq").Value = iCnt
            cmd.Parameters("@RSeq").Value = iErr
            sDate = util.STRT(ibd.입금일자4자리DOT, ".", "")
            cmd.Parameters("@InDay").Value = sDate
            ' Concatenating with "" turns a Nothing first order entry into an empty string before
            ' it is cut to the 90-character column width.
            cmd.Parameters("@OrgCD").Value = util.drLEFT(주문목록(0) & "", 90)
            cmd.Parameters("@TAreaCD").Value = ""
            cmd.Parameters("@V매출").Value = Nothing
            cmd.Parameters("@V카드").Value = Nothing
            ' In this row the payment goes to the cash column and the card columns are left as
            ' Nothing, while the label row puts the total under card.
            cmd.Parameters("@V현금").Value = 결제금액
            cmd.Parameters("@V수수료").Value = 수수료금액
            cmd.Parameters("@송장번호").Value = ""
            cmd.CommandText = "INSERT INTO PTLOGMAIN (Seq,RSeq,InDay,OrgCD,TAreaCD,V매출,V카드,V현금,V수수료,송장번호) VALUES(?,?,?,?,?,?,?,?,?,?)"
            cmd.ExecuteNonQuery()


            ' The commit happens only after both inserts have succeeded. An exception in either
            ' insert goes to the Catch, which reports the order count and message, rolls back both
            ' rows and returns False.
            tran.Commit()
            scn.Close()

        Catch ex As Exception
            '에러 리포트를 만들어서 로컬에 형식을 갖추어 보고서처럼 만들어라..
            util.F에러리포트("Before Err: " & CStr(주문목록.Count) & vbCrLf & ex.Message, "", False)
            tran.Rollback()
            scn.Close()
            Return False
        End Try

#Region "Tax난수,일련번호채번"
        Dim msErr As String
        msErr = ""
        Try
            ' This runs after the commit on the other connection, so a failure here does not undo
            ' the shipment. The error is kept in msErr instead of being thrown. Only rows with
            ' TX난수 > 0 for this VAT value are changed, and matching no rows is not treated as an
            ' error.
            dbcmd.CommandText = "update 시스템기준 set TX난수=0, TX일련번호=" & iCnt & " where TX난수>0 and VAT= " & ibd.VAT
            dbcmd.ExecuteNonQuery()
        Catch ex As Exception
            msErr = ex.Message()
        End Try
#End Region

        ' sPhone is reused as the log summary: deposit date, client code, payment and fee, with
        ' the amounts formatted by util.TRG using CONFIG.xxPICGUM.
        sPhone = sInDate & "," & read거래처정보("거래처코드") & "," & util.TRG(결제금액, CONFIG.xxPICGUM, ",") & "," & util.TRG(수수료금액, CONFIG.xxPICGUM, ",")

        ' When the counter update failed, a messenger alert goes to 개발실 and the log line is
        ' prefixed with the error. Both branches still log the status "정상".
        If msErr.Length > 0 Then
            '에러 등록하면 됨. 메신저 처리...
            util.F메신저처리("하나로택배 Tax일련번호에러 : " & msErr & " > " & sPhone, "개발실", "오류알림", "", "", "", False, False, False, -1, False, "", "", "")
            MainUt.F작업로그기록(dpcmd, msErr & " > " & sPhone, "일련번호:" & iCnt & " PIC단위:" & PIC단위, False, "", 0, "정상")
        Else
            MainUt.F작업로그기록(dpcmd, sPhone, "일련번호:" & iCnt & " PIC단위:" & PIC단위, False, "", 0, "정상")
        End If

        ibd.SEQ = iCnt

        처리결과 = "데이터생성 : " & read거래처정보("거래처코드") & ",  " & ibd.입금일자4자리DOT & " Seq = " & ibd.SEQ

        '기존 Detail Table에 연동 작업.                                2008-04-19
        '합포장유무와 관계없이 실행.
        Call pz합포장Detail(dpcn, 380, ibd.SEQ, False)

        ' Reached whenever the commit succeeded, even if the counter update failed. In that case
        ' the failure shows only in the alert and the log.
        Return True
    End Function

End Class
