Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Issues the deposit tax invoice and returns True once the invoice rows are committed. On
    ''' False, ipw holds the message for the caller. On True, 현재주문.SEQ holds the new invoice number.
    ''' </summary>
    Private Function F입금계산서발행() As Boolean
        ' These are the search terms for the remark check further down. All four entries hold the
        ' same REG_전자Value.VAT2019 text.
        Dim i_value() As String = {REG_전자Value.VAT2019.ToString, REG_전자Value.VAT2019.ToString, REG_전자Value.VAT2019.ToString, REG_전자Value.VAT2019.ToString}
        ' Although it is named as the supplier key, this value is used below as the buyer's
        ' registration number, both to classify the buyer type and to fill 사업자(주민)등록번호.
        Dim 공급자KEY As String = read거래처정보(고유값).Trim
        ' This precondition is checked before any connection is opened. A blank buyer key or a
        ' blank deposit date stops the method with a setup message in ipw.
        If 공급자KEY = "" Or 현재주문.입금일자 = "" Then
            ipw = "※오류" & vbCrLf & "세금계산서 항목에서 '공급자값 설정' 버튼을 클릭하여 공급자 정보 설정 작업을 먼저 진행후 다시 실행하시기 바랍니다."

            Return False
        End If

        ' The main database connection is used only after the invoice is committed, for the
        ' approval update and the work log. It is closed near the end.
        Dim 비씨커넥션 As New OleDb.OleDbConnection(CONFIG.ConnStr)
        비씨커넥션.Open()
        Dim 비씨커맨드 As OleDb.OleDbCommand = 비씨커넥션.CreateCommand
        ' The tax database connection owns the transaction. Every command on it must carry TRAN,
        ' or the inserts would run outside the commit and rollback.
        Dim 커넥션 As New OleDb.OleDbConnection(CONFIG.HostTaxNewConnStr)
        커넥션.Open()
        Dim TRAN As OleDb.OleDbTransaction = 커넥션.BeginTransaction
        Dim 커맨드 As OleDb.OleDbCommand = 커넥션.CreateCommand
        커맨드.Transaction = TRAN

        ' 행번호 is never assigned, so the detail row is written with row number 0.
        Dim iSEQ, i, iCNT, 행번호 As Integer

        Dim 금액구분, 금액구분2 As Boolean
        Dim GUBUN As String

        ' The stored procedure call runs on the transacted command and supplies the invoice number
        ' that both tables share.
        Try
            커맨드.CommandType = CommandType.StoredProcedure
            커맨드.CommandText = "SP_전자_ID"
            ' The scalar is converted to Integer implicitly. No rows gives Nothing, which becomes
            ' 0 and is caught by the check below. A DBNull or non-numeric result throws and lands
            ' in the Catch.
            iSEQ = 커맨드.ExecuteScalar
            If iSEQ = 0 Then
                ipw = "계산서 번호를 부여하지 못했습니다."
                TRAN.Rollback()
                커넥션.Close()
                비씨커넥션.Close()
                Return False
            End If

        Catch ex As Exception
            ' The message is prefixed so the caller can tell a numbering failure apart from an
            ' insert failure.
            ipw = "번호부여실패:" & ex.Message
            TRAN.Rollback()
            커넥션.Close()
            비씨커넥션.Close()
            Return False
        End Try

        커맨드.CommandType = CommandType.Text

        '전자
        커맨드.Parameters.Clear()

        커맨드.Parameters.Add("@의뢰서번호", OleDb.OleDbType.Integer)
        커맨드.Parameters.Add("@전표번호", OleDb.OleDbType.VarChar, 24)
        커맨드.Parameters.Add("@전표시스템구분", OleDb.OleDbType.VarChar, 3)
        커맨드.Parameters.Add("@매입매출구분", OleDb.OleDbType.VarChar, 3)
        커맨드.Parameters.Add("@거래구분", OleDb.OleDbType.VarChar, 3)
        커맨드.Parameters.Add("@계산서종류", OleDb.OleDbType.VarChar, 3)
        커맨드.Parameters.Add("@신고년월일", OleDb.OleDbType.VarChar, 8)
        커맨드.Parameters.Add("@계산서작성일자", OleDb.OleDbType.VarChar, 8)
        커맨드.Parameters.Add("@품목코드", OleDb.OleDbType.VarChar, 10)
        커맨드.Parameters.Add("@사업자번호유형", OleDb.OleDbType.VarChar, 3)
        커맨드.Parameters.Add("@공급자사업자번호", OleDb.OleDbType.VarChar, 13)
        커맨드.Parameters.Add("@공급자회사명", OleDb.OleDbType.VarChar, 70)
        커맨드.Parameters.Add("@공급자대표자명", OleDb.OleDbType.VarChar, 30)
        커맨드.Parameters.Add("@공급자사업장주소", OleDb.OleDbType.VarChar, 150)
        커맨드.Parameters.Add("@업태", OleDb.OleDbType.VarChar, 40)
        커맨드.Parameters.Add("@종목", OleDb.OleDbType.VarChar, 40)
        커맨드.Parameters.Add("@공급자담당부서명", OleDb.OleDbType.VarChar, 40)
        커맨드.Parameters.Add("@공급자담당자명", OleDb.OleDbType.VarChar, 30)
        커맨드.Parameters.Add("@공급자이메일", OleDb.OleDbType.VarChar, 40)
        커맨드.Parameters.Add("@공급자담당자전화번호", OleDb.OleDbType.VarChar, 20)
        커맨드.Parameters.Add("@공급받는자사업자등록번호OR주민번호", OleDb.OleDbType.VarChar, 3)
        커맨드.Parameters.Add("@공급받는자총수", OleDb.OleDbType.VarChar, 4)
        커맨드.Parameters.Add("@공급받는자현재인덱스", OleDb.OleDbType.VarChar, 4)
        커맨드.Parameters.Add("@사업자(주민)등록번호", OleDb.OleDbType.VarChar, 13)
        커맨드.Parameters.Add("@고객사명", OleDb.OleDbType.VarChar, 70)
        커맨드.Parameters.Add("@대표자명", OleDb.OleDbType.VarChar, 30)
        커맨드.Parameters.Add("@사업장주소", OleDb.OleDbType.VarChar, 150)
        커맨드.Parameters.Add("@업태2", OleDb.OleDbType.VarChar, 40)
        커맨드.Parameters.Add("@종목2", OleDb.OleDbType.VarChar, 40)
        커맨드.Parameters.Add("@부서명", OleDb.OleDbType.VarChar, 40)
        커맨드.Parameters.Add("@담당자명", OleDb.OleDbType.VarChar, 32)
        커맨드.Parameters.Add("@이메일", OleDb.OleDbType.VarChar, 40)
        커맨드.Parameters.Add("@전화번호", OleDb.OleDbType.VarChar, 20)
        커맨드.Parameters.Add("@이메일2", OleDb.OleDbType.VarChar, 40)
        커맨드.Parameters.Add("@공급가액", OleDb.OleDbType.Double, 18, 2)
        커맨드.Parameters.Add("@세액", OleDb.OleDbType.Double, 18, 2)
        커맨드.Parameters.Add("@합계금액", OleDb.OleDbType.Double, 18, 2)
        ' iCNT stays 0 until the header insert succeeds. It then takes the invoice number, which
        ' is used for the detail row, the approval update and the log.
        iCNT = 0
        커맨드.Parameters.Add("@첨부파일", OleDb.OleDbType.VarChar, 128)
        커맨드.Parameters.Add("@수정사업자번호", OleDb.OleDbType.VarChar, 3)
        커맨드.Parameters.Add("@수정사유", OleDb.OleDbType.VarChar, 3)
        커맨드.Parameters.Add("@TAXDW", OleDb.OleDbType.VarChar, 1)
        커맨드.Parameters.Add("@비고", OleDb.OleDbType.VarChar, 256)
        커맨드.Parameters.Add("@입금일자", OleDb.OleDbType.VarChar, 14)
        커맨드.Parameters.Add("@작성일자", OleDb.OleDbType.VarChar, 14)

        커맨드.Parameters.Add("@당초공급대가", OleDb.OleDbType.Double, 18, 2)
        커맨드.Parameters.Add("@당초과세표준액", OleDb.OleDbType.Double, 18, 2)
        커맨드.Parameters.Add("@당초세액", OleDb.OleDbType.Double, 18, 2)
        커맨드.Parameters.Add("@당초비고", OleDb.OleDbType.Double, 18, 2)

        커맨드.Parameters.Add("@전자결재", OleDb.OleDbType.VarChar, 24)

        커맨드.Parameters("@의뢰서번호").Value = iSEQ
        커맨드.Parameters("@전표번호").Value = STRZERO(iSEQ, 20)
        커맨드.Parameters("@전표시스템구분").Value = "사원"
        커맨드.Parameters("@매입매출구분").Value = 380
        커맨드.Parameters("@거래구분").Value = "1"
        커맨드.Parameters("@계산서종류").Value = WRITE_TYPE_그외.ToString
        커맨드.Parameters("@신고년월일").Value = ""
        커맨드.Parameters("@계산서작성일자").Value = ""

        '-------------------------------공급자------
        커맨드.Parameters("@품목코드").Value = ""
        커맨드.Parameters("@사업자번호유형").Value = ""
        ' The company number from CONFIG is the lookup key for every VatUtil.sv공급자대체 call. Only
        ' the number lookup passes True and SV거래처명. Text fields go through prtSUBS with the same
        ' width as their parameter size, for example 70 for the company name.
        Dim 공급자사업자번호 As String = CONFIG.svCOMPNO
        커맨드.Parameters("@공급자사업자번호").Value = STRT(VatUtil.sv공급자대체(SV거래처명, "", 공급자사업자번호, True, 0), "-", "")
        커맨드.Parameters("@공급자회사명").Value = prtSUBS(VatUtil.sv공급자대체("상호", "", 공급자사업자번호, False, 0), 1, 70)
        커맨드.Parameters("@공급자대표자명").Value = prtSUBS(VatUtil.sv공급자대체("대표자", "", 공급자사업자번호, False, 0), 1, 30)
        커맨드.Parameters("@공급자사업장주소").Value = prtSUBS(VatUtil.sv공급자대체("주소", "", 공급자사업자번호, False, 0), 1, 150)
        커맨드.Parameters("@업태").Value = prtSUBS(VatUtil.sv공급자대체("업태", "", 공급자사업자번호, False, 0), 1, 40)
        커맨드.Parameters("@종목").Value = prtSUBS(VatUtil.sv공급자대체("종목", "", 공급자사업자번호, False, 0), 1, 40)
        커맨드.Parameters("@공급자담당부서명").Value = prtSUBS(CONFIG.SV부서, 1, 40)
        커맨드.Parameters("@공급자담당자명").Value = prtSUBS(CONFIG.SV담당, 1, 30)
        커맨드.Parameters("@공급자이메일").Value = prtSUBS(VatUtil.sv공급자대체("이메일", "", 공급자사업자번호, False, 0), 1, 40)
        커맨드.Parameters("@공급자담당자전화번호").Value = prtSUBS(VatUtil.sv공급자대체("연락처", "", 공급자사업자번호, False, 0), 1, 20)

        '거래처값 확인
        Dim 거래처사업자번호 As String = 공급자KEY
        ' Dashes and spaces are removed before the length test, so a number written with
        ' separators still classifies correctly.
        Dim ㅅㄱㅈ As String = STRT(STRT(거래처사업자번호, "-", ""), " ", "")
        ' The buyer type is chosen from the cleaned key. A 10-character key gives "1". A key equal
        ' to REPL("0", 13) gives "3". Anything else, for example a 13-character personal number,
        ' gives "2".
        If ㅅㄱㅈ.Length = 10 Then
            커맨드.Parameters("@공급받는자사업자등록번호OR주민번호").Value = "1"
        ElseIf ㅅㄱㅈ = REPL("0", 13) Then
            커맨드.Parameters("@공급받는자사업자등록번호OR주민번호").Value = "3"
        Else
            커맨드.Parameters("@공급받는자사업자등록번호OR주민번호").Value = "2"
        End If


        커맨드.Parameters("@공급받는자총수").Value = ""
        커맨드.Parameters("@공급받는자현재인덱스").Value = ""
        커맨드.Parameters("@사업자(주민)등록번호").Value = STRT(STRT(거래처사업자번호, "-", ""), " ", "")

        커맨드.Parameters("@고객사명").Value = prtSUBS(read거래처정보("거래처명"), 1, 70)
        커맨드.Parameters("@대표자명").Value = prtSUBS(read거래처정보("대표자"), 1, 30)
        커맨드.Parameters("@사업장주소").Value = prtSUBS(read거래처정보("주소"), 1, 150)
        커맨드.Parameters("@업태2").Value = prtSUBS(read거래처정보("업태"), 1, 40)
        커맨드.Parameters("@종목2").Value = prtSUBS(read거래처정보("종목"), 1, 40)
        커맨드.Parameters("@부서명").Value = ""
        커맨드.Parameters("@담당자명").Value = ""

        커맨드.Parameters("@이메일").Value = prtSUBS(read거래처정보("이메일"), 1, 40)
        커맨드.Parameters("@전화번호").Value = prtSUBS(read거래처정보("연락처"), 1, 20)
        커맨드.Parameters("@이메일2").Value = ""

        커맨드.Parameters("@공급가액").Value = ipr
        커맨드.Parameters("@세액").Value = ips
        커맨드.Parameters("@합계금액").Value = ipr + ips

        ' GUBUN only supplies the empty attachment value.
        GUBUN = ""
        커맨드.Parameters("@첨부파일").Value = GUBUN
        커맨드.Parameters("@수정사업자번호").Value = ""
        커맨드.Parameters("@수정사유").Value = ""
        커맨드.Parameters("@TAXDW").Value = ""
        커맨드.Parameters("@비고").Value = ""
        ' The dotted form is kept for the log summary. The parameter gets the same date with its
        ' dots removed.
        Dim 입금일자 As String = 현재주문.입금일자4자리DOT
        커맨드.Parameters("@입금일자").Value = STRT(입금일자, ".", "")
        커맨드.Parameters("@작성일자").Value = Format(Now, "yyyyMMdd")
        커맨드.Parameters("@당초공급대가").Value = ipr + ips
        커맨드.Parameters("@당초과세표준액").Value = 0
        커맨드.Parameters("@당초세액").Value = 0
        커맨드.Parameters("@당초비고").Value = 0
        커맨드.Parameters("@전자결재").Value = ""

        ' Each search term is looked for in the lowercased remark. A drAT result above zero counts
        ' as a match.
        For i = 0 To i_value.GetUpperBound(0)
            If drAT(i_value(i), 커맨드.Parameters("@비고").Value.ToString.ToLower, False) > 0 Then
                금액구분 = True
            End If
        Next

        ' This second pass sets 금액구분2 by the same test, so a match in either pass sets both flags.
        For i = 0 To i_value.GetUpperBound(0)
            If drAT(i_value(i), 커맨드.Parameters("@비고").Value.ToString.ToLower, False) > 0 Then
                금액구분2 = True
            End If
        Next

        ' The remark is blanked only when both flags are set.
        If 금액구분 And 금액구분2 Then
            커맨드.Parameters("@비고").Value = ""
        End If

        ' The header and detail inserts share one Try so they commit or roll back together. OleDb
        ' binds the ? markers by position, so the 49 parameters above must stay in the same order
        ' as the 49 columns listed.
        Try

            커맨드.CommandText = "INSERT INTO 전자 (WKEY,전표번호,전표시스템구분,매입매출구분,거래구분,계산서종류,신고년월일,계산서작성일자,품목코드,사업자번호유형,공급자사업자번호,공급자회사명," _
                    & "공급자대표자명,공급자사업장주소,공급자업태,공급자종목,공급자담당부서명,공급자담당자명,공급자이메일,공급자담당자전화번호,공급받는자사업자등록번호OR주민번호," _
                    & "공급받는자총수,공급받는자현재인덱스,사업자(주민)등록번호,고객사명,대표자명,사업장주소,업태,종목,부서명,담당자명,이메일,전화번호,이메일2,공급가액,세액,합계금액,첨부파일," _
                    & "수정사업자번호,수정사유,TAXDW,비고,입금일자,작성일자,당초공급대가,당초과세표준액,당초세액,당초비고,전자결재) " _
                    & "VALUES       (" & REPL("?,", 48) & "?)"

            커맨드.ExecuteNonQuery()

            ' The parameter list is rebuilt for the detail table. The header's parameters would
            ' otherwise be bound by position to the wrong columns.
            iCNT = iSEQ
            커맨드.Parameters.Clear()

            커맨드.Parameters.Add("@전표번호", OleDb.OleDbType.Integer)       '전표번호
            커맨드.Parameters.Add("@행번호", OleDb.OleDbType.Integer)         '행번호
            커맨드.Parameters.Add("@일자", OleDb.OleDbType.VarChar, 8)        '일자
            커맨드.Parameters.Add("@적요코드", OleDb.OleDbType.VarChar, 90)      '적요코드
            커맨드.Parameters.Add("@적요", OleDb.OleDbType.VarChar, 60)          '적요
            커맨드.Parameters.Add("@공급가액", OleDb.OleDbType.Double, 16, 2)    '공급가액
            커맨드.Parameters.Add("@세액", OleDb.OleDbType.Double, 18, 2)         '세액
            커맨드.Parameters.Add("@기타1", OleDb.OleDbType.Double, 18, 2)         '기타1
            커맨드.Parameters.Add("@기타2", OleDb.OleDbType.Double, 18, 2)        '기타2
            커맨드.Parameters.Add("@참조사항", OleDb.OleDbType.VarChar, 100)        '참조사항

            ' The transaction date is the deposit date with its dots removed, so a yyyy.MM.dd
            ' value becomes yyyyMMdd. This matches the header's 입금일자.
            Dim 거래일자 As String

            커맨드.Parameters("@전표번호").Value = iCNT
            커맨드.Parameters("@행번호").Value = 행번호
            거래일자 = STRT(현재주문.입금일자4자리DOT, ".", "")
            커맨드.Parameters("@일자").Value = 거래일자

            커맨드.Parameters("@적요코드").Value = drLEFT(ipn(0) & "외 ", 90)
            커맨드.Parameters("@적요").Value = ""

            커맨드.Parameters("@공급가액").Value = DBNull.Value
            커맨드.Parameters("@세액").Value = DBNull.Value
            커맨드.Parameters("@기타1").Value = ipr
            커맨드.Parameters("@기타2").Value = ips
            커맨드.Parameters("@참조사항").Value = ""

            커맨드.CommandText = "INSERT INTO 전자2 (전표번호,행번호,거래일자,적요코드,적요,공급가액,세액,기타1,기타2,참조사항) " _
                               & "VALUES (?,?,?,?,?,?,?,?,?,?)"
            커맨드.ExecuteNonQuery()

            ' The commit is reached only when both inserts succeed. Any exception before it goes
            ' to the rollback below.
            TRAN.Commit()

            커넥션.Close()

        Catch ex As Exception
            ' The error report includes ipn.Count alongside the database message.
            F에러리포트("SQL 저장확인:" & CStr(ipn.Count) & " " & ex.Message, "전표번호", False)
            TRAN.Rollback()

            커넥션.Close()
            비씨커넥션.Close()
            ' Returning here skips the approval update and the log. Nothing in the tax database
            ' remains from this call.
            Return False
        End Try

        'WEHAGO전자결재등록
        Dim m_ExtMsg As String = ""

        ' The approval flag is updated on the main connection, outside the tax transaction. By
        ' this point the invoice is already committed and is not undone if this step fails.
        Try
            비씨커맨드.CommandText = "UPDATE 일계_월계_전자 SET 전자결재='완료' WHERE 전표번호=" & CStr(iCNT) & " AND 행번호=" & CStr(현재주문.VAT)
            비씨커맨드.ExecuteNonQuery()
        Catch ex As Exception
            ' The failure is captured rather than rethrown, so the method goes on to alert, log
            ' and report success.
            m_ExtMsg = ex.Message

        End Try
        ' This one summary line (date, buyer name, supply amount and tax formatted with TRG) is
        ' shared by the alert and both log branches.
        Dim s거래처 As String = 입금일자 & " " & read거래처정보("거래처명") & " " & TRG(ipr, CONFIG.xxPICGUM) & " " & TRG(ips, CONFIG.xxPICGUM)

        ' A non-empty message means the approval update threw. That case sends a messenger alert
        ' to GB.팀장100 and writes a log entry. Otherwise only the log entry is written.
        If m_ExtMsg.Length > 0 Then


            util.F메신저처리("전자결재 오류 : " & m_ExtMsg & vbCrLf & " 거래처 : " & s거래처, GB.팀장100, "전자결재 오류", "", "", "", False, False, False, -1, False, "", "", "")

            MainUt.F작업로그기록(비씨커넥션, m_ExtMsg & vbCrLf & " 거래처 : " & s거래처, "세금계산서 : " & CStr(iCNT) & vbCrLf & "부가세 : " & CStr(현재주문순번), False, "", 0, "WEHAGO전자결재")
        Else
            MainUt.F작업로그기록(비씨커넥션, s거래처, "세금계산서 : " & CStr(iCNT) & vbCrLf & "부가세 : " & CStr(현재주문.VAT), False, "", 0, "WEHAGO전자결재")
        End If
        비씨커넥션.Close()

        ' Storing the number in 현재주문 lets the caller read which invoice was created.
        현재주문.SEQ = iCNT

        ipw = "전자 세금계산서 처리가 완료 되었습니다. " & 현재주문.입금일자4자리DOT & " " & CStr(현재주문.SEQ)

        ' isv is given the form name and the new invoice number.
        isv("Desk.전자충전관리", CStr(현재주문.SEQ), True)
        ' True is returned even when the approval update failed, because the invoice itself was
        ' committed.
        Return True
    End Function


End Class
