Imports System.Data.OleDb
Imports System.Management
Imports VelnoLia.util


Partial Public Class Cilutil

    ''' <summary>
    ''' Builds one text line for the grid row mSel and stores it in that row's 전표계산식 cell. It
    ''' first reads the row's cells (단가구분, 수불부분, quantities, prices, amount, date, slip number
    ''' and so on) into locals, and decodes the slip number into an IL91_BIGO2 instance. It then
    ''' walks the wst layout list in order, and appends one fragment per entry, chosen by the
    ''' entry's key. Item, customer and account values come from ItemUT.ItemRead and
    ''' DBUtil.GuraeRead, keyed by mGubun. Nothing is written unless config.cfgFWORK is not 38
    ''' and mGubun is positive, so in those cases the cell keeps its previous text.
    ''' </summary>
    Sub F단위컬럼레코드(ByVal mSel As Integer)
        Dim i As Integer
        Dim mSQL As String, mTradeNo As String, mTrans_Chk As String
        Dim mGunNm As Decimal, mDanGa As Decimal, mbonsa_qty As Decimal, mfpAmt As Decimal, mQty3 As Decimal
        Dim mCharge_ChNm As String, mNal As String
        Dim mGubun As Integer, i_dang As Integer
        Dim mPum3 As Decimal
        Dim strTRA1 As String
        Dim mgaqty As Decimal
        Dim ptasks As IL91_BIGO2, mAmt_Mode As String
        Dim mSpecItem As String, mSpecText As String
        Dim mRateText1 As String, mRateText2 As String
        Dim mGuraeCode As Integer, mCustPrice As Decimal, mJsText As String, mSalesCust As Integer
        ' All row values are read once, before the loop, so every layout entry that needs the
        ' same value reuses these locals instead of reading the cell again.
        i_dang = CInt(oTio.fpS.Cells(mSel, oTio.f.pos("단가구분", True, True)).Value)
        mGubun = CInt(oTio.fpS.Cells(mSel, oTio.f.pos("수불부분", True, True)).Value)
        mGunNm = util.drVAL(oTio.fpS.Cells(mSel, oTio.f.pos("건내수량", True, True)).Text, True)
        mDanGa = util.drVAL(oTio.fpS.Cells(mSel, oTio.f.pos("기준단가", True, True)).Text, True)
        mfpAmt = util.drVAL(oTio.fpS.Cells(mSel, oTio.f.pos("금액", True, True)).Text, True)
        mbonsa_qty = util.drVAL(oTio.fpS.Cells(mSel, oTio.f.pos("본사수량", True, True)).Text, True)
        mNal = oTio.fpS.Cells(mSel, oTio.f.pos("날자", True, True)).Text
        mQty3 = util.drVAL(oTio.fpS.Cells(mSel, oTio.f.pos("단위합계", True, True)).Text, True)
        mTradeNo = oTio.fpS.Cells(mSel, oTio.f.pos("전표번호", True, True)).Text
        ' The decoded object supplies 검수량 to the 국세2 entry and 매입전표자동생성_매출처 to the purchase
        ' customer entry, so it must be decoded before the loop runs.
        ptasks = New IL91_BIGO2
        ptasks.Decoding(mTradeNo)
        mTrans_Chk = oTio.fpS.Cells(mSel, oTio.f.pos("수금기호", True, True)).Text
        mAmt_Mode = oTio.fpS.Cells(mSel, oTio.f.pos("금액구분", True, True)).Text
        mCharge_ChNm = oTio.fpS.Cells(mSel, oTio.f.pos("사원명", True, True)).Text
        strTRA1 = ""
        Select Case i_dang
            Case 15, 16
                strTRA1 = ""
            Case 99
                strTRA1 = ""
            Case 98
                strTRA1 = ""
        End Select
        ' Both guards must pass before the cell is overwritten; with a zero or negative
        ' mGubun, the ItemRead lookups below never run.
        If config.cfgFWORK <> 38 Then
            mSQL = ""
            If mGubun > 0 Then
                ' Each wst entry is a pair: its first element is the key matched below, and
                ' its second is passed to every padding or formatting call. The list order is
                ' the order of the fragments in the output line.
                For i = 0 To wst.Count - 1
                    Select Case wst(i)(0).ToString
                        Case "PN"
                            mSQL = mSQL & "" & util.drSTR(mGubun, wst(i)(1))
                        Case "PID"
                            mSQL = mSQL & "" & util.drSTR(ItemUT.ItemRead("거래처코드", mGubun, False, False), wst(i)(1))
                        Case "PHANG"
                            mSQL = mSQL & "" & util.prtASPACE(ItemUT.ItemRead("약호1", mGubun, False, False), wst(i)(1), "")
                        Case "PD대분류"
                            mSQL = mSQL & "" & util.prtASPACE(ItemUT.F대분류명(ItemUT.ItemRead("대분류", mGubun, False, False)), wst(i)(1), "")
                        Case "PHANG3"
                            mSQL = mSQL & "" & util.prtASPACE(ItemUT.ItemRead("약호3", mGubun, False, False), wst(i)(1), "")
                        Case "PNAMES1"
                            ' This fragment is appended without any padding call, so its
                            ' length varies with the stored text and can shift every fragment
                            ' that follows it.
                            mSQL = mSQL & "" & ItemUT.ItemRead("거래처약호1", mGubun, False, False).ToString()
                        Case "CR"
                            ' The control-sequence entries append the REPL result for the
                            ' entry's second element directly, with no padding wrapper.
                            mSQL = mSQL & util.REPL("\r", wst(i)(1))
                        Case "RL"
                            mSQL = mSQL & util.REPL("\r\l", wst(i)(1))
                        Case "RF"
                            mSQL = mSQL & util.REPL("\f", wst(i)(1))
                        Case "RT"
                            mSQL = mSQL & util.REPL("\t", wst(i)(1))
                        Case "거래처전화번호"
                            mSQL = mSQL & "" & util.prtASPACE(ItemUT.ItemRead("전화번호", mGubun, False, False), wst(i)(1), "")
                        Case "거래처이니셜"
                            mSQL = mSQL & "" & util.prtASPACE(ItemUT.ItemRead("이니셜", mGubun, False, False), wst(i)(1), "")
                        Case "박스입수"
                            mSQL = mSQL & "" & util.drSTR(ItemUT.ItemRead("입수량", mGubun, False, False), wst(i)(1))
                        Case "거래처지역"
                            mSQL = mSQL & "" & util.prtASPACE(ItemUT.ItemRead("주소1", mGubun, False, False), wst(i)(1), "")
                        Case "거래처회사전화"
                            mSQL = mSQL & "" & util.prtASPACE(ItemUT.ItemRead("처장전화", mGubun, False, False), wst(i)(1), "")
                        Case "날자"
                            mSQL = mSQL & "" & util.prtASPACE(mNal, wst(i)(1), "")
                        Case ""
                            mSQL = mSQL & "" & util.drRIGHT(mNal, wst(i)(1))
                        Case "나중단수컬럼"
                            ' Numeric fields go through TRA or TRG with a configured picture
                            ' and then prtRSPACE, while text fields use prtASPACE, so the two
                            ' kinds are padded differently.
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRA(ItemUT.ItemRead("나중단수단위", mGubun, False, False), config.xxPICPR, "", -1, -1), wst(i)(1))
                        Case "건내총수량길이"
                            ' The stored packing quantity is multiplied by the row's 건내수량
                            ' before formatting; for example, 12 per pack times 5 gives 60.
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRA(ItemUT.ItemRead("건내포장입수량", mGubun, False, False) * mGunNm, config.xxPICPR, "", -1, -1), wst(i)(1))
                        Case "건내1"
                            If mGubun > 0 Then
                                mgaqty = ItemUT.ItemRead("박스입수", mGubun, False, False)
                                mSQL = mSQL & "" & util.prtASPACE(MainUt.Ea2Box(mgaqty, mGunNm, False, 0, 0, False), wst(i)(1), "")
                            Else
                                mSQL = mSQL & "" & util.SPACE(wst(i)(1))
                            End If
                        Case "건내수량3"
                            mgaqty = ItemUT.ItemRead("박스입수", mGubun, False, False)
                            ' This is the same conversion as 건내1, except that the third
                            ' argument to Ea2Box is True. There is no positive-mGubun branch
                            ' here, because the outer guard already ensures it.
                            mSQL = mSQL & "" & util.prtASPACE(MainUt.Ea2Box(mgaqty, mGunNm, True, 0, 0, False), wst(i)(1), "")
                        Case "", ""
                            mSpecItem = util.NullToStr(ItemUT.ItemRead("", mGubun, False, False))
                            mSpecText = mNal
                            ' Both keys share one F자유규격 call and differ only in whether
                            ' element 0 or element 1 of its result is taken.
                            If wst(i)(0) = "" Then
                                mSQL = mSQL & "" & MainUt.F자유규격(mSpecItem, mSpecText)(0)
                            Else
                                mSQL = mSQL & "" & MainUt.F자유규격(mSpecItem, mSpecText)(1)
                            End If
                        Case "건내수수량길이"
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRA(mGunNm, config.xxPICEA, "", -1, -1), wst(i)(1))
                        Case "단가단위"
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRA(mDanGa, config.xxPICPR, "", -1, -1), wst(i)(1))
                        Case "금액"
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRG(mfpAmt, config.xxPICGUM, ""), wst(i)(1))
                        Case ""
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRG(mbonsa_qty, config.xxPICGUM, ""), wst(i)(1))
                        Case ""
                            ' Sums the amount and the 본사수량 value before formatting; for
                            ' example, 10000 and 500 give 10500.
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRG(mfpAmt + mbonsa_qty, config.xxPICGUM, ""), wst(i)(1))
                        Case ""
                            ' The same rate call is made with True here and with False in the
                            ' next entry, each padded separately.
                            mRateText1 = ILUTIL.F할인할증률(mDanGa, 0, mGubun, True, Nothing)
                            mSQL = mSQL & util.prtASPACE(mRateText1, wst(i)(1), "")
                        Case ""
                            mRateText2 = ILUTIL.F할인할증률(mDanGa, 0, mGubun, False, Nothing)
                            mSQL = mSQL & util.prtASPACE(mRateText2, wst(i)(1), "")
                        Case "거래처회사팩스"
                            mSQL = mSQL & "" & util.prtASPACE(ItemUT.ItemRead("처장팩스", mGubun, False, False), wst(i)(1), "")
                        Case ""
                            mSQL = mSQL & "" & util.prtASPACE(util.TRA(ItemUT.ItemRead("", mGubun, False, False), config.xxPICPR, "", -1, -1), wst(i)(1), "")
                        Case ""
                            mSQL = mSQL & "" & util.prtASPACE(util.SUBS(ItemUT.ItemRead("", mGubun, False, False), 1, 6), wst(i)(1), "")
                        Case ""
                            mSQL = mSQL & "" & util.prtASPACE(util.SUBS(ItemUT.ItemRead("", mGubun, False, False), 11, 10), wst(i)(1), "")
                        Case "단가소수점"
                            ' This guard avoids dividing by zero when 건내수량 is 0, printing a
                            ' formatted 0 instead.
                            If mGunNm = 0 Then
                                mSQL = mSQL & "" & util.prtRSPACE(util.TRA(0, config.xxPICPR, "", -1, -1), wst(i)(1))
                            Else
                                ' Derives a unit price from the row totals; for example, an
                                ' amount of 10000 plus 0, over a quantity of 4, gives 2500.
                                mSQL = mSQL & "" & util.prtRSPACE(util.TRA((mfpAmt + mbonsa_qty) / mGunNm, config.xxPICPR, "", -1, -1), wst(i)(1))
                            End If
                        Case "부가세제외단가"
                            ' Divides the base unit price by 1.1; for example, 11000 becomes
                            ' 10000 before formatting.
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRA(mDanGa / 1.1, config.xxPICPR, "", -1, -1), wst(i)(1))
                        Case ""
                            mSQL = mSQL & "" & util.prtASPACE(util.TRA(ItemUT.ItemRead("", mGubun, False, False) * mGunNm, config.xxPICPR, "", -1, -1), wst(i)(1), "")
                        Case "VATKind"
                            mSQL = mSQL & "" & util.prtASPACE(ItemUT.VATKIND(ItemUT.ItemRead("부가세구분", mGubun, False, False)), wst(i)(1), "")
                        Case "FPDPQ"
                            ' Unlike the other row values, 기준수량 is read inside the loop, only
                            ' when this entry occurs, and is multiplied by 건내수량.
                            mPum3 = util.drVAL(oTio.fpS.Cells(mSel, oTio.f.pos("기준수량", True, True)).Text, True)
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRG(mPum3 * mGunNm, config.xxPICGUM, ""), wst(i)(1))
                        Case "국세2"
                            ' Prints the decoded 검수량, a slash, the remainder of 건내수량 minus
                            ' 검수량, and 개. For example, a quantity of 10 with 검수량 3 gives 3/7개.
                            ' Only the remainder part is trimmed.
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRG(ptasks.검수량, config.xxPICEA, "") & "/" & util.TRG(mGunNm - ptasks.검수량, config.xxPICEA, "").Trim & "개", wst(i)(1))
                        ' Besides the literal key, a layout entry also matches when its key
                        ' equals the configured cfgFPHANG1 value. The same applies to
                        ' cfgFPHANG2 below.
                        Case "단가1", config.cfgFPHANG1
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRA(ItemUT.ItemRead("단가1", mGubun, False, False), config.xxPICPR, "", -1, -1), wst(i)(1))
                        Case "단가2", config.cfgFPHANG2
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRA(ItemUT.ItemRead("단가2", mGubun, False, False), config.xxPICPR, "", -1, -1), wst(i)(1))
                        Case "단가", "", "", "", "", "", ""
                            ' The field name is built by appending to 단가 the piece that SUBS
                            ' takes from the entry's own key at position 3 with length 1, so
                            ' one branch serves several price columns.
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRA(ItemUT.ItemRead("단가" & util.SUBS(wst(i)(0).ToString, 3, 1), mGubun, False, False), config.xxPICPR, "", -1, -1), wst(i)(1))
                        Case "수금종류", ""
                            mSQL = mSQL & "" & util.prtASPACE(mTrans_Chk, wst(i)(1), "")
                        Case "", "", "", ""
                            ' Both groups call F철강통합_변환 with the entry's key. This group pads
                            ' the result with prtRSPACE and the next with prtASPACE.
                            mSQL = mSQL & "" & util.prtRSPACE(ILUTIL.F철강통합_변환(Nothing, mGubun, wst(i)(0).ToString, mGunNm, mDanGa, mfpAmt, mTrans_Chk), wst(i)(1))
                        Case "", "", ""
                            mSQL = mSQL & "" & util.prtASPACE(ILUTIL.F철강통합_변환(Nothing, mGubun, wst(i)(0).ToString, mGunNm, mDanGa, mfpAmt, mTrans_Chk), wst(i)(1), "")
                        Case ""
                            mSQL = mSQL & "" & util.prtRSPACE(util.TRG(mQty3, config.xxPICGUM, ""), wst(i)(1))
                        Case ""
                            mGuraeCode = ItemUT.ItemRead("", mGubun, False, False)
                            ' A zero code skips the GuraeRead lookup and emits blank padding
                            ' of the entry's width.
                            If mGuraeCode = 0 Then
                                mSQL = mSQL & "" & util.prtASPACE("", wst(i)(1), "")
                            Else
                                mSQL = mSQL & "" & util.prtASPACE(DBUtil.GuraeRead("", mGuraeCode, False, False), wst(i)(1), "")
                            End If
                        Case ""
                            ' The customer price grade picks which stored price is shown.
                            ' Grades 12 to 25 instead take a stored text and convert it with
                            ' F출고JS변환값 using the grade, and a grade of 0 or less prints blank
                            ' padding.
                            If oTio.mCust단가등급 > 0 Then
                                Select Case oTio.mCust단가등급
                                    Case 1
                                        mCustPrice = ItemUT.ItemRead("", mGubun, False, False)
                                    Case 2
                                        mCustPrice = ItemUT.ItemRead("", mGubun, False, False)
                                    Case 3
                                        mCustPrice = ItemUT.ItemRead("", mGubun, False, False)
                                    Case 4
                                        mCustPrice = ItemUT.ItemRead("", mGubun, False, False)
                                    Case 5
                                        mCustPrice = ItemUT.ItemRead("", mGubun, False, False)
                                    Case 6
                                        mCustPrice = ItemUT.ItemRead("", mGubun, False, False)
                                    Case 7
                                        mCustPrice = ItemUT.ItemRead("", mGubun, False, False)
                                    Case 8
                                        mCustPrice = ItemUT.ItemRead("", mGubun, False, False)
                                    Case 9
                                        mCustPrice = ItemUT.ItemRead("", mGubun, False, False)
                                    Case 10
                                        mCustPrice = ItemUT.ItemRead("", mGubun, False, False)
                                    Case 11
                                        mCustPrice = ItemUT.ItemRead("", mGubun, False, False)
                                    Case 12 To 25
                                        mJsText = ItemUT.ItemRead("", mGubun, False, False)
                                        mCustPrice = MainUt.F출고JS변환값(mJsText, oTio.mCust단가등급)
                                    Case Else
                                        mCustPrice = ItemUT.ItemRead("", mGubun, False, False)
                                End Select
                                mSQL = mSQL & "" & util.prtRSPACE(util.TRA(mCustPrice, config.xxPICPR, "", -1, -1), wst(i)(1))
                            Else
                                mSQL = mSQL & "" & util.prtASPACE("", wst(i)(1), "")
                            End If
                        Case ""
                            mSalesCust = ptasks.매입전표자동생성_매출처
                            ' A decoded sales customer of 0 gives blank padding; otherwise the
                            ' GuraeRead result and the numeric code are concatenated into one
                            ' padded fragment.
                            If mSalesCust = 0 Then
                                mSQL = mSQL & "" & util.prtASPACE("", wst(i)(1), "")
                            Else
                                mSQL = mSQL & "" & util.prtASPACE(DBUtil.GuraeRead("", mSalesCust, False, False) & "" & mSalesCust & "", wst(i)(1), "")
                            End If
                        Case Else
                            ' Keys that match no case still add padding of the entry's width,
                            ' so the columns after them keep their positions.
                            mSQL = mSQL & util.prtASPACE("", wst(i)(1), "")
                    End Select
                Next
                ' The whole cell text is replaced, and strTRA1 is put in front of the built
                ' line.
                oTio.fpS.Cells(mSel, oTio.f.pos("전표계산식", True, True)).Text = strTRA1 & mSQL
            End If
        End If

    End Sub
End Class
