' Builds the e-invoice side of the totals sheet for the month in blj and the send dates bhw to
' bhx. It first scans that month's invoices unfiltered to gather supplier numbers for
' VatUtil.P전자계산서SYNC. It then reads the filtered invoices and folds each row into one of four sets
' of parallel lists (전표, 수출, 시간외, 카드), keyed by name, by trade month, or by name plus invoice
' number. With ck카드대장연동 on, a second query fills the 카드대장 lists the same way, and the 수출 and 카드
' entries are then rounded into running totals.
Imports dzNet

Partial Public Class BugaJib
    Inherits System.Windows.Forms.Form

    Private Sub F전자계산서읽기()
        Dim SQL As String

        Dim bi As Integer
        Dim CUSRNM As String
        Dim bd As Integer
        ' nBuga collects a row's supply-side amounts and nBuga매출 its tax-side amounts; they are
        ' added to the chosen group's 공급가 and 세액 lists.
        Dim nBuga As Decimal
        Dim nBuga매출 As Decimal

        lb상태.Text = "전자계산서과세변환확인..."

        ' bx collects supplier numbers for the sync call. The selected supplier goes in first when
        ' ck전체사업자 is off, and the scan below adds the rest without duplicates.
        Dim bx As New ArrayList

        ' bu is set True and never changed here, so the sync block runs on every call.
        Dim bu As Boolean = True
        Dim bw As Boolean = ck카드대장연동.Checked

        Dim a연결 As New OleDb.OleDbConnection(config.ConnStr)

        Dim dp As New DataTable

        ' The connection is opened once for the sync and the filtered query; the Catch and Finally
        ' blocks below close it.
        a연결.Open()

        ' blj is compared with the invoice date as yyyyMM text (style 112 cut to six characters),
        ' and the send date must fall between bhw and bhx inclusive.
        SQL = "SELECT 계산서번호, CUSRNo, " & _
"사업자등록번호 as 공급받는자사업자등록번호, " & _
"상호 as 공급받는자상호, " & _
"성명 as 공급받는자성명, " & _
"사업장주소 as 공급받는자사업장주소 " & _
"FROM DBAS9999.DBO.전자계산서테이블 WHERE CONVERT(char(6),작성일자,112)='" & blj & "' AND 전송일자 BETWEEN " & bhw & " AND " & bhx & " "

        ' With neither issue radio checked, no tax filter is added, and both taxable and exempt
        ' invoices are read.
        If rd발행분부가세.Checked Then
            SQL &= "AND 과세유무 = '과세' "
        ElseIf rd발행분면세.Checked Then
            SQL &= "AND 과세유무 = '면세' "
        End If

        Dim CUSRNo조건 As String = Nothing

        ' Either branch binds the same value, the first 12 characters of the combo text, because
        ' the first branch runs only when those characters equal svCOMPNO.
        If Not ck전체사업자.Checked Then
            If util.drLEFT(cb복수공급자선택.Text, 12) = config.svCOMPNO Then
                SQL &= " AND CUSRNo=?"
                CUSRNo조건 = config.svCOMPNO & ""
                bx.Add(config.svCOMPNO)
            Else
                SQL &= " AND CUSRNo=?"
                CUSRNo조건 = util.drLEFT(cb복수공급자선택.Text, 12) & ""
                bx.Add(util.drLEFT(cb복수공급자선택.Text, 12))
            End If
        End If

        Dim dr As DataRow

        ' A failure during the scan or sync closes the connection and rethrows, so the caller gets
        ' the original exception and no rows are folded.
        Try
        If bu Then
            lb상태.Text = "전자계산서SYNC..."

            Dim SQL1 As String

            Dim CUSRNos As String = ""

            ' Same select as SQL but without the tax and supplier filters, so the scan sees every
            ' supplier with invoices in the period.
            SQL1 = "SELECT 계산서번호, CUSRNo, " & _
"사업자등록번호 as 공급받는자사업자등록번호, " & _
"상호 as 공급받는자상호, " & _
"성명 as 공급받는자성명, " & _
"사업장주소 as 공급받는자사업장주소 " & _
"FROM DBAS9999.DBO.전자계산서테이블 WHERE CONVERT(char(6),작성일자,112)='" & blj & "' AND 전송일자 BETWEEN " & bhw & " AND " & bhx & " "

            Dim dA As New OleDb.OleDbDataAdapter(SQL1, a연결)

            dp = New DataTable
            dA.Fill(dp)

            CUSRNos = ""

            For bi = 0 To dp.Rows.Count - 1
                dr = dp.Rows(bi)
                ' Only numbers that are exactly 12 characters after trimming are kept, and IndexOf
                ' prevents duplicates; a number that trims to 10 characters is skipped.
                CUSRNos = util.drLEFT(util.NullToStr(dr("CUSRNo")), 12).TrimEnd

                If CUSRNos.Trim.Length = 12 Then
                    If bx.IndexOf(CUSRNos) = -1 Then
                        bx.Add(CUSRNos)
                    End If
                End If
                dr = Nothing
            Next

            ' Called once with the whole list, after the scan and before the filtered read.
            VatUtil.P전자계산서SYNC(a연결, bhu, bhv, bx, False)

        End If
        Catch
            a연결.Close()
            Throw
        End Try

        lb상태.Text = "전자계산서과세변환송장테이블변환..."

        ' The invalid-invoice condition is joined with AND after the other filters, and ORDER BY
        ' has to come last in the statement.
        SQL &= " AND " & config.x전자계산서무효SQL & _
        " ORDER BY 전송일자, 작성일자, 계산서번호"

        Try

            Dim dA As New OleDb.OleDbDataAdapter(SQL, a연결)
            ' OleDb binds ? placeholders by position, so the single parameter is added only when
            ' the supplier clause was appended.
            If CUSRNo조건 IsNot Nothing Then
                dA.SelectCommand.Parameters.AddWithValue("?", CUSRNo조건)
            End If

            dp = New DataTable
            dA.Fill(dp)

        Catch ex As Exception
            ' A failed read shows the message and closes the form without folding any rows;
            ' Finally still closes the connection.
            MsgBox(ex.Message)
            Me.Close()
            Exit Sub
        Finally
            a연결.Close()
        End Try


        ' The bar's maximum is the row count, and blw counts rows from zero as they are handled.
        PBar1.Maximum = dp.Rows.Count

        blw = 0

        Dim CD As String

        Dim n과세, n종가세 As Decimal, n부가세 As Decimal, nTOTAL As Decimal
        Dim bi계산서번호, bi거래월 As String

        For bi = 0 To dp.Rows.Count - 1

            blw = blw + 1

            dr = dp.Rows(bi)
            ' CD is the row's supplier number, and it is tested against 코드1 and 코드2 below.
            CD = util.NullToStr(dr("CUSRNo"))
            CUSRNM = util.NullToStr(dr("공급받는자상호")).TrimEnd

            bd = Convert.ToInt32(util.NullToNum(dr("관리코드")))

            n과세 = util.NullToNum(dr("세액변환과세"))
            n종가세 = util.NullToNum(dr("세액변환영세"))
            n부가세 = util.NullToNum(dr("세액변환부가세"))
            nTOTAL = util.NullToNum(dr("세액변환합계"))

            ' Both are reset for each row. When bht.Find gives -1 they stay blank, so every such
            ' row folds into one entry under a blank key.
            bi계산서번호 = ""
            bi거래월 = ""

            Dim n부가세과세, n부가세영세, n부가세분납부액 As Decimal
            Dim n부가세합계 As Decimal


            n부가세과세 = util.NullToNum(dr("부가세과세"))
            n부가세영세 = util.NullToNum(dr("부가세영세"))
            n부가세분납부액 = util.NullToNum(dr("부가세분납부액"))
            n부가세합계 = util.NullToNum(dr("부가세합계"))

            ' Four amounts are summed for each side; for example, 100, 0, 10 and 110 give nBuga
            ' 220.
            nBuga = n과세 + n종가세 + n부가세 + nTOTAL

            nBuga매출 = n부가세과세 + n부가세영세 + n부가세분납부액 + n부가세합계

            ' Rows whose name has "(" at SUBS position 4, and any row under 거래코드 or 관리코드 grouping,
            ' go to 전표 or 수출; the rest go to 시간외 or 카드. In both cases, bma together with code 코드1
            ' or 코드2 picks the first of the pair.
            If util.SUBS(CUSRNM, 4, 1) = "(" Or rd거래코드.Checked Or rd관리코드.Checked Then
                If bma And (CD = "코드1" Or CD = "코드2") Then

                    ' The key depends on grouping: the name under 사업번호, the trade month from the
                    ' bht row under 관리코드, and otherwise name plus invoice number, so name A with
                    ' invoice 0012 gives key A0012.
                    If rd사업번호.Checked Then
                        bd = Convert.ToInt32(util.NullToNum(dr("사업장관리번호")))
                        bi계산서번호 = util.NullToStr(dr("계산서번호"))
                        ' blk indexes every 전표 list at once, because a new key appends one element
                        ' to each list together. A repeated key adds the amounts and one to the
                        ' count at that index.
                        blk = 전표상호.IndexOf(CUSRNM)
                    ElseIf rd관리코드.Checked Then
                        bd = Convert.ToInt32(util.NullToNum(dr("관리코드")))
                        ' Find returns a row index into bht or -1, as the test below expects.
                        blk = bht.Find(bd)
                        If blk > -1 Then
                            bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                            bi거래월 = util.NullToStr(bht(blk)("거래월")).TrimEnd
                        End If
                        blk = 전표거래월.IndexOf(bi거래월)
                    Else
                        bd = Convert.ToInt32(util.NullToNum(dr("사업장관리번호")))
                        blk = bht.Find(bd)
                        If blk > -1 Then
                            bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                            bi거래월 = CUSRNM & bi계산서번호
                        End If
                        blk = 전표검색키.IndexOf(bi거래월)
                    End If
                    '일괄합산처리
                    If blk = -1 Then
                        전표상호.Add(CUSRNM)
                        전표검색키.Add(bi거래월)
                        전표거래월.Add(bi거래월)
                        전표계산서번호.Add(bi계산서번호)
                        전표관리코드.Add(bd)
                        전표사업자번호.Add(util.NullToStr(dr("사업자등록번호")))
                        전표소재지.Add(util.NullToStr(dr("소재지(상호)")))
                        전표공급가.Add(nBuga)
                        전표세액.Add(nBuga매출)
                        전표건수.Add(1)
                    Else
                        전표공급가(blk) += nBuga
                        전표세액(blk) += nBuga매출
                        전표건수(blk) += 1
                    End If
                Else
                    If rd사업번호.Checked Then
                        bd = Convert.ToInt32(util.NullToNum(dr("사업장관리번호")))
                        bi계산서번호 = util.NullToStr(dr("계산서번호"))
                        ' The 수출 branch repeats the key rules, but under the last rule bd comes
                        ' from 관리코드 instead of 사업장관리번호.
                        blk = 수출상호.IndexOf(CUSRNM)
                    ElseIf rd관리코드.Checked Then
                        bd = Convert.ToInt32(util.NullToNum(dr("관리코드")))
                        blk = bht.Find(bd)
                        If blk > -1 Then
                            bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                            bi거래월 = util.NullToStr(bht(blk)("거래월")).TrimEnd
                        End If
                        blk = 수출검색키.IndexOf(bi거래월)
                    Else
                        bd = Convert.ToInt32(util.NullToNum(dr("관리코드")))
                        blk = bht.Find(bd)
                        If blk > -1 Then
                            bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                            bi거래월 = CUSRNM & bi계산서번호
                        End If
                        blk = 수출검색키.IndexOf(bi거래월)
                    End If
                    '일괄합산처리
                    If blk = -1 Then
                        수출상호.Add(CUSRNM)
                        수출검색키.Add(bi거래월)
                        수출거래월.Add(bi거래월)
                        ' bit and biw hold the invoice number and registration number of each 수출
                        ' entry, in step with the other 수출 lists.
                        bit.Add(bi계산서번호)
                        수출관리코드.Add(bd)
                        biw.Add(util.NullToStr(dr("사업자등록번호")))
                        수출소재지.Add(util.NullToStr(dr("소재지(상호)")))
                        수출공급가.Add(nBuga)
                        수출세액.Add(nBuga매출)
                        수출건수.Add(1)
                    Else
                        수출공급가(blk) += nBuga
                        수출세액(blk) += nBuga매출
                        수출건수(blk) += 1
                    End If
                End If
            ElseIf bma And (CD = "코드1" Or CD = "코드2") Then
                ' 시간외 keeps no 관리코드 list, so here bd is only the lookup value for bht.Find.
                If rd사업번호.Checked Then
                    bi계산서번호 = util.NullToStr(dr("계산서번호"))
                    blk = 시간외상호.IndexOf(CUSRNM)
                ElseIf rd관리코드.Checked Then
                    bd = Convert.ToInt32(util.NullToNum(dr("관리코드")))
                    blk = bht.Find(bd)
                    If blk > -1 Then
                        bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                        bi거래월 = util.NullToStr(bht(blk)("거래월")).TrimEnd
                    End If
                    blk = 시간외검색키.IndexOf(bi거래월)
                Else
                    bd = Convert.ToInt32(util.NullToNum(dr("사업장관리번호")))
                    blk = bht.Find(bd)
                    If blk > -1 Then
                        bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                        bi거래월 = CUSRNM & bi계산서번호
                    End If
                    blk = 시간외검색키.IndexOf(bi거래월)
                End If
                '일괄합산처리
                If blk = -1 Then
                    시간외상호.Add(CUSRNM)
                    시간외검색키.Add(bi거래월)
                    시간외거래월.Add(bi거래월)
                    시간외계산서번호.Add(bi계산서번호)
                    시간외사업자번호.Add(util.NullToStr(dr("사업자등록번호")))
                    시간외소재지.Add(util.NullToStr(dr("소재지(상호)")))
                    시간외공급가.Add(nBuga)
                    시간외세액.Add(nBuga매출)
                    시간외건수.Add(1)
                Else
                    시간외공급가(blk) += nBuga
                    시간외세액(blk) += nBuga매출
                    시간외건수(blk) += 1
                End If
            Else
                ' 카드 follows the same three key rules as the other groups.
                If rd사업번호.Checked Then
                    bi계산서번호 = util.NullToStr(dr("계산서번호"))
                    blk = 카드상호.IndexOf(CUSRNM)
                ElseIf rd관리코드.Checked Then
                    bd = Convert.ToInt32(util.NullToNum(dr("관리코드")))
                    blk = bht.Find(bd)
                    If blk > -1 Then
                        bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                        bi거래월 = util.NullToStr(bht(blk)("거래월")).TrimEnd
                    End If
                    blk = 카드검색키.IndexOf(bi거래월)
                Else
                    bd = Convert.ToInt32(util.NullToNum(dr("사업장관리번호")))
                    blk = bht.Find(bd)
                    If blk > -1 Then
                        bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                        bi거래월 = CUSRNM & bi계산서번호
                    End If
                    blk = 카드검색키.IndexOf(bi거래월)
                End If
                '일괄합산처리
                If blk = -1 Then
                    카드상호.Add(CUSRNM)
                    카드검색키.Add(bi거래월)
                    카드거래월.Add(bi거래월)
                    카드계산서번호.Add(bi계산서번호)
                    카드사업자번호.Add(util.NullToStr(dr("사업자등록번호")))
                    카드소재지.Add(util.NullToStr(dr("소재지(상호)")))
                    카드공급가.Add(nBuga)
                    카드세액.Add(nBuga매출)
                    카드건수.Add(1)
                Else
                    카드공급가(blk) += nBuga
                    카드세액(blk) += nBuga매출
                    카드건수(blk) += 1
                End If

            End If

            dr = Nothing

        Next

        ' The card-ledger pass runs only with ck카드대장연동 checked, and it adds to the 카드대장 lists, not
        ' to 카드.
        If ck카드대장연동.Checked Then '카드부가세대장등록확인

            lb상태.Text = "카드대장접수 CHECK..."

            Dim WORK번호 As Integer

            ' Any WORK other than "매출" selects 구분 1.
            If WORK = "매출" Then
                WORK번호 = 0
            Else
                WORK번호 = 1
            End If

            Try


                ' LEFT OUTER JOIN keeps invoices that have no 카드대장 row. The tax filter uses 부가세
                ' when 수정사유코드 is '0' and 세액변환부가세 otherwise, requiring above zero for taxable and
                ' zero for exempt.
                SQL = "SELECT A.계산서번호, A.공급받는자사업자등록번호 as CUSRNo, " & _
                "A.공급받는자상호 as 상호, " & _
                "A.과세, A.영세, A.부가세, A.합계, B.부가세과세, B.부가세영세, B.부가세분납부액, B.부가세합계 FROM 전자계산서내역 AS A " & _
                "LEFT OUTER JOIN 카드대장 AS B ON A.계산서번호=B.계산서번호 " & _
                "WHERE A.구분=" & WORK번호 & " AND A.전송일자 BETWEEN " & bhw & " AND " & bhx & " "

                If rd발행분부가세.Checked Then
                    SQL &= "AND (CASE WHEN A.수정사유코드='0' THEN A.부가세 ELSE A.세액변환부가세 END)>0 "
                ElseIf rd발행분면세.Checked Then
                    SQL &= "AND (CASE WHEN A.수정사유코드='0' THEN A.부가세 ELSE A.세액변환부가세 END)=0 "
                End If

                Dim CUSRNo카드조건 As String = Nothing

                If Not ck전체사업자.Checked Then
                    If util.drLEFT(cb복수공급자선택.Text, 12) = config.svCOMPNO Then
                        SQL &= " AND A.CUSRNo=?"
                        CUSRNo카드조건 = config.svCOMPNO & ""
                    Else
                        SQL &= " AND A.CUSRNo=?"
                        CUSRNo카드조건 = util.drLEFT(cb복수공급자선택.Text, 12) & ""
                    End If
                End If

                ' a연결 was closed by the earlier Finally; Fill opens a closed connection for the
                ' query and closes it again.
                Dim dA As New OleDb.OleDbDataAdapter(SQL, a연결)
                If CUSRNo카드조건 IsNot Nothing Then
                    dA.SelectCommand.Parameters.AddWithValue("?", CUSRNo카드조건)
                End If

                dp = New DataTable
                dA.Fill(dp)

            Catch ex As Exception
                ' As with the main read, a failure closes the form and skips the remaining steps.
                MsgBox(ex.Message)
                Me.Close()
                Exit Sub
            End Try

            PBar1.Maximum = dp.Rows.Count

            blw = 0

            For bi = 0 To dp.Rows.Count - 1

                blw = blw + 1

                dr = dp.Rows(bi)
                CUSRNM = util.NullToStr(dr("상호")).TrimEnd
                bd = Convert.ToInt32(util.NullToNum(dr("관리코드")))
                ' bd and bi계산서번호 start from the row; under 관리코드 grouping and the last key rule,
                ' the bht row replaces the invoice number.
                bi계산서번호 = util.NullToStr(dr("계산서번호"))


                ' Amounts follow the issue radios; with neither checked, 과세 1000, 영세 200 and 부가세
                ' 100 give 1200 and 100.
                If rd발행분부가세.Checked Then
                    nBuga = util.NullToNum(dr("과세"))
                    nBuga매출 = util.NullToNum(dr("부가세"))
                ElseIf rd발행분면세.Checked Then
                    nBuga = util.NullToNum(dr("영세"))
                    nBuga매출 = 0
                Else
                    nBuga = util.NullToNum(dr("과세")) + util.NullToNum(dr("영세"))
                    nBuga매출 = util.NullToNum(dr("부가세"))

                End If

                ' Keys follow the same three rules as the first pass.
                If rd사업번호.Checked Then
                    blk = 카드대장상호.IndexOf(CUSRNM)
                ElseIf rd관리코드.Checked Then
                    blk = bht.Find(bd)
                    If blk > -1 Then
                        bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                        bi거래월 = util.NullToStr(bht(blk)("거래월")).TrimEnd
                    End If
                    blk = 카드대장거래월.IndexOf(bi거래월)
                Else
                    blk = bht.Find(bd)
                    If blk > -1 Then
                        bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                        bi거래월 = CUSRNM & bi계산서번호
                    End If
                    blk = 카드대장검색키.IndexOf(bi거래월)
                End If
                '일괄합산처리
                If blk = -1 Then
                    카드대장상호.Add(CUSRNM)
                    카드대장검색키.Add(bi거래월)
                    카드대장거래월.Add(bi거래월)
                    카드대장계산서번호.Add(bi계산서번호)
                    카드대장관리코드.Add(bd)
                    카드대장사업자번호.Add(util.NullToStr(dr("사업자등록번호")))
                    카드대장소재지.Add(util.NullToStr(dr("소재지(상호)")))
                    카드대장공급가.Add(nBuga)

                    카드대장세액.Add(nBuga매출)
                    카드대장건수.Add(1)
                Else
                    카드대장공급가(blk) += nBuga
                    카드대장세액(blk) += nBuga매출
                    카드대장건수(blk) += 1
                End If

                dr = Nothing
            Next


        End If


        lb상태.Text = "검색대체..."

        ' The bar is reused for the totals loop, one step per 수출 and 카드 entry.
        PBar1.Maximum = 수출건수.Count + 카드건수.Count

        blw = 0

        Dim bi2 As Integer

        ' Each entry is rounded to whole units before it is added, so entries of 10.4 and 10.4
        ' total 20, not the 21 that rounding 20.8 would give. The totals are added to here, not
        ' reset.
        For bi2 = 0 To 수출건수.Count - 1

            blw = blw + 1


            수출공급가합계 += util.ROUND(CDec(수출공급가(bi2)), 0)
            수출세액합계 += util.ROUND(CDec(수출세액(bi2)), 0)
            수출건수합계 += 수출건수(bi2)
        Next

        For bi2 = 0 To 카드건수.Count - 1

            blw = blw + 1


            카드공급가합계 += util.ROUND(CDec(카드공급가(bi2)), 0)
            카드세액합계 += util.ROUND(CDec(카드세액(bi2)), 0)
            ' The card entry counts are summed into bih.
            bih += 카드건수(bi2)
        Next

    End Sub


End Class
