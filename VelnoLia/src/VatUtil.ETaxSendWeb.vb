Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports Microsoft.Win32

Partial Module VatUtil


    ''' <summary>
    ''' Issues one invoice for grid row pRow and returns a user-facing status string rather than
    ''' throwing. It first checks the source SANGPUM record so a row is never issued twice, and it
    ''' checks the send quota for sales. It then reserves an ID on a separate host connection and
    ''' inserts the header, the item lines and an optional attachment there in one transaction.
    ''' Last, it writes the ID back to SANGPUM, logs the work and returns the ID through paraSEQ.
    ''' is매입 selects purchase handling, and al실거래전표 replaces the grid's four item columns when it is
    ''' not empty.
    ''' </summary>
    Public Function P전자계산서발송(ByVal oDr As Dr_Web, _
        ByVal FPS As Cfps, _
        ByVal is매입 As Boolean, _
        ByVal pRow As Integer, _
        ByRef paraSEQ As Integer, _
        ByVal is전자계산서거래명세표포함 As Boolean, _
        ByVal mamaVATITEM As Integer, _
        ByVal al실거래전표 As ArrayList) As String

        Dim i, k, nID, nC As Integer

        Dim soGOJE As String
        Dim MSG1 As String
        Dim soITEM As String
        Dim t(3) As String
        Dim t1() As String
        Dim HOGI, NU As Integer
        Dim soDanWee As String
        Dim sNarrate As String
        Dim d1, d2 As Decimal
        Dim cm As OleDbCommand
        Dim cmDr As OleDbCommand

        Dim tran As OleDbTransaction
        Dim ipSEQ As Integer

        Dim _CONN As OleDb.OleDbConnection

        Dim soTEXT As String
        Dim NARRATEz As String
        Dim ebillG As String
        Dim G_TMP As String
        Dim psTEXT As String
        Dim ins거래건수 As Integer
        Dim sDt As String
        Dim sItem3 As String
        Dim b거래명세표항목추가 As Decimal

        Dim bArr, bGJ As Boolean


        ' Search terms that the loops near the header insert look for in the lowercased REMARK and
        ' TAXKIND values.
        t(0) = "TEXT1 "
        t(1) = "TEXT2 "
        t(2) = "TEXT3 "
        t(3) = "TAX3GJT "

        ' The SEQ cell is the SANGPUM ID that every later read and update of the source record
        ' uses.
        ipSEQ = FPS.Cells(pRow, FPS.Pos("SEQ")).Value

        cmDr = oDr.Conn.CreateCommand
        ' EBILL20 holds the issued invoice ID, and nvl turns NULL into 0, so only a record with no
        ' ID yet may continue.
        cmDr.CommandText = "SELECT nvl(EBILL20,0) FROM SANGPUM WHERE ID = " & ipSEQ
        If NullToNum(cmDr.ExecuteScalar) = 0 Then
            Try
                ' The 14-digit send timestamp is written on oDr's connection outside the host
                ' transaction, so it stays even if the inserts below roll back. A failure here is
                ' only reported and does not stop issuing.
                cmDr.CommandText = "UPDATE SANGPUM SET EBILLDATE20 = '" & Format(Now, "yyyyMMddHHmmss") & "' WHERE ID = " & ipSEQ
                cmDr.ExecuteNonQuery()
            Catch ex As Exception
                util.F에러리포트(ex.Message & " " & cmDr.CommandText, "P전자계산서발송", False)
            End Try
        Else
            ' EBILL20 is already non-zero, so the method returns before any host work.
            Return "이미 발행되었습니다."
        End If

        If is매입 = False Then
            ' The send-count check runs for sales only, and any result starting with "- ERR" is
            ' passed back unchanged before a host connection is opened.
            MSG1 = P전자계산서송신건수(oDr, 1)
            If drLEFT(MSG1, 5) = "- ERR" Then
                Return MSG1
            End If
        End If

        ' This is a second connection, separate from oDr.Conn, and the ID reservation and every
        ' insert share its single transaction so that header, items and attachment commit or roll
        ' back together.
        _CONN = New OleDb.OleDbConnection(HostTaxNewConnStr)
        _CONN.Open()
        tran = _CONN.BeginTransaction

        cm = _CONN.CreateCommand
        cm.Transaction = tran
        Try
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandText = "USP_NTAXBILLINF_SEQ_SELECT"
            ' The stored procedure hands out the next invoice ID inside the transaction. A zero
            ' result is treated the same as a connection failure.
            nID = cm.ExecuteScalar
            If nID = 0 Then
                Call tran.Rollback()
                _CONN.Close()
                Return "발행시스템 연결문제가 있습니다. 관리자에게 문의하세요"
            End If


        Catch ex As Exception
            Call tran.Rollback()
            _CONN.Close()
            Return "발행시스템 연결문제가 있습니다. 관리자에게 문의하세요" & ex.Message & "<"
        End Try

        cm.CommandType = CommandType.Text
        cm.Parameters.Clear()
        ' OLE DB binds these 48 parameters by position, so the order of the Add calls must match
        ' the column list of the header INSERT.
        cm.Parameters.Add("@ID", OleDbType.Integer)
        cm.Parameters.Add("@EBILLID", OleDbType.VarChar, 24)
        cm.Parameters.Add("@ENCOD1", OleDbType.VarChar, 3)
        cm.Parameters.Add("@ENCOD2", OleDbType.VarChar, 3)
        cm.Parameters.Add("@ENCOD3", OleDbType.VarChar, 3)
        cm.Parameters.Add("@ENCOD4", OleDbType.VarChar, 3)
        cm.Parameters.Add("@WRITEDATE", OleDbType.VarChar, 8)
        cm.Parameters.Add("@SENDOFFERDATE", OleDbType.VarChar, 8)
        cm.Parameters.Add("@SENDORGCODE", OleDbType.VarChar, 10)
        cm.Parameters.Add("@SENDORGSUBCODE", OleDbType.VarChar, 3)
        cm.Parameters.Add("@SENDORGNAME", OleDbType.VarChar, 13)
        cm.Parameters.Add("@SENDORGZIP", OleDbType.VarChar, 70)
        cm.Parameters.Add("@SENDORGADDR", OleDbType.VarChar, 30)
        cm.Parameters.Add("@SENDORGADDR2", OleDbType.VarChar, 150)
        cm.Parameters.Add("@SENDORGCEONAME", OleDbType.VarChar, 40)
        cm.Parameters.Add("@SENDORGCEMAIL", OleDbType.VarChar, 40)
        cm.Parameters.Add("@SENDORGTELEPHONE", OleDbType.VarChar, 40)
        cm.Parameters.Add("@SENDORGFAX", OleDbType.VarChar, 30)
        cm.Parameters.Add("@SENDORGDEPTNAME", OleDbType.VarChar, 40)
        cm.Parameters.Add("@SENDORGMANAGER", OleDbType.VarChar, 20)
        cm.Parameters.Add("@RECVORGENCODE", OleDbType.VarChar, 3)
        cm.Parameters.Add("@RECVORGSUBCODE", OleDbType.VarChar, 4)
        cm.Parameters.Add("@RECVORGLOCCODE", OleDbType.VarChar, 4)
        cm.Parameters.Add("@RECVORGBUSINO", OleDbType.VarChar, 13)
        cm.Parameters.Add("@RECVORGNAME", OleDbType.VarChar, 70)
        cm.Parameters.Add("@RECVORGZIP", OleDbType.VarChar, 30)
        cm.Parameters.Add("@RECVORGADDR", OleDbType.VarChar, 150)
        cm.Parameters.Add("@RECVORGADDR2", OleDbType.VarChar, 40)
        cm.Parameters.Add("@RECVORGCEONAME", OleDbType.VarChar, 40)
        cm.Parameters.Add("@RECVORGMANAGER1", OleDbType.VarChar, 40)
        cm.Parameters.Add("@RECVORGTELEPHONE", OleDbType.VarChar, 32)
        cm.Parameters.Add("@RECVORGSECTION", OleDbType.VarChar, 40)
        cm.Parameters.Add("@RECVORGMANAGER", OleDbType.VarChar, 20)
        cm.Parameters.Add("@RECVORGDEPTNAME", OleDbType.VarChar, 40)
        cm.Parameters.Add("@TOTALCOUNT", OleDbType.Double, 18, 2)
        cm.Parameters.Add("@SUM1", OleDbType.Double, 18, 2)
        cm.Parameters.Add("@SUM2", OleDbType.Double, 18, 2)
        cm.Parameters.Add("@REMARK", OleDbType.VarChar, 128)
        cm.Parameters.Add("@RECEIPTAPPENDINGYN", OleDbType.VarChar, 3)
        cm.Parameters.Add("@BILLAPPENDINGYN", OleDbType.VarChar, 3)
        cm.Parameters.Add("@RECEIPTAMT", OleDbType.VarChar, 1)

        cm.Parameters.Add("@BILLREGISTERCONTENT", OleDbType.VarChar, 256)
        cm.Parameters.Add("@TAXKIND", OleDbType.VarChar, 14)
        cm.Parameters.Add("@SUM10", OleDbType.Double, 18, 2)
        cm.Parameters.Add("@SUM11", OleDbType.Double, 18, 2)
        cm.Parameters.Add("@SUM12", OleDbType.Double, 18, 2)
        cm.Parameters.Add("@SUM13", OleDbType.Double, 18, 2)
        cm.Parameters.Add("@BMNO", OleDbType.VarChar, 24)


        cm.Parameters("@ID").Value = nID
        ' EBILLID is built from the same reserved ID, so the two header keys always refer to one
        ' number.
        cm.Parameters("@EBILLID").Value = STRZERO(nID, 20)

        ' ENCOD1 and ENCOD4 both come from the 구분 cell. For example, "정상" gives ENCOD1 100 and
        ' ENCOD4 130, while "전자세금계산서" gives ENCOD1 101 and ENCOD4 110.
        Select Case FPS.Cells(pRow, FPS.Pos("구분")).Text
            Case "정상" : cm.Parameters("@ENCOD1").Value = "100"
            Case "수정" : cm.Parameters("@ENCOD1").Value = "102"
            Case Else : cm.Parameters("@ENCOD1").Value = "101"
        End Select

        ' HOGI is read from the first character of the 회기 cell. It decides ENCOD2 and the REMARK
        ' prefix.
        HOGI = drVAL(drLEFT(FPS.Cells(pRow, FPS.Pos("회기")).Text, 1), True)
        ' ENCOD2 is assigned only when HOGI is positive: 201 when ENCOD1 is 101, otherwise 202.
        If HOGI > 0 Then
            If cm.Parameters("@ENCOD1").Value = "101" Then
                cm.Parameters("@ENCOD2").Value = "201"
            Else
                cm.Parameters("@ENCOD2").Value = "202"
            End If
        End If


        ' ENCOD3 is 389 for a purchase. A sale gets 391 when the statement is included, otherwise
        ' 380.
        If is매입 Then
            cm.Parameters("@ENCOD3").Value = 389
        Else
            If is전자계산서거래명세표포함 Then
                cm.Parameters("@ENCOD3").Value = 391
            Else
                cm.Parameters("@ENCOD3").Value = 380
            End If
        End If


        Select Case FPS.Cells(pRow, FPS.Pos("구분")).Text
            Case "전자세금계산서" : cm.Parameters("@ENCOD4").Value = "110"
            Case "전자계산서" : cm.Parameters("@ENCOD4").Value = "120"
            Case Else : cm.Parameters("@ENCOD4").Value = "130"
        End Select


        ' WRITEDATE is always the fixed value "000" and does not depend on the row.
        cm.Parameters("@WRITEDATE").Value = "000"
        cm.Parameters("@SENDOFFERDATE").Value = drLEFT(FPS.Cells(pRow, FPS.Pos("사업년월")).Text, 5)
        cm.Parameters("@SENDORGCODE").Value = FPS.Cells(pRow, FPS.Pos("작성기관부호")).Text
        cm.Parameters("@SENDORGSUBCODE").Value = FPS.Cells(pRow, FPS.Pos("작성기관상호")).Text

        ' This replaces the value set from 작성기관상호 just above, so only the 청구 cell decides it: "영수"
        ' gives 01 and anything else gives 02.
        Select Case FPS.Cells(pRow, FPS.Pos("청구")).Text
            Case "영수" : cm.Parameters("@SENDORGSUBCODE").Value = "01"
            Case Else : cm.Parameters("@SENDORGSUBCODE").Value = "02"
        End Select

        soGOJE = FPS.Cells(pRow, FPS.Pos("고객번호")).Text
        ' Pos returns -1 when the grid has no 거래처구분 column, and then an empty item key is passed
        ' to sv공급자대체.
        If FPS.Pos("거래처구분") = -1 Then
            soITEM = ""
        Else
            soITEM = drLEFT(FPS.Cells(pRow, FPS.Pos("거래처구분")).Text, 12)
        End If
        cm.Parameters("@SENDORGNAME").Value = STRT(sv공급자대체(oDr, "SENDORGNAME", "", soITEM, True, 0), "13", "")
        cm.Parameters("@SENDORGZIP").Value = prtSUBS(sv공급자대체(oDr, "SENDORGZIP", "", soITEM, False, 0), 1, 70)
        cm.Parameters("@SENDORGADDR").Value = prtSUBS(sv공급자대체(oDr, "SENDORGADDR", "", soITEM, False, 0), 1, 30)
        cm.Parameters("@SENDORGADDR2").Value = prtSUBS(sv공급자대체(oDr, "SENDORGADDR2", "", soITEM, False, 0), 1, 150)
        cm.Parameters("@SENDORGCEONAME").Value = prtSUBS(sv공급자대체(oDr, "SENDORGCEONAME", "", soITEM, False, 0), 1, 40)
        cm.Parameters("@SENDORGCEMAIL").Value = prtSUBS(sv공급자대체(oDr, "SENDORGCEMAIL", "", soITEM, False, 0), 1, 40)


        ' When the row names its own manager, four contact fields come from the row's cells.
        ' Otherwise they come from oDr.SV부서, oDr.SV담당 and sv공급자대체.
        If FPS.Cells(pRow, FPS.Pos("담당자SENDORGMANAGER")).Text <> "" Then
            cm.Parameters("@SENDORGTELEPHONE").Value = prtSUBS(FPS.Cells(pRow, FPS.Pos("담당부서SENDORGDEPTNAME")).Text, 1, 40)
            cm.Parameters("@SENDORGFAX").Value = prtSUBS(FPS.Cells(pRow, FPS.Pos("담당자SENDORGMANAGER")).Text, 1, 30)
            cm.Parameters("@SENDORGDEPTNAME").Value = prtSUBS(FPS.Cells(pRow, FPS.Pos("전화번호")).Text, 1, 40)
            cm.Parameters("@SENDORGMANAGER").Value = prtSUBS(FPS.Cells(pRow, FPS.Pos("이메일")).Text, 1, 20)
        Else
            cm.Parameters("@SENDORGTELEPHONE").Value = prtSUBS(oDr.SV부서, 1, 40)
            cm.Parameters("@SENDORGFAX").Value = prtSUBS(oDr.SV담당, 1, 30)
            cm.Parameters("@SENDORGDEPTNAME").Value = prtSUBS(sv공급자대체(oDr, "SENDORGTELEPHONE", "", soITEM, False, 0), 1, 40)
            cm.Parameters("@SENDORGMANAGER").Value = prtSUBS(sv공급자대체(oDr, "SENDORGDEPTNAME", "", soITEM, False, 0), 1, 20)
        End If

        soDanWee = STRT(soGOJE, "사업자별도상호", "").Trim

        ' A 10-character value gives 211, a value equal to REPL("X", 13) gives 212, and anything
        ' else gives 111.
        If soDanWee.Length = 10 Then
            cm.Parameters("@RECVORGENCODE").Value = "211"
        ElseIf soDanWee = REPL("X", 13) Then
            cm.Parameters("@RECVORGENCODE").Value = "212"
        Else
            cm.Parameters("@RECVORGENCODE").Value = "111"
        End If

        cm.Parameters("@RECVORGSUBCODE").Value = FPS.Cells(pRow, FPS.Pos("공급받는자회사코드")).Text
        cm.Parameters("@RECVORGLOCCODE").Value = FPS.Cells(pRow, FPS.Pos("공급받는자사업장코드")).Text

        cm.Parameters("@RECVORGBUSINO").Value = STRT(STRT(soGOJE, "사업자별자료", ""), "사업자별호", "")
        cm.Parameters("@RECVORGNAME").Value = prtSUBS(FPS.Cells(pRow, FPS.Pos("업태")).Text, 1, 70)
        cm.Parameters("@RECVORGZIP").Value = prtSUBS(FPS.Cells(pRow, FPS.Pos("업종")).Text, 1, 30)
        cm.Parameters("@RECVORGADDR").Value = prtSUBS(FPS.Cells(pRow, FPS.Pos("거래처전화")).Text, 1, 150)
        cm.Parameters("@RECVORGADDR2").Value = prtSUBS(FPS.Cells(pRow, FPS.Pos("이메일주소")).Text, 1, 40)
        cm.Parameters("@RECVORGCEONAME").Value = prtSUBS(FPS.Cells(pRow, FPS.Pos("이메일주소2")).Text, 1, 40)

        cm.Parameters("@RECVORGMANAGER1").Value = FPS.Cells(pRow, FPS.Pos("사업자별호")).Text
        cm.Parameters("@RECVORGTELEPHONE").Value = FPS.Cells(pRow, FPS.Pos("사업자별자료")).Text

        sDt = FPS.Cells(pRow, FPS.Pos("공급가액")).Text
        ' The cell is split on "•" and the array is resized to exactly two elements. "A•B" fills
        ' the section with A and the department with B. Text without the separator leaves element
        ' 1 as Nothing, which is then replaced by "". Any third part is dropped by the resize.
        t1 = Split(sDt, "•")
        ReDim Preserve t1(1)
        If t1(1) Is Nothing Then t1(1) = ""
        cm.Parameters("@RECVORGSECTION").Value = prtSUBS(t1(0), 1, 40)
        cm.Parameters("@RECVORGMANAGER").Value = prtSUBS(FPS.Cells(pRow, FPS.Pos("일자")).Text, 1, 20)
        cm.Parameters("@RECVORGDEPTNAME").Value = prtSUBS(t1(1), 1, 40)

        d1 = drVAL(FPS.Cells(pRow, FPS.Pos("공급가액")).Text, True)
        d2 = drVAL(FPS.Cells(pRow, FPS.Pos("세액")).Text, True)
        cm.Parameters("@SUM1").Value = d1
        cm.Parameters("@SUM2").Value = d2
        ' TOTALCOUNT is the supply amount plus the tax. For example, 100000 and 10000 give 110000.
        cm.Parameters("@TOTALCOUNT").Value = d1 + d2

        NU = CInt(drVAL(FPS.Cells(pRow, FPS.Pos("작성기관일련번호")).Text, True))
        soTEXT = FPS.Cells(pRow, FPS.Pos("작성기관일련번호")).Text
        If NU <> -1 AndAlso soTEXT.Trim = "" Then NU = 0


        sNarrate = prtSUBS(FPS.Cells(pRow, FPS.Pos("적요")).Text, 1, 150)
        cm.Parameters("@RECEIPTAMT").Value = sNarrate


        If al실거래전표.Count = 0 Then
            For nC = 1 To 4
                If drVAL(FPS.Cells(pRow, FPS.Pos("SUM10건별" & PSTR(nC))).Text, True) <> 0 Then
                    ins거래건수 += 1
                End If
            Next
        Else
            ins거래건수 = al실거래전표.Count
        End If


        If HOGI > 0 Then
            ' With HOGI = 3, REMARK becomes "(3". When HOGI is not positive, REMARK stays empty.
            cm.Parameters("@REMARK").Value = "(" & HOGI
        Else
            cm.Parameters("@REMARK").Value = ""
        End If

        cm.Parameters("@BILLAPPENDINGYN").Value = "N"


        cm.Parameters("@RECEIPTAPPENDINGYN").Value = "N"
        cm.Parameters("@BILLREGISTERCONTENT").Value = ""


        G_TMP = FPS.Cells(pRow, FPS.Pos("구분")).Text
        ' G_TMP keeps the 구분 text because it is used again later for the item-date fallback and
        ' the log message.
        cm.Parameters("@TAXKIND").Value = STRT(G_TMP, "건별:", "")

        cm.Parameters("@SUM10").Value = drVAL(FPS.Cells(pRow, FPS.Pos("SUM10건별")).Text, True)
        cm.Parameters("@SUM11").Value = drVAL(FPS.Cells(pRow, FPS.Pos("SUM11미수금")).Text, True)
        cm.Parameters("@SUM12").Value = drVAL(FPS.Cells(pRow, FPS.Pos("SUM12접대비")).Text, True)
        cm.Parameters("@SUM13").Value = drVAL(FPS.Cells(pRow, FPS.Pos("SUM13과세외")).Text, True)
        cm.Parameters("@BMNO").Value = ""

        ' bArr is set when any search term occurs in REMARK, and bGJ when any occurs in TAXKIND.
        ' Both must be set for the BMNO assignment below to run.
        For i = 0 To t.GetUpperBound(0)
            If drAT(t(i), cm.Parameters("@REMARK").Value.ToString.ToLower, False) > 0 Then
                bArr = True
            End If
        Next
        For i = 0 To t.GetUpperBound(0)
            If drAT(t(i), cm.Parameters("@TAXKIND").Value.ToString.ToLower, False) > 0 Then
                bGJ = True
            End If
        Next
        If bArr And bGJ Then
            cm.Parameters("@BMNO").Value = ""
        End If

        NARRATEz = "거래명세표적요"
        Try
            ' The single leading "?" plus the repeated ",?" text must supply one placeholder for
            ' each of the 48 parameters added above. The narrative name is appended as an SQL
            ' comment.
            cm.CommandText = "INSERT INTO NTAXBILLINF" & _
                vbCrLf & "         (ID,EBILLID,ENCOD1,ENCOD2,ENCOD3,ENCOD4,WRITEDATE,SENDOFFERDATE,SENDORGCODE" & _
                vbCrLf & "         ,SENDORGSUBCODE,SENDORGNAME,SENDORGZIP,SENDORGADDR,SENDORGADDR2,SENDORGCEONAME" & _
                vbCrLf & "         ,SENDORGCEMAIL,SENDORGTELEPHONE,SENDORGFAX,SENDORGDEPTNAME" & _
                vbCrLf & "         ,SENDORGMANAGER,RECVORGENCODE,RECVORGSUBCODE,RECVORGLOCCODE,RECVORGBUSINO" & _
                vbCrLf & "         ,RECVORGNAME,RECVORGZIP,RECVORGADDR,RECVORGADDR2,RECVORGCEONAME" & _
                vbCrLf & "         ,RECVORGMANAGER1,RECVORGTELEPHONE,RECVORGSECTION,RECVORGMANAGER,RECVORGDEPTNAME" & _
                vbCrLf & "         ,TOTALCOUNT,SUM1,SUM2,REMARK" & _
                vbCrLf & "         ,RECEIPTAPPENDINGYN,BILLAPPENDINGYN,RECEIPTAMT,BILLREGISTERCONTENT" & _
                vbCrLf & "         ,TAXKIND,SUM10,SUM11,SUM12,SUM13,BMNO )" & _
                vbCrLf & "values(?" & REPL(",?", 47) & " ) /* " & NARRATEz & " */"
            cm.ExecuteNonQuery()

            ' From here on, NU holds the reserved invoice ID. It links the item rows and the
            ' attachment, is written to SANGPUM, and is returned through paraSEQ.
            NU = nID
            ' The header parameters are cleared and the item-line set is added in the same order
            ' as the item INSERT column list.
            cm.Parameters.Clear()
            cm.Parameters.Add("@ID", OleDbType.Integer)
            cm.Parameters.Add("@IDSEQ", OleDbType.Integer)
            cm.Parameters.Add("@SENDOFFERDATE", OleDbType.VarChar, 8)
            cm.Parameters.Add("@NOTETEXT", OleDbType.VarChar, 90)
            cm.Parameters.Add("@BMNO", OleDbType.VarChar, 60)
            cm.Parameters.Add("@SUM4", OleDbType.Double, 16, 2)
            cm.Parameters.Add("@SUM5", OleDbType.Double, 18, 2)
            cm.Parameters.Add("@SUM6", OleDbType.Double, 18, 2)
            cm.Parameters.Add("@SUM7", OleDbType.Double, 18, 2)
            cm.Parameters.Add("@BILLREGISTERCONTENT", OleDbType.VarChar, 100)

            ' Item lines come from one of two sources: the grid's four numbered column groups when
            ' the list is empty, otherwise one line per list entry.
            If al실거래전표.Count = 0 Then
                For nC = 1 To 4
                    ' Only groups with a non-blank 거래명세표 cell produce a row, and k counts only
                    ' those. If groups 1 and 3 are filled, they get IDSEQ 1 and 2.
                    If FPS.Cells(pRow, FPS.Pos("거래명세표" & PSTR(nC))).Text.Trim <> "" Then
                        k += 1
                        cm.Parameters("@ID").Value = NU
                        cm.Parameters("@IDSEQ").Value = k

                        sDt = STRT(FPS.Cells(pRow, FPS.Pos("거래일자1" & PSTR(nC))).Text, "월일", "")
                        ' A blank item date falls back to a value taken from the 구분 text kept in
                        ' G_TMP.
                        If sDt.Trim = "" Then sDt = STRT(G_TMP, "사업자별호", "")

                        cm.Parameters("@SENDOFFERDATE").Value = sDt
                        cm.Parameters("@NOTETEXT").Value = drLEFT(FPS.Cells(pRow, FPS.Pos("PRTNAME1" & PSTR(nC))).Text, 90)
                        cm.Parameters("@BMNO").Value = FPS.Cells(pRow, FPS.Pos("사양" & PSTR(nC))).Text

                        sItem3 = STRT(FPS.Cells(pRow, FPS.Pos("품목3" & PSTR(nC))).Text, "월일", "")
                        ' The quantity is stored only when the matching 품목3 cell is non-blank,
                        ' otherwise NULL. The unit price below follows the same rule, using the
                        ' 단가1 cell.
                        If sItem3.Trim = "" Then
                            cm.Parameters("@SUM4").Value = DBNull.Value
                        Else
                            cm.Parameters("@SUM4").Value = drVAL(FPS.Cells(pRow, FPS.Pos("QTY1" & PSTR(nC))).Text, True)
                        End If

                        sItem3 = STRT(FPS.Cells(pRow, FPS.Pos("단가1" & PSTR(nC))).Text, "월일", "")
                        If sItem3.Trim = "" Then
                            cm.Parameters("@SUM5").Value = DBNull.Value
                        Else
                            cm.Parameters("@SUM5").Value = drVAL(FPS.Cells(pRow, FPS.Pos("SUM1" & PSTR(nC))).Text, True)
                        End If

                        cm.Parameters("@SUM6").Value = drVAL(FPS.Cells(pRow, FPS.Pos("SUM2" & PSTR(nC))).Text, True)
                        cm.Parameters("@SUM7").Value = drVAL(FPS.Cells(pRow, FPS.Pos("VATSUM" & PSTR(nC))).Text, True)
                        ' The item note is cut to 32 characters by drLEFT.
                        cm.Parameters("@BILLREGISTERCONTENT").Value = drLEFT(FPS.Cells(pRow, FPS.Pos("ITEM" & PSTR(nC))).Text, 32)

                        cm.CommandText = "INSERT INTO NTAXBILLITEMINF" & _
                            vbCrLf & "         (ID,IDSEQ,SENDOFFERDATE,NOTETEXT,BMNO,SUM4,SUM5,SUM6,SUM7,BILLREGISTERCONTENT )" & _
                            vbCrLf & "VALUES  (@ID,@IDSEQ,@SENDOFFERDATE,@NOTETEXT,@BMNO,@SUM4,@SUM5,@SUM6,@SUM7,@BILLREGISTERCONTENT ) "
                        cm.ExecuteNonQuery()
                    End If
                Next

            Else

                ' In list mode, one date taken from the first grid group is used for every item
                ' line.
                psTEXT = STRT(FPS.Cells(pRow, FPS.Pos("거래일자1" & PSTR(1))).Text, "월일", "")
                If psTEXT.Trim = "" Then psTEXT = STRT(G_TMP, "사업자별호", "")
                For nC = 0 To al실거래전표.Count - 1
                    k += 1
                    cm.Parameters("@ID").Value = NU
                    cm.Parameters("@IDSEQ").Value = k
                    cm.Parameters("@SENDOFFERDATE").Value = psTEXT

                    ' Each list entry is read by index: 2 gives the note, 3 the specification, 4
                    ' the quantity, 5 the price, 6 and 7 the amounts, and 8 or 9 the content.
                    cm.Parameters("@NOTETEXT").Value = drLEFT(al실거래전표(nC)(2), 90)

                    cm.Parameters("@BMNO").Value = al실거래전표(nC)(3)
                    d1 = al실거래전표(nC)(4)
                    ' A zero quantity or price is stored as NULL, just as a blank cell is in grid
                    ' mode.
                    If d1 = 0 Then
                        cm.Parameters("@SUM4").Value = DBNull.Value
                    Else
                        cm.Parameters("@SUM4").Value = d1
                    End If
                    d2 = al실거래전표(nC)(5)
                    If d2 = 0 Then
                        cm.Parameters("@SUM5").Value = DBNull.Value
                    Else
                        cm.Parameters("@SUM5").Value = d2
                    End If
                    cm.Parameters("@SUM6").Value = al실거래전표(nC)(6)
                    cm.Parameters("@SUM7").Value = al실거래전표(nC)(7)
                    ' The setting is read again on every entry. A value of 1 stores element 8 cut
                    ' to 32 characters, 2 stores element 9 as is, and any other value stores a
                    ' single quote.
                    b거래명세표항목추가 = oDr.cfg숫자("거래명세표항목추가", "0", "")
                    If b거래명세표항목추가 = 1 Then
                        cm.Parameters("@BILLREGISTERCONTENT").Value = drLEFT(al실거래전표(nC)(8), 32)
                    ElseIf b거래명세표항목추가 = 2 Then
                        cm.Parameters("@BILLREGISTERCONTENT").Value = al실거래전표(nC)(9)
                    Else
                        cm.Parameters("@BILLREGISTERCONTENT").Value = "'"
                    End If
                    cm.CommandText = "INSERT INTO NTAXBILLITEMINF" & _
                        vbCrLf & "         (ID,IDSEQ,SENDOFFERDATE,NOTETEXT,BMNO,SUM4,SUM5,SUM6,SUM7,BILLREGISTERCONTENT )" & _
                        vbCrLf & "VALUES  (@ID,@IDSEQ,@SENDOFFERDATE,@NOTETEXT,@BMNO,@SUM4,@SUM5,@SUM6,@SUM7,@BILLREGISTERCONTENT ) "
                    cm.ExecuteNonQuery()
                Next
            End If

            ' An attachment row is written only when the module-level attachment text is
            ' non-empty. It is keyed by the invoice ID, and its type comes from x전자계산서첨부내용양식.
            If (x전자계산서첨부내용.Length > 0) Then
                cm.Parameters.Clear()
                cm.Parameters.Add("@FILE_KEY", OleDbType.Integer)
                cm.Parameters.Add("@FILE_TYPE_CODE", OleDbType.VarChar, 4)
                cm.Parameters.Add("@ATCH_CNTS", OleDbType.VarChar, 4000)
                cm.Parameters("@FILE_KEY").Value = NU
                cm.Parameters("@FILE_TYPE_CODE").Value = x전자계산서첨부내용양식
                ' Content of type TEXT is wrapped in <TEXT> tags, and other types are stored as
                ' given.
                If (x전자계산서첨부내용양식 = "TEXT") Then
                    cm.Parameters("@ATCH_CNTS").Value = "<TEXT>" & x전자계산서첨부내용 & "</TEXT>"
                Else
                    cm.Parameters("@ATCH_CNTS").Value = x전자계산서첨부내용
                End If
                cm.CommandText = "INSERT INTO NTAXBILLATCHINF" & _
                    vbCrLf & "         ( FILE_KEY,FILE_TYPE_CODE,ATCH_CNTS )" & _
                    vbCrLf & "VALUES  (@FILE_KEY,@FILE_TYPE_CODE,@ATCH_CNTS ) "
                cm.ExecuteNonQuery()
            End If

            ' The commit is reached only after the header, every item line and any attachment have
            ' been inserted without error.
            Call tran.Commit()
            _CONN.Close()

        Catch ex As Exception
            ' Any failure in the inserts rolls back all of them and closes the host connection.
            ' SANGPUM then keeps its timestamp but no EBILL20, so the row can be issued again.
            util.F에러리포트("거래명세표 = " & al실거래전표.Count & " " & ex.Message, "P전자계산서발송", False)
            Call tran.Rollback()
            _CONN.Close()
            Return "발행시스템 연결문제가 있습니다. 관리자에게 문의하세요" & ex.Message
        End Try

        MSG1 = ""
        Try
            ' Marking the record with the new ID makes the check at the top refuse a second issue.
            ' This runs after the host commit, so a failure here cannot undo the invoice and is
            ' only captured in MSG1.
            cmDr.CommandText = "UPDATE SANGPUM SET EBILL20 = " & NU & ", IPGUM20 = '선발행' WHERE ID = " & ipSEQ
            cmDr.ExecuteNonQuery()
        Catch ex As Exception
            MSG1 = ex.Message
        End Try

        ' The log text is built from the 구분 text, the customer name, the tax item name and the tax
        ' amount.
        ebillG = G_TMP & "일 (" & FPS.Cells(pRow, FPS.Pos("고객명")).Text & ") 전자세금계산서 발행 " & _
            FPS.Cells(pRow, FPS.Pos("세금품명")).Text & " " & FPS.Cells(pRow, FPS.Pos("세액")).Text


        ' When the write-back fails, an admin message is sent and the log is written with level E,
        ' because the invoice exists but the source record is unmarked. Otherwise the log is
        ' written with level I.
        If MSG1.Length > 0 Then
            F메신저처리(oDr, "발행이후 처리하지 못함 : * " & MSG1 & " * <BR>" & ebillG, "admin", _
                    "01", "", "", "")
            F작업로그기록(oDr.Conn, MSG1 & "<BR>" & ebillG, _
                    "전자계산서 발행완료 UPDATE 실패 Update Fail" & NU & " TO " & ipSEQ, False, "", 0, "E")
        Else
            F작업로그기록(oDr.Conn, ebillG, "전자계산서 발행완료" & NU & " TO " & ipSEQ, _
                    False, "", 0, "I")
        End If
        ' The caller receives the new invoice ID through paraSEQ, and it is assigned only on the
        ' success paths.
        paraSEQ = NU
        Return "전송하였습니다."
    End Function
End Module
