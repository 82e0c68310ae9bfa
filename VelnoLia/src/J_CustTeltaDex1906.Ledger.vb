Imports System.Data.OleDb
Imports LormeLia

Partial Public Class J_CustTeltaDex1906
    Inherits Form

    ''' <summary>
    ''' Procedure-level notes: r행 is the spreadsheet row as text and is converted with CInt on every
    ''' cell access. The caller's d is never used, because d is reassigned below; since it is passed
    ''' ByVal, the caller's variable keeps its own command. The method reads class state it does not
    ''' own: 수불순번, 첫행처리, 전표번호버퍼, 사원번호버퍼, 기준거래처, 기준계정, 현재처리수, 총처리수 and 전표출력. 수불순번 and 첫행처리 are
    ''' changed here, so calls for consecutive rows depend on each other.
    ''' </summary>
    Private Sub 장부생성(ByVal r행 As String, ByVal r장부번호 As Integer _
                       , ByVal c As OleDbConnection, ByVal d As OleDbCommand) '장부생성

        Dim da As OleDbDataAdapter
        Dim r수불장부번호 As String
        Dim cb As OleDbCommandBuilder
        Dim dt As DataTable
        Dim r수량 As Decimal
        Dim r세율설정 As String
        Dim r공급가액 As Decimal
        Dim r상품코드, r장부테이블, r구분 As String
        Dim r품목, r거래처 As Integer
        Dim r전표번호, r전표원본 As String
        Dim r사원 As Integer
        Dim r원화단가 As Decimal
        Dim sql As String
        Dim 세액 As Decimal
        Dim r구분값, r영세율 As String
        Dim r거래처계정 As Integer
        Dim r거래처값, r영업담당자, r입고계정, r거래처코드, r전표금액 As String
        Dim r대체금액, r입고SEQ As Integer
        Dim r금액 As Decimal
        Dim r거래일자 As String
        Dim r수불SEQ As Integer
        Dim r거래형태2 As String
        Dim r전표순번 As Integer
        Dim r품목명, r단가계산 As String
        Dim r품목값 As String
        Dim r세율, r단가 As Decimal
        Dim 전표창 As TIOSHEET


        r상품코드 = fpS.Cells(CInt(r행), 열관리.pos("상품코드", True, True)).Text
        r거래일자 = fpS.Cells(CInt(r행), 열관리.pos("보고일자", True, True)).Text
        ' Most numeric cells go through util.drVAL and then CInt, which rounds to the nearest
        ' even integer and throws OverflowException outside the Integer range.
        r금액 = CInt(util.drVAL(fpS.Cells(CInt(r행), 열관리.pos("출고금액", True, True)).Text, True))
        r전표순번 = CInt(util.drVAL(fpS.Cells(CInt(r행), 열관리.pos("전표순번", True, True)).Text, True))
        ' r금액 ends up holding 외화금액 when that cell is positive, otherwise 원화금액. r구분 records the
        ' choice as "2" for foreign and "1" for won, and most account and customer choices below
        ' branch on it.
        If util.drVAL(fpS.Cells(CInt(r행), 열관리.pos("외화금액", True, True)).Text, True) > 0 Then
            r금액 = CDec(util.drVAL(fpS.Cells(CInt(r행), 열관리.pos("외화금액", True, True)).Text, True))
            r구분 = "2"
        Else
            r금액 = CInt(util.drVAL(fpS.Cells(CInt(r행), 열관리.pos("원화금액", True, True)).Text, True))
            r구분 = "1"
        End If
        ' r수불SEQ and r입고SEQ are read from the row, but the ledger inserts use the shared counter
        ' 수불순번 instead.
        r수불SEQ = CInt(util.drVAL(fpS.Cells(CInt(r행), 열관리.pos("수불SEQ", True, True)).Text, True))
        r입고SEQ = CInt(util.drVAL(fpS.Cells(CInt(r행), 열관리.pos("입고SEQ", True, True)).Text, True))

        r전표원본 = util.SUBS(fpS.Cells(CInt(r행), 열관리.pos("전표번호", True, True)).Text, 0, 10)
        ' r전표번호 is cut from the 거래형태 column and is what gets stored in the ledger's 전표번호 field,
        ' which is declared as 8 wide characters below.
        r전표번호 = util.SUBS(fpS.Cells(CInt(r행), 열관리.pos("거래형태", True, True)).Text, 3, 8)
        r거래처 = CInt(util.drVAL(fpS.Cells(CInt(r행), 거래처열).Text, True))
        r품목 = CInt(util.drVAL(fpS.Cells(CInt(r행), 품목열).Text, True))

        ' r대체금액 comes from the 입고장부번호 column and is the part of r금액 split off into its own amount
        ' in the journal lines below.
        r대체금액 = CInt(util.drVAL(fpS.Cells(CInt(r행), 열관리.pos("입고장부번호", True, True)).Text, True))
        r영업담당자 = fpS.Cells(CInt(r행), 열관리.pos("담당사원", True, True)).Text
        r입고계정 = fpS.Cells(CInt(r행), 열관리.pos("입고사원", True, True)).Text
        r거래형태2 = fpS.Cells(CInt(r행), 열관리.pos("전표구분", True, True)).Text

        ' Customer lookups run only for a nonzero customer. Otherwise r거래처계정 stays 0 and r영세율
        ' stays Nothing, which is why every later CDbl(r영세율) sits behind the same r거래처 <> 0 test.
        If r거래처 <> 0 Then
            r거래처계정 = CInt(DBUtil.GuraeReadFast(c, "15", r거래처, False, False).ToString)
            r영세율 = DBUtil.GuraeReadFast(c, "6", r거래처, False, False).ToString
        End If

        r세율설정 = util.cfgRead("자동매출처리-사업장코드", "", "")

        ' r단가계산 is filled only for a nonzero item; its later use at the tax step is guarded the
        ' same way.
        If r품목 <> 0 Then
            r단가계산 = ItemUT.ItemReadFast(c, "45", r품목, False, False).ToString
        End If

        ' An empty 전표번호 cell clears both buffers, so r사원 below becomes 0 unless the fixed-employee
        ' lookup supplies one.
        If fpS.Cells(CInt(r행), 열관리.pos("전표번호", True, True)).Text = "" Then
            전표번호버퍼 = ""
            사원번호버퍼 = CStr(0)
        End If

        ' The ledger table is chosen from the first part of r전표번호, so rows with different prefixes
        ' post to different tables. The name is concatenated into the SQL because OleDb cannot
        ' parameterise a table name.
        r장부테이블 = "db장부" & util.drLEFT(r전표번호, 2)

        ' One command serves every insert in this call; later inserts only overwrite the
        ' parameters they need and reuse the rest.
        d = c.CreateCommand
        d.Parameters.Clear()


        ' OleDb binds ? placeholders by position, not by name, and the INSERT has no column list.
        ' These 17 Adds must stay in the exact column order of the db장부 tables; inserting or
        ' reordering one shifts every value into the wrong column.
        d.Parameters.Add("수불장부번호", OleDbType.Integer)
        d.Parameters.Add("수불SEQ", OleDbType.Integer)
        d.Parameters.Add("전표번호", OleDbType.VarWChar, 8)
        d.Parameters.Add("품목코드", OleDbType.Integer)
        d.Parameters.Add("거래처코드", OleDbType.Integer)
        d.Parameters.Add("전표구분", OleDbType.Integer)
        d.Parameters.Add("거래일자", OleDbType.VarWChar, 255)
        d.Parameters.Add("수량", OleDbType.Decimal)
        d.Parameters.Add("단가", OleDbType.Decimal)
        d.Parameters.Add("공급가액", OleDbType.Decimal)
        d.Parameters.Add("세액", OleDbType.Decimal)
        d.Parameters.Add("사원번호", OleDbType.Integer)
        d.Parameters.Add("차변계정", OleDbType.Integer)
        d.Parameters.Add("대체금액", OleDbType.Decimal)
        d.Parameters.Add("대변계정", OleDbType.Integer)
        d.Parameters.Add("비고", OleDbType.VarWChar, 255)
        d.Parameters.Add("메모", OleDbType.VarWChar, 255)


        sql = "INSERT INTO " & r장부테이블 & " VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        d.CommandText = sql

        r사원 = config.cfg영업고정코드
        r사원 = CInt(사원번호버퍼)

        ' The three 611 types first write a stock line carrying item, quantity, unit price and
        ' VAT; the other types get only the journal lines further down.
        If r거래형태2 = "611-02" Or r거래형태2 = "611-12" Or r거래형태2 = "611-22" Then

            d.Parameters("수불장부번호").Value = r장부번호

            d.Parameters("수불SEQ").Value = 수불순번
            d.Parameters("전표번호").Value = r전표번호
            d.Parameters("품목코드").Value = r품목

            ' And binds tighter than Or, so this reads as (611-22 with foreign amount) or any
            ' 611-12. Those rows post to 기준거래처; all other rows here use the row's own customer.
            If r거래형태2 = "611-22" And r구분 = "2" Or r거래형태2 = "611-12" Then
                d.Parameters("거래처코드").Value = 기준거래처
            Else
                d.Parameters("거래처코드").Value = r거래처
            End If

            If r거래형태2 = "611-02" Then
                ' Both halves require r구분 = "2" and together cover both checkbox states. So for
                ' 611-02 only the amount source decides: foreign gives 전표구분 3 and won gives 4, the
                ' same rule as the Else branch.
                If r구분 = "2" And chk반품처리.Checked = False Or r구분 = "2" And chk반품처리.Checked = True Then
                    d.Parameters("전표구분").Value = 3
                Else
                    d.Parameters("전표구분").Value = 4
                End If
            Else
                If r구분 = "2" Then
                    d.Parameters("전표구분").Value = 3
                Else
                    d.Parameters("전표구분").Value = 4
                End If
            End If


            If chk한전표.Checked = False Then
                d.Parameters("거래일자").Value = r거래일자
            Else
                d.Parameters("거래일자").Value = r거래일자
            End If


            If config.cfgFJUNINP17 = 2 Then
                Dim tio As New TIOSHEET()
                If r거래형태2 = "611-22" And r구분 = "2" Or r거래형태2 = "611-12" Then
                    tio.mCust = 기준거래처
                Else
                    tio.mCust = r거래처
                End If
                If tio.F사원고정처리(c) Then
                    r사원 = tio.mSa
                End If
                tio.Dispose()
            End If

            ' The stock line always records a quantity of 1, so the whole amount goes into the
            ' unit price.
            r수량 = 1
            ' The configured rate is zeroed when the customer's 영세율 value is 1, or when the item's
            ' 단가계산 value is 1 or 3. Each test runs only when its code is nonzero.
            r세율 = CDec(util.drVAL(r세율설정, True))

            If r거래처 <> 0 Then
                If CDbl(r영세율) = 1 Then r세율 = 0
            End If

            If r품목 <> 0 Then
                If CDbl(r단가계산) = 1 Or CDbl(r단가계산) = 3 Then r세율 = 0
            End If


            ' The row amount is treated as VAT-inclusive and split back out. For example, r금액
            ' 11000 at rate 0.1 gives 10000 supply and 1000 VAT. At rate 0, the supply equals r금액
            ' and 세액 keeps its initial 0, because the VAT line is skipped.
            r원화단가 = r금액 / (1 + r세율)
            r공급가액 = r원화단가

            If r세율 <> 0 Then
                세액 = r공급가액 * r세율
            End If


            ' The unit price goes back to the tax-inclusive figure (10000 + 1000 = 11000 in the
            ' example) when the customer's 영세율 value is 3 or cfgFJUN_GUM is 5. Otherwise it stays
            ' at the supply amount.
            If r거래처 <> 0 Then
                If CDbl(r영세율) = 3 Or config.cfgFJUN_GUM = 5 Then
                    r단가 = r원화단가 + 세액
                Else
                    r단가 = r원화단가
                End If
            Else
                r단가 = r원화단가
            End If

            ' A return negates quantity, supply and VAT but leaves 단가 positive. In the example it
            ' posts -1, -10000 and -1000 at price 10000.
            If Me.chk반품처리.Checked = True Then
                d.Parameters("수량").Value = r수량 * (-1)
                r공급가액 = r공급가액 * (-1)
                세액 = 세액 * (-1)
            Else
                d.Parameters("수량").Value = r수량
            End If

            d.Parameters("단가").Value = r단가
            d.Parameters("공급가액").Value = r공급가액
            d.Parameters("세액").Value = 세액
            d.Parameters("사원번호").Value = r사원
            d.Parameters("차변계정").Value = 0
            d.Parameters("대체금액").Value = 0
            d.Parameters("대변계정").Value = 0


            ' A fresh IL91_BIGO2 per call means the 비고 text starts from an empty decode with only
            ' the timestamp set, so nothing carries over from an earlier row.
            Dim GR20_BIGO As New IL91_BIGO2
            GR20_BIGO = New IL91_BIGO2

            With GR20_BIGO

                .Decoding("")
                .TimeStamp = util.TimeStamp

                d.Parameters("비고").Value = .Encoding
            End With
            d.Parameters("메모").Value = ""

            ' The stock line is inserted only while the shared 첫행처리 flag is True and the item is
            ' nonzero. The flag is cleared either way, so later calls skip the stock insert until
            ' the flag is set True again.
            If 첫행처리 = True Then
                If r품목 > 0 Then
                    d.ExecuteNonQuery()
                End If
                첫행처리 = False
            End If
        Else
            ' For non-611 types only the header fields are set here; item, kind, date and amounts
            ' are filled per case in the Select below.
            d.Parameters("수불장부번호").Value = r장부번호

            d.Parameters("수불SEQ").Value = 수불순번
            d.Parameters("전표번호").Value = r전표번호

            ' A foreign amount always posts to 기준거래처. A won amount uses the row's customer only
            ' for 611-02, which cannot reach this branch, so in practice 기준거래처 is used.
            If r구분 = "2" Then
                d.Parameters("거래처코드").Value = 기준거래처
            ElseIf r거래형태2 = "611-02" Then
                d.Parameters("거래처코드").Value = r거래처
            Else
                d.Parameters("거래처코드").Value = 기준거래처
            End If


            If config.cfgFJUNINP17 = 2 Then
                Dim tio As New TIOSHEET()

                tio.mCust = 기준거래처

                If tio.F사원고정처리(c) Then
                    r사원 = tio.mSa
                End If
                tio.Dispose()
            End If
            d.Parameters("사원번호").Value = r사원
            d.Parameters("차변계정").Value = 0
            d.Parameters("대변계정").Value = 0


            Dim GR20_BIGO As New IL91_BIGO2
            GR20_BIGO = New IL91_BIGO2

            With GR20_BIGO

                .Decoding("")
                .TimeStamp = util.TimeStamp

                d.Parameters("비고").Value = .Encoding
            End With
            d.Parameters("메모").Value = ""
        End If



        ' For item rows the shared counter advances once, so all journal lines of this call share
        ' the sequence that follows the stock line.
        If r품목 > 0 Then
            수불순번 = 수불순번 + 1
            d.Parameters("수불SEQ").Value = 수불순번
        End If

        ' Each case writes one or two journal lines, always with item 0. Fields not reassigned
        ' (수량, 단가, 세액, 사원번호, 비고, 메모) keep the values set above. Types not listed write no journal
        ' line.
        Select Case r거래형태2
            Case "611-02"
                If r구분 = "2" And chk반품처리.Checked = False Or r구분 = "2" And chk반품처리.Checked = True Then
                    d.Parameters("품목코드").Value = 0
                    d.Parameters("전표구분").Value = config.xKIND.대입
                    d.Parameters("차변계정").Value = 12
                    d.Parameters("대변계정").Value = 16
                    d.Parameters("거래처코드").Value = 기준거래처
                    If chk반품처리.Checked = True Then
                        d.Parameters("공급가액").Value = (r금액 * (-1))
                    Else
                        d.Parameters("공급가액").Value = r금액
                    End If

                    d.Parameters("대체금액").Value = 0
                    d.Parameters("거래일자").Value = r거래일자
                    d.ExecuteNonQuery()
                Else
                    d.Parameters("품목코드").Value = 0
                    d.Parameters("전표구분").Value = config.xKIND.대체
                    d.Parameters("차변계정").Value = 126
                    d.Parameters("대변계정").Value = 기준계정
                    d.Parameters("거래처코드").Value = 기준거래처
                    If chk반품처리.Checked = True Then
                        ' The won branch posts the amount minus the split-off part and records the
                        ' split in 대체금액. For example, 50000 with 대체금액 2000 posts 48000 and 2000,
                        ' both negated for a return.
                        d.Parameters("공급가액").Value = (r금액 - r대체금액) * -1
                    Else
                        d.Parameters("공급가액").Value = (r금액 - r대체금액)
                    End If

                    d.Parameters("대체금액").Value = r대체금액
                    d.Parameters("거래일자").Value = r거래일자
                    d.ExecuteNonQuery()
                End If


            Case "611-12"

                If r구분 = "2" Then
                    d.Parameters("품목코드").Value = 0
                    d.Parameters("전표구분").Value = config.xKIND.대체
                    d.Parameters("차변계정").Value = 기준계정
                    d.Parameters("대변계정").Value = r거래처계정
                    If r거래형태2 = "611-02" And r구분 = "2" Then
                        d.Parameters("거래처코드").Value = r거래처
                    Else
                        d.Parameters("거래처코드").Value = 기준거래처
                    End If
                    d.Parameters("공급가액").Value = r금액
                    d.Parameters("대체금액").Value = 0
                    d.Parameters("거래일자").Value = r거래일자
                    d.ExecuteNonQuery()
                Else
                    d.Parameters("품목코드").Value = 0
                    d.Parameters("전표구분").Value = config.xKIND.대체
                    d.Parameters("차변계정").Value = r거래처계정
                    d.Parameters("대변계정").Value = 기준계정
                    d.Parameters("거래처코드").Value = 기준거래처
                    d.Parameters("공급가액").Value = (r금액 - r대체금액)
                    d.Parameters("대체금액").Value = r대체금액
                    d.Parameters("거래일자").Value = r거래일자
                    d.ExecuteNonQuery()
                End If
            ' For 611-22 a won row with a split posts two lines. The first is r금액 minus the split
            ' against account 10; the second is the split alone under a newly numbered 수불장부번호 from
            ' J_F신규번호 with no customer. For example, 50000 and 2000 post 48000 and 2000.
            Case "611-22"
                If r구분 = "2" Then
                    d.Parameters("품목코드").Value = 0
                    d.Parameters("전표구분").Value = config.xKIND.출금
                    d.Parameters("차변계정").Value = 기준계정
                    d.Parameters("대변계정").Value = 10
                    d.Parameters("거래처코드").Value = r거래처
                    d.Parameters("공급가액").Value = r금액
                    d.Parameters("대체금액").Value = 0
                    d.Parameters("거래일자").Value = r거래일자
                    d.ExecuteNonQuery()
                ElseIf r대체금액 > 0 Then

                    d.Parameters("품목코드").Value = 0
                    d.Parameters("전표구분").Value = config.xKIND.입금
                    d.Parameters("차변계정").Value = 10 '보통예금
                    d.Parameters("대변계정").Value = 기준계정
                    d.Parameters("거래처코드").Value = r거래처
                    d.Parameters("공급가액").Value = (r금액 - r대체금액)
                    d.Parameters("대체금액").Value = 0
                    d.Parameters("거래일자").Value = r거래일자
                    d.ExecuteNonQuery()

                    ' The new number stays in the parameter but is not written back to r장부번호, so
                    ' the master update and messages below still use the original book number.
                    d.Parameters("수불장부번호").Value = J_config.J_F신규번호(c, r전표번호, d)
                    d.Parameters("품목코드").Value = 0
                    d.Parameters("전표구분").Value = config.xKIND.대비
                    d.Parameters("차변계정").Value = ILUTIL.BI계정변환(253, True)
                    d.Parameters("대변계정").Value = 기준계정
                    d.Parameters("거래처코드").Value = 0
                    d.Parameters("공급가액").Value = r대체금액
                    d.Parameters("대체금액").Value = 0
                    d.Parameters("거래일자").Value = r거래일자
                    d.ExecuteNonQuery()

                Else
                    d.Parameters("품목코드").Value = 0
                    d.Parameters("전표구분").Value = config.xKIND.입금
                    d.Parameters("차변계정").Value = 10 '보통예금
                    d.Parameters("대변계정").Value = 기준계정
                    d.Parameters("거래처코드").Value = r거래처
                    d.Parameters("공급가액").Value = r금액
                    d.Parameters("대체금액").Value = 0
                    d.Parameters("거래일자").Value = r거래일자
                    d.ExecuteNonQuery()
                End If

            ' 816-D11 debits the account number read from the 입고사원 cell. A split is posted the
            ' same way as 611-22, and both lines are negated for a return.
            Case "816-D11"
                If r대체금액 > 0 Then
                    d.Parameters("품목코드").Value = 0
                    d.Parameters("전표구분").Value = config.xKIND.대비
                    d.Parameters("차변계정").Value = util.drVAL(r입고계정, True)
                    d.Parameters("대변계정").Value = 기준계정
                    d.Parameters("거래처코드").Value = 기준거래처
                    If chk반품처리.Checked = True Then
                        d.Parameters("공급가액").Value = (r금액 - r대체금액) * (-1)
                    Else
                        d.Parameters("공급가액").Value = (r금액 - r대체금액)
                    End If
                    d.Parameters("대체금액").Value = 0
                    d.Parameters("거래일자").Value = r거래일자
                    d.ExecuteNonQuery()

                    d.Parameters("품목코드").Value = 0
                    d.Parameters("전표구분").Value = config.xKIND.대비
                    d.Parameters("차변계정").Value = ILUTIL.BI계정변환(253, True)
                    d.Parameters("대변계정").Value = 기준계정
                    d.Parameters("거래처코드").Value = 0
                    If chk반품처리.Checked = True Then
                        d.Parameters("공급가액").Value = (r대체금액 * (-1))
                    Else
                        d.Parameters("공급가액").Value = r대체금액
                    End If
                    d.Parameters("대체금액").Value = 0
                    d.Parameters("거래일자").Value = r거래일자
                    d.ExecuteNonQuery()
                Else
                    d.Parameters("품목코드").Value = 0
                    d.Parameters("전표구분").Value = config.xKIND.대비
                    d.Parameters("차변계정").Value = util.drVAL(r입고계정, True)
                    d.Parameters("대변계정").Value = 기준계정
                    d.Parameters("거래처코드").Value = 기준거래처
                    If chk반품처리.Checked = True Then
                        d.Parameters("공급가액").Value = (r금액 * (-1))
                    Else
                        d.Parameters("공급가액").Value = r금액
                    End If
                    d.Parameters("대체금액").Value = 0
                    d.Parameters("거래일자").Value = r거래일자
                    d.ExecuteNonQuery()
                End If
            ' 816-D21 swaps debit and credit on r구분. Both branches store r대체금액 in 대체금액, but only
            ' the won branch subtracts it from the posted amount.
            Case "816-D21"
                If r구분 = "2" Then
                    d.Parameters("품목코드").Value = 0
                    d.Parameters("전표구분").Value = config.xKIND.대체
                    d.Parameters("차변계정").Value = 기준계정
                    d.Parameters("대변계정").Value = util.drVAL(r입고계정, True)
                    d.Parameters("거래처코드").Value = r거래처
                    d.Parameters("공급가액").Value = r금액
                    d.Parameters("대체금액").Value = r대체금액
                    d.Parameters("거래일자").Value = r거래일자
                    d.ExecuteNonQuery()
                Else
                    d.Parameters("품목코드").Value = 0
                    d.Parameters("전표구분").Value = config.xKIND.대체
                    d.Parameters("차변계정").Value = util.drVAL(r입고계정, True)
                    d.Parameters("대변계정").Value = 기준계정
                    d.Parameters("거래처코드").Value = 기준거래처
                    d.Parameters("공급가액").Value = (r금액 - r대체금액)
                    d.Parameters("대체금액").Value = r대체금액
                    d.Parameters("거래일자").Value = r거래일자
                    d.ExecuteNonQuery()
                End If
        End Select


        ' The master row is matched on 품목코드 using the text of the 상품코드 cell, not r품목.
        ' OleDbCommandBuilder derives the UPDATE from this SELECT, which requires the table to
        ' return a key column.
        sql = "SELECT * FROM C마스타 WHERE 품목코드=?"
        r전표원본 = r전표원본.Replace(",영업단위=0", "")
        '영업단위 자동반영 안되도록 방지


        da = New OleDbDataAdapter(sql, c)
        da.SelectCommand.Parameters.AddWithValue("품목코드", r상품코드)
        cb = New OleDbCommandBuilder(da)

        dt = New DataTable()
        da.Fill(dt)

        r구분값 = fpS.Cells(CInt(r행), 구분열).Text
        r품목명 = fpS.Cells(CInt(r행), 품목명열).Text
        r거래처값 = fpS.Cells(CInt(r행), 거래처열).Text
        r품목값 = fpS.Cells(CInt(r행), 품목열).Text

        r거래처코드 = fpS.Cells(CInt(r행), 열관리.pos("거래처코드", True, True)).Text
        r전표금액 = fpS.Cells(CInt(r행), 열관리.pos("전표금액", True, True)).Text


        ' Rows without an item leave the name segment of 마스타색인 empty.
        If r품목 = 0 Then
            r품목명 = ""
        End If

        ' For returns of 611-22 with a non-empty employee, that segment is replaced by
        ' config.GURARR(126) for foreign amounts and GURARR(16) for won amounts.
        If Me.chk반품처리.Checked = True Then
            If r영업담당자 <> "" And fpS.Cells(CInt(r행), 열관리.pos("전표구분", True, True)).Text = "611-22" Then
                If r구분 = "2" Then
                    r영업담당자 = config.GURARR(126)
                Else
                    r영업담당자 = config.GURARR(16)
                End If
            End If
        End If

        ' Only the first matching master row is updated. When no row matches, the spreadsheet row
        ' is not marked and 장부표시 is not called, although the ledger lines are already written.
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)

                .Item("참조번호") = r장부번호

                ' 마스타색인 is built by joining the fields with "-", so a hyphen inside any field,
                ' such as the item name, shifts the segments for anyone splitting this value.
                .Item("마스타색인") = r전표번호 & "-" & util.DTOC(config.x가상시계, False, 0) & "-" & Format(config.x가상시계, "yyyy") & "-" & r구분값 & "-" & r품목명 & "-" & r금액 & "-" & r전표금액 & "-" & r거래처코드 & "-" & r영업담당자 & "-" & r거래처값 & "-" & r품목값 & "-" & r대체금액 & "-" & r거래형태2
                da.Update(dt)

                ' The row is marked as posted by writing the book number into its 수불장부번호 cell and
                ' resetting the 내부메모 colour.
                fpS.Cells(CInt(r행), 열관리.pos("수불장부번호", True, True)).Text = CStr(r장부번호)
                fpS.Cells(CInt(r행), 열관리.pos("내부메모", True, True)).ForeColor = SystemColors.ControlText

                ' CStr on the stored 수불장부번호 throws if that column is DBNull.
                r수불장부번호 = CStr(.Item("수불장부번호"))
                ' ========================
                장부표시(fpS, CInt(r행), r수불장부번호)

                ' ========================


            End With
        End If

        ' 611-22 and 611-12 rows with a split amount stop here with a prompt, so no voucher window
        ' opens for them.
        If (r거래형태2 = "611-22" Or r거래형태2 = "611-12") And r대체금액 > 0 Then
            MsgBox("장부 " & r장부번호.ToString & " 수금행을 추가로 처리하세요 ")
        Else


            ' The voucher opens only on the last row of the run (현재처리수 = 총처리수) and only when the
            ' run has one row; otherwise the count is reported. In single-voucher mode the shared
            ' 전표출력 flag must also be True, and the dialog clears it.
            If Me.chk한전표.Checked = True Then
                If 전표출력 Then
                    If 현재처리수 = 총처리수 Then
                        If 현재처리수 = 1 Then
                            전표창 = New TIOSHEET(r전표번호, r장부번호)
                            전표창.ShowDialog()
                            전표창.Dispose()
                            전표출력 = False
                        Else
                            MsgBox(총처리수.ToString & " 개 처리 ")
                        End If
                    End If
                End If
            Else
                If 현재처리수 = 총처리수 Then
                    If 현재처리수 = 1 Then
                        전표창 = New TIOSHEET(r전표번호, r장부번호)
                        전표창.ShowDialog()
                        전표창.Dispose()
                        전표출력 = False
                    Else
                        MsgBox(총처리수.ToString & " 개 처리 ")
                    End If
                End If
            End If

        End If
    End Sub

End Class
