Imports System.Windows.Forms.Application
Imports System.Drawing.Graphics
Imports System.Data.OleDb
Imports System.Web.HttpUtility
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes

Partial Public Class Cilutil

#Region "DataGridViewRow Add"
    ''' <summary>
    ''' Rebuilds the remark text of grid row mSel from the columns of dtRow and writes it, behind a
    ''' prefix chosen by GU, into that row's 게시물제목 cell. It walks the wst list in order. Each
    ''' entry's first element is a key that picks one field, and its second element is passed to
    ''' every formatting helper for that field; the pieces are joined in list order. Values come
    ''' from dtRow, from other cells of the same grid row, from item and customer lookups keyed by
    ''' BOXDATA, and from the fields IL91_BIGO2 decodes out of BOXNAME. Nothing is written when
    ''' cfgFWORK is 38 or BOXDATA is not positive.
    ''' </summary>
    Public Sub F단위컬럼레코드(ByVal mSel As Integer, ByVal dtRow As DataRowView, Optional ByVal ParaConn As System.Data.OleDb.OleDbConnection = Nothing)
        Dim i As Integer
        Dim mNo As String
        Dim mDanga, mSaleDanga, mCost, mWon As Decimal
        Dim mName, mSpec, mMargin As String
        Dim mGu, mBoxData As Integer
        Dim mCalc1 As String
        Dim mBuga, mSaleBuga, mBigo As String
        Dim mHDanga, mHBuga As Decimal

        Dim mEaQty As Decimal
        Dim mBoxName As String
        Dim mEa수량 As Decimal
        Dim IL91 As IL91_BIGO2
        Dim mEaQty_AD As Decimal
        Dim mQty, mEa As Decimal
        Dim mCustNo, mSaleCust As Integer
        Dim mCust단가등급명 As String

        ' GU, BOXDATA, SBUGA, EAQTY, SALEDANGA, COST, MARGIN and BOXNAME are converted directly,
        ' without NullToNum or NullToStr. A DBNull in any of them makes the conversion throw
        ' before any text is built.
        mGu = CInt(dtRow.Item("GU"))
        mBoxData = dtRow.Item("BOXDATA")
        Dim mBoxCnt As Integer = Convert.ToInt32(NullToNum(dtRow.Item("BoxInqty")))
        ' mQty comes from the SBUGA column. It is the multiplier for 검수량, 입고금액 and 입고금액_검수량제외, the
        ' divisor-guard value in the per-unit branch, and the quantity argument to Ea2Box.
        mQty = dtRow.Item("SBUGA")
        mEaQty = dtRow.Item("EAQTY")
        mSaleDanga = dtRow.Item("SALEDANGA")
        mCost = dtRow.Item("COST")

        mMargin = dtRow.Item("MARGIN")

        mBoxName = dtRow.Item("BOXNAME")
        mEa수량 = NullToNum(dtRow.Item("EA수량"))


        ' Decoding must run before the loop, because 입고금액_검수량제외 and 매입전표자동생성_매출처 read IL91.검수량 and
        ' IL91.매입전표자동생성_매출처 from the decoded object.
        IL91 = New IL91_BIGO2
        IL91.Decoding(mBoxName)


        ' From here on, missing values fall back through NullToStr and NullToNum instead of
        ' throwing.
        mNo = NullToStr(dtRow.Item("NO"))
        mName = NullToStr(dtRow.Item("NAME1"))
        mBigo = NullToStr(dtRow.Item("BIGO"))
        mSpec = NullToStr(dtRow.Item("SIZE1"))
        mDanga = NullToNum(dtRow.Item("DANGA"))
        mEaQty_AD = NullToNum(dtRow.Item("EAQTY_AD"))
        Dim mPrefix As String = ""

        ' Only GU 15, 16, 98 and 99 get a prefix. Any other value leaves mPrefix empty, so the
        ' cell then holds only the joined fields.
        Select Case mGu
            Case 15, 16
                mPrefix = "▶"
            Case 99
                mPrefix = "→ "
            Case 98
                mPrefix = "×"
        End Select
        ' The BIGO value read above is discarded here, so the remark is rebuilt entirely from the
        ' wst list rather than appended to.
        If cfgFWORK <> 38 Then
            mBigo = ""
            ' When BOXDATA is zero or negative, the loop and the final write are both skipped and
            ' the cell keeps its current text.
            If mBoxData > 0 Then
                ' The order of wst decides the order of the pieces. An empty wst leaves only the
                ' prefix in the cell.
                For i = 0 To wst.Count - 1
                    Select Case wst(i)(0).ToString
                        Case "입고량"
                            mBigo &= "" & drSTR(mBoxData, wst(i)(1))
                        Case "입고박스량"
                            mBigo &= "" & drSTR(mBoxCnt, wst(i)(1))
                        Case "볼트규격"
                            mBigo &= "" & prtASPACE(mName, wst(i)(1), "")
                        Case "대분류명"
                            mBigo &= "" & prtASPACE(F대분류명(ItemRead("대분류", mBoxData, False, False)), wst(i)(1), "")
                        Case "단위"
                            ' Reads the text currently shown in the 단위 cell of the same grid row,
                            ' mSel.
                            mBigo &= "" & prtASPACE(oTio.fpS.Cells(mSel, oTio.f.pos("단위", True, True)).Text, wst(i)(1), "")
                        Case "게시물제목"
                            ' This reads the same cell the method overwrites at the end, so the
                            ' previous remark, trimmed but not padded, is folded into the new one.
                            mBigo &= "" & oTio.fpS.Cells(mSel, oTio.f.pos("게시물제목", True, True)).Text.Trim()
                        Case "세율구분"
                            ' These four keys pass their own key name and the configured second
                            ' element to REPL.
                            mBigo &= REPL("세율구분", wst(i)(1))
                        Case "매입매출구분"
                            mBigo &= REPL("매입매출구분", wst(i)(1))
                        Case "출입브랜드"
                            mBigo &= REPL("출입브랜드", wst(i)(1))
                        Case "입력구분"
                            mBigo &= REPL("입력구분", wst(i)(1))
                        Case "적요란"
                            mBigo &= "" & prtASPACE(oTio.fpS.Cells(mSel, oTio.f.pos("적요란", True, True)).Text, wst(i)(1), "")
                        Case "제조일자"
                            mBigo &= "" & prtASPACE(mSpec, wst(i)(1), "")
                        Case "단가순번"
                            mBigo &= "" & drSTR(mDanga, wst(i)(1))
                        Case "이동번호"
                            mBigo &= "" & prtASPACE(ItemRead("", mBoxData, False, False), wst(i)(1), "")
                        Case "재고번호"
                            ' 이동번호 and 재고번호 make the same call and produce the same text.
                            mBigo &= "" & prtASPACE(ItemRead("", mBoxData, False, False), wst(i)(1), "")
                        Case "비교재고번호"
                            mBigo &= "" & prtASPACE(mMargin, wst(i)(1), "")

                        Case "분류"
                            mBigo &= "" & drRIGHT(mMargin, wst(i)(1))
                        Case "제품명표준화"
                            ' 제품명표준화 formats EAQTY_AD alone, while 검수량 below formats EAQTY_AD
                            ' times SBUGA: for example, 2.5 * 4 = 10.
                            mBigo &= "" & prtRSPACE(TRA(mEaQty_AD, xxPICPR, "", -1, -1), wst(i)(1))

                        Case "검수량"
                            mBigo &= "" & prtRSPACE(TRA(mEaQty_AD * mQty, xxPICPR, "", -1, -1), wst(i)(1))

                        Case "수량"
                            If mBoxData > 0 Then
                                mEa = ItemRead("", mBoxData, False, False)
                                mBigo &= "" & prtASPACE(Ea2Box(mEa, mQty, False, 0, 0, False), wst(i)(1), "")
                            Else
                                mBigo &= "" & util.SPACE(wst(i)(1))
                            End If

                        Case "가입고"
                            ' Unlike 수량, which converts an item lookup, this passes DANGA to
                            ' Ea2Box with its third argument set to True.
                            mBigo &= "" & prtASPACE(Ea2Box(mDanga, mQty, True, 0, 0, False), wst(i)(1), "")

                        Case "자유규격"
                            mCalc1 = oTio.fpS.Cells(mSel, oTio.f.pos("금액", True, True)).Text
                            ' 자유규격 ignores the configured width. It appends a "." and then element
                            ' 0 of the array that F자유규격 returns for the 금액 cell text and MARGIN.
                            mBigo &= "." & F자유규격(mCalc1, mMargin)(0)

                        Case "입고단가"
                            mBigo &= "" & prtRSPACE(TRA(mQty, xxPICEA, "", -1, -1), wst(i)(1))


                        Case "입고박스입수"
                            mBigo &= "" & prtRSPACE(TRA(mEaQty, xxPICPR, "", -1, -1), wst(i)(1))


                        Case "입고부가세"
                            mBigo &= "" & prtRSPACE(TRG(mSaleDanga, xxPICGUM, ""), wst(i)(1))


                        Case "단위입력할인"
                            mBigo &= "" & prtRSPACE(TRG(mCost, xxPICGUM, ""), wst(i)(1))


                        Case "입고단가및할인액"
                            ' Formats the sum of SALEDANGA and COST: for example, 12,000 + 500
                            ' gives 12,500.
                            mBigo &= "" & prtRSPACE(TRG(mSaleDanga + mCost, xxPICGUM, ""), wst(i)(1))

                        Case "입고율할증"
                            ' The zero check avoids dividing by zero. Otherwise the rate is (1 -
                            ' EAQTY / EAQTY_AD) * 100: for example, EAQTY 90 and EAQTY_AD 100 give
                            ' 10.
                            If mEaQty_AD = 0 Then
                                mBuga = TRA(0, "할증없음", "할증없음", True, True)
                            Else
                                mBuga = TRA((1 - mEaQty / mEaQty_AD) * 100, "할증금액", "할증금액", True, True)
                            End If

                            mBigo &= prtASPACE(mBuga, wst(i)(1), "")

                        Case "판매율할증"
                            ' The item's 판매단가 is the base price here. For example, EAQTY 110
                            ' against 판매단가 100 gives (1.1 - 1) * 100 = 10, and a zero price takes
                            ' the 할증없음 path instead of dividing.
                            mHBuga = ItemRead("판매단가", mBoxData, False, False)

                            If mHBuga = 0 Then
                                mSaleBuga = TRA(0, "할증없음", "할증없음", True, True)
                            Else
                                mSaleBuga = TRA((mEaQty / mHBuga - 1) * 100, "할증금액", "할증금액", True, True)
                            End If
                            mBigo &= prtASPACE(mSaleBuga, wst(i)(1), "")

                        Case ""
                            mBigo &= "" & prtASPACE(ItemRead("", mBoxData, False, False), wst(i)(1), "")

                        Case ""
                            If ParaConn Is Nothing Then
                                mBigo &= "" & prtASPACE(TRA(ItemRead("", mBoxData, False, False), xxPICPR, "", -1, -1), wst(i)(1), "")
                            Else
                                mBigo &= "" & prtASPACE(TRA(ItemReadFast(ParaConn, "", mBoxData, False, False), xxPICPR, "", -1, -1), wst(i)(1), "")
                            End If

                        Case ""
                            mBigo &= "" & prtASPACE(SUBS(ItemRead("", mBoxData, False, False), 1, 6), wst(i)(1), "")

                        Case ""
                            mBigo &= "" & prtASPACE(SUBS(ItemRead("", mBoxData, False, False), 11, 10), wst(i)(1), "")

                        Case ""
                            If mQty = 0 Then
                                mBigo &= "" & prtRSPACE(TRA(0, xxPICPR, "", -1, -1), wst(i)(1))
                            Else
                                mBigo &= "" & prtRSPACE(TRA((mSaleDanga + mCost) / mQty, xxPICPR, "", -1, -1), wst(i)(1))
                            End If

                        Case ""
                            mBigo &= "" & prtRSPACE(TRA(mEaQty / 1.1, xxPICPR, "", -1, -1), wst(i)(1))

                        Case ""
                            mBigo &= "" & prtASPACE(TRA(ItemRead("", mBoxData, False, False) * mQty, xxPICPR, "", -1, -1), wst(i)(1), "")

                        ' VATKIND turns the item's vat value into its display text before padding.
                        Case "VAT종류"
                            mBigo &= "" & prtASPACE(VATKIND(ItemRead("vat", mBoxData, False, False)), wst(i)(1), "")
                        Case "입고금액"
                            ' Parses the 금액 cell text of this row and multiplies it by SBUGA: for
                            ' example, 1,500 * 3 = 4,500.
                            mWon = drVAL(oTio.fpS.Cells(mSel, oTio.f.pos("금액", True, True)).Text, True)
                            mBigo &= "" & prtRSPACE(TRG(mWon * mQty, xxPICGUM, ""), wst(i)(1))
                        Case "입고금액_검수량제외"


                            ' Shows IL91.검수량, a "*", the remaining SBUGA minus 검수량, then "원". For
                            ' example, SBUGA 10 with 검수량 4 gives 4*6원, subject to TRG's
                            ' formatting.
                            mBigo &= "" & prtRSPACE(TRG(IL91.검수량, xxPICEA, "") & "*" & TRG(mQty - IL91.검수량, xxPICEA, "").Trim() & "원", wst(i)(1))

                        ' This Case also matches whatever key cfgFPHANG1 holds, and the next one
                        ' matches cfgFPHANG2. Select Case tests from the top, so if those values
                        ' equal an earlier key, the earlier branch wins.
                        Case "입고단위1", cfgFPHANG1
                            ' When ParaConn is supplied, ItemReadFast reads on that connection.
                            ' Only branches that test ParaConn do this; the others always call
                            ' ItemRead.
                            If ParaConn Is Nothing Then
                                mBigo &= "" & prtRSPACE(TRA(ItemRead("박스입수", mBoxData, False, False), xxPICPR, "", -1, -1), wst(i)(1))
                            Else
                                mBigo &= "" & prtRSPACE(TRA(ItemReadFast(ParaConn, "박스입수", mBoxData, False, False), xxPICPR, "", -1, -1), wst(i)(1))
                            End If
                        Case "입고단위2", cfgFPHANG2
                            If ParaConn Is Nothing Then
                                mBigo &= "" & prtRSPACE(TRA(ItemRead("입수", mBoxData, False, False), xxPICPR, "", -1, -1), wst(i)(1))
                            Else
                                mBigo &= "" & prtRSPACE(TRA(ItemReadFast(ParaConn, "입수", mBoxData, False, False), xxPICPR, "", -1, -1), wst(i)(1))
                            End If
                        Case "입고특이1", "금액입고특이1", "분할출고1", "분할입고1", "분할입고표준1", "입고특이2", "금액입고특이2"
                            If ParaConn Is Nothing Then
                                ' The column name passed to the lookup is built from SUBS(key, 3,
                                ' 1). Each of these seven keys therefore reads whichever column
                                ' its slice names.
                                mBigo &= "" & prtRSPACE(TRA(ItemRead("" & SUBS(wst(i)(0).ToString, 3, 1), mBoxData, False, False), xxPICPR, "", -1, -1), wst(i)(1))
                            Else
                                mBigo &= "" & prtRSPACE(TRA(ItemReadFast(ParaConn, "" & SUBS(wst(i)(0).ToString, 3, 1), mBoxData, False, False), xxPICPR, "", -1, -1), wst(i)(1))
                            End If
                        Case "분할출고2", "분할입고2"
                            mBigo &= "" & prtASPACE(mNo, wst(i)(1), "")

                        Case "분할입고표준2", "입고특이3", "금액입고특이3", "분할출고3"
                            ' F철강통합_변환 receives the key itself, so each key chooses its own
                            ' conversion. This group is appended through prtRSPACE and the next
                            ' group through prtASPACE.
                            mBigo &= "" & prtRSPACE(F철강통합_변환(Nothing, mBoxData, wst(i)(0).ToString, mQty, mEaQty, mSaleDanga, mNo), wst(i)(1))

                        Case "분할입고3", "분할입고표준3", "입고특이4"
                            mBigo &= "" & prtASPACE(F철강통합_변환(Nothing, mBoxData, wst(i)(0).ToString, mQty, mEaQty, mSaleDanga, mNo), wst(i)(1), "")

                        Case "금액입고특이4"
                            ' EA수량 was read through NullToNum, so a missing value prints as zero.
                            mBigo &= "" & prtRSPACE(TRG(mEa수량, xxPICGUM, ""), wst(i)(1))

                        Case "분할출고4"
                            If ParaConn Is Nothing Then
                                mCustNo = ItemRead("", mBoxData, False, False)
                                ' A customer number of 0 means there is no customer. A blank entry
                                ' is appended and no customer lookup runs.
                                If mCustNo = 0 Then
                                    mBigo &= "" & prtASPACE("", wst(i)(1), "")
                                Else
                                    mBigo &= "" & prtASPACE(DBUtil.GuraeRead("", mCustNo, False, False), wst(i)(1), "")
                                End If
                            Else
                                mCustNo = ItemReadFast(ParaConn, "", mBoxData, False, False)
                                If mCustNo = 0 Then
                                    mBigo &= "" & prtASPACE("", wst(i)(1), "")
                                Else
                                    mBigo &= "" & prtASPACE(DBUtil.GuraeReadFast(ParaConn, "", mCustNo, False, False), wst(i)(1), "")
                                End If
                            End If

                        Case "출고단가1"

                            ' The customer's price grade picks the item column. For example, grade
                            ' 3 reads HdangaC. Grades 12 to 25 convert the item's 거래처단가 text with
                            ' F출고JS변환값, grades above 25 read 출고단가, and zero or negative grades
                            ' give a blank entry.
                            If oTio.mCust단가등급 > 0 Then
                                Select Case oTio.mCust단가등급
                                    Case 1
                                        mHDanga = ItemRead("Hdanga", mBoxData, False, False)
                                    Case 2
                                        mHDanga = ItemRead("HdangaB", mBoxData, False, False)
                                    Case 3
                                        mHDanga = ItemRead("HdangaC", mBoxData, False, False)
                                    Case 4
                                        mHDanga = ItemRead("HdangaD", mBoxData, False, False)
                                    Case 5
                                        mHDanga = ItemRead("HdangaE", mBoxData, False, False)
                                    Case 6
                                        mHDanga = ItemRead("Hdanga간판", mBoxData, False, False)
                                    Case 7
                                        mHDanga = ItemRead("회사지정단가1", mBoxData, False, False)
                                    Case 8
                                        mHDanga = ItemRead("회사지정단가2", mBoxData, False, False)
                                    Case 9
                                        mHDanga = ItemRead("회사지정단가3", mBoxData, False, False)
                                    Case 10
                                        mHDanga = ItemRead("회사지정단가4", mBoxData, False, False)
                                    Case 11
                                        mHDanga = ItemRead("회사지정단가5", mBoxData, False, False)
                                    Case 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25
                                        mCust단가등급명 = ItemRead("거래처단가", mBoxData, False, False)
                                        mHDanga = F출고JS변환값(mCust단가등급명, oTio.mCust단가등급)
                                    Case Else
                                        mHDanga = ItemRead("출고단가", mBoxData, False, False)
                                End Select
                                mBigo &= "" & prtRSPACE(TRA(mHDanga, xxPICPR, "", -1, -1), wst(i)(1))
                            Else
                                mBigo &= "" & prtASPACE("", wst(i)(1), "")
                            End If

                        Case "매입전표자동생성_매출처"
                            mSaleCust = IL91.매입전표자동생성_매출처
                            If mSaleCust = 0 Then
                                mBigo &= "" & prtASPACE("", wst(i)(1), "")
                            ElseIf ParaConn Is Nothing Then
                                ' Shows the customer name followed by the number in parentheses:
                                ' for example, customer 1234 appears as name(1234).
                                mBigo &= "" & prtASPACE(DBUtil.GuraeRead("", mSaleCust, False, False) & "(" & mSaleCust & ")", wst(i)(1), "")
                            Else
                                mBigo &= "" & prtASPACE(DBUtil.GuraeReadFast(ParaConn, "", mSaleCust, False, False) & "(" & mSaleCust & ")", wst(i)(1), "")
                            End If

                        Case Else
                            ' An unrecognised key still contributes prtASPACE of an empty string
                            ' with its configured argument, the same output the blank branches
                            ' use, so it is not simply dropped.
                            mBigo &= "" & prtASPACE("", wst(i)(1), "")
                    End Select
                Next

                ' The cell is written once, after the loop, with the prefix placed ahead of the
                ' joined fields.
                oTio.fpS.Cells(mSel, oTio.f.pos("게시물제목", True, True)).Text = mPrefix & mBigo
            End If

        End If
    End Sub
#End Region


End Class
