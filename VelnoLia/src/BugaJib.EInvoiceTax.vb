Imports dzNet

Partial Public Class BugaJib
    Inherits System.Windows.Forms.Form

    Private Sub F전자계산서읽기()
        Dim SQL As String

        Dim bi As Integer
        Dim CUSRNM As String
        Dim bd As Integer
        Dim nBuga As Decimal
        Dim nBuga매출 As Decimal

        lb상태.Text = "전자계산서과세변환확인..."

        Dim bx As New ArrayList

        Dim bu As Boolean = True
        Dim bw As Boolean = ck카드대장연동.Checked

        Dim a연결 As New OleDb.OleDbConnection(config.ConnStr)

        Dim dp As New DataTable

        a연결.Open()

        SQL = "SELECT 계산서번호, CUSRNo, " & _
"사업자등록번호 as 공급받는자사업자등록번호, " & _
"상호 as 공급받는자상호, " & _
"성명 as 공급받는자성명, " & _
"사업장주소 as 공급받는자사업장주소 " & _
"FROM DBAS9999.DBO.전자계산서테이블 WHERE CONVERT(char(6),작성일자,112)='" & blj & "' AND 전송일자 BETWEEN " & bhw & " AND " & bhx & " "

        If rd발행분부가세.Checked Then
            SQL &= "AND 과세유무 = '과세' "
        ElseIf rd발행분면세.Checked Then
            SQL &= "AND 과세유무 = '면세' "
        End If

        Dim CUSRNo조건 As String = Nothing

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

        Try
        If bu Then
            lb상태.Text = "전자계산서SYNC..."

            Dim SQL1 As String

            Dim CUSRNos As String = ""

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
                CUSRNos = util.drLEFT(util.NullToStr(dr("CUSRNo")), 12).TrimEnd

                If CUSRNos.Trim.Length = 12 Then
                    If bx.IndexOf(CUSRNos) = -1 Then
                        bx.Add(CUSRNos)
                    End If
                End If
                dr = Nothing
            Next

            VatUtil.P전자계산서SYNC(a연결, bhu, bhv, bx, False)

        End If
        Catch
            a연결.Close()
            Throw
        End Try

        lb상태.Text = "전자계산서과세변환송장테이블변환..."

        SQL &= " AND " & config.x전자계산서무효SQL & _
        " ORDER BY 전송일자, 작성일자, 계산서번호"

        Try

            Dim dA As New OleDb.OleDbDataAdapter(SQL, a연결)
            If CUSRNo조건 IsNot Nothing Then
                dA.SelectCommand.Parameters.AddWithValue("?", CUSRNo조건)
            End If

            dp = New DataTable
            dA.Fill(dp)

        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Close()
            Exit Sub
        Finally
            a연결.Close()
        End Try


        PBar1.Maximum = dp.Rows.Count

        blw = 0

        Dim CD As String

        Dim n과세, n종가세 As Decimal, n부가세 As Decimal, nTOTAL As Decimal
        Dim bi계산서번호, bi거래월 As String

        For bi = 0 To dp.Rows.Count - 1

            blw = blw + 1

            dr = dp.Rows(bi)
            CD = util.NullToStr(dr("CUSRNo"))
            CUSRNM = util.NullToStr(dr("공급받는자상호")).TrimEnd

            bd = Convert.ToInt32(util.NullToNum(dr("관리코드")))

            n과세 = util.NullToNum(dr("세액변환과세"))
            n종가세 = util.NullToNum(dr("세액변환영세"))
            n부가세 = util.NullToNum(dr("세액변환부가세"))
            nTOTAL = util.NullToNum(dr("세액변환합계"))

            bi계산서번호 = ""
            bi거래월 = ""

            Dim n부가세과세, n부가세영세, n부가세분납부액 As Decimal
            Dim n부가세합계 As Decimal


            n부가세과세 = util.NullToNum(dr("부가세과세"))
            n부가세영세 = util.NullToNum(dr("부가세영세"))
            n부가세분납부액 = util.NullToNum(dr("부가세분납부액"))
            n부가세합계 = util.NullToNum(dr("부가세합계"))

            nBuga = n과세 + n종가세 + n부가세 + nTOTAL

            nBuga매출 = n부가세과세 + n부가세영세 + n부가세분납부액 + n부가세합계

            If util.SUBS(CUSRNM, 4, 1) = "(" Or rd거래코드.Checked Or rd관리코드.Checked Then
                If bma And (CD = "코드1" Or CD = "코드2") Then

                    If rd사업번호.Checked Then
                        bd = Convert.ToInt32(util.NullToNum(dr("사업장관리번호")))
                        bi계산서번호 = util.NullToStr(dr("계산서번호"))
                        blk = bja.IndexOf(CUSRNM)
                    ElseIf rd관리코드.Checked Then
                        bd = Convert.ToInt32(util.NullToNum(dr("관리코드")))
                        blk = bht.Find(bd)
                        If blk > -1 Then
                            bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                            bi거래월 = util.NullToStr(bht(blk)("거래월")).TrimEnd
                        End If
                        blk = bjb.IndexOf(bi거래월)
                    Else
                        bd = Convert.ToInt32(util.NullToNum(dr("사업장관리번호")))
                        blk = bht.Find(bd)
                        If blk > -1 Then
                            bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                            bi거래월 = CUSRNM & bi계산서번호
                        End If
                        blk = bjf.IndexOf(bi거래월)
                    End If
                    '일괄합산처리
                    If blk = -1 Then
                        bja.Add(CUSRNM)
                        bjf.Add(bi거래월)
                        bjb.Add(bi거래월)
                        bjd.Add(bi계산서번호)
                        bje.Add(bd)
                        bjg.Add(util.NullToStr(dr("사업자등록번호")))
                        bjh.Add(util.NullToStr(dr("소재지(상호)")))
                        bji.Add(nBuga)
                        bjj.Add(nBuga매출)
                        bjc.Add(1)
                    Else
                        bji(blk) += nBuga
                        bjj(blk) += nBuga매출
                        bjc(blk) += 1
                    End If
                Else
                    If rd사업번호.Checked Then
                        bd = Convert.ToInt32(util.NullToNum(dr("사업장관리번호")))
                        bi계산서번호 = util.NullToStr(dr("계산서번호"))
                        blk = biq.IndexOf(CUSRNM)
                    ElseIf rd관리코드.Checked Then
                        bd = Convert.ToInt32(util.NullToNum(dr("관리코드")))
                        blk = bht.Find(bd)
                        If blk > -1 Then
                            bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                            bi거래월 = util.NullToStr(bht(blk)("거래월")).TrimEnd
                        End If
                        blk = biv.IndexOf(bi거래월)
                    Else
                        bd = Convert.ToInt32(util.NullToNum(dr("관리코드")))
                        blk = bht.Find(bd)
                        If blk > -1 Then
                            bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                            bi거래월 = CUSRNM & bi계산서번호
                        End If
                        blk = biv.IndexOf(bi거래월)
                    End If
                    '일괄합산처리
                    If blk = -1 Then
                        biq.Add(CUSRNM)
                        biv.Add(bi거래월)
                        bir.Add(bi거래월)
                        bit.Add(bi계산서번호)
                        biu.Add(bd)
                        biw.Add(util.NullToStr(dr("사업자등록번호")))
                        bix.Add(util.NullToStr(dr("소재지(상호)")))
                        biy.Add(nBuga)
                        biz.Add(nBuga매출)
                        bis.Add(1)
                    Else
                        biy(blk) += nBuga
                        biz(blk) += nBuga매출
                        bis(blk) += 1
                    End If
                End If
            ElseIf bma And (CD = "코드1" Or CD = "코드2") Then
                If rd사업번호.Checked Then
                    bi계산서번호 = util.NullToStr(dr("계산서번호"))
                    blk = bkn.IndexOf(CUSRNM)
                ElseIf rd관리코드.Checked Then
                    bd = Convert.ToInt32(util.NullToNum(dr("관리코드")))
                    blk = bht.Find(bd)
                    If blk > -1 Then
                        bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                        bi거래월 = util.NullToStr(bht(blk)("거래월")).TrimEnd
                    End If
                    blk = bkr.IndexOf(bi거래월)
                Else
                    bd = Convert.ToInt32(util.NullToNum(dr("사업장관리번호")))
                    blk = bht.Find(bd)
                    If blk > -1 Then
                        bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                        bi거래월 = CUSRNM & bi계산서번호
                    End If
                    blk = bkr.IndexOf(bi거래월)
                End If
                '일괄합산처리
                If blk = -1 Then
                    bkn.Add(CUSRNM)
                    bkr.Add(bi거래월)
                    bko.Add(bi거래월)
                    bkq.Add(bi계산서번호)
                    bks.Add(util.NullToStr(dr("사업자등록번호")))
                    bkt.Add(util.NullToStr(dr("소재지(상호)")))
                    bku.Add(nBuga)
                    bkv.Add(nBuga매출)
                    bkp.Add(1)
                Else
                    bku(blk) += nBuga
                    bkv(blk) += nBuga매출
                    bkp(blk) += 1
                End If
            Else
                If rd사업번호.Checked Then
                    bi계산서번호 = util.NullToStr(dr("계산서번호"))
                    blk = bke.IndexOf(CUSRNM)
                ElseIf rd관리코드.Checked Then
                    bd = Convert.ToInt32(util.NullToNum(dr("관리코드")))
                    blk = bht.Find(bd)
                    If blk > -1 Then
                        bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                        bi거래월 = util.NullToStr(bht(blk)("거래월")).TrimEnd
                    End If
                    blk = bki.IndexOf(bi거래월)
                Else
                    bd = Convert.ToInt32(util.NullToNum(dr("사업장관리번호")))
                    blk = bht.Find(bd)
                    If blk > -1 Then
                        bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                        bi거래월 = CUSRNM & bi계산서번호
                    End If
                    blk = bki.IndexOf(bi거래월)
                End If
                '일괄합산처리
                If blk = -1 Then
                    bke.Add(CUSRNM)
                    bki.Add(bi거래월)
                    bkf.Add(bi거래월)
                    bkh.Add(bi계산서번호)
                    bkj.Add(util.NullToStr(dr("사업자등록번호")))
                    bkk.Add(util.NullToStr(dr("소재지(상호)")))
                    bkl.Add(nBuga)
                    bkm.Add(nBuga매출)
                    bkg.Add(1)
                Else
                    bkl(blk) += nBuga
                    bkm(blk) += nBuga매출
                    bkg(blk) += 1
                End If

            End If

            dr = Nothing

        Next

        If ck카드대장연동.Checked Then '카드부가세대장등록확인

            lb상태.Text = "카드대장접수 CHECK..."

            Dim WORK번호 As Integer

            If WORK = "매출" Then
                WORK번호 = 0
            Else
                WORK번호 = 1
            End If

            Try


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

                Dim dA As New OleDb.OleDbDataAdapter(SQL, a연결)
                If CUSRNo카드조건 IsNot Nothing Then
                    dA.SelectCommand.Parameters.AddWithValue("?", CUSRNo카드조건)
                End If

                dp = New DataTable
                dA.Fill(dp)

            Catch ex As Exception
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
                bi계산서번호 = util.NullToStr(dr("계산서번호"))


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

                If rd사업번호.Checked Then
                    blk = bjk.IndexOf(CUSRNM)
                ElseIf rd관리코드.Checked Then
                    blk = bht.Find(bd)
                    If blk > -1 Then
                        bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                        bi거래월 = util.NullToStr(bht(blk)("거래월")).TrimEnd
                    End If
                    blk = bjl.IndexOf(bi거래월)
                Else
                    blk = bht.Find(bd)
                    If blk > -1 Then
                        bi계산서번호 = util.NullToStr(bht(blk)("계산서번호"))
                        bi거래월 = CUSRNM & bi계산서번호
                    End If
                    blk = bjp.IndexOf(bi거래월)
                End If
                '일괄합산처리
                If blk = -1 Then
                    bjk.Add(CUSRNM)
                    bjp.Add(bi거래월)
                    bjl.Add(bi거래월)
                    bjn.Add(bi계산서번호)
                    bjo.Add(bd)
                    bjq.Add(util.NullToStr(dr("사업자등록번호")))
                    bjr.Add(util.NullToStr(dr("소재지(상호)")))
                    bjs.Add(nBuga)

                    bjt.Add(nBuga매출)
                    bjm.Add(1)
                Else
                    bjs(blk) += nBuga
                    bjt(blk) += nBuga매출
                    bjm(blk) += 1
                End If

                dr = Nothing
            Next


        End If


        lb상태.Text = "검색대체..."

        PBar1.Maximum = bis.Count + bkg.Count

        blw = 0

        Dim bi2 As Integer

        For bi2 = 0 To bis.Count - 1

            blw = blw + 1


            bid += util.ROUND(CDec(biy(bi2)), 0)
            bic += util.ROUND(CDec(biz(bi2)), 0)
            bie += bis(bi2)
        Next

        For bi2 = 0 To bkg.Count - 1

            blw = blw + 1


            big += util.ROUND(CDec(bkl(bi2)), 0)
            bif += util.ROUND(CDec(bkm(bi2)), 0)
            bih += bkg(bi2)
        Next

    End Sub


End Class
