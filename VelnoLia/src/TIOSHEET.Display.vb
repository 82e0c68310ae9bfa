Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads row mSel, picks a display branch by the transaction code in TJ1ZM4SS, and writes
    ''' formatted text back. It then stores the raw numbers in the TJ1A columns and, in input mode,
    ''' flags a change and updates the row total. Passing False for is전체계산하기 lets a caller that
    ''' refreshes many rows skip the full recalculation here and run it once. SumDisp runs on every
    ''' call that gets past the code check.
    ''' </summary>
    Public Sub GF_DISP(ByVal mSel As Integer, Optional ByVal is입력중 As Boolean = True, Optional ByVal is전체계산하기 As Boolean = True)
        Dim m As Integer
        Dim mVATVALUE As Decimal
        Dim anySHOW As String
        Dim SOHO As String
        Dim mEA As Decimal    'ok
        Dim mPR As Decimal    'ok
        Dim mGUMVALUE As Decimal  'OK
        Dim mVatRate As Decimal '부가가치세율 OK
        Dim mVatPer As Decimal
        Dim mTaxBill As Decimal
        Dim mVATMConst As String
        Dim mBillRemrk As String
        Dim mGCODE As Integer
        Dim mACODE As Integer
        Dim mVCODE As Integer
        Dim mSNO As Integer
        Dim tempF(1) As String
        Dim tempOld(5) As Object
        Dim tempV(5) As Object
        Dim tempASC As Boolean
        Dim mVATBASE As String

        With Me
            '첫번째줄 거래코드(고정매입?)
            m = fpS.Cells(mSel, f.pos("TJ1ZM4SS", True, True)).Value
            ' An empty or zero code ends the call early, so the row is not recoloured and no
            ' totals are touched.
            If m < 1 Then Exit Sub
            'M=9원가매출 [btn거래처내역로드]에서 '손익계산서에 수입 처리함-SAGUB.VB ABF111
            mGCODE = fpS.Cells(mSel, f.pos("TJ1ZGCODE", True, True)).Value
            mACODE = fpS.Cells(mSel, f.pos("TJ1ZACODE", True, True)).Value
            mSNO = fpS.Cells(mSel, f.pos("TJ1ZSNO", True, True)).Value
            mVCODE = fpS.Cells(mSel, f.pos("TJ1ZVCODE", True, True)).Value
            ' These values come from the displayed text through DRVAL, not from the cell Value.
            ' The VAT amount is read from the TJ1AVAT column and later written back to TJ1AVAT.
            mEA = DRVAL(fpS.Cells(mSel, f.pos("TJ1ZEA", True, True)).Text, True)
            mPR = DRVAL(fpS.Cells(mSel, f.pos("TJ1ZPR", True, True)).Text, True)
            mGUMVALUE = DRVAL(fpS.Cells(mSel, f.pos("TJ1ZGUM", True, True)).Text, True)
            mVATVALUE = DRVAL(fpS.Cells(mSel, f.pos("TJ1AVAT", True, True)).Text, True)
            mBillRemrk = fpS.Cells(mSel, f.pos("TJ1ZBIGO", True, True)).Text
            mTaxBill = DRVAL(fpS.Cells(mSel, f.pos("TJ1ZTAXBILL", True, True)).Text, True)
            mVATBASE = fpS.Cells(mSel, f.pos("TJ1AVATBASE", True, True)).Text
            mVATMConst = fpS.Cells(mSel, f.pos("TJ1AVatMConst", True, True)).Text

            ' A row turns red only when it has an account code and one of these holds: the
            ' quantity is negative, the code is 15, 16 or 20, or the account is in the special
            ' list. For example, mACODE=3 with mEA=-2 is red, but mACODE=0 with m=15 stays black.
            If mACODE > 0 AndAlso (mEA < 0 Or m = 15 Or m = 16 Or m = 20 Or Array.IndexOf(config.x특수목적_비품목코드, mACODE) > -1) Then
                fpS.Rows(mSel).ForeColor = Color.Red
            Else
                fpS.Rows(mSel).ForeColor = Color.Black
            End If

            ' This snapshot of the values as read is compared with the final values at the end to
            ' decide whether the row changed.
            tempOld(0) = mEA
            tempOld(1) = mBillRemrk
            tempOld(2) = mPR
            tempOld(3) = mGUMVALUE
            tempOld(4) = mVATVALUE
            tempOld(5) = mVATBASE
            '--------SAGUB.BAS338라인

            If is입력중 Then SCR_SUM("TJ1ZSGBN", mSel)

            ' For these codes the account text becomes the KSTR2 label between tabs. The partner
            ' cell shows the name from GuraeRead, except for codes 5 and 6, which blank it. The
            ' item and serial cells are cleared.
            If ASCAN({5, 6, 9, 11, 12, 28, 31}, m) > -1 Then '원가매출
                anySHOW = Chr(9) & KSTR2(m, 0) & Chr(9)
                If m = 5 Or m = 6 Then
                    SOHO = ""
                ElseIf mGCODE > 0 Then
                    SOHO = GuraeRead("거래처", mGCODE, False, False)
                End If

                ' Quantity and price are re-read from the cell Value and replace the parsed text
                ' values. These re-read values are the ones stored in TJ1AQTY/TJ1APRICE and
                ' compared.
                mEA = fpS.Cells(mSel, f.pos("TJ1ZEA", True, True)).Value
                mPR = fpS.Cells(mSel, f.pos("TJ1ZPR", True, True)).Value

                fpS.Cells(mSel, f.pos("TJ1ZACCTEXT", True, True)).Text = anySHOW
                fpS.Cells(mSel, f.pos("TJ1ZGCODE", True, True)).Text = SOHO
                fpS.Cells(mSel, f.pos("TJ1ZACODE", True, True)).Text = ""
                fpS.Cells(mSel, f.pos("TJ1ZSNO", True, True)).Text = ""

                fpS.Cells(mSel, f.pos("TJ1ZGUM", True, True)).Text = TRG(mGUMVALUE, config.xxPICGUM).TrimStart()
                If mVATVALUE = 0 Then
                    fpS.Cells(mSel, f.pos("TJ1AVAT", True, True)).Text = ""
                Else

                    ' Of the outer codes, only 11 and 12 reach the Else, so only they show VAT,
                    ' followed by a tab.
                    If ASCAN({5, 6, 9, 28, 29, 30, 31}, m) > -1 Then
                        fpS.Cells(mSel, f.pos("TJ1AVAT", True, True)).Text = ""

                    Else
                        fpS.Cells(mSel, f.pos("TJ1AVAT", True, True)).Text = TRG(mVATVALUE, config.xxPICVAT) & Chr(9)
                    End If
                End If

            ElseIf m = 7 Or m = 8 Then
                ' For codes 7 and 8, the serial cell shows the quantity through BISTR. CInt rounds
                ' the Decimal to the nearest integer, with halves going to the even number.
                mEA = fpS.Cells(mSel, f.pos("TJ1ZEA", True, True)).Value '수량

                ' Zeroing the account code means AccName receives 0, not the row's account.
                mACODE = 0

                anySHOW = BISTR(CInt(mEA), 5, 0, "")    '//합계
                fpS.Cells(mSel, f.pos("TJ1ZSNO", True, True)).Text = anySHOW

                ' Only element 1 of AccName's result is shown. Code 8 gets a leading tab and ▶,
                ' and nothing is shown unless the quantity is positive.
                tempF = AccName(m, mGCODE, mACODE, mEA, mPR, mGUMVALUE)

                If mEA > 0 Then
                    fpS.Cells(mSel, f.pos("TJ1ZACCTEXT", True, True)).Text = StrIF(m = 8, Chr(9) & "▶", "") & STRT(tempF(1), Chr(9), "")
                Else
                    fpS.Cells(mSel, f.pos("TJ1ZACCTEXT", True, True)).Text = ""
                End If

                fpS.Cells(mSel, f.pos("TJ1ZEA", True, True)).Text = TRA(mEA, config.xxPICEA).TrimStart()
                fpS.Cells(mSel, f.pos("TJ1ZPR", True, True)).Text = TRA(mPR, config.xxPICPR).TrimStart()
                fpS.Cells(mSel, f.pos("TJ1ZGUM", True, True)).Text = TRG(mGUMVALUE, config.xxPICGUM).TrimStart()
                fpS.Cells(mSel, f.pos("TJ1AVAT", True, True)).Text = TRG(mVATVALUE, config.xxPICVAT).TrimStart()

            ElseIf m = 9 Then

            ElseIf m = 17 Or m = 18 Or m = 19 Or m = 26 Then
                ' In input mode the VAT is rebuilt from its ratio to the amount, rounded with
                ' ROUND to 4 places. For example, 3000/30000 gives a rate of 0.1, so the VAT
                ' becomes 30000*0.1 = 3000. A zero rate leaves the VAT as read.
                If is입력중 Then
                    '//BILL_SUB1.S18라인
                    If mVATVALUE = 0 Or mGUMVALUE = 0 Then
                        mVatRate = 0
                    Else
                        mVatRate = ROUND(mVATVALUE / mGUMVALUE, 4)
                    End If

                    If mVatRate > 0 Then
                        mVATVALUE = mGUMVALUE * mVatRate
                    End If
                End If
                ' Percentage for display only. 3000/30000*100 = 10 shows as "10" with "0.##". The
                ' zero check avoids dividing by a zero amount.
                If mVATVALUE = 0 Or mGUMVALUE = 0 Then
                    mVatPer = 0
                Else
                    mVatPer = (mVATVALUE / mGUMVALUE) * 100
                End If

                fpS.Cells(mSel, f.pos("TJ1ZEA", True, True)).Text = TRA(mEA, config.xxPICEA).TrimStart()
                fpS.Cells(mSel, f.pos("TJ1ZPR", True, True)).Text = TRA(mPR, config.xxPICPR).TrimStart()
                fpS.Cells(mSel, f.pos("TJ1ZGUM", True, True)).Text = TRG(mGUMVALUE, config.xxPICGUM).TrimStart()
                If mVATVALUE = 0 Then
                    fpS.Cells(mSel, f.pos("TJ1AVAT", True, True)).Text = ""
                Else
                    fpS.Cells(mSel, f.pos("TJ1AVAT", True, True)).Text = TRG(mVATVALUE, config.xxPICVAT) & Chr(9) & TRA(mVatPer, "0.##")
                End If

            ElseIf Array.IndexOf(config.x특수목적_비품목코드, mACODE) > -1 Then
                fpS.Cells(mSel, f.pos("TJ1ZEA", True, True)).Text = ""
                fpS.Cells(mSel, f.pos("TJ1ZPR", True, True)).Text = ""

                If mACODE = 96 Then
                    fpS.Cells(mSel, f.pos("TJ1ZGUM", True, True)).Text = TRG(mGUMVALUE, config.xxPICGUM)
                    fpS.Cells(mSel, f.pos("TJ1AVAT", True, True)).Text = TRG(mVATVALUE, config.xxPICVAT).TrimStart()
                Else
                    mEA = 1
                    mPR = mGUMVALUE
                    fpS.Cells(mSel, f.pos("TJ1ZGUM", True, True)).Text = TRG(mGUMVALUE, config.xxPICGUM).TrimStart()
                    fpS.Cells(mSel, f.pos("TJ1AVAT", True, True)).Text = TRG(mVATVALUE, config.xxPICVAT).TrimStart()
                End If
            ElseIf ASCAN(a부가세Lock전표, m) > -1 Then
                fpS.Cells(mSel, f.pos("TJ1ZEA", True, True)).Text = TRA(mEA, config.xxPICEA).TrimStart()
                fpS.Cells(mSel, f.pos("TJ1ZPR", True, True)).Text = TRA(mPR, config.xxPICPR).TrimStart()
                fpS.Cells(mSel, f.pos("TJ1ZGUM", True, True)).Text = TRG(mGUMVALUE, config.xxPICGUM).TrimStart()
                fpS.Cells(mSel, f.pos("TJ1AVAT", True, True)).Text = ""
            Else
                If ASCAN({7, 8}, m) > -1 Then
                    fpS.Cells(mSel, f.pos("TJ1ZACCTEXT", True, True)).Text = ""
                    fpS.Cells(mSel, f.pos("TJ1ZSNO", True, True)).Text = ""
                    fpS.Cells(mSel, f.pos("TJ1ZGUM", True, True)).Text = TRG(mGUMVALUE, config.xxPICGUM)
                    fpS.Cells(mSel, f.pos("TJ1AVAT", True, True)).Text = TRG(mVATVALUE, config.xxPICVAT).TrimStart()
                Else
                    ' Default formatting: all four cells are written with leading spaces trimmed.
                    fpS.Cells(mSel, f.pos("TJ1ZEA", True, True)).Text = TRA(mEA, config.xxPICEA).TrimStart()
                    fpS.Cells(mSel, f.pos("TJ1ZPR", True, True)).Text = TRA(mPR, config.xxPICPR).TrimStart()
                    fpS.Cells(mSel, f.pos("TJ1ZGUM", True, True)).Text = TRG(mGUMVALUE, config.xxPICGUM).TrimStart()
                    fpS.Cells(mSel, f.pos("TJ1AVAT", True, True)).Text = TRG(mVATVALUE, config.xxPICVAT).TrimStart()
                End If

            End If

            ' Written after every branch, so these cells get the branch-adjusted values, such as
            ' the forced quantity 1.
            fpS.Cells(mSel, f.pos("TJ1AQTY", True, True)).Value = mEA
            fpS.Cells(mSel, f.pos("TJ1APRICE", True, True)).Value = mPR

            ' The remark read from TJ1ZBIGO goes to TJ1AGCODE, and TJ1ZBIGO receives the VAT-base
            ' text read from TJ1AVATBASE.
            fpS.Cells(mSel, f.pos("TJ1AGCODE", True, True)).Text = mBillRemrk
            fpS.Cells(mSel, f.pos("TJ1AGUM", True, True)).Value = mGUMVALUE
            fpS.Cells(mSel, f.pos("TJ1AVAT", True, True)).Value = mVATVALUE
            fpS.Cells(mSel, f.pos("TJ1ZBIGO", True, True)).Value = mVATBASE '//거래코드입력->과세입력

            ' With cfgFWORK 38 the remark is copied to TJ1ZBIGO2. Otherwise, when cfgFJUNINP5 is
            ' 5, the formatted tax-bill value overwrites TJ1AVATBASE and fills TJ1ZBIGO2.
            If config.cfgFWORK = 38 Then
                fpS.Cells(mSel, f.pos("TJ1ZBIGO2", True, True)).Text = mBillRemrk
            ElseIf config.cfgFJUNINP5 = 5 Then
                fpS.Cells(mSel, f.pos("TJ1AVATBASE", True, True)).Text = TRA(mTaxBill, config.xxPIC박스)
                fpS.Cells(mSel, f.pos("TJ1ZBIGO2", True, True)).Text = TRA(mTaxBill, config.xxPIC박스)
            End If
            If is입력중 Then
                tempV(0) = mEA
                tempV(1) = mBillRemrk
                tempV(2) = mPR
                tempV(3) = mGUMVALUE
                tempV(4) = mVATVALUE
                tempV(5) = mVATBASE

                tempASC = False

                For i As Integer = 0 To tempV.GetUpperBound(0)
                    ' Values are compared pairwise in the same order as tempOld, and the first
                    ' difference stops the loop.
                    If tempOld(i) <> tempV(i) Then tempASC = True : Exit For
                Next
                ' A changed row sets the form-wide flag and clears the SALESP cell.
                If tempASC = True Then mUpdate = True : fpS.Cells(mSel, f.pos("SALESP", True, True)).Text = ""

                SCR_SUM("TJ1ZGUM", mSel)
            End If
            ' SumDisp(False) runs whether or not the full recalculation is done.
            If is전체계산하기 Then SCR_SUM전체재계산()
            SumDisp(False)
        End With
    End Sub


    ''' <summary>
    ''' Moves the cursor after a row is handled. A row past the end goes to an empty row, and any
    ''' other row starts at its ZACODE column and then advances.
    ''' </summary>
    Private Sub F처리후커서이동(ByVal mRow As Integer)

        ' RowCount-1 is the last index, so mRow equal to RowCount counts as past the end.
        If mRow > fpS.RowCount - 1 Then
            GoEmptyRow(-1)
        Else
            fpS.SetActiveCell(mRow, f.pos("ZACODE", True, True))
            '□ 입력이 않되면 해당칸으로 이동
            GoNextRow(True, True)
        End If
    End Sub

End Class
